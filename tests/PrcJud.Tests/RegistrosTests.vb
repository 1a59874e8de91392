Imports System.Reflection
Imports System.Windows.Forms
Imports PrcJud
Imports VBLibrary

' The Cadastro registers, each through its own screen as the user drives it: toolbar, grid, pick lists, pickers.
<Collection("db")>
Public Class RegistrosTests
    Implements IDisposable
    ''' <summary>
    ''' Drives each register screen the way a user does: toolbar buttons found by key on the
    ''' ToolStrip inside CRTBAR1, grid rows clicked through the protected OnClick, and pick lists
    ''' answered by the Escolhe hook. Inclui, Edita, Imprime and Exclui run the same cycle for each
    ''' register: the proposed code is MAX+1, the row is saved and checked, edited, printed filtered
    ''' on its code, then refused deletion while a row uses it and deleted once that row is gone.
    ''' Every prompt lands in Msgs, which Disse and Calado check. Dispose closes every open VB6Form,
    ''' pickers included.
    ''' </summary>
    Private ReadOnly Msgs As New List(Of String)
    ''' <summary>
    ''' Default cleanup for Exclui; it removes the 'USO-CAD' case that most pUso statements insert.
    ''' </summary>
    Private Const Uso As String = "DELETE FROM CPJ_PROCESSO WHERE Numero = 'USO-CAD'"

    Public Sub New()
        CRLib80.CRConexao.Conexao = Cnx
        ' The parent form is replaced unless it is already a VB6Form; ProcessoTelaTests may have
        ' left a plain Form there.
        If Not TypeOf CR77LibView.FMDI Is VB6Form Then CR77LibView.FMDI = New VB6Form
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
        ' Every prompt is recorded and answered Yes, so delete confirmations go through.
        VB6Methods.MsgBoxResponde = Function(p, b, t)
            Msgs.Add(p)
            Return MsgBoxResult.Yes
        End Function
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        VB6Methods.MsgBoxResponde = Nothing
        CRLib80.CRLista.Escolha = Nothing
        ' ToList takes a copy first, since closing a form removes it from OpenForms during the
        ' loop.
        For Each f In Application.OpenForms.OfType(Of VB6Form)().ToList()
            f.Close()
        Next
    End Sub

    ' A toolbar button clicked as the user does: only when enabled.
    Private Shared Sub Tecla(f As Object, k As String)
        ' Items are found by key, such as "SALVA"; the assertion makes a disabled button fail the
        ' test instead of clicking nothing.
        Dim b = CType(f.CRTBAR1.Controls(0), ToolStrip).Items(k)
        Assert.True(b.Enabled, k & " desabilitado")
        b.PerformClick()
    End Sub

    ' The Click (or Enter) a user raises on a control; on a grid, on the row of code c.
    Private Shared Sub Clica(ctl As Control, Optional c As Integer = 0, Optional fEnter As Boolean = False)
        If c > 0 Then
            Dim g = CType(ctl, VB6MSFlexGrid)
            ' Val reads the code column as a number, so "0012" matches 12; First throws when no
            ' row has code c. With c = 0 no row is picked.
            g.Row = Enumerable.Range(1, g.Rows - 1).First(Function(i) Val(g.TextMatrix(i, 0)) = c)
        End If
        ' With fEnter an Enter key press is raised instead of a Click, for fields that act on
        ' Enter, such as the CEP and matrícula fields.
        Dim m = GetType(Control).GetMethod(If(fEnter, "OnKeyDown", "OnClick"), BindingFlags.Instance Or BindingFlags.NonPublic)
        m.Invoke(ctl, {If(fEnter, New KeyEventArgs(Keys.Enter), EventArgs.Empty)})
    End Sub

    ' The only message shown (since the last one) starts with s.
    Private Sub Disse(s As String)
        ' Exactly one prompt since the last clear, and it starts with s; the failure message lists
        ' every prompt. Clearing lets the next check start fresh.
        Assert.True(Msgs.Count = 1 AndAlso Msgs(0).StartsWith(s), String.Join(" / ", Msgs))
        Msgs.Clear()
    End Sub

    Private Sub Calado()
        Assert.True(Msgs.Count = 0, String.Join(" / ", Msgs))
    End Sub

    Private Shared Function Aberta(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Pick lists answer with the row of code c.
    Private Shared Sub Escolhe(c As String)
        ' The hook stays set until another Escolhe or Dispose, so one call can serve several pick
        ' lists.
        CRLib80.CRLista.Escolha = Function(t, l) l.ToList().FindIndex(Function(r) r(0) = c)
    End Sub

    ''' <summary>
    ''' Runs sql with the p values filling its ? markers in order, and returns the value as a
    ''' string.
    ''' </summary>
    Private Shared Function V(sql As String, ParamArray p() As Object) As String
        Return CR_fValorSQL(sql, p)
    End Function

    Private Shared Function Prox(t As String, c As String) As Integer
        ' The next free code is MAX+1, or 1 in an empty table; for example, a MAX of 7 gives 8.
        Return CInt(V("SELECT COALESCE(MAX(" & c & "), 0) + 1 FROM " & t))
    End Function

    Private Shared Function Auditoria() As String
        ' The most recent audit line by Id.
        Return V("SELECT Texto FROM SIS_TRILHA_AUDITORIA ORDER BY Id DESC LIMIT 1")
    End Function

    ' INCLUI proposes the next code; the fields are typed and SALVA writes the row and its audit line.
    Private Function Inclui(f As Object, cx As VB6TextBox, t As String, col As String, preenche As Action) As Integer
        Dim c = Prox(t, col)
        Tecla(f, "INCLUI")
        ' The screen must propose the same next code as Prox.
        Assert.Equal(CStr(c), cx.Text)
        ' preenche may press SALVA itself to check a refusal; Calado below checks only the prompts
        ' after the final SALVA.
        preenche()
        Tecla(f, "SALVA")
        Calado()
        Assert.Equal("1", V("SELECT COUNT(*) FROM " & t & " WHERE " & col & " = ?", c))
        Return c
    End Function

    ' A grid row clicked, EDITA, the fields typed, SALVA.
    Private Sub Edita(f As Object, g As Control, c As Integer, preenche As Action)
        ' The row click loads the record; preenche can check the loaded fields before typing.
        Clica(g, c)
        Tecla(f, "EDITA")
        preenche()
        Tecla(f, "SALVA")
        Calado()
    End Sub

    ' EXCLUI of the row of code c: refused while a row (that pUso inserts) uses it; asked (12) and done once it is gone.
    Private Sub Exclui(f As Object, g As Control, c As Integer, pTabela As String, pUso As String, Optional pSemUso As String = Uso)
        ' pUso is "" when a row using c already exists, as in the escritório test.
        If pUso <> "" Then CR_fAbreSQL(pUso, c)
        Clica(g, c)
        Tecla(f, "EXCLUI")
        Disse("Exclusão não permitida")
        ' pTabela carries its own "= ?", which c fills; the row must still be there.
        Assert.Equal("1", V("SELECT COUNT(*) FROM " & pTabela, c))
        CR_fAbreSQL(pSemUso)
        Clica(g, c)
        Tecla(f, "EXCLUI")
        ' The confirmation is answered Yes by the hook, so the row is then gone.
        Disse("Confirma a exclusão do registro?")
        Assert.Equal("0", V("SELECT COUNT(*) FROM " & pTabela, c))
    End Sub

    ' The report stand-in got the register's report, limited to the row shown.
    Private Shared Sub Imprime(f As Object, g As Control, c As Integer, rpt As String, campo As String)
        Clica(g, c)
        Tecla(f, "IMPRIME")
        Dim r = CRRelMgr80.CRGerenciadorRelatorios.LastReport
        Assert.EndsWith(rpt & ".rpt", r.ReportFileName)
        ' Spaces are removed before comparing; for example "{CPJ_VARA.CodigoVara} = 5" becomes
        ' "{CPJ_VARA.CodigoVara}=5".
        Assert.Equal("{" & campo & "}=" & c, Replace(r.SelectionFormula, " ", ""))
        ' CANCELA must be enabled after printing; Tecla asserts it.
        Tecla(f, "CANCELA")
    End Sub

    <Fact>
    Public Sub Varas()
        Dim f As New f77CadVara
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_VARA", "CodigoVara", Sub() f.txDenominacao.Text = "1ª Vara")
        Assert.Equal("Cad. Varas/Inclui/Código: " & c, Auditoria())
        Edita(f, f.grGrid, c, Sub() f.txDenominacao.Text = "2ª Vara")
        Assert.Equal("2ª Vara", V("SELECT Denominacao FROM CPJ_VARA WHERE CodigoVara = ?", c))
        Imprime(f, f.grGrid, c, "cpjvaras", "CPJ_VARA.CodigoVara")
        ' A judge with code 9999 that points to the vara blocks its deletion until it is removed.
        Exclui(f, f.grGrid, c, "CPJ_VARA WHERE CodigoVara = ?", "INSERT INTO CPJ_JUIZ (Codigo, CodigoVara) VALUES (9999, ?)", "DELETE FROM CPJ_JUIZ WHERE Codigo = 9999")
        Tecla(f, "INCLUI")
        ' A code of "x" is refused with the invalid-value message.
        f.txCodigo.Text = "x"
        f.txDenominacao.Text = "3ª Vara"
        Tecla(f, "SALVA")
        Disse("Valor inválido ou não informado.")
    End Sub

    <Fact>
    Public Sub JuizesComVara()
        ' A vara for the judge to point to, and a judge with no vara, for the display check later.
        Dim vara = Prox("CPJ_VARA", "CodigoVara")
        CR_fAbreSQL("INSERT INTO CPJ_VARA (CodigoVara, Denominacao) VALUES (?, '5ª Vara')", vara)
        Dim semVara = Prox("CPJ_JUIZ", "Codigo")
        CR_fAbreSQL("INSERT INTO CPJ_JUIZ (Codigo, Nome) VALUES (?, 'Dr. Sem Vara')", semVara)
        Dim f As New f77CadJuiz
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_JUIZ", "Codigo", Sub()
            ' The apostrophe is read back intact by the check below.
            f.txNome.Text = "Dra. D'Ávila"
            Clica(f.cmdLetVara)
            ' A click on the vara's row in the picker fills both the code and the name, with no
            ' separate confirm step.
            Clica(Aberta(Of f77CadVara)().grGrid, vara)
            Assert.Equal({CStr(vara), "5ª Vara"}, {f.txtCodigoVara.Text, f.lblCodigoVara.Caption})
        End Sub)
        Assert.Equal("Dra. D'Ávila|" & vara, V("SELECT CONCAT(Nome, '|', CodigoVara) FROM CPJ_JUIZ WHERE Codigo = ?", c))
        Assert.Equal("Cad. Juiz/Inclui/Código: " & c, Auditoria())
        Edita(f, f.grGrid, c, Sub()
            Assert.Equal("5ª Vara", f.lblCodigoVara.Caption)
            f.txtCodigoVara.Text = ""
            ' After a non-code is typed, the vara is picked in the last open vara picker, which
            ' fills both fields again; typing the valid code after that fills the name directly.
            f.txtCodigoVara.Text = "x"
            Clica(Aberta(Of f77CadVara)().grGrid, vara)
            Assert.Equal({CStr(vara), "5ª Vara"}, {f.txtCodigoVara.Text, f.lblCodigoVara.Caption})
            f.txtCodigoVara.Text = ""
            f.txtCodigoVara.Text = CStr(vara)
            Assert.Equal("5ª Vara", f.lblCodigoVara.Caption)
            f.txObservacao.Text = "obs"
        End Sub)
        Assert.Equal("obs", V("SELECT Observacao1 FROM CPJ_JUIZ WHERE Codigo = ?", c))
        ' A judge with no vara, shown after one with, shows none.
        Clica(f.grGrid, c)
        Clica(f.grGrid, semVara)
        Assert.Equal({"", ""}, {f.txtCodigoVara.Text, f.lblCodigoVara.Caption})
        ' The judge without a vara is removed before the delete cycle.
        CR_fAbreSQL("DELETE FROM CPJ_JUIZ WHERE Codigo = ?", semVara)
        Imprime(f, f.grGrid, c, "cpjjuizes", "CPJ_JUIZ.Codigo")
        Exclui(f, f.grGrid, c, "CPJ_JUIZ WHERE Codigo = ?", "INSERT INTO CPJ_PROCESSO (Numero, CodJuiz) VALUES ('USO-CAD', ?)")
        Tecla(f, "INCLUI")
        ' Code "0" is refused as invalid.
        f.txCodigo.Text = "0"
        f.txNome.Text = "Dr. Zero"
        Tecla(f, "SALVA")
        Disse("Valor inválido ou não informado.")
        CR_fAbreSQL("DELETE FROM CPJ_VARA WHERE CodigoVara = ?", vara)
    End Sub

    <Fact>
    Public Sub AdvogadosComEscritorio()
        Dim esc = Prox("CPJ_ESCR_ADVOCACIA", "CodEscritorio")
        ' An office with a fresh code for the lawyer to point to.
        CR_fAbreSQL("INSERT INTO CPJ_ESCR_ADVOCACIA (CodEscritorio, NomeFantasia, RazaoSocial, CodEndereco) VALUES (?, 'S&S', 'Silva & Souza Ltda', 0)", esc)
        Dim f As New f77CadAdvogado
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_ADVOGADO", "Codigo", Sub()
            f.txNome.Text = "Ana O'Neil"
            f.optDefende_001.Value = True
            ' 31022020 is not a date, so the inner SALVA is refused with one prompt; 05032010 is
            ' then saved as 2010-03-05.
            f.mskDIDtEmissao.Text = "31022020"
            Tecla(f, "SALVA")
            Disse("Data inválida.")
            f.mskDIDtEmissao.Text = "05032010"
            ' Estado civil 2 is picked from the list and shown as "Casado".
            Escolhe("2")
            Clica(f.cmdPlist_001)
            Assert.Equal({"2", "Casado"}, {f.txtEstadoCivil.Text, f.lblDenEstadoCivil.Caption})
            Clica(f.cmdBuscaEscritorio)
            Clica(Aberta(Of f77CadEscritAdvocacia)().grEscritAdvocacia, esc)
            Assert.Equal({CStr(esc), "Silva & Souza Ltda"}, {f.txCodEscritorio.Text, f.lblDenEscritorio.Caption})
        End Sub)
        Assert.Equal("Ana O'Neil|1|2010-03-05|2|" & esc, V("SELECT CONCAT_WS('|', Nome, Defende, DIDtEmissao, EstadoCivil, CodEscritorio) FROM CPJ_ADVOGADO WHERE Codigo = ?", c))
        Assert.Equal("Cad. Adv./Inclui/Código: " & c, Auditoria())
        Edita(f, f.grGrid, c, Sub()
            Assert.Equal({"Casado", "05/03/2010"}, {f.lblDenEstadoCivil.Caption, f.mskDIDtEmissao.FormattedText})
            ' Option _002 is saved as Defende 2, replacing the 1 from option _001.
            f.optDefende_002.Value = True
        End Sub)
        Assert.Equal("2", V("SELECT Defende FROM CPJ_ADVOGADO WHERE Codigo = ?", c))
        Imprime(f, f.grGrid, c, "cpjadvogados", "CPJ_ADVOGADO.Codigo")
        Exclui(f, f.grGrid, c, "CPJ_ADVOGADO WHERE Codigo = ?", "INSERT INTO CPJ_PROCESSO (Numero, CodAdvDefesa) VALUES ('USO-CAD', ?)")
        CR_fAbreSQL("DELETE FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", esc)
    End Sub

    <Fact>
    Public Sub EscritoriosComEndereco()
        Dim ende = Prox("CPJ_ENDERECO", "Codigo")
        ' An address with a fresh code for the office to point to.
        CR_fAbreSQL("INSERT INTO CPJ_ENDERECO (Codigo, Logradouro) VALUES (?, 'Rua Direita')", ende)
        Dim f As New f77CadEscritAdvocacia
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_ESCR_ADVOCACIA", "CodEscritorio", Sub()
            f.txNomeFantasia.Text = "Lima Adv."
            f.txRazaoSocial.Text = "Lima Advogados S/S"
            Clica(f.cmdEndereco)
            Clica(Aberta(Of f77CadEndereco)().grGrid, ende)
            Assert.Equal({CStr(ende), "Rua Direita"}, {f.txCodEndereco.Text, f.lblEndereco.Caption})
        End Sub)
        Assert.Equal("Lima Adv.|" & ende, V("SELECT CONCAT(NomeFantasia, '|', CodEndereco) FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", c))
        Assert.Equal("Cad. Escr. Adv/Inclui/Código: " & c, Auditoria())
        ' Lawyer 9999 linked to the new office both shows in its lawyers grid and blocks the
        ' office's deletion, so Exclui gets pUso "" and deletes this lawyer as pSemUso.
        CR_fAbreSQL("INSERT INTO CPJ_ADVOGADO (Codigo, Nome, CodEscritorio) VALUES (9999, 'Beto', ?)", c)
        Edita(f, f.grEscritAdvocacia, c, Sub()
            Assert.Equal({"Rua Direita", "Beto"}, {f.lblEndereco.Caption, f.grAdvogados.TextMatrix(1, 1)})
            f.txEmail.Text = "lima@adv.com"
        End Sub)
        Assert.Equal("lima@adv.com", V("SELECT Email FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", c))
        Imprime(f, f.grEscritAdvocacia, c, "cpjescritorios", "CPJ_ESCR_ADVOCACIA.CodEscritorio")
        Exclui(f, f.grEscritAdvocacia, c, "CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", "", "DELETE FROM CPJ_ADVOGADO WHERE Codigo = 9999")
        Tecla(f, "INCLUI")
        ' An empty code is refused while the screen stays in insert mode, so the code can be
        ' retyped and saved.
        f.txCodigo.Text = ""
        f.txNomeFantasia.Text = "Sem código"
        Tecla(f, "SALVA")
        Disse("Valor inválido ou não informado.")
        ' A code typed over the one proposed is the code saved.
        Dim outro = Prox("CPJ_ESCR_ADVOCACIA", "CodEscritorio") + 10
        f.txCodigo.Text = CStr(outro)
        Tecla(f, "SALVA")
        Assert.Equal("Sem código", V("SELECT NomeFantasia FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", outro))
        CR_fAbreSQL("DELETE FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = ?", outro)
        CR_fAbreSQL("DELETE FROM CPJ_ENDERECO WHERE Codigo = ?", ende)
    End Sub

    <Fact>
    Public Sub EnderecosComCep()
        Dim f As New f77CadEndereco
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_ENDERECO", "Codigo", Sub()
            f.txNumero.Text = "100"
            ' SALVA with no logradouro is refused.
            Tecla(f, "SALVA")
            Disse("Falta nome do logradouro!")
            f.txCEP.Text = "01001000"
            ' Enter on the CEP fills the street, district, city and state.
            Clica(f.txCEP, , True)
            ' The state picked from the list overrides the one the CEP filled, as the stored RJ
            ' shows.
            Escolhe("RJ")
            Clica(f.cmdPLst)
            Assert.Equal({"Praça da Sé", "Sé", "São Paulo", "RJ"}, {f.txLogradouro.Text, f.txBairro.Text, f.txMunicipio.Text, f.txEstado.Text})
        End Sub)
        Assert.Equal("Praça da Sé|100|RJ|01001000", V("SELECT CONCAT_WS('|', Logradouro, Numero, Estado, CEP) FROM CPJ_ENDERECO WHERE Codigo = ?", c))
        Edita(f, f.grGrid, c, Sub() f.txDDD.Text = "11")
        Assert.Equal("11", V("SELECT DDD FROM CPJ_ENDERECO WHERE Codigo = ?", c))
        ' The latest audit line is the edit's, so it reads Edita.
        Assert.Equal("Cad. Endereços/Edita/Código: " & c, Auditoria())
        Imprime(f, f.grGrid, c, "cpjenderecos", "CPJ_ENDERECO.Codigo")
        Exclui(f, f.grGrid, c, "CPJ_ENDERECO WHERE Codigo = ?", "INSERT INTO CPJ_ESCR_ADVOCACIA (CodEscritorio, CodEndereco) VALUES (9999, ?)", "DELETE FROM CPJ_ESCR_ADVOCACIA WHERE CodEscritorio = 9999")
    End Sub

    <Fact>
    Public Sub MotivosDeAudienciaEDeposito()
        Dim fa As New f77CadMotivoAudiencia
        fa.Exibe(False, 0)
        Dim a = Inclui(fa, fa.txCodigo, "CPJ_MOTIVO_AUDIENCIA", "Codigo", Sub() fa.txDenominacao.Text = "Instrução")
        ' This register's grid is grMotAudiencia, not grGrid.
        Edita(fa, fa.grMotAudiencia, a, Sub() fa.txDenominacao.Text = "Conciliação")
        Assert.Equal("Conciliação", V("SELECT Denominacao FROM CPJ_MOTIVO_AUDIENCIA WHERE Codigo = ?", a))
        Assert.Equal("Cad. Motivos Audiências/Edita/Código: " & a, Auditoria())
        Imprime(fa, fa.grMotAudiencia, a, "cpjmotaud", "CPJ_MOTIVO_AUDIENCIA.Codigo")
        Exclui(fa, fa.grMotAudiencia, a, "CPJ_MOTIVO_AUDIENCIA WHERE Codigo = ?", "INSERT INTO CPJ_FASE_AUDIENCIA (Processo, CodFase, DataFase, DataAudiencia, CodMotivo) VALUES ('USO-CAD', 1, '2024-01-01', '2024-02-01', ?)", "DELETE FROM CPJ_FASE_AUDIENCIA WHERE Processo = 'USO-CAD'")
        Dim fd As New f77CadMotivoDeposito
        fd.Exibe(False, 0)
        Dim d = Inclui(fd, fd.txCodigo, "CPJ_MOTIVO_DEPOSITO", "Codigo", Sub() fd.txDenominacao.Text = "Recurso")
        Edita(fd, fd.grGrid, d, Sub() fd.txDenominacao.Text = "Garantia")
        Assert.Equal("Garantia", V("SELECT Denominacao FROM CPJ_MOTIVO_DEPOSITO WHERE Codigo = ?", d))
        Tecla(fd, "INCLUI")
        fd.txCodigo.Text = ""
        fd.txDenominacao.Text = "Sem código"
        Tecla(fd, "SALVA")
        Disse("Valor inválido ou não informado.")
        ' Retyping an existing code is refused as a duplicate.
        fd.txCodigo.Text = CStr(d)
        Tecla(fd, "SALVA")
        Disse("Registro já cadastrado.")
        ' CANCELA leaves insert mode before the print step clicks the grid.
        Tecla(fd, "CANCELA")
        Imprime(fd, fd.grGrid, d, "cpjmotdep", "CPJ_MOTIVO_DEPOSITO.Codigo")
        Exclui(fd, fd.grGrid, d, "CPJ_MOTIVO_DEPOSITO WHERE Codigo = ?", "INSERT INTO CPJ_FASE_DEPJUDICIAL (Processo, CodFase, DataFase, DataDeposito, CodMotivo) VALUES ('USO-CAD', 1, '2024-01-01', '2024-02-01', ?)", "DELETE FROM CPJ_FASE_DEPJUDICIAL WHERE Processo = 'USO-CAD'")
    End Sub

    <Fact>
    Public Sub TiposDeFase()
        Dim f As New f77CadTipoFase
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txCodigo, "CPJ_TIPO_FASE", "Codigo", Sub()
            f.txDenominacao.Text = "Recurso ordinário"
            ' Instância 2 is picked from the list and shown as "2ª Instância".
            Escolhe("2")
            Clica(f.cmdPLst)
            Assert.Equal({"2", "2ª Instância"}, {f.txCodInstancia.Text, f.lblDenInstancia.Caption})
        End Sub)
        Assert.Equal("Recurso ordinário|2", V("SELECT CONCAT(Denominacao, '|', CodInstancia) FROM CPJ_TIPO_FASE WHERE Codigo = ?", c))
        Edita(f, f.grGrid, c, Sub()
            Assert.Equal("2ª Instância", f.lblDenInstancia.Caption)
            f.txObservacao.Text = "prazo de 8 dias"
        End Sub)
        Assert.Equal("Cad. Tipos de Fase/Edita/Código: " & c, Auditoria())
        Imprime(f, f.grGrid, c, "cpjtipofase", "CPJ_TIPO_FASE.Codigo")
        Exclui(f, f.grGrid, c, "CPJ_TIPO_FASE WHERE Codigo = ?", "INSERT INTO CPJ_PROCESSO_FASE (Numero, TipoFase, DataFase) VALUES ('USO-CAD', ?, '2024-01-01')", "DELETE FROM CPJ_PROCESSO_FASE WHERE Numero = 'USO-CAD'")
        Tecla(f, "INCLUI")
        ' "00" is refused like "0".
        f.txCodigo.Text = "00"
        f.txDenominacao.Text = "Fase zero"
        Tecla(f, "SALVA")
        Disse("Valor inválido ou não informado.")
    End Sub

    <Fact>
    Public Sub PrepostosComPessoal()
        Dim f As New f77CadPreposto
        f.Exibe(False, 0)
        Dim ligado = Inclui(f, f.txtCodPreposto, "CPJ_PREPOSTO", "CodPreposto", Sub()
            ' The matrícula is typed into the first TextBox inside CRMATR1, and Enter loads that
            ' person's data into the fields.
            Dim mat = f.CRMATR1.Controls.OfType(Of TextBox)().First()
            mat.Text = "1001"
            Clica(mat, , True)
            Assert.Equal({"Maria da Silva", "10/05/2001", "Casado", "01001-000"}, {f.txtNomeExtenso.Text, f.mskDIDtEmissao.FormattedText, f.lblDenEstadoCivil.Caption, f.mskEndCEP.FormattedText})
        End Sub)
        ' A linked preposto is stored with CodPessoa 1 and no name of its own, while the grid
        ' still shows the person's name.
        Assert.Equal("1|", V("SELECT CONCAT(CodPessoa, '|', COALESCE(NomeExtenso, '')) FROM CPJ_PREPOSTO WHERE CodPreposto = ?", ligado))
        Assert.Equal("Maria da Silva", f.grGrid.TextMatrix(1, 1))
        Dim c = Inclui(f, f.txtCodPreposto, "CPJ_PREPOSTO", "CodPreposto", Sub()
            ' The click on this box lets a name be typed instead of loading a person, and the row
            ' is saved with CodPessoa 0.
            Clica(f.chkUtilizaColaboradorCadastro)
            f.txtNomeExtenso.Text = "Carlos Prado"
            ' 99999999 is refused as a date; the cleared date is then accepted.
            f.mskDIDtEmissao.Text = "99999999"
            Tecla(f, "SALVA")
            Disse("Data inválida.")
            f.mskDIDtEmissao.Text = ""
            f.mskEndCEP.Text = "13010000"
            ' Enter on the CEP fills the street and state, and nationality 20 is shown as
            ' "Estrangeira" on edit.
            Clica(f.mskEndCEP, , True)
            Escolhe("20")
            Clica(f.cmdPlist_002)
        End Sub)
        Assert.Equal("0|Carlos Prado|Avenida Brasil|SP|20", V("SELECT CONCAT_WS('|', CodPessoa, NomeExtenso, EndRua, EndEstado, Nacionalidade) FROM CPJ_PREPOSTO WHERE CodPreposto = ?", c))
        ' This register's audit text begins with its class name.
        Assert.Equal("o77CadPreposto/Inclui/Código: " & c, Auditoria())
        Edita(f, f.grGrid, c, Sub()
            Assert.Equal("Estrangeira", f.lblDenNacionalidade.Caption)
            f.txtEndNumero.Text = "7"
        End Sub)
        Assert.Equal("7", V("SELECT EndNumero FROM CPJ_PREPOSTO WHERE CodPreposto = ?", c))
        Exclui(f, f.grGrid, c, "CPJ_PREPOSTO WHERE CodPreposto = ?", "INSERT INTO CPJ_PROCESSO (Numero, CodPreposto) VALUES ('USO-CAD', ?)")
        ' The linked preposto from the first insert is removed at the end.
        CR_fAbreSQL("DELETE FROM CPJ_PREPOSTO WHERE CodPreposto = ?", ligado)
    End Sub

    <Fact>
    Public Sub Outorgantes()
        Dim f As New f77CadOutorgante
        f.Exibe(False, 0)
        Dim c = Inclui(f, f.txtCodOutorgante, "CPJ_OUTORGANTE", "CodOutorgante", Sub()
            f.txtNomeExtenso.Text = "Rita Alves"
            ' SALVA before a branch is chosen is refused.
            Tecla(f, "SALVA")
            Disse("A filial deve ser informada.")
            Escolhe("1")
            ' Branch 1 shows "Matriz"; the row is saved under company 0001 with state MG.
            Clica(f.cmdPlist_000)
            Assert.Equal("Matriz", f.lblNroFilial.Caption)
            Escolhe("MG")
            Clica(f.cmdPlist_001)
            f.txtDenCargo.Text = "Diretora"
        End Sub)
        Assert.Equal("Rita Alves|0001|1|MG|Diretora", V("SELECT CONCAT_WS('|', NomeExtenso, CodEmpresa, NroFilial, DIEstado, DenCargo) FROM CPJ_OUTORGANTE WHERE CodOutorgante = ?", c))
        Edita(f, f.grGrid, c, Sub() f.txtNroRegProfis.Text = "OAB 123")
        Assert.Equal("OAB 123", V("SELECT NroRegProfis FROM CPJ_OUTORGANTE WHERE CodOutorgante = ?", c))
        Assert.Equal("o77CadOutorgante/Edita/Código: " & c, Auditoria())
        Exclui(f, f.grGrid, c, "CPJ_OUTORGANTE WHERE CodOutorgante = ?", "INSERT INTO CPJ_PROCESSO (Numero, CodOutorgante) VALUES ('USO-CAD', ?)")
    End Sub
End Class
