Namespace [Enum]

    ''' <summary>
    ''' The country a proxy list is asked for: ProxyListDownload sends the member's name as the country filter.
    ''' </summary>
    Public Enum EnumProxyProvider
        US
        GB
        DE
        FR
        NL
        CA
        RU
        BR
        JP
    End Enum

    ''' <summary>The proxy protocol; the member's name is sent as the list's type.</summary>
    Public Enum EnumProxyType
        http
        https
        socks4
        socks5
    End Enum

    ''' <summary>The anonymity level; the member's name is sent as the list's anon.</summary>
    Public Enum EnumProxyAnon
        Transparent
        Anonymous
        Elite
    End Enum

End Namespace
