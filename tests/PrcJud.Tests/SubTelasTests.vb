Imports System.Reflection
Imports System.Windows.Forms
Imports PrcJud
Imports VBLibrary

' The case's sub-screens, opened from a shown case as the user does, each driven through its own toolbar.
<Collection("db")>
Public Class SubTelasTests
    Implements IDisposable
    ''' <summary>
    ''' N is created in New and deleted from every child table in Dispose. Fases checks its masked
    ''' display "#####-####-###-##-##-#".
    ''' </summary>
    Private Const N As String = "77712202450201234"
    ''' <summary>
    ''' These indices pick toolbar buttons for Botao. The tests also pass 1, 2 and 7 directly.
    ''' </summary>
    Private Const INCLUI As Short = 3, EDITA As Short = 4, EXCLUI As Short = 5, SALVA As Short = 6
    ''' <summary>
    ''' Msgs records every prompt. Um, Disse and Calado check and consume it.
    ''' </summary>
    Private ReadOnly Msgs As New List(Of String)
    ''' <summary>
    ''' Caso is the default case screen with N selected, and each sub-screen is opened from one of
    ''' its buttons.
    ''' </summary>
    Private ReadOnly Caso As f77CadProcesso

    Public Sub New()
        ' Unlike RelatoriosTests, any FMDI that is not a VB6Form is replaced.
        If Not TypeOf CR77LibView.FMDI Is VB6Form Then CR77LibView.FMDI = New VB6Form
        CRLib80.CRConexao.Conexao = Cnx
        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
        P_EmpLotac = HSIS.CodEmpresa
        J_sCarregaOpcoes()
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
        VB6Methods.MsgBoxResponde = Function(p, b, t)
                                        Msgs.Add(p)
                                        ' Every prompt is answered Yes, so delete confirmations go
                                        ' ahead; Um() then sees exactly that one prompt.
                                        Return MsgBoxResult.Yes
                                    End Function
        ' A user who is no administrator, with the case rights the start-up hands on.
        HSIS.UsrNivel = 1
        ' SemDireitoDeExcluir drops the 3 from this string, and deleting is then refused.
        J_CPJ.I_sPrivilegiosCustom = "1234"
        J_CPJ.P_Priv.Processo = "1234"
        Cnx.Execute("INSERT INTO CPJ_TIPO_FASE (Codigo, Denominacao) VALUES (971, 'Audiência inicial'), (972, 'Recurso')")
        ' The case is created through o77CadProcesso with opening date 10/01/2024.
        ' PedidosTotalNoCaso counts months of interest from that date.
        Call New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(New o77Processo With {.numero = N, .CodEmpresa = "0001", .DataEntrada = "10/01/2024", .TipoCnjTst = 2})
        Caso = Global.PrcJud.My.MyProject.Forms.f77CadProcesso
        VB6Methods.Load6(Caso)
        Caso.Exibe(False, 0)
        Caso.opSitProc(2).Value = True
        Dim g = Caso.grGrid
        ' Row 0 is skipped, as in Linha, and the row whose column 3 shows N is searched for. First
        ' throws if the grid does not list the case.
        g.Row = Enumerable.Range(1, g.Rows - 1).First(Function(r) g.TextMatrix(r, 3) = N)
        Clica(g)
        ' Anything shown while the case was loaded is discarded, so each test starts with no
        ' messages.
        Msgs.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList snapshots the open forms, because unloading changes Application.OpenForms.
        ' Reverse unloads the newest screens before Caso.
        For Each f In Application.OpenForms.OfType(Of VB6Form)().Reverse().ToList()
            VB6Methods.Unload6(f)
        Next
        VB6Methods.MsgBoxResponde = Nothing
        CRLib80.CRLista.Escolha = Nothing
        HSIS.UsrNivel = 0
        J_CPJ.I_sPrivilegiosCustom = ""
        J_CPJ.P_Priv.Processo = ""
        Cnx.Execute("DELETE FROM CPJ_TIPO_FASE WHERE Codigo IN (971, 972)")
        ' Each string ends with the table's key column. The loop appends " = 'N'" to delete this
        ' case's rows everywhere.
        For Each t In {"CPJ_PROCESSO WHERE Numero", "CPJ_PROCESSO_RECTE WHERE Processo", "CPJ_PROCESSO_ADV_RECLAMANTE WHERE Processo", "CPJ_PROCESSO_ADV_DEFESA WHERE Processo", "CPJ_PROCESSO_PEDIDO WHERE Processo", "CPJ_PROCESSO_MOTIVO_RELV WHERE Processo", "CPJ_PROCESSO_FASE WHERE Numero", "CPJ_FASE_AUDIENCIA WHERE Processo", "CPJ_FASE_BLOQUEIOBANCO WHERE Processo", "CPJ_FASE_BLOQUEIOBENS WHERE Processo", "CPJ_FASE_DEPJUDICIAL WHERE Processo", "CPJ_PROCESSO_PRAZO WHERE CodProcesso"}
            Cnx.Execute("DELETE FROM " & t & " = '" & N & "'")
        Next
    End Sub

    Private Shared Sub Clica(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Botao(ByVal f As Object, ByVal b As Short)
        ' f is typed Object, so CRTBAR1 is late bound and one helper drives every screen type.
        f.CRTBAR1.CR_ClicaBotao(CType(b, CRToolBar80.crEnumTBBotoes))
    End Sub

    ' The screen a button opened.
    Private Shared Function Abriu(Of T As Form)(ByVal botao As Control) As T
        Clica(botao)
        ' Last() takes the most recently opened form of type T and throws if the click opened
        ' none.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' The grid row whose column c shows s, clicked; "" when no row shows it.
    Private Shared Function Linha(ByVal g As VB6MSFlexGrid, ByVal c As Integer, ByVal s As String, Optional ByVal fClica As Boolean = True) As Boolean
        For r = 1 To g.Rows - 1
            If g.TextMatrix(r, c) = s Then
                g.Row = r
                If fClica Then Clica(g)
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub Calado()
        Assert.True(Msgs.Count = 0, String.Join(" / ", Msgs))
    End Sub

    ' The message shown first; a screen that puts the focus on a locked box after it also says error 5.
    Private Sub Disse(ByVal s As String)
        ' The assert requires at least one message, and Msgs is cleared so the next check starts
        ' empty.
        Assert.True(Msgs.Count > 0 AndAlso Msgs(0).StartsWith(s) AndAlso Msgs.Skip(1).All(Function(m) m.Contains("Código: 5")), String.Join(" / ", Msgs))
        Msgs.Clear()
    End Sub

    ' In the picker of type T that is open: the grid row showing texto, then Selecionar if still open.
    Private Shared Sub Seleciona(Of T As VB6Form)(ByVal texto As String)
        Dim p = Application.OpenForms.OfType(Of T)().Last()
        Dim g = Todos(p).OfType(Of VB6MSFlexGrid)().First()
        ' Every column is searched, because pickers show codes in different columns and
        ' zero-padded, e.g. "0971".
        For r = 1 To g.Rows - 1
            For k = 0 To g.Cols - 1
                ' GoTo leaves both loops at the first match. Clicking the row may itself close the
                ' picker.
                If g.TextMatrix(r, k) = texto Then g.Row = r : Clica(g) : GoTo Achou
            Next
        Next
        Throw New Exception(texto & " not in picker")
Achou:
        ' Button 2 is pressed only if the picker is still open and visible, since the row click
        ' may already have closed it.
        If Not p.IsDisposed AndAlso p.Visible Then Botao(p, 2)
    End Sub

    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        ' This is a depth-first walk: each control is followed by all its descendants. It finds
        ' the picker's grid and the button inside CRMATR1.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    ' A pick list answered with the row of code cod.
    Private Shared Sub Lista(ByVal botao As Control, ByVal cod As String)
        CRLib80.CRLista.Escolha = Function(t, l) l.ToList().FindIndex(Function(r) r(0) = cod)
        Clica(botao)
        ' Unlike Escolhe in RelatoriosTests, the hook is removed right after the click, so later
        ' pick lists are not answered by it.
        CRLib80.CRLista.Escolha = Nothing
    End Sub

    ' One message shown (a check the screen makes), nothing written.
    Private Sub Um()
        Assert.True(Msgs.Count = 1, String.Join(" / ", Msgs))
        Msgs.Clear()
    End Sub

    Private Shared Function Linhas(ByVal sql As String) As String()
        Dim rs = Cnx.Execute(sql), l As New List(Of String)
        ' Each row's first field is turned into text by concatenating it with "".
        Do While Not rs.EOF : l.Add("" & rs.Fields(0).Value) : rs.MoveNext() : Loop
        Return l.ToArray()
    End Function

    Private Shared Function Conta(ByVal t As String) As Long
        ' For example, "CPJ_PROCESSO_FASE WHERE Numero" becomes SELECT COUNT(*) FROM
        ' CPJ_PROCESSO_FASE WHERE Numero = 'N'.
        Return CLng(Q("SELECT COUNT(*) FROM " & t & " = '" & N & "'"))
    End Function

    ' The phase 7 of 01/02/2024 opened on the phases screen, and the screen that its button opens.
    Private Function DaFase(Of T As Form)(ByVal botao As Func(Of f77CadProcFase, Control)) As T
        ' The phase is inserted by SQL rather than through the screen, so each sub-screen test
        ' starts from a known phase.
        Cnx.Execute("INSERT INTO CPJ_PROCESSO_FASE (Numero, TipoFase, DataFase) VALUES ('" & N & "', 971, '2024-02-01')")
        Dim f = Abriu(Of f77CadProcFase)(Caso.cmdFases)
        Assert.True(Linha(f.grGrid, 0, "01/02/2024"))
        Dim s = Abriu(Of T)(botao(f))
        ' CallByName reaches the controls late bound because each screen is a different type. The
        ' date box may be a mask (FormattedText) or plain text, and the prazo screen names its
        ' type box txTipoFase.
        Dim df = CallByName(s, "txDataFase", CallType.Get)
        Assert.Equal({N, "971", "01/02/2024"}, {CallByName(s, "TxProcesso", CallType.Get).Text, CallByName(s, If(TypeOf s Is f77CadProcPrazo, "txTipoFase", "txCodFase"), CallType.Get).Text, If(TypeOf df Is VB6MaskEdBox, df.FormattedText, df.Text)})
        Return s
    End Function

    <Fact>
    Public Sub Fases()
        Dim f = Abriu(Of f77CadProcFase)(Caso.cmdFases)
        ' TxProcessoEd shows N through the same mask that Format6 applies.
        Assert.Equal({N, VB6Methods.Format6(N, "#####-####-###-##-##-#")}, {f.TxProcesso.Text, f.TxProcessoEd.Text})
        Botao(f, INCLUI)
        f.txDataFase.Text = "01/02/2024"
        ' Saving with no phase type picked yields one message and nothing is written.
        Botao(f, SALVA)
        Um()
        Clica(f.cmdPlst)
        Seleciona(Of f77CadTipoFase)("0971")
        f.txObservacao.Text = "Primeira"
        Botao(f, SALVA)
        ' cmdIncluProximo starts the next insert right after a save.
        Clica(f.cmdIncluProximo)
        Clica(f.cmdPlst)
        Seleciona(Of f77CadTipoFase)("0972")
        f.txDataFase.Text = "01/03/2024"
        Botao(f, SALVA)
        Botao(f, 7)
        Calado()
        ' Only the two saved phases exist for N.
        Assert.Equal(2L, Conta("CPJ_PROCESSO_FASE WHERE Numero"))
        Assert.True(Linha(f.grGrid, 1, "972"))
        Botao(f, EDITA)
        f.txObservacao.Text = "Segunda"
        Botao(f, SALVA)
        Assert.Equal("Segunda", Q("SELECT Observacao1 FROM CPJ_PROCESSO_FASE WHERE Numero = '" & N & "' AND TipoFase = 972"))
        ' After a loaded phase, the next one takes a new date.
        Clica(f.cmdIncluProximo)
        Assert.True(f.txDataFase.Enabled)
        ' A hearing tied to phase 971 is inserted. After the phase is deleted its count is 0, so
        ' the hearing is removed along with the phase.
        Cnx.Execute("INSERT INTO CPJ_FASE_AUDIENCIA (Processo, CodFase, DataFase, DataAudiencia) VALUES ('" & N & "', 971, '2024-02-01', '2024-02-10')")
        Botao(f, 7)
        Assert.True(Linha(f.grGrid, 1, "971"))
        Botao(f, EXCLUI)
        Um()
        Calado()
        Assert.Equal({1L, 0L}, {Conta("CPJ_PROCESSO_FASE WHERE Numero"), Conta("CPJ_FASE_AUDIENCIA WHERE Processo")})
        ' The check runs without a click, so no row is selected when the phase is absent.
        Assert.False(Linha(f.grGrid, 1, "971", False))
    End Sub

    <Fact>
    Public Sub Audiencias()
        Cnx.Execute("INSERT INTO CPJ_MOTIVO_AUDIENCIA (Codigo, Denominacao) VALUES (981, 'Redesignada')")
        Try
            Dim a = DaFase(Of f77CadFaseAudiencia)(Function(f) f.cmdAudiencias)
            Botao(a, INCLUI)
            ' A new hearing starts with the phase's date, 01/02/2024.
            Assert.Equal("01/02/2024", a.txDataAudiencia.FormattedText)
            a.txDataAudiencia.Text = "05/03/2024"
            Botao(a, SALVA)
            Disse("Falta hora")
            a.txHoraAudiencia.Text = "14:30"
            Clica(a.cmdMotAud)
            Seleciona(Of f77CadMotivoAudiencia)("0981")
            a.txObservacao.Text = "Com testemunhas"
            Botao(a, SALVA)
            Calado()
            Assert.True(Linha(a.grGrid, 0, "05/03/2024"))
            Assert.Equal({"14:30", "981", "Redesignada"}, {a.txHoraAudiencia.FormattedText, a.txCodMotivo.Text, a.lblMotivo.Caption})
            Botao(a, EDITA)
            a.txHoraAudiencia.Text = "15:00"
            Botao(a, SALVA)
            ' The hour is stored as "1500", without the colon.
            Assert.Equal("1500", Q("SELECT HoraAudiencia FROM CPJ_FASE_AUDIENCIA WHERE Processo = '" & N & "'"))
            Assert.True(Linha(a.grGrid, 0, "05/03/2024"))
            Botao(a, EXCLUI)
            Um()
            Assert.Equal(0L, Conta("CPJ_FASE_AUDIENCIA WHERE Processo"))
        Finally
            ' The motive row is removed even when an assert fails.
            Cnx.Execute("DELETE FROM CPJ_MOTIVO_AUDIENCIA WHERE Codigo = 981")
        End Try
    End Sub

    <Fact>
    Public Sub BloqueioBancario()
        Dim b = DaFase(Of f77CadFaseBloqueioBanco)(Function(f) f.cmdBloqBanco)
        Botao(b, INCLUI)
        b.txDataBloqueio.Text = "20/03/2024"
        ' Values are typed with a comma decimal. The stored value is compared after replacing ","
        ' with ".", so the check does not depend on ToString's separator.
        b.txValorBloqueado.Text = "2500,75"
        Botao(b, SALVA)
        Disse("Falta Código do Banco")
        Lista(b.cmdCodBanco, "0010001")
        b.txNumeroConta.Text = "123-4"
        Botao(b, SALVA)
        Calado()
        Assert.Equal("2500.75", Q("SELECT ValorBloqueado FROM CPJ_FASE_BLOQUEIOBANCO WHERE Processo = '" & N & "' AND CodBanco = '0010001'").ToString().Replace(",", "."))
        Assert.True(Linha(b.grGrid, 0, "20/03/2024"))
        Botao(b, EDITA)
        b.chkPagto.Value = VBRUN.CheckBoxConstants.vbChecked
        Botao(b, SALVA)
        ' The checked payment box is stored as Pagto 1.
        Assert.Equal("1", CStr(Q("SELECT Pagto FROM CPJ_FASE_BLOQUEIOBANCO WHERE Processo = '" & N & "'")))
        Assert.True(Linha(b.grGrid, 0, "20/03/2024"))
        Botao(b, EXCLUI)
        Um()
        Assert.Equal(0L, Conta("CPJ_FASE_BLOQUEIOBANCO WHERE Processo"))
    End Sub

    <Fact>
    Public Sub BloqueioDeBens()
        Dim b = DaFase(Of f77CadFaseBloqueioBens)(Function(f) f.cmdBloqBens)
        Botao(b, INCLUI)
        b.txNroBem.Text = "B-1"
        b.txNomeBem.Text = "Veículo"
        ' A non-numeric value is refused with one message and nothing is saved.
        b.txValorReal.Text = "dez mil"
        Botao(b, SALVA)
        Um()
        b.txValorReal.Text = "10000"
        b.txValorPenhorado.Text = "8000,5"
        Botao(b, SALVA)
        Calado()
        Assert.Equal("8000.50", Q("SELECT ValorPenhorado FROM CPJ_FASE_BLOQUEIOBENS WHERE Processo = '" & N & "' AND NroBem = 'B-1'").ToString().Replace(",", "."))
        ' The grid's first column shows the phase date, 01/02/2024.
        Assert.True(Linha(b.grGrid, 0, "01/02/2024"))
        Botao(b, EDITA)
        b.txNomeBem.Text = "Caminhão"
        Botao(b, SALVA)
        Assert.Equal("Caminhão", Q("SELECT NomeBem FROM CPJ_FASE_BLOQUEIOBENS WHERE Processo = '" & N & "'"))
        Assert.True(Linha(b.grGrid, 0, "01/02/2024"))
        Botao(b, EXCLUI)
        Um()
        Assert.Equal(0L, Conta("CPJ_FASE_BLOQUEIOBENS WHERE Processo"))
    End Sub

    <Fact>
    Public Sub DepositosJudiciais()
        Cnx.Execute("INSERT INTO CPJ_MOTIVO_DEPOSITO (Codigo, Denominacao) VALUES (982, 'Recursal')")
        Try
            Dim d = DaFase(Of f77CadFaseDepJud)(Function(f) f.cmdDepJud)
            ' Each entry holds date, value and paid flag. The second entry unchecks chkPago, which
            ' makes that deposit unpaid.
            For Each x In {"10/03/2024|1000,50|1", "11/03/2024|200|0"}
                Dim v = x.Split("|"c)
                Botao(d, INCLUI)
                d.txDataDeposito.Text = v(0)
                d.txValor.Text = v(1)
                If v(2) = "0" Then d.chkPago.Value = 0
                ' Saving before a motive is picked must produce "Falta Motivo".
                If Msgs.Count = 0 Then Botao(d, SALVA) : Disse("Falta Motivo")
                Clica(d.cmdMotAud)
                Seleciona(Of f77CadMotivoDeposito)("0982")
                Botao(d, SALVA)
            Next
            Calado()
            Assert.Equal(2L, Conta("CPJ_FASE_DEPJUDICIAL WHERE Processo"))
            Assert.True(Linha(d.grGrid, 0, "11/03/2024"))
            ' The unpaid deposit of 11/03 shows motive 982 and "Crédito".
            Assert.Equal({"982", "Crédito"}, {d.txCodMotivo.Text, d.lblCredDeb.Caption})
            Botao(d, EDITA)
            d.txValor.Text = "300"
            d.chkPago.Value = 1
            Botao(d, SALVA)
            Assert.True(Linha(d.grGrid, 0, "10/03/2024"))
            ' Deleting the 10/03 deposit of 1000,50 leaves only the edited one, now paid at 300,
            ' so the paid sum is 300.00.
            Botao(d, EXCLUI)
            Um()
            Assert.Equal("300.00", Q("SELECT SUM(Valor) FROM CPJ_FASE_DEPJUDICIAL WHERE Pago = 1 AND Processo = '" & N & "'").ToString().Replace(",", "."))
            HSIS.CustomID = "DMS0000"
            ' After button 1 is pressed with CustomID set to "DMS0000", Caso's field and
            ' CPJ_PROCESSO both hold 300,00. The Finally block resets CustomID.
            Botao(d, 1)
            Assert.Equal("300,00", Caso.txValorDepRecursais.Text)
            Assert.Equal("300.00", Q("SELECT ValorDepRecursais FROM CPJ_PROCESSO WHERE Numero = '" & N & "'").ToString().Replace(",", "."))
        Finally
            HSIS.CustomID = ""
            Cnx.Execute("DELETE FROM CPJ_MOTIVO_DEPOSITO WHERE Codigo = 982")
        End Try
    End Sub

    <Fact>
    Public Sub Prazos()
        Dim p = DaFase(Of f77CadProcPrazo)(Function(f) f.cmdPrazos)
        Botao(p, INCLUI)
        Botao(p, SALVA)
        ' Saving with no publication date yields "Data Inválida".
        Disse("Data Inválida")
        p.txDataPublicacao.Text = "01/04/2024"
        ' Prazo code 1 is a 15-day term, so publication on 01/04/2024 gives a due date of 01/04 +
        ' 15 = 16/04/2024. Grid column 2 shows those 15 days.
        Lista(p.cmdPLst, "1")
        Assert.Equal({"1", "Contestação", "16/04/2024"}, {p.txCodigoPrazo.Text, p.lblPrazo.Caption, p.txDataVencimento.FormattedText})
        Botao(p, SALVA)
        Calado()
        Assert.Equal(New Date(2024, 4, 16), Q("SELECT DataVencimento FROM CPJ_PROCESSO_PRAZO WHERE CodProcesso = '" & N & "' AND CodigoPrazo = '1'"))
        Assert.True(Linha(p.grGrid, 0, "1"))
        Assert.Equal("15", p.grGrid.TextMatrix(p.grGrid.Row, 2))
        Botao(p, EDITA)
        p.txDataProtocolo.Text = "10/04/2024"
        Botao(p, SALVA)
        Assert.Equal(New Date(2024, 4, 10), Q("SELECT DataProtocolo FROM CPJ_PROCESSO_PRAZO WHERE CodProcesso = '" & N & "'"))
        Assert.True(Linha(p.grGrid, 0, "1"))
        Botao(p, EXCLUI)
        Um()
        Calado()
        Assert.Equal(0L, Conta("CPJ_PROCESSO_PRAZO WHERE CodProcesso"))
    End Sub

    <Fact>
    Public Sub Reclamantes()
        Dim f = Abriu(Of f77CadReclamante)(Caso.cmdReclamentes)
        Assert.Equal(N, f.TxProcesso.Text)
        Botao(f, INCLUI)
        ' A new claimant starts as a collaborator (chkColab = 1).
        Assert.Equal(1, f.chkColab.Value)
        ' This pick list is matched on column 1, the name, not on the code.
        CRLib80.CRLista.Escolha = Function(t, l) l.ToList().FindIndex(Function(r) r(1) = "João Pereira")
        Clica(Todos(f.CRMATR1).OfType(Of Button)().First())
        CRLib80.CRLista.Escolha = Nothing
        Assert.Equal({"2", "João Pereira"}, {f.txIdentificacao.Text, f.txNomeReclamante.Text})
        Botao(f, SALVA)
        Botao(f, INCLUI)
        ' Unchecking chkColab turns the entry into a third party with identification "1".
        f.chkColab.Value = 0
        Assert.Equal("1", f.txIdentificacao.Text)
        Botao(f, SALVA)
        Disse("Falta nome")
        ' A name containing an apostrophe is saved without any message, as the Calado below shows.
        f.txNomeReclamante.Text = "Terceiro D'Ávila"
        Lista(f.cmdCodLotacao, "0001")
        Lista(f.cmdNroFilial, "1")
        Lista(f.cmdPlist(2), "RJ")
        Assert.Equal({"Administração", "Matriz", "RJ"}, {f.lblLotacaoTerc.Caption, f.lblFilialTerc.Caption, f.txtEndEstado.Text})
        Botao(f, SALVA)
        Calado()
        ' Both rows have Preponderante 0, which is why leaving the screen is refused next. The
        ' third party is stored with CodPessoa 0.
        Assert.Equal({"1|0|0001|0", "2|2|0001|0"}, Linhas("SELECT CONCAT(Identificacao, '|', CodPessoa, '|', CodLotacao, '|', Preponderante) FROM CPJ_PROCESSO_RECTE WHERE Processo = '" & N & "' ORDER BY 1"))
        ' Leaving with no preponderant claimant is refused.
        VB6Methods.Unload6(f)
        Disse("Deve haver um reclamante preponderante")
        Assert.False(f.IsDisposed)
        ' Column 4 of this grid holds the identification.
        Assert.True(Linha(f.grGrid, 4, "2"))
        Botao(f, EDITA)
        f.chkPreponderante.Value = 1
        Botao(f, SALVA)
        ' Marking the collaborator preponderant updates Caso's claimant caption.
        Assert.Equal("João Pereira", Caso.lblReclamante.Caption)
        Assert.True(Linha(f.grGrid, 4, "1"))
        Botao(f, EXCLUI)
        Um()
        ' With the preponderant claimant left, unloading now succeeds without a message.
        VB6Methods.Unload6(f)
        Calado()
        Assert.Equal(1L, Conta("CPJ_PROCESSO_RECTE WHERE Processo"))
    End Sub

    ' Adv. Reclamante and Adv. Defesa: the lawyer picked from f77CadAdvogado, the one-preponderant rule on leaving.
    <Fact>
    Public Sub Advogados()
        Cnx.Execute("INSERT INTO CPJ_ADVOGADO (Codigo, Nome, OAB, Defende) VALUES (991, 'Dra. Reclamante', 'SP991', 2), (992, 'Dr. Reclamante', 'SP992', 2), (993, 'Dra. Defesa', 'SP993', 1), (994, 'Dr. Defesa', 'SP994', 1)")
        Try
            For Each x In {New With {.Botao = CType(Caso.cmdAdvReclam, Control), .Campo = "txcodAdvReclam", .Tabela = "CPJ_PROCESSO_ADV_RECLAMANTE", .Cod = 991, .Caso = Caso.txCodAdvRecte},
                           New With {.Botao = CType(Caso.cmdAdvDefesa, Control), .Campo = "txcodAdvDefesa", .Tabela = "CPJ_PROCESSO_ADV_DEFESA", .Cod = 993, .Caso = Caso.txCodAdvDefesa}}
                Clica(x.Botao)
                ' Each iteration opens a different screen type, so the last VB6Form is taken as
                ' Object and used late bound.
                Dim f As Object = Application.OpenForms.OfType(Of VB6Form)().Last()
                Assert.Equal(N, f.TxProcesso.Text)
                Botao(f, INCLUI)
                ' Saving before a lawyer is picked yields one message.
                Botao(f, SALVA)
                Um()
                For Each c In {x.Cod, x.Cod + 1}
                    If c > x.Cod Then Botao(f, INCLUI)
                    Clica(f.cmdAdvDef)
                    Seleciona(Of f77CadAdvogado)("0" & c)
                    ' Picking the lawyer fills txNumero with that lawyer's OAB, e.g. "SP991" for
                    ' code 991.
                    Assert.Equal("SP" & c, f.txNumero.Text)
                    Botao(f, SALVA)
                Next
                Calado()
                Assert.Equal(2L, Conta(x.Tabela & " WHERE Processo"))
                VB6Methods.Unload6(f)
                ' Two lawyers with none preponderant makes the screen refuse to unload.
                Disse("Deve haver um")
                Assert.True(Linha(f.grGrid, 4, CStr(x.Cod + 1)))
                Botao(f, EDITA)
                f.chkPreponderante.Value = 1
                Botao(f, SALVA)
                ' The preponderant lawyer is copied into the case screen's matching code field.
                Assert.Equal(CStr(x.Cod + 1), x.Caso.Text)
                Assert.True(Linha(f.grGrid, 4, CStr(x.Cod)))
                Botao(f, EDITA)
                f.chkPreponderante.Value = 1
                Botao(f, SALVA)
                VB6Methods.Unload6(f)
                ' Marking the second lawyer preponderant as well is refused on leaving with "Há
                ' mais de um".
                Disse("Há mais de um")
                Assert.True(Linha(f.grGrid, 4, CStr(x.Cod)))
                ' Deleting the first lawyer leaves the other one as the single preponderant, so
                ' the next unload passes and disposes the form.
                Botao(f, EXCLUI)
                Um()
                VB6Methods.Unload6(f)
                Calado()
                Assert.True(f.IsDisposed)
                Assert.Equal(CStr(x.Cod + 1), Q("SELECT codAdv" & If(x.Cod = 991, "Reclam", "Defesa") & " FROM " & x.Tabela & " WHERE Processo = '" & N & "'"))
            Next
        Finally
            Cnx.Execute("DELETE FROM CPJ_ADVOGADO WHERE Codigo BETWEEN 991 AND 994")
        End Try
    End Sub

    <Fact>
    Public Sub PedidosTotalNoCaso()
        Dim f = Abriu(Of f77CadHistPedidos)(Caso.cmdPedidos)
        Assert.Equal(N, f.TxProcesso.Text)
        ' DateDiff("m") counts calendar-month boundaries from the opening date 10/01/2024 to
        ' today.
        Dim meses = DateDiff("m", New Date(2024, 1, 10), Today)
        For Each x In {"1|1500,50", "2|499,50"}
            Dim v = x.Split("|"c)
            Botao(f, INCLUI)
            f.txValorEstimado.Text = v(1)
            ' Only the first pedido tries saving before a number is picked, which produces "Falta
            ' número do pedido".
            If v(0) = "1" Then Botao(f, SALVA) : Disse("Falta número do pedido")
            Lista(f.cmdPLst(1), v(0))
            ' Status "2" shows as "Deferido" in the check below.
            Lista(f.cmdPLst(0), "2")
            Botao(f, SALVA)
        Next
        Calado()
        ' The total is 1500,50 + 499,50 = 2000,00. Interest is 2000 × months × 0.01, so 6 months
        ' gives 120,00.
        Assert.Equal({"2.000,00", VB6Methods.Format6(2000 * meses * 0.01, "#,##0.00")}, {Caso.txValorEstimPedido.Text, Caso.txJuros.Text})
        Assert.Equal("2000.00", Q("SELECT ValorEstimPedido FROM CPJ_PROCESSO WHERE Numero = '" & N & "'").ToString().Replace(",", "."))
        Assert.True(Linha(f.grGrid, 4, "2"))
        Assert.Equal({"Adicional noturno", "Deferido"}, {f.txDescricao.Text, f.lblStatus.Caption})
        Botao(f, EDITA)
        f.txValorEstimado.Text = "1000"
        Botao(f, SALVA)
        ' Editing pedido 2 from 499,50 to 1000 makes the total 1500,50 + 1000 = 2500,50.
        Assert.Equal("2500.50", Q("SELECT ValorEstimPedido FROM CPJ_PROCESSO WHERE Numero = '" & N & "'").ToString().Replace(",", "."))
        Assert.True(Linha(f.grGrid, 4, "1"))
        Botao(f, EXCLUI)
        Um()
        ' Deleting pedido 1 leaves 1.000,00 on the case screen.
        Assert.Equal("1.000,00", Caso.txValorEstimPedido.Text)
        Assert.Equal(1L, Conta("CPJ_PROCESSO_PEDIDO WHERE Processo"))
    End Sub

    <Fact>
    Public Sub MotivoDeRelevancia()
        Dim f = Abriu(Of f77CadMotivoRelv)(Caso.cmdMotivoRel)
        Assert.Equal(N, f.TxProcesso.Text)
        Botao(f, INCLUI)
        ' Saving with no motive picked yields "Falta a descrição".
        Botao(f, SALVA)
        Disse("Falta a descrição")
        Lista(f.cmdPlist, "2")
        Botao(f, SALVA)
        Calado()
        Assert.True(Linha(f.grGrid, 0, "2"))
        Assert.Equal("Repercussão", f.lblMotivo.Caption)
        Botao(f, EDITA)
        ' Editing and saving with no change shows no message.
        Botao(f, SALVA)
        Botao(f, EXCLUI)
        Um()
        Calado()
        Assert.Equal(0L, Conta("CPJ_PROCESSO_MOTIVO_RELV WHERE Processo"))
    End Sub

    ' The rights come from the start-up (I_sPrivilegiosCustom): without the delete right nothing is deleted.
    <Fact>
    Public Sub SemDireitoDeExcluir()
        ' The privilege string is changed before DaFase opens any screen.
        J_CPJ.I_sPrivilegiosCustom = "124"
        Dim p = DaFase(Of f77CadProcPrazo)(Function(f) f.cmdPrazos)
        ' The prazo is inserted directly, and the grid lists it after the toolbar press that
        ' follows.
        Cnx.Execute("INSERT INTO CPJ_PROCESSO_PRAZO (CodProcesso, TipoFase, DataFase, CodigoPrazo, DataPublicacao) VALUES ('" & N & "', 971, '2024-02-01', '2', '2024-04-01')")
        Botao(p, 7)
        Assert.True(Linha(p.grGrid, 0, "2"))
        Botao(p, EXCLUI)
        Disse("Usuário sem privilégio")
        ' The row survives the refused delete.
        Assert.Equal(1L, Conta("CPJ_PROCESSO_PRAZO WHERE CodProcesso"))
    End Sub
End Class
