Imports System.Reflection
Imports System.Windows.Forms
Imports PrcJud
Imports VBLibrary

' The Relatórios menu: each report screen through its own IMPRIME, what it hands the report, the checks it makes,
' and the text file of Processos Impetrados.
<Collection("db")>
Public Class RelatoriosTests
    Implements IDisposable
    ''' <summary>
    ''' SAI and IMPRIME are toolbar button indices for CR_ClicaBotao. IMPRIME runs a screen's print
    ''' path, and SAI closes the screen: ResumoPorDecisao checks that the form is disposed
    ''' afterwards.
    ''' </summary>
    Private Const SAI As Short = 1, IMPRIME As Short = 8
    ''' <summary>
    ''' This is the exact text the screens show when the final date or year comes before the initial
    ''' one. It is compared word for word with Msgs, so any change to the screens' wording breaks
    ''' these asserts.
    ''' </summary>
    Private Const DataInvertida As String = "A data final não pode ser anterior à data inicial."
    ''' <summary>
    ''' Msgs collects every prompt passed to the message-box hook, in order. It is never cleared
    ''' inside a test, so ResumoPorDecisao sees the messages of both refused clicks together.
    ''' </summary>
    Private ReadOnly Msgs As New List(Of String)
    ''' <summary>
    ''' Telas holds every screen opened through Abre, so that Dispose can release them after each
    ''' test.
    ''' </summary>
    Private ReadOnly Telas As New List(Of Form)
    ''' <summary>
    ''' These are the tails of INSERT statements; New puts "INSERT IGNORE INTO" in front of each
    ''' one. The two deposit rows of REL-1 differ in their last column, and the text file puts 300
    ''' under Debito and 45.25 under Crédito.
    ''' </summary>
    Private Shared ReadOnly Dados() As String = {
        "CPJ_TIPO_FASE (Codigo, Denominacao) VALUES (9101, 'Rel Inicial'), (9102, 'Rel Depósito')",
        "CPJ_ADVOGADO (Codigo, Nome) VALUES (9701, 'Dr. Rel Recte'), (9702, 'Dra. Rel Defesa')",
        "FILIAL VALUES ('0001', 97, 'Filial Rel', 0)",
        "LOTACAO VALUES ('0001', '9701', 'Rel Lot A', 0, 0), ('0001', '9702', 'Rel Lot B', 0, 0)",
        "CST_GST_ADVOCACIA VALUES ('REL01', 'Advocacia Rel')",
        "CPJ_PROCESSO (Numero, DataEntrada, DataEncerramento, ValorLiquidado, ValorINSS, ValorFGTS, ValorCustas, CodAdvRecte, CodEmpresa) VALUES " &
            "('REL-1', '2024-02-10', NULL, 1000, 80, 50, 20, 9701, '0001'), ('REL-2', '2024-05-03', '2024-12-01', 500.5, 0, 0, 10, 9701, '0001'), ('REL-3', '2023-11-20', NULL, NULL, NULL, NULL, NULL, 9701, '0001')",
        "CPJ_PROCESSO_RECTE (Processo, Identificacao, NomeReclamante, CodPessoa, CodEmpresa, NroFilial, CodLotacao, Preponderante, Matricula) VALUES " &
            "('REL-1', '1', 'João da Silva', 97001, '0001', 97, '9701', 1, 1234), ('REL-1', '2', 'Outro', 97003, '0001', 97, '9701', 0, 9), " &
            "('REL-2', '1', 'Maria Souza', 97002, '0001', 97, '9702', 1, 2345), ('REL-3', '1', 'Terceiro Rel', 0, '0001', 97, '9701', 1, 0)",
        "MATRICULA_EXTERNA (mteCodPessoa, mteUltSituacao) VALUES (97001, '1'), (97002, '3')",
        "PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo) VALUES (97001, '001'), (97002, '001')",
        "CPJ_PROCESSO_FASE (Numero, TipoFase, DataFase) VALUES ('REL-1', 9101, '2024-03-01'), ('REL-1', 9102, '2024-06-01'), ('REL-2', 9101, '2024-06-10'), ('REL-3', 9101, '2024-01-15')",
        "CPJ_FASE_DEPJUDICIAL VALUES ('REL-1', 9102, '2024-06-01', '2024-06-05', 300, 1, 1), ('REL-1', 9102, '2024-06-01', '2024-07-05', 45.25, 1, 0)"}

    Public Sub New()
        ' FMDI is only set when it is empty, so a form already placed there by another test class
        ' is kept.
        If CR77LibView.FMDI Is Nothing Then CR77LibView.FMDI = New Form
        CRLib80.CRConexao.Conexao = Cnx
        ' Every fixture row uses company '0001', and the expected selection formulas filter on
        ' that same code.
        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
        P_EmpLotac = HSIS.CodEmpresa
        P_EmpCargo = HSIS.CodEmpresa
        ' This fixed name is the value expected in every NomEmpr formula and in the text file's
        ' header line "0001-Empresa Rel".
        HSIS.NomeEmpresa = "Empresa Rel"
        For Each d In Dados
            ' INSERT IGNORE skips rows that already exist, so the constructor can run before each
            ' test without failing on duplicate keys. Dispose never deletes these rows.
            Cnx.Execute("INSERT IGNORE INTO " & d)
        Next
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
        ' LastReport starts empty, and Emite clears it again before each click.
        CRRelMgr80.CRGerenciadorRelatorios.LastReport = Nothing
        ' Each message box is answered Ok without showing a dialog, and its prompt is recorded, so
        ' tests can assert exactly which checks a screen made.
        VB6Methods.MsgBoxResponde = Function(p, b, t)
                                        Msgs.Add(p)
                                        Return MsgBoxResult.Ok
                                    End Function
    End Sub

    ''' <summary>
    ''' Releasing the screens and clearing all three hooks keeps this test's answers from serving
    ''' the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Telas.ForEach(Sub(f) f.Dispose())
        VB6Methods.MsgBoxResponde = Nothing
        CRLib80.CRLista.Escolha = Nothing
        VB6CommonDialog.Responde = Nothing
    End Sub

    ''' <summary>
    ''' Load6 runs the form's load step before the test touches any control. The screen is recorded
    ''' in Telas for disposal, and the generic return type keeps the form's own controls reachable
    ''' without a cast.
    ''' </summary>
    Private Function Abre(Of T As VB6Form)(ByVal f As T) As T
        VB6Methods.Load6(f)
        Telas.Add(f)
        Return f
    End Function

    Private Shared Sub Clica(ByVal b As Control)
        ' This calls the protected Control.OnClick through reflection. It raises Click as a user's
        ' click would, even though the form is never shown.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ' IMPRIME clicked: the report handed on, Nothing when the screen stopped it.
    Private Shared Function Emite(ByVal f As Object) As CRRelMgr80.CRGerenciadorRelatorios
        ' Without this reset, a screen that refuses the click would leave the previous report in
        ' LastReport. The test would then see that report instead of Nothing.
        CRRelMgr80.CRGerenciadorRelatorios.LastReport = Nothing
        ' f is typed Object, so CRTBAR1 is reached by late binding and one helper serves every
        ' report screen.
        f.CRTBAR1.CR_ClicaBotao(CType(IMPRIME, CRToolBar80.crEnumTBBotoes))
        Return CRRelMgr80.CRGerenciadorRelatorios.LastReport
    End Function

    ' A pick-list button clicked, the list answering with the row of code c ("" cancels).
    Private Shared Sub Escolhe(ByVal b As Control, ByVal c As String)
        ' FindIndex returns -1 when no row's first column equals c, for example when c is "". The
        ' hook stays installed until the next Escolhe call or Dispose.
        CRLib80.CRLista.Escolha = Function(t, l) l.ToList().FindIndex(Function(r) r(0) = c)
        Clica(b)
    End Sub

    ''' <summary>
    ''' Each entry whose first five characters are among cods is selected, and every other entry is
    ''' unselected. "91-01" shows up in the formula as TipoFase = 9101, and calling with no codes
    ''' clears the whole list.
    ''' </summary>
    Private Shared Sub Fases(ByVal l As VB6ListBox, ParamArray cods() As String)
        For i = 0 To l.ListCount - 1
            l.Selected(i) = cods.Contains(Left(l.List(i), 5))
        Next
    End Sub

    Private Shared Sub Filial(ByVal cb As VB6ComboBox, ByVal n As Integer)
        ' This selects the entry whose ItemData is n, such as branch 97 of the fixture FILIAL row.
        ' First throws if no entry carries n.
        cb.ListIndex = Enumerable.Range(0, cb.ListCount).First(Function(i) cb.ItemData(i) = n)
    End Sub

    Private Shared Function Formulas(ByVal r As CRRelMgr80.CRGerenciadorRelatorios) As String
        ' The values are joined in the collection's own order, so the asserts check both the
        ' formulas and their sequence.
        Return String.Join("|", r.Formulas.Values)
    End Function

    <Fact>
    Public Sub ResumoPorDecisao()
        Dim f = Abre(New f77ResResultProcImp)
        ' A final year before the initial one is refused with DataInvertida, and no report is
        ' produced.
        f.txAnoInicial.Text = "2024" : f.txAnoFinal.Text = "2023"
        Assert.Null(Emite(f))
        ' The span 2010 to 2022 covers 13 years, which is over the 12-year limit, so the second
        ' message follows.
        f.txAnoInicial.Text = "2010" : f.txAnoFinal.Text = "2022"
        Assert.Null(Emite(f))
        Assert.Equal({DataInvertida, "O intervalo de seleção de períodos abrange um período superior a 12 anos!"}, Msgs)
        ' With 2010 to 2012 there are three periods: NrCompet= 3, Cp1..Cp3 hold the years and
        ' Cp4..Cp12 stay ' '.
        f.txAnoFinal.Text = "2012"
        Fases(f.lstTpFases, "91-01")
        Filial(f.cbFilial, 97)
        ' A single pick on cmdPLst(0) appears as both bounds of the CodLotacao range, '9701' to
        ' '9701'.
        Escolhe(f.cmdPLst(0), "9701")
        Dim r = Emite(f)
        Assert.EndsWith("cpjrsmrsltprc.rpt", r.ReportFileName)
        ' No situation option is chosen here, and the formula ends with IsNull(DataEncerramento).
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO_RECTE.NroFilial} = 97 AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '9701' AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '9701'" &
                     " AND Year({CPJ_PROCESSO_FASE.DataFase}) >= 2010 AND Year({CPJ_PROCESSO_FASE.DataFase}) <= 2012 AND ({CPJ_PROCESSO_FASE.TipoFase} = 9101) AND IsNull({CPJ_PROCESSO.DataEncerramento})", r.SelectionFormula)
        ' Range(4, 9) yields 4 through 12, which builds the nine blank Cp formulas.
        Assert.Equal("NomEmpr= 'Empresa Rel'|TpRes= 3|NrCompet= 3|QuebraPag= 1|Cp1= '2010'|Cp2= '2011'|Cp3= '2012'" & String.Concat(Enumerable.Range(4, 9).Select(Function(i) "|Cp" & i & "= ' '")) &
                     "|Comp1= 2010|Comp2= 2011|Comp3= 2012", Formulas(r))
        f.CRTBAR1.CR_ClicaBotao(CType(SAI, CRToolBar80.crEnumTBBotoes))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ProcessosImpetrados()
        Dim f = Abre(New f77ProcImpetrImp)
        ' The start and end dates are reversed, which gets the same refusal as the reversed years
        ' above.
        f.txDataEntradaI.Text = "30/06/2024" : f.txDataEntradaF.Text = "01/01/2024"
        Assert.Null(Emite(f))
        Assert.Equal({DataInvertida}, Msgs)
        f.txDataEntradaI.Text = "01/01/2024" : f.txDataEntradaF.Text = "30/06/2024"
        Fases(f.lstTpFases, "91-01")
        Filial(f.cbFilial, 97)
        ' The lawyer picked with cmdPLst(2) becomes the CodAdvRecte term. The Advogado formula
        ' takes that lawyer's name from the fixture CPJ_ADVOGADO row.
        Escolhe(f.cmdPLst(2), "9701")
        ' opSitProc(1) produces Not IsNull(DataEncerramento); Bloqueios shows that opSitProc(0)
        ' produces IsNull instead.
        f.opSitProc(1).Value = True
        Dim r = Emite(f)
        Assert.EndsWith("cpjprocimpetr.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO_RECTE.NroFilial} = 97 AND {CPJ_PROCESSO.DataEntrada} in Date(2024,1,1) to  Date(2024,6,30)" &
                     " AND ({CPJ_PROCESSO_FASE.TipoFase} = 9101) AND {CPJ_PROCESSO.CodAdvRecte} = 9701 AND Not IsNull({CPJ_PROCESSO.DataEncerramento})", r.SelectionFormula)
        Assert.Equal("NomEmpr= 'Empresa Rel'|TpRes= 2|PeriodoEntrada= '01/01/2024 a 30/06/2024'|Advogado= 'Dr. Rel Recte'", Formulas(r))
    End Sub

    ' The text file: one line per case of the lawyer, deposits summed as paid (Debito) and unpaid (Crédito).
    <Fact>
    Public Sub ProcessosImpetradosArquivo()
        ' The fixed temp file is deleted first, so the existence checks below reflect only this
        ' run.
        Dim arq = IO.Path.Combine(IO.Path.GetTempPath(), "relteste_prcimpet.txt")
        IO.File.Delete(arq)
        Dim proposto = ""
        ' The save-dialog hook records the file name the screen proposes and answers with arq.
        VB6CommonDialog.Responde = Function(d)
                                       proposto = d.FileName
                                       Return arq
                                   End Function
        Dim f = Abre(New f77ProcImpetrImp)
        ' With file generation checked, IMPRIME writes the text file and hands no report on. Emite
        ' therefore returns Nothing even when it succeeds.
        f.chkGeraArquivo.Value = VBRUN.CheckBoxConstants.vbChecked
        f.optOpc(0).Value = True
        ' opSitProc(2) applies no situation filter, so both the open cases REL-1 and REL-3 and the
        ' closed REL-2 end up in the file.
        f.opSitProc(2).Value = True
        Clica(f.cmdSelTodos)
        ' Every fixture case has CodAdvRecte 9701, so lawyer 9702 finds nothing: a message is
        ' shown and no file is created.
        Escolhe(f.cmdPLst(2), "9702")
        Assert.Null(Emite(f))
        Assert.Equal({"Não há dados para gerar."}, Msgs)
        Assert.False(IO.File.Exists(arq))
        Escolhe(f.cmdPLst(2), "9701")
        Assert.Null(Emite(f))
        Assert.Equal("PrcImpet.Txt", proposto)
        ' Lines are ordered by opening date, and each case lists only its preponderant claimant.
        ' REL-1's total is 1000+80+50+20 = 1150,00 and REL-2's is 500,50+10 = 510,50; REL-3's NULL
        ' values print as 0,00.
        Assert.Equal({"0001-Empresa Rel", "Advogado: Dr. Rel Recte", "",
            "Empresa;DataAbertura;Processo;Fiial;CodLotação;Lotação;Matricula;ReclPreponderante;CodCargo;Cargo;AdvogadoReclamante;Ativo;Liquidado;DataEncerramento;Debito;Crédito;Liquidado;INSS;FGTS;Custas;Total;",
            "0001;20/11/2023;REL-3;97;9701;Rel Lot A;0;Terceiro Rel;;;Dr. Rel Recte;Terceiro;Não;;0,00;0,00;0,00;0,00;0,00;0,00;0,00;",
            "0001;10/02/2024;REL-1;97;9701;Rel Lot A;1234;João da Silva;001;Analista;Dr. Rel Recte;Sim;Não;;300,00;45,25;1000,00;80,00;50,00;20,00;1150,00;",
            "0001;03/05/2024;REL-2;97;9702;Rel Lot B;2345;Maria Souza;001;Analista;Dr. Rel Recte;Não;Sim;01/12/2024;0,00;0,00;500,50;0,00;0,00;10,00;510,50;"},
            IO.File.ReadAllLines(arq, Text.Encoding.GetEncoding(28591)))
        IO.File.Delete(arq)
    End Sub

    <Fact>
    Public Sub OcorrenciasJudiciais()
        Dim f = Abre(New f77ProcOcorrImp)
        ' 31/02/2024 is not a real date, so the screen refuses it with "Data inválida.".
        f.txDataEncI.Text = "31/02/2024" : f.txDataEncF.Text = "31/12/2024"
        Assert.Null(Emite(f))
        Assert.Equal({"Data inválida."}, Msgs)
        f.txDataEncI.Text = "01/02/2024"
        ' optAbrangencia(0) replaces the CodEmpresa = '0001' test with a "not null or not blank"
        ' condition on CodEmpresa.
        f.optAbrangencia(0).Value = True
        Filial(f.cbFilial, 97)
        Fases(f.lstTpFases, "91-02")
        Escolhe(f.cmdPLst(3), "REL-2")
        Dim r = Emite(f)
        Dim s = "(Not IsNull({CPJ_PROCESSO.CodEmpresa}) OR trim({CPJ_PROCESSO.CodEmpresa})<>'') AND {CPJ_PROCESSO_RECTE.NroFilial} = 97 AND {CPJ_PROCESSO.DataEncerramento} in Date(2024,2,1) to  Date(2024,12,31)" &
                " AND ({CPJ_PROCESSO_FASE.TipoFase} = 9102) AND {CPJ_PROCESSO.Numero} = 'REL-2'"
        Assert.EndsWith("cpjocorrjudic.rpt", r.ReportFileName)
        Assert.Equal(s, r.SelectionFormula)
        ' The three subreports carry the same selection formula as the main report.
        Assert.Equal({"ResDepJud", "ResBloqBanco", "ResBloqBem"}, r.SubRelatorios.Select(Function(x) x.Nome))
        Assert.All(r.SubRelatorios, Sub(x) Assert.Equal(s, x.SeletionFormula))
        Assert.Equal("NomEmpr= 'Empresa Rel'|TpRes= 2|PeriodoEncerramento= '01/02/2024 a 31/12/2024'", Formulas(r))
    End Sub

    <Fact>
    Public Sub Bloqueios()
        Dim f = Abre(New f77BloqueioImp)
        ' With only the initial date filled, the empty final date is refused as invalid.
        f.txDataEntradaI.Text = "01/01/2024"
        Assert.Null(Emite(f))
        Assert.Equal({"Data inválida."}, Msgs)
        f.txDataEntradaF.Text = "30/06/2024"
        ' opBloq(1) selects the bank report. Switching to opBloq(0) at the end selects the assets
        ' report for the same filters.
        f.opBloq(1).Value = True
        f.opSitProc(0).Value = True
        Escolhe(f.cmdPLst(2), "9701")
        Dim r = Emite(f)
        Assert.EndsWith("cpjbloqbanco.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO.DataEntrada} in Date(2024,1,1) to  Date(2024,6,30) AND {CPJ_PROCESSO.CodAdvRecte} = 9701 AND IsNull({CPJ_PROCESSO.DataEncerramento})", r.SelectionFormula)
        Assert.Equal("NomEmpr= 'Empresa Rel'|PeriodoEntrada= '01/01/2024 a 30/06/2024'|Advogado= 'Dr. Rel Recte'", Formulas(r))
        f.opBloq(0).Value = True
        Assert.EndsWith("cpjbloqbem.rpt", Emite(f).ReportFileName)
    End Sub

    ' Closing one report screen leaves the others open.
    <Fact>
    Public Sub ProgramacaoDeAudiencias()
        ' The default instance of another report screen is opened first, so closing f can be shown
        ' to leave it undisposed.
        Dim b = Abre(Global.PrcJud.My.MyProject.Forms.f77BloqueioImp)
        Dim f = Abre(New f77ProgrAudImp)
        f.txDataEntradaI.Text = "30/04/2024" : f.txDataEntradaF.Text = "01/04/2024"
        Assert.Null(Emite(f))
        Assert.Equal({DataInvertida}, Msgs)
        f.txDataEntradaI.Text = "01/04/2024" : f.txDataEntradaF.Text = "30/04/2024"
        ' cmdPLst(2) on this screen fills the CodAdvDefesa term and cmdPLst(3) fills the case
        ' number. The date range filters the hearing date.
        Escolhe(f.cmdPLst(2), "9702")
        Escolhe(f.cmdPLst(3), "REL-1")
        Dim r = Emite(f)
        Assert.EndsWith("cpjaudiencias.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_FASE_AUDIENCIA.DataAudiencia} in Date(2024,4,1) to  Date(2024,4,30) AND {CPJ_PROCESSO.CodAdvDefesa} = 9702 AND {CPJ_PROCESSO.Numero} = 'REL-1'", r.SelectionFormula)
        Assert.Equal("NomEmpr= 'Empresa Rel'|PeriodoEntrada= '01/04/2024 a 30/04/2024'", Formulas(r))
        f.CRTBAR1.CR_ClicaBotao(CType(SAI, CRToolBar80.crEnumTBBotoes))
        Assert.False(b.IsDisposed)
    End Sub

    ' The opening-date range filters the case's opening date, not the publication.
    <Fact>
    Public Sub Prazos()
        Dim f = Abre(New f77ProcPrazosImp)
        f.txeDtVencimentoI.Text = "31/03/2024" : f.txeDtVencimentoF.Text = "01/03/2024"
        Assert.Null(Emite(f))
        Assert.Equal({DataInvertida}, Msgs)
        ' Clearing the due-date range leaves the opening-date range as the only interval, and the
        ' TipoIntervalo text names that interval.
        f.txeDtVencimentoI.Text = "" : f.txeDtVencimentoF.Text = ""
        f.txeDtEntradaI.Text = "01/01/2024" : f.txeDtEntradaF.Text = "31/03/2024"
        Escolhe(f.cmdPLst(2), "9101")
        Dim r = Emite(f)
        Assert.EndsWith("cpjprazos.rpt", r.ReportFileName)
        ' Trim is applied before comparing. The preponderant-claimant condition ends the formula
        ' even though no claimant was picked.
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO.DataEntrada} in Date(2024,1,1) to  Date(2024,3,31) AND {CPJ_PROCESSO_PRAZO.TipoFase} = 9101" &
                     " AND (isNull({CPJ_PROCESSO_RECTE.PREPONDERANTE}) = False AND {CPJ_PROCESSO_RECTE.PREPONDERANTE} <> 0)", r.SelectionFormula.Trim())
        Assert.Equal("NomEmpr= 'Empresa Rel'|TipoIntervalo= 'Intervalo via Data de Abertura do Processo: 01/01/2024 a 31/03/2024'", Formulas(r))
        ' Adding a publication range adds its own DataPublicacao term. With more than one interval
        ' filled, the second formula becomes the generic text.
        f.txeDtPublicacaoI.Text = "01/03/2024" : f.txeDtPublicacaoF.Text = "31/03/2024"
        Assert.Contains(" AND {CPJ_PROCESSO_PRAZO.DataPublicacao} in Date(2024,3,1) to  Date(2024,3,31) AND ", Emite(f).SelectionFormula)
        Assert.Equal("TipoIntervalo= 'Diversos Intervalos de Filtros'", CRRelMgr80.CRGerenciadorRelatorios.LastReport.Formulas(1))
    End Sub

    ' A cancelled case pick list drops the case filter.
    <Fact>
    Public Sub ProcuracaoPreposicao()
        Dim f = Abre(New f77RelProcPrep)
        ' optRel(1) selects the Preposicao report, and the picked case adds the Numero term.
        f.optRel(1).Value = True
        Escolhe(f.cmdPLst(0), "REL-1")
        Dim r = Emite(f)
        Assert.EndsWith("cpjPreposicao.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO.Numero} = 'REL-1'", r.SelectionFormula)
        ' An empty code makes the hook answer -1, and the next report then carries only the
        ' company filter.
        Escolhe(f.cmdPLst(0), "")
        f.optRel(0).Value = True
        r = Emite(f)
        Assert.EndsWith("cpjProcuracao.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001'", r.SelectionFormula)
    End Sub

    <Fact>
    Public Sub DepositosJudiciais()
        Dim f = Abre(New f77ProcDepJud)
        ' Called with no codes, Fases unselects every phase, and the screen refuses with "Nenhuma
        ' fase selecionada!".
        Fases(f.lstTpFases)
        Assert.Null(Emite(f))
        Assert.Equal({"Nenhuma fase selecionada!"}, Msgs)
        Fases(f.lstTpFases, "91-02")
        Filial(f.cbFilial, 97)
        ' Here the two pick lists fill separate bounds, '9701' from cmdPLst(0) and '9702' from
        ' cmdPLst(1).
        Escolhe(f.cmdPLst(0), "9701")
        Escolhe(f.cmdPLst(1), "9702")
        f.opSitProc(1).Value = True
        Dim r = Emite(f)
        Assert.EndsWith("cpjdepjudic.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_PROCESSO.CodEmpresa} = '0001' AND {CPJ_PROCESSO_RECTE.NroFilial} = 97 AND {CPJ_PROCESSO_RECTE.CodLotacao} >= '9701' AND {CPJ_PROCESSO_RECTE.CodLotacao} <= '9702'" &
                     " AND ({CPJ_PROCESSO_FASE.TipoFase} = 9102) AND Not IsNull({CPJ_PROCESSO.DataEncerramento})", r.SelectionFormula)
        Assert.Equal("NomEmpr= 'Empresa Rel'|TpRes= 3", Formulas(r))
    End Sub

    ' Especiais: the three reports of f77Relatorios; typed hearing dates must be real dates.
    <Fact>
    Public Sub Especiais()
        Dim f = Abre(New f77Relatorios)
        ' Day 32 and month 13 make the date invalid. StartsWith allows the message to carry
        ' further text after "Data inválida.".
        f.mskDtIni.Text = "32/13/2024"
        Assert.Null(Emite(f))
        Assert.StartsWith("Data inválida.", Msgs.Single())
        f.mskDtIni.Text = "01/04/2024" : f.mskDtFim.Text = "30/04/2024"
        ' The pick fills both the code box and the caption from the CST_GST_ADVOCACIA fixture row.
        Escolhe(f.cmdPLst(1), "REL01")
        Assert.Equal({"REL01", "Advocacia Rel"}, {f.txCodAdv.Text, f.lblAdvogado.Caption})
        f.opRelat(2).Value = True
        Dim r = Emite(f)
        Assert.EndsWith("RPrgAudT.rpt", r.ReportFileName)
        Assert.Equal("NomEmpr= 'Empresa Rel'", Formulas(r))
        Assert.Equal("{CPJ_FASE_AUDIENCIA.DataAudiencia} >= Date(2024,4,1) AND {CPJ_FASE_AUDIENCIA.DataAudiencia} <= Date(2024,4,30)" &
                     " AND {CST_GST_ADVOCACIA.cadCodAdvocacia} = 'REL01'", r.SelectionFormula)
        f.opRelat(1).Value = True
        ' A blank mask means no initial date, and an empty code removes the law-firm term, leaving
        ' only the upper date bound.
        f.mskDtIni.Text = "__/__/____" : f.txCodAdv.Text = ""
        r = Emite(f)
        Assert.EndsWith("RCompVlrT.rpt", r.ReportFileName)
        Assert.Equal("{CPJ_FASE_AUDIENCIA.DataAudiencia} <= Date(2024,4,30)", r.SelectionFormula)
    End Sub
End Class
