' Plain classes that Newtonsoft.Json fills from the conversion service's replies. Each reply class
' carries code, status, error, a JToken slot and a data payload. Its read-only properties read
' through data, so data must be populated before they are used or a NullReferenceException
' follows. Status replies hold output as an untyped object, which is parsed into
' JSON_GetStatusOfConversion_Output only once the step is finish.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace JSON

    Public Class JSON_StartaNewConversion
        Public Property code As Integer
        Public Property status As String
        Public Property [error] As String
        Public Property JSON As JToken
        ''' <summary>
        ''' Reads the Integer minutes field and returns it as text through VB's implicit conversion.
        ''' </summary>
        Public ReadOnly Property MinutesRateLeft As String
            Get
                Return data.MinutesRateLeft
            End Get
        End Property
        Public ReadOnly Property JobID As String
            Get
                Return data.JobID
            End Get
        End Property
        Public Property data As JSON_StartaNewConversion_Data
    End Class

    Public Class JSON_StartaNewConversion_Data
        ''' <summary>
        ''' The JSON fields id and minutes map to these names; a null in the reply is skipped,
        ''' leaving Nothing or zero.
        ''' </summary>
        <JsonProperty("id", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property JobID As String
        <JsonProperty("minutes", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MinutesRateLeft As Integer
    End Class

    Public Class JSON_GetStatusOfConversion
        Public Property code As Integer
        Public Property status As String
        Public Property [error] As String
        Public Property JSON As JToken
        Public ReadOnly Property ImageUrl As String
            Get
                ' Only at the finish step is output an object, so its JSON text is parsed again
                ' into the output class to read url; any other step yields Nothing.
                Return If(data.Status = JSON_GetStatusOfConversion_Data.StepEnum.finish, JsonConvert.DeserializeObject(Of JSON_GetStatusOfConversion_Output)(data.output.ToString).url, Nothing)
            End Get
        End Property
        Public ReadOnly Property ImageSize As String
            Get
                ' Picks the largest unit the value reaches and divides by 1024 for each step, e.g.
                ' 1536 becomes 1.50 Kb and 2621440 becomes 2.50 Mb; below 1024 the value is
                ' truncated, so 512.7 gives 512 Bytes.
                Dim FormatSize = Function(Bytes As Double)
                                     Dim formattedSize As String = Nothing
                                     If Bytes >= 1073741824 Then
                                         formattedSize = Format((Bytes / 1024) / 1024 / 1024, "0.00") & " Gb"
                                     ElseIf Bytes >= 1048576 Then
                                         formattedSize = Format((Bytes / 1024) / 1024, "0.00") & " Mb"
                                     ElseIf Bytes >= 1024 Then
                                         formattedSize = Format((Bytes / 1024), "0.00") & " Kb"
                                     ElseIf Bytes < 1024 Then
                                         formattedSize = Fix(Bytes) & " Bytes"
                                     End If
                                     Return formattedSize
                                 End Function
                ' size arrives as a string and CDbl converts it, so a non-numeric size throws;
                ' before the finish step the result is Nothing.
                Return If(data.Status = JSON_GetStatusOfConversion_Data.StepEnum.finish, FormatSize(CDbl(JsonConvert.DeserializeObject(Of JSON_GetStatusOfConversion_Output)(data.output.ToString).size)), Nothing)
            End Get
        End Property
        Public ReadOnly Property ConvertStatus As JSON_GetStatusOfConversion_Data.StepEnum
            Get
                Return data.Status
            End Get
        End Property
        Public ReadOnly Property ProgressPercent As String
            Get
                Return data.ProgressPercent
            End Get
        End Property
        Public ReadOnly Property MinutesRateLeft As String
            Get
                Return data.MinutesRateLeft
            End Get
        End Property
        Public Property data As JSON_GetStatusOfConversion_Data
    End Class

    Public Class JSON_GetStatusOfConversion_Data
        Private Property progressPercentText As String
        ''' <summary>
        ''' The step name in the reply is matched to a StepEnum member; if the field is absent or
        ''' null, Status stays at wait, the enum's zero value.
        ''' </summary>
        <JsonProperty("step", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Status As StepEnum
        <JsonProperty("step_percent", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ProgressPercent As Integer
        <JsonProperty("minutes", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MinutesRateLeft As Integer
        Public Property output As Object 'While converting step, the output field is a string.When the conversion is completed, an output field appears in the output.
        'While converting step output field is a string.
        'Will returns full info about conversion ,when conversion is completed.

        Public Enum StepEnum
            ''' <summary>
            ''' Member order sets the numeric values, with wait as 0, so reordering changes what an
            ''' unset Status means.
            ''' </summary>
            wait
            finish
            convert
            upload
        End Enum
    End Class

    Public Class JSON_GetStatusOfConversion_Output
        Public Property url As String
        Public Property size As String
    End Class


    Public Class JSON_GetConversionAsBase64
        Public Property code As Integer
        Public Property status As String
        Public Property [error] As String
        Public Property JSON As JToken
        Public ReadOnly Property Base64 As String
            Get
                ' Returns the file content still Base64-encoded, exactly as the reply carries it.
                Return data.content
            End Get
        End Property
        Public Property data As JSON_GetConversionAsBase64_Data
    End Class

    Public Class JSON_GetConversionAsBase64_Data
        Public Property id As String
        Public Property encode As String
        Public Property content As String
    End Class

    ''' <summary>
    ''' The same download reply as JSON_GetConversionAsBase64, read as the file's bytes.
    ''' </summary>
    Public Class JSON_GetConversionAsBytesStream
        Public Property code As Integer
        Public Property status As String
        Public Property [error] As String
        Public Property JSON As JToken
        Public ReadOnly Property BytesStream As IO.Stream
            Get
                ' Each read decodes content anew into a fresh MemoryStream positioned at 0, so
                ' callers own and dispose every stream they get; malformed Base64 throws
                ' FormatException.
                Return New IO.MemoryStream(Convert.FromBase64String(data.content))
            End Get
        End Property
        Public Property data As JSON_GetConversionAsBase64_Data
    End Class

    Public Class JSON_ListAllConversions
        Public Property code As Integer
        Public Property status As String
        Public Property [error] As String
        Public Property JSON As JToken
        ''' <summary>
        ''' The reply's data array is bound here instead of to a data property, so this class has no
        ''' data member.
        ''' </summary>
        <JsonProperty("data", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ConversionList As List(Of JSON_ListAllConversions_Datum)
    End Class

    Public Class JSON_ListAllConversions_Datum
        Public Property id As String
        Public Property status As String
        ''' <summary>
        ''' minutes is text here, while the other replies read it as an Integer.
        ''' </summary>
        Public Property minutes As String
        Public Property inputformat As String
        Public Property outputformat As String
        Public Property filename As String
    End Class


End Namespace
