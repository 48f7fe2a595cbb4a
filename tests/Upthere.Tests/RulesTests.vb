''' <summary>The rules the calls rest on: query building and reading error replies.</summary>
<TestFixture>
Public Class RulesTests

    <Test>
    Public Sub AsQueryString_SkipsEmpty_EncodesValues()
        Dim q = UTutilities.AsQueryString(New Dictionary(Of String, String) From {{"q", "mp4 title:apple"}, {"t", ""}, {"direct", Nothing}, {"limit", "5"}})
        Assert.AreEqual("q=mp4+title%3Aapple&limit=5", q)
        Assert.AreEqual("", UTutilities.AsQueryString(New Dictionary(Of String, String)))
    End Sub

    <Test>
    Public Sub ReadError_TakesTheServiceMessage_OrTheStatus()
        Assert.AreEqual("object not found", UClient.ReadError("{""error"":""object not found""}", 404))
        Assert.AreEqual("HTTP 502: Bad Gateway", UClient.ReadError("Bad Gateway", 502))
    End Sub
End Class
