' Wraps each URL-shortening service in an async method. Most services build a request task with
' CL(Of T).CreateTask from a service address and the long URL, then await it through
' CreateShortener. Rebrandly and TinyCC instead fill dictionaries on a reply object and let that
' object send itself. Shorten switches on ShortenEnum, calls the matching method and reads the
' short link from the field that service's reply type uses.
Imports ShortenSDK.JSON
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports AppCore

Public Class SClient
    Implements IClient
    ''' <summary>
    ''' Shared by all instances, so every Key call draws from one random sequence.
    ''' </summary>
    Protected Shared RandomCharactar As New Random

    Private Class ResultHolder
        Public Property Text As String
        Public Property Holder As ValueBox
    End Class

    Private Class ValueBox
        Public Property Value As String
    End Class

    ''' <summary>
    ''' Each member maps to exactly one case in Shorten. A value outside these members falls through
    ''' to the exception at the end of Shorten.
    ''' </summary>
    Public Enum ShortenEnum
        IsGd
        Vgd
        TinyUrl
        TurlCa
        TwoGP
        Teknik
        BitLy
        Rebrandly
        TinyCC
        SooGd
    End Enum

    Public Async Function ShortenViaIsgd(_Url As String) As Task(Of JSON_ISGD) Implements IClient.ShortenViaIsgd

        ' This address has no {0} slot, so where the long URL goes is decided inside CreateTask.
        Return Await CreateShortener(JSON_ISGD.CL(Of JSON_ISGD).CreateTask("https://is.gd/create.php?format=json", _Url))
    End Function

    Public Async Function ShortenViaVgd(_Url As String) As Task(Of JSON_ISGD) Implements IClient.ShortenViaVgd

        Return Await CreateShortener(JSON_ISGD.CL(Of JSON_ISGD).CreateTask("https://v.gd/create.php?format=json", _Url))
    End Function

    Public Async Function TinyUrl(_Url As String) As Task(Of JSON_ISGD) Implements IClient.TinyUrl

        Return Await CreateShortener(JSON_ISGD.CL(Of JSON_ISGD).CreateTask("http://tinyurl.com/api-create.php?format=json&url={0}", _Url))
    End Function

    Public Async Function TurlCa(_Url As String) As Task(Of JSON_ISGD) Implements IClient.TurlCa

        Return Await CreateShortener(JSON_ISGD.CL(Of JSON_ISGD).CreateTask("http://turl.ca/api.php?not_recursive&unique&n=&url={0}&format=json", _Url))
    End Function

    Public Async Function ShortenViaTeknik(_Url As String) As Task(Of JSON_Teknik) Implements IClient.ShortenViaTeknik

        ' The short link of the reply's result is also placed into its shorturl.
        Dim reply = Await CreateShortener(JSON_Teknik.CL(Of JSON_Teknik).CreateTask("https://t.ekn.io/shorten?url={0}", _Url))
        If reply.result IsNot Nothing Then reply.shorturl = reply.result.shortUrl
        Return reply
    End Function

    Public Async Function TwoGP(_Url As String) As Task(Of JSON_TwoGP) Implements IClient.TwoGP

        Return Await CreateShortener(JSON_TwoGP.CL(Of JSON_TwoGP).CreateTask("2.gp/api/create?format=json&longurl={0}", _Url))
    End Function

    Public Async Function BitLy(_Url As String, Optional AccessToken As String = "YOUR_BITLY_ACCESS_TOKEN") As Task(Of JSON_bitly) Implements IClient.BitLy

        ' The token is joined into the address text before CreateTask sees it, leaving only {0}
        ' for the long URL.
        Return Await CreateShortener(JSON_bitly.CL(Of JSON_bitly).CreateTask("https://api-ssl.bitly.com/v3/shorten?access_token=" & AccessToken & "&longUrl={0}&format=json", _Url))
    End Function

    Public Async Function Rebrandly(_Url As String, APIkey As String, Optional Workspace As String = Nothing) As Task(Of JSON_Rebrandly) Implements IClient.Rebrandly

        ' Rebrandly gets the long URL as request data and the key as an "apikey" header.
        ' BeginShort on this same object sends the call and returns the filled reply.
        Dim st As New JSON_Rebrandly
        st.reqdata.Add("destination", _Url)
        st.headerData.Add("apikey", APIkey)

        ' With no workspace, the header is left out entirely rather than sent empty.
        If Workspace IsNot Nothing Then st.headerData.Add("workspace", Workspace)

        Return Await st.BeginShort()

    End Function

    Public Async Function TinyCC(_Url As String, apiKey As String, YourLoginName As String) As Task(Of JSON_TinyCC) Implements IClient.TinyCC

        ' TinyCC receives URL, login and key together in one shorten dictionary, which the
        ' object's own Shorten sends.
        Dim js As New JSON_TinyCC
        js.shorten.Add("longUrl", _Url)
        js.shorten.Add("login", YourLoginName)
        js.shorten.Add("apiKey", apiKey)

        Return Await js.Shorten()
    End Function

    Public Async Function ShortenViaSooGd(_Url As String) As Task(Of JSON_ISGD) Implements IClient.ShortenViaSooGd

        Return Await CreateShortener(JSON_ISGD.CL(Of JSON_ISGD).CreateTask("https://soo.gd/create.php?format=json", _Url))
    End Function

    ''' <summary>
    ''' Runs a request made by CL(Of T).CreateTask and gives its reply.
    ''' </summary>
    Private Async Function CreateShortener(Of T)(request As Task(Of T)) As Task(Of T)
        Return Await request
    End Function

    Private Function Key(k As Integer) As String
        ' Builds a k-character string. Repeat yields the table string k times and each copy gives
        ' one character at a random index, so k = 0 gives an empty string and characters may
        ' repeat.
        Return New String(Enumerable.Repeat(StringTable.ReadString(47), k).Select(Function(chars) chars(RandomCharactar.Next(chars.Length))).ToArray())
    End Function

    Public Async Function Shorten(_Url As String, Server As ShortenEnum, Optional BitLyAccessToken As String = Nothing, Optional RebrandlyAPIkey As String = Nothing, Optional TinyCCAPIKey As String = Nothing, Optional TinyCCLoginName As String = Nothing) As Task(Of String) Implements IClient.Shorten

        ' Each case calls its service and picks that reply type's link field: data.url for BitLy,
        ' shortUrl for Rebrandly, short_url for TinyCC, and shorturl for the rest.
        Select Case Server
            Case ShortenEnum.BitLy
                Return (Await BitLy(_Url, BitLyAccessToken.IfNullOrEmptyThanDefault())).data.url

            Case ShortenEnum.IsGd
                Return (Await ShortenViaIsgd(_Url)).shorturl

            Case ShortenEnum.Rebrandly
                ' No workspace is passed here, so Shorten never sends that header.
                Return (Await Rebrandly(_Url, RebrandlyAPIkey.IfNullOrEmptyThanDefault())).shortUrl

            Case ShortenEnum.Teknik
                ' shorturl is filled by ShortenViaTeknik only when the reply had a result.
                Return (Await ShortenViaTeknik(_Url)).shorturl

            Case ShortenEnum.TinyCC
                Return (Await TinyCC(_Url, TinyCCAPIKey.IfNullOrEmptyThanDefault(), TinyCCLoginName.IfNullOrEmptyThanDefault())).short_url

            Case ShortenEnum.TinyUrl
                Return (Await TinyUrl(_Url)).shorturl

            Case ShortenEnum.SooGd
                Return (Await ShortenViaSooGd(_Url)).shorturl

            Case ShortenEnum.TurlCa
                Return (Await TurlCa(_Url)).shorturl

            Case ShortenEnum.TwoGP
                Return (Await TwoGP(_Url)).shorturl

            Case ShortenEnum.Vgd
                Return (Await ShortenViaVgd(_Url)).shorturl
        End Select

        ' Reached only when Server holds a number with no matching member, since every member
        ' returns above. ToString then gives that number.
        Throw New ArgumentOutOfRangeException(If(Server.ToString(), "null") & " not an shorten option!")

    End Function
End Class
