''' <summary>The rules the calls rest on: query building, request signing, reading error replies.</summary>
<TestFixture>
Public Class RulesTests

    <Test>
    Public Sub AsQueryString_RepeatsKeys_SkipsEmpty_Escapes()
        Dim q = CdYutilities.AsQueryString({New KeyValuePair(Of String, String)("public_ids[]", "a/b c"),
                                            New KeyValuePair(Of String, String)("public_ids[]", "d"),
                                            New KeyValuePair(Of String, String)("next_cursor", Nothing),
                                            New KeyValuePair(Of String, String)("tags", "true")})
        Assert.AreEqual("public_ids%5B%5D=a%2Fb%20c&public_ids%5B%5D=d&tags=true", q)
        Assert.AreEqual("", CdYutilities.AsQueryString(New Dictionary(Of String, String)))
    End Sub

    <Test>
    Public Sub SignParameters_SortsSkipsUnsignedAndAppendsSecret()
        ' The service's documented example: "public_id=sample_image&timestamp=1315060510" + secret "abcd".
        Dim p As New Dictionary(Of String, String) From {{"timestamp", "1315060510"}, {"api_key", "1234"}, {"file", "x"}, {"folder", ""}, {"public_id", "sample_image"}}
        Assert.AreEqual("b4ad47fb4e25c7bf5f92a20089f9db59bc302313", CdYutilities.SignParameters(p, "abcd"))
    End Sub

    <Test>
    Public Sub ReadError_TakesTheServiceMessage_OrTheStatus()
        Assert.AreEqual("Resource not found - x", CClient.ReadError("{""error"":{""message"":""Resource not found - x""}}", 404).Message)
        Assert.AreEqual("HTTP 502: Bad Gateway", CClient.ReadError("Bad Gateway", 502).Message)
    End Sub
End Class
