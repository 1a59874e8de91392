' Stands in for the CRAudit80 component: the audit trail; CR_Registra writes one row of
' SIS_TRILHA_AUDITORIA. User and company are shared by every instance (screens never set them).
Namespace CRAudit80
    Public Class CRTrilhaAuditoria
        Private Shared sUserID As String = "", sCodEmpresa As String = ""

        Public Property CR_aUserID As String
            Get
                Return sUserID
            End Get
            Set(ByVal Value As String)
                sUserID = If(Value, "")
            End Set
        End Property

        Public Property CR_aCodEmpresa As String
            Get
                Return sCodEmpresa
            End Get
            Set(ByVal Value As String)
                sCodEmpresa = If(Value, "")
            End Set
        End Property

        ''' <summary>Writes the entry; nothing is written while no connection was handed over.</summary>
        Public Sub CR_Registra(ByVal sTexto As String)
            If CRLib80.CRConexao.Conexao Is Nothing Then Exit Sub
            CRLib80.CRConexao.Executa(Nothing, "INSERT INTO SIS_TRILHA_AUDITORIA (DataHora, CodUsuario, CodEmpresa, Estacao, Texto) VALUES (NOW(), ?, ?, ?, ?)",
                                      sUserID, sCodEmpresa, Environment.MachineName, Left(sTexto, 255)).Close()
        End Sub
    End Class
End Namespace
