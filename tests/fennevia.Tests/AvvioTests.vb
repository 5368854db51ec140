Imports Xunit

Public Class AvvioTests
    <Fact>
    Public Sub Il_progetto_dei_test_si_avvia()
        Assert.True(IO.Directory.Exists(AppDomain.CurrentDomain.BaseDirectory))
    End Sub
End Class
