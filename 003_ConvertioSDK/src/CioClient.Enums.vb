Partial Public Class CioClient
    ''' <summary>
    ''' The status filter of ListAllConversions (also named ConversionStatus), sent as the member name.
    ''' </summary>
    Public Enum statusEnum
        all
        uploading
        converting
        finished
        failed
    End Enum

    ''' <summary>
    ''' The output format of a conversion (also named OutputFormat), sent as the member name.
    ''' </summary>
    Public Enum outputformatEnum
        png
        jpg
        bmp
        gif
        tiff
        pdf
    End Enum
End Class
