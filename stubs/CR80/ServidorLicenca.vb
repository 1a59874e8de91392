' Stands in for the vendor's licence server (client key, crypto key).
' It holds no licence and refuses every request.
Namespace CRLicenca

    Public Class ServidorLicenca

        ''' <summary>The client's key and licensed version. Always refused: False, nothing filled.</summary>
        Public Shared Function BuscaChaveCliente(ByVal pCodCliente As String, ByRef pChave As String, ByRef pVersao As String) As Boolean
            pChave = ""
            pVersao = ""
            Return False
        End Function

        ''' <summary>Checks a crypto key. Always refused.</summary>
        Public Shared Function VerificaChave(ByVal pChave As String) As Boolean
            Return False
        End Function

    End Class

End Namespace
