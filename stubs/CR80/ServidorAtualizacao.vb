' Stands in for the vendor's update service (new versions of the modules).
' It publishes no update, so every module and version it is asked about is current (0).
Namespace CRAtualizacao

    Public Class ServidorAtualizacao

        ''' <summary>The update state of module pNroModulo at version pVersao: 0, current.</summary>
        Public Shared Function VerificaAtualizacao(ByVal pNroModulo As Short, ByVal pVersao As String) As Short
            Return 0
        End Function

    End Class

End Namespace
