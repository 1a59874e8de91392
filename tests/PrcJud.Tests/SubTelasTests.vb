Imports System.Reflection
Imports System.Windows.Forms
Imports PrcJud
Imports VBLibrary

' The case's sub-screens, opened from a shown case as the user does, each driven through its own toolbar.
<Collection("db")>
Public Class SubTelasTests
    Implements IDisposable
    Private Const N As String = "00077712320245020001"
    Private Const INCLUI As Short = 3, EDITA As Short = 4, EXCLUI As Short = 5, SALVA As Short = 6
    Private ReadOnly Msgs As New List(Of String)
    Private ReadOnly Caso As f77CadProcesso

    Public Sub New()
        If CR77LibView.FMDI Is Nothing Then CR77LibView.FMDI = New Form
        CRLib80.CRConexao.Conexao = Cnx
        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
        J_sCarregaOpcoes()
        CRRelMgr80.CRGerenciadorRelatorios.MostraPrevia = False
        VB6Methods.MsgBoxResponde = Function(p, b, t)
                                        Msgs.Add(p)
                                        Return MsgBoxResult.Yes
                                    End Function
        ' A user who is no administrator, with the case rights the start-up hands on.
        HSIS.UsrNivel = 1
        J_CPJ.I_sPrivilegiosCustom = "1234"
        Call New o77CadProcesso With {.BDConexao = Cnx, .BDClasse = 2}.Inclui(New o77Processo With {.numero = N, .CodEmpresa = "0001", .DataEntrada = "10/01/2024", .TipoCnjTst = 2})
        Caso = Global.PrcJud.My.MyProject.Forms.f77CadProcesso
        VB6Methods.Load6(Caso)
        Caso.Exibe(False, 0)
        Caso.opSitProc(2).Value = True
        Dim g = Caso.grGrid
        g.Row = Enumerable.Range(1, g.Rows - 1).First(Function(r) g.TextMatrix(r, 3) = N)
        Clica(g)
        Msgs.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.OfType(Of VB6Form)().Reverse().ToList()
            VB6Methods.Unload6(f)
        Next
        VB6Methods.MsgBoxResponde = Nothing
        CRLib80.CRLista.Escolha = Nothing
        HSIS.UsrNivel = 0
        J_CPJ.I_sPrivilegiosCustom = ""
        For Each t In {"CPJ_PROCESSO WHERE Numero", "CPJ_PROCESSO_RECTE WHERE Processo", "CPJ_PROCESSO_ADV_RECLAMANTE WHERE Processo", "CPJ_PROCESSO_ADV_DEFESA WHERE Processo", "CPJ_PROCESSO_PEDIDO WHERE Processo", "CPJ_PROCESSO_MOTIVO_RELV WHERE Processo", "CPJ_PROCESSO_FASE WHERE Numero", "CPJ_FASE_AUDIENCIA WHERE Processo", "CPJ_FASE_BLOQUEIOBANCO WHERE Processo", "CPJ_FASE_BLOQUEIOBENS WHERE Processo", "CPJ_FASE_DEPJUDICIAL WHERE Processo", "CPJ_PROCESSO_PRAZO WHERE CodProcesso"}
            Cnx.Execute("DELETE FROM " & t & " = '" & N & "'")
        Next
    End Sub

    Private Shared Sub Clica(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Botao(ByVal f As Object, ByVal b As Short)
        f.CRTBAR1.CR_ClicaBotao(CType(b, CRToolBar80.crEnumTBBotoes))
    End Sub

    ' The screen a button opened.
    Private Shared Function Abriu(Of T As Form)(ByVal botao As Control) As T
        Clica(botao)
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

    Private Sub Disse(ByVal s As String)
        Assert.True(Msgs.Count = 1 AndAlso Msgs(0).StartsWith(s), String.Join(" / ", Msgs))
        Msgs.Clear()
    End Sub

    <Fact>
    Public Sub Fases()
        Cnx.Execute("INSERT INTO CPJ_TIPO_FASE (Codigo, Denominacao) VALUES (971, 'Audiência inicial')")
        Try
            Dim f = Abriu(Of f77CadProcFase)(Caso.cmdFases)
            Assert.Equal({N, VB6Methods.Format6(N, "#####-####-###-##-##-#")}, {f.TxProcesso.Text, f.TxProcessoEd.Text})
            Botao(f, INCLUI)
            Botao(f, SALVA)
            Disse("")
            Clica(f.cmdPlst)
            Dim p = Application.OpenForms.OfType(Of f77CadTipoFase)().Last()
            Linha(p.grGrid, 0, "971")
            Botao(p, 2)
            f.txDataFase.Text = "01/02/2024"
            f.txObservacao.Text = "Primeira"
            Botao(f, SALVA)
            Calado()
            Assert.Equal("Primeira", Q("SELECT Observacao1 FROM CPJ_PROCESSO_FASE WHERE Numero = '" & N & "' AND TipoFase = 971"))
        Finally
            Cnx.Execute("DELETE FROM CPJ_TIPO_FASE WHERE Codigo = 971")
        End Try
    End Sub
End Class
