Namespace Enumerators
    ''' <summary>What Upload.UploadImage's ImageSource holds.</summary>
    Public Enum UploadType
        ''' <summary>A path of an image file.</summary>
        File
        ''' <summary>The image's bytes.</summary>
        [Byte]
    End Enum
End Namespace
