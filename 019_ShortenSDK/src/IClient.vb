' Declares the shortening calls a client offers. There is one method per service that takes the
' long URL and returns that service's parsed reply, and a Shorten dispatcher that picks a service
' by enum and returns only the short link.
Imports ShortenSDK.JSON

Public Interface IClient

    Function Shorten(_Url As String, Server As SClient.ShortenEnum, Optional BitLyAccessToken As String = Nothing, Optional RebrandlyAPIkey As String = Nothing, Optional TinyCCAPIKey As String = Nothing, Optional TinyCCLoginName As String = Nothing) As Task(Of String)

    Function ShortenViaIsgd(_Url As String) As Task(Of JSON_ISGD)

    Function ShortenViaVgd(_Url As String) As Task(Of JSON_ISGD)

    Function TinyUrl(_Url As String) As Task(Of JSON_ISGD)

    Function TurlCa(_Url As String) As Task(Of JSON_ISGD)

    Function TwoGP(_Url As String) As Task(Of JSON_TwoGP)

    Function ShortenViaTeknik(_Url As String) As Task(Of JSON_Teknik)

    ''' <summary>
    ''' When AccessToken is omitted, the placeholder text shown here is what gets sent as the token.
    ''' </summary>
    Function BitLy(_Url As String, Optional AccessToken As String = "YOUR_BITLY_ACCESS_TOKEN") As Task(Of JSON_bitly)

    Function Rebrandly(_Url As String, APIkey As String, Optional Workspace As String = Nothing) As Task(Of JSON_Rebrandly)

    Function TinyCC(_Url As String, apiKey As String, YourLoginName As String) As Task(Of JSON_TinyCC)

    Function ShortenViaSooGd(_Url As String) As Task(Of JSON_ISGD)

End Interface
