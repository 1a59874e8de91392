' Stands in for the CRLgnMgr80 component, a sign-in service: no password store; a plain modal dialog
' (user name prefilled, password, OK/Cancel) answers with the profile of the user named in the
' settings, which the start-up code hands over in CR_Perfil.
Imports System.Windows.Forms

Namespace CRLgnMgr80
    Public Class CRPerfil
        Public CR_UserID As String = ""
        Public CR_UserNivel As Short
        Public CR_UserNomeNivel As String = ""
        Public CR_UserPrivilegioNivel As String = ""
    End Class

    Public Class CRGerenciadorLogin
        ''' <summary>The profile of the user of the settings.</summary>
        Public CR_Perfil As New CRPerfil

        ''' <summary>Set by tests only: answers the dialog (title, profile offered) with the profile signed in, Nothing for Cancel.</summary>
        Public Shared Responde As Func(Of String, CRPerfil, CRPerfil)
        Private Shared sAberto As Boolean

        Public Function CR_LoginInterno(ByVal sUsuario As String) As CRPerfil
            Return Dialogo("Login", sUsuario, False)
        End Function

        Public Function CR_LoginInternoFlexivel(ByVal sUsuario As String) As CRPerfil
            Return Dialogo("Login", sUsuario, False)
        End Function

        ''' <summary>True when the new password was typed twice alike (nothing is stored).</summary>
        Public Function CR_TrocaSenha(ByVal sUsuario As String) As Boolean
            Return Dialogo("Troca de Senha", sUsuario, True) IsNot Nothing
        End Function

        ' One dialog at a time: a call while one is open (a timer tick) is cancelled.
        Private Function Dialogo(ByVal sTitulo As String, ByVal sUsuario As String, ByVal fTroca As Boolean) As CRPerfil
            Dim p As New CRPerfil With {.CR_UserID = If(sUsuario = "", CR_Perfil.CR_UserID, sUsuario), .CR_UserNivel = CR_Perfil.CR_UserNivel, .CR_UserNomeNivel = CR_Perfil.CR_UserNomeNivel, .CR_UserPrivilegioNivel = CR_Perfil.CR_UserPrivilegioNivel}
            If sAberto Then Return Nothing
            If Responde IsNot Nothing Then Return Responde(sTitulo, p)
            Dim f As New Form With {.Text = sTitulo, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False, .ClientSize = New Drawing.Size(300, 130)}
            Dim tUsr As New TextBox With {.Text = p.CR_UserID, .Left = 110, .Top = 12, .Width = 170, .ReadOnly = fTroca}
            Dim tSenha As New TextBox With {.UseSystemPasswordChar = True, .Left = 110, .Top = 42, .Width = 170}
            Dim tConf As New TextBox With {.UseSystemPasswordChar = True, .Left = 110, .Top = 72, .Width = 170, .Visible = fTroca}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Left = 120, .Top = 100}
            Dim cancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Left = 205, .Top = 100}
            f.Controls.AddRange(New Control() {New Label With {.Text = "Usuário:", .Left = 12, .Top = 15}, tUsr, New Label With {.Text = If(fTroca, "Nova senha:", "Senha:"), .Left = 12, .Top = 45},
                                tSenha, New Label With {.Text = "Confirmação:", .Left = 12, .Top = 75, .Visible = fTroca}, tConf, ok, cancela})
            f.AcceptButton = ok : f.CancelButton = cancela
            sAberto = True
            Try
                Do
                    If f.ShowDialog() <> DialogResult.OK OrElse Trim(tUsr.Text) = "" Then Return Nothing
                Loop While fTroca AndAlso (tSenha.Text = "" OrElse tSenha.Text <> tConf.Text)
                p.CR_UserID = Trim(tUsr.Text)
                Return p
            Finally
                sAberto = False
                f.Dispose()
            End Try
        End Function
    End Class
End Namespace
