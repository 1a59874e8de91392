' The marker SQL of the program as CR_Traduz turns it into MariaDB SQL.
Public Class CRSqlTests
    <Theory>
    <InlineData("Codigo = %12 AND X = % -3", "Codigo = 12 AND X = -3")>
    <InlineData("V = #1234,56, W = #7.5, Z = #1,5E-05, P = #True)", "V = 1234.56, W = 7.5, Z = 1.5E-05, P = 1)")>
    <InlineData("D = @05/03/2010 AND H BETWEEN @5/3/2010 14:30 AND @05/03/2010 14:30:15", "D = '2010-03-05' AND H BETWEEN '2010-03-05 14:30:00' AND '2010-03-05 14:30:15'")>
    <InlineData("N = $[O'Brien \ 50% #1 @x [a]]]WHERE M =$[]", "N = 'O''Brien \\ 50% #1 @x [a]'WHERE M =''")>
    <InlineData("UPPER(N) like '%D''AVILA %1 #2 @3/4/2020 $[x]%'", "UPPER(N) like '%D''AVILA %1 #2 @3/4/2020 $[x]%'")>
    <InlineData("(A LEFT JOIN B ON A.x = B.y NULL AND A.z = B.z NULL) WHERE C Is Null AND D = NULL", "(A LEFT JOIN B ON A.x = B.y AND A.z = B.z) WHERE C Is Null AND D = NULL")>
    Public Sub Traduz(ByVal entrada As String, ByVal esperado As String)
        Dim s As New CRSql80.CRSql
        Assert.True(s.CR_Traduz(entrada, False), s.CR_MsgErro)
        Assert.Equal(esperado, s.CR_SQLGerado)
    End Sub

    <Theory>
    <InlineData("D = @31/02/2024")>
    <InlineData("D = @__/__/____")>
    <InlineData("C = %")>
    <InlineData("N = $[abc")>
    Public Sub Recusa(ByVal entrada As String)
        Dim s As New CRSql80.CRSql
        Assert.False(s.CR_Traduz(entrada))
        Assert.NotEqual("", s.CR_MsgErro)
    End Sub
End Class
