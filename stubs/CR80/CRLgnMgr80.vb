' Stands in for the CRLgnMgr80 component, a sign-in service: no password store; it answers with the
' profile of the user named in the settings, which the start-up code hands over in CR_Perfil.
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

        Public Function CR_LoginInterno(ByVal sUsuario As String) As CRPerfil
            Return New CRPerfil With {.CR_UserID = CR_Perfil.CR_UserID, .CR_UserNivel = CR_Perfil.CR_UserNivel, .CR_UserNomeNivel = CR_Perfil.CR_UserNomeNivel, .CR_UserPrivilegioNivel = CR_Perfil.CR_UserPrivilegioNivel}
        End Function

        Public Function CR_LoginInternoFlexivel(ByVal sUsuario As String) As CRPerfil
            Return CR_LoginInterno(sUsuario)
        End Function

        ''' <summary>Passwords are not kept by this module, so none is changed.</summary>
        Public Function CR_TrocaSenha(ByVal sUsuario As String) As Boolean
            CRErro80.CRErro.Mostra("A senha do usuário " & sUsuario & " não é mantida por este módulo.", MsgBoxStyle.Information, "Troca de Senha")
            Return False
        End Function
    End Class
End Namespace
