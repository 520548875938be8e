Public Class StartTests
    <Fact>
    Public Sub Fixture_OpensTheStandAloneDatabase()
        IxneVikFixture.Init()
        Assert.Equal("mdb", SYS_DBM_TYPE)
    End Sub
End Class
