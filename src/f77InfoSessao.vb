Option Strict Off
Option Explicit On

''' <summary>
''' Session information dialog: Form_Load fills its labels from HSIS and the connection record, and
''' OK unloads it.
''' </summary>
Friend Class f77InfoSessao
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Me.Icon = FMDI.Icon
        lblUsuario.Caption = HSIS.UsrNome
        lblNivel.Caption = HSIS.UsrNomeNivel
        lblEmpresa.Caption = HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa
        lblEstacao.Caption = HSIS.NomeEstacao
        lblBanco.Caption = CR_oRegConexao.FonteDados
        ' The version label joins HSIS.VERSAO with the running assembly's version in parentheses.
        lblVersao.Caption = HSIS.VERSAO & " (" & My.Application.Info.Version.ToString & ")"
    End Sub

    Private Sub cmdOK_Click() Handles cmdOK.Click
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub
End Class
