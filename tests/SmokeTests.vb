Public Class SmokeTests
    <Fact>
    Public Sub ProgramAssemblyLoads()
        Assert.NotNull(GetType(My.MyApplication).Assembly)
    End Sub
End Class
