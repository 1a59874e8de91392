Imports PrcJud
Imports VBLibrary
Imports CRToolBar80.crEnumTBBotoes

' The case screen f77CadProcesso and its print f77CadProcImp, driven through their own handlers.
<Collection("db")>
Public Class ProcessoTelaTests
    Private Const INCLUI As Short = 3, EDITA As Short = 4, EXCLUI As Short = 5, SALVA As Short = 6, IMPRIME As Short = 8
    Private ReadOnly Msgs As New List(Of String)

    Public Sub New()
        If FMDI Is Nothing Then FMDI = New Windows.Forms.Form
        CRLib80.CRConexao.Conexao = Cnx
        J_sCarregaOpcoes()
        VB6Methods.MsgBoxResponde = Function(p, b, t)
                                        Msgs.Add(p)
                                        Return MsgBoxResult.Yes
                                    End Function
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
    End Sub

    Private Shared Sub Clica(ByVal c As Windows.Forms.Control)
        GetType(Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Botao(ByVal f As Object, ByVal b As Short)
        f.CRTBAR1.CR_ClicaBotao(CType(b, CRToolBar80.crEnumTBBotoes))
    End Sub

    Private Shared Function Abre() As f77CadProcesso
        Dim f As New f77CadProcesso
        VB6Methods.Load6(f)
        f.Exibe(False, 0)
        Return f
    End Function

    ' The numbers (column 3) the grid lists.
    Private Shared Function Lista(ByVal f As f77CadProcesso) As String
        Dim s As New List(Of String)
        For r = 1 To f.grGrid.Rows - 1
            If f.grGrid.TextMatrix(r, 0) <> "" Then s.Add(f.grGrid.TextMatrix(r, 0))
        Next
        Return String.Join(" ", s)
    End Function

    ' Picks the grid row of the number as a user clicks it.
    Private Shared Sub Escolhe(ByVal f As f77CadProcesso, ByVal n As String)
        For r = 1 To f.grGrid.Rows - 1
            If f.grGrid.TextMatrix(r, 3) = n Then f.grGrid.Row = r : Clica(f.grGrid) : Exit Sub
        Next
        Throw New Exception(n & " not in grid")
    End Sub

    Private Shared Sub Reclamante(ByVal n As String, ByVal nome As String, ByVal cpf As String)
        Dim cr As New o77CadReclamante With {.BDConexao = Cnx, .BDClasse = 2}
        cr.Inclui(New o77Reclamante With {.Processo = n, .Identificacao = CStr(cr.Proximo(n)), .NomeReclamante = nome, .CPF = cpf, .CodEmpresa = "0001", .NroFilial = 1, .Preponderante = 1})
    End Sub

    <Fact>
    Public Sub IncluiMostraEditaExclui()
        Const N As String = "00012342520245020001"
        Dim cv As New o77CadVara With {.BDConexao = Cnx, .BDClasse = 2}
        Dim v As New o77Vara With {.CodigoVara = cv.Proximo(), .Denominacao = "3ª Vara do Trabalho"}
        cv.Inclui(v)
        Dim cj As New o77CadJuiz With {.BDConexao = Cnx, .BDClasse = 2}
        Dim j As New o77Juiz With {.Codigo = cj.Proximo(), .Nome = "Dr. Juiz Teste", .CodigoVara = v.CodigoVara}
        cj.Inclui(j)
        Dim f = Abre()
        Botao(f, INCLUI)
        f.chkCnjTst(0).Value = VBRUN.CheckBoxConstants.vbChecked
        Assert.Equal("#######,##,####,#,##,####", f.txNumero.Mask)
        f.txNumero.Text = N
        f.txDataEntrada.Text = "10/01/2024"
        f.txDataEncerramento.Text = "10/01/2025"
        f.txValorEstimPedido.Text = "1000,00"
        f.txValorLiquidado.Text = "500,00"
        f.txComarca.Text = "2"
        f.txRegiao.Text = "15"
        f.txtCodigoVara.Text = CStr(v.CodigoVara)
        f.txCodJuiz.Text = CStr(j.Codigo)
        f.txemail1.Text = "rh@empresa.com"
        Botao(f, SALVA)
        Assert.Equal("", String.Join("|", Msgs))
        Assert.Equal({N, "1", "2024-01-10", "1000.00", "rh@empresa.com"}, {Q("SELECT Numero FROM CPJ_PROCESSO WHERE Numero = '" & N & "'"), CStr(Q("SELECT TipoCnjTst FROM CPJ_PROCESSO")), CDate(Q("SELECT DataEntrada FROM CPJ_PROCESSO")).ToString("yyyy-MM-dd"), Q("SELECT ValorEstimPedido FROM CPJ_PROCESSO").ToString().Replace(",", "."), Q("SELECT Email1 FROM CPJ_PROCESSO")})
        Reclamante(N, "MARIA DA SILVA", "12345678909")
        Cnx.Execute("INSERT INTO CPJ_PROCESSO_FASE (Numero, TipoFase, DataFase) VALUES ('" & N & "', 7, '2024-02-01')")
        Cnx.Execute("INSERT INTO CPJ_FASE_AUDIENCIA (Processo, CodFase, DataFase, DataAudiencia) VALUES ('" & N & "', 7, '2024-02-01', '2024-03-01')")
        Botao(f, CRToolBar80.crEnumTBBotoes.crCRTBAR1Salvar)
        Assert.Equal("", Lista(f))
        f.opSitProc(1).Value = True
        Escolhe(f, N)
        Assert.Equal("", String.Join("|", Msgs))
        Assert.Equal({"Dr. Juiz Teste", "3ª Vara do Trabalho", "Campinas", "15ª Região", "MARIA DA SILVA"}, {f.lblJuiz.Caption, f.txVaraJunta.Text, f.lblComarca.Caption, f.lblRegiao.Caption, f.lblReclamante.Caption})
        ' 12 months of 1 % on 1.000,00
        Assert.Equal({"120,00", "620,00"}, {f.txJuros.Text, f.lblTotal.Caption})
        Botao(f, EDITA)
        f.txDataEncerramento.Text = ""
        f.txValorCustas.Text = "30,5"
        Botao(f, SALVA)
        Assert.Equal({"True", "30.50"}, {CStr(IsDBNull(Q("SELECT DataEncerramento FROM CPJ_PROCESSO"))), Q("SELECT ValorCustas FROM CPJ_PROCESSO").ToString().Replace(",", ".")})
        Msgs.Clear()
        Botao(f, EXCLUI)
        Assert.Single(Msgs)
        For Each t In {"CPJ_PROCESSO WHERE Numero", "CPJ_PROCESSO_RECTE WHERE Processo", "CPJ_PROCESSO_FASE WHERE Numero", "CPJ_FASE_AUDIENCIA WHERE Processo"}
            Assert.Equal(0L, Q("SELECT COUNT(*) FROM " & t & " = '" & N & "'"))
        Next
        Assert.Equal("", Lista(f))
        f.Close()
        cj.Exclui(j)
        cv.Exclui(v)
    End Sub
End Class
