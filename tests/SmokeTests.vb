<Collection("host")>
Public Class SmokeTests
    Private ReadOnly Host As HostFixture

    Public Sub New(host As HostFixture)
        Me.Host = host
    End Sub

    <Fact>
    Public Sub HostAnswers()
        Dim browser As New Browser(Host, "")
        browser.Get("/hosts/host.aspx")
        Assert.NotNull(browser.Response)
    End Sub
End Class
