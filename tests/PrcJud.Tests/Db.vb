Imports System.Configuration
Imports PrcJud

' Opens the database of the settings once and hands it to the session, as the start-up does.
Public Class DbFixture
    Public Sub New()
        HSIS.BDConexao = New ADODB.Connection With {.ConnectionString = ConfigurationManager.AppSettings("BDConexao")}
        HSIS.BDConexao.Open()
        HSIS.BDClasse = CShort(ConfigurationManager.AppSettings("BDClasse"))
        HSIS.CodEmpresa = "0001"
    End Sub
End Class

<CollectionDefinition("db")>
Public Class DbCollection
    Implements ICollectionFixture(Of DbFixture)
End Class

Friend Module Db
    Public ReadOnly Property Cnx As ADODB.Connection
        Get
            Return HSIS.BDConexao
        End Get
    End Property

    ' The Err.Number a call raises, 0 when none.
    Function ErrNo(ByVal a As Action) As Integer
        Try
            a()
        Catch
            Return Err.Number
        End Try
        Return 0
    End Function

    ' First column of the first row of a query.
    Function Q(ByVal sql As String) As Object
        Return Cnx.Execute(sql).Fields(0).Value
    End Function
End Module
