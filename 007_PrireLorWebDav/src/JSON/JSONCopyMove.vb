Imports PrireLor.WebDav.JSON

Namespace JSON
Public Class JSONCopyMove

    ''' <summary>
    ''' The response for the copy and move operations without processing XML
    ''' </summary>
    Enum CopyMoveStatus
        ''' <summary>
        ''' The source file has been successfully copied or moved to the destination
        ''' </summary>
        FileCopiedMoved = 0

        ''' <summary>
        ''' If the destination file exists and overwrite is true, the file is successfully overwritten
        ''' </summary>
        FileOverwrited = 1

        ''' <summary>
        ''' If the destination file exists and overwrite is false, no copy is performed.
        ''' </summary>
        FileAlreadyExists = 2
    End Enum

    Property StatusBOOL As Boolean
    ''' <summary>
    ''' Holds a CopyMoveStatus; the explicit values 0, 1 and 2 fix its numeric form, so keep them
    ''' when adding members.
    ''' </summary>
    Property StatusSTR As CopyMoveStatus

End Class
End Namespace
