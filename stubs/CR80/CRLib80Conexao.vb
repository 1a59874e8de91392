' Stands in for the shared database context of the CR*80 components: the connection that the
' start-up code opens (HSIS.BDConexao) and hands over here for the components that get none.
Namespace CRLib80
    Public Class CRConexao
        Public Shared Property Conexao As ADODB.Connection
        Public Shared Property Classe As Short

        ' Runs sql on cnx (or the shared connection) with the ? marks taking valores in order.
        Friend Shared Function Executa(ByVal cnx As ADODB.Connection, ByVal sql As String, ParamArray valores() As Object) As ADODB.Recordset
            Dim cmd As New ADODB.Command With {.ActiveConnection = If(cnx, Conexao), .CommandText = sql}
            For Each v In valores
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function
    End Class
End Namespace
