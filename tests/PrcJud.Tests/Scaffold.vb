Public Class ScaffoldTests
    <Fact>
    Public Sub ProgramAssemblyLoads()
        Assert.Equal("PrcJud", GetType(PrcJud.My.MyApplication).Assembly.GetName().Name)
    End Sub
End Class
