' Represents one PDF queued for upload as a DataGridView row. The constructor adds eight cells in
' a fixed order: a checked box, a server choice, the source text, the size, two empty text cells,
' a progress cell starting at 0 and one more empty text cell. It also stores the source, its type,
' a display name and a cancellation token.
Imports System.Threading
Public Class DataGridViewPdfUpRow
    Inherits DataGridViewRow
    Property _Token As CancellationToken
    Property _PdfPath As Object
    Property _PdfPathType As Enums.PdfPathTypeEnum
    Property _PdfName As String
    Property _PdfOutputJsonCls As String
    Property _UploadToServersIndex As Enums.PDFUploadServersEnum
    Property _SavePath As String
    Property _RemoveCompletedOrCancelled As Boolean
    ''' <summary>
    ''' _Token is copied from this source in the constructor, so cancelling cts signals that stored
    ''' token.
    ''' </summary>
    Public cts As New CancellationTokenSource
    Public Sub New _
                (ByVal PDF As Object,
                 ByVal PDFType As Enums.PdfPathTypeEnum,
                 ByVal UploadServer As Enums.PDFUploadServersEnum,
                Optional ByVal ImageFileName As String = Nothing,
                Optional ByVal RemoveCompleted As Boolean = False)
        MyBase.New()

        With Cells
            .Add(New DataGridViewCheckBoxCell With {.Value = True})
            Dim c As New DataGridViewComboBoxCell
            With c
                .Items.AddRange(
                     [Enum].GetValues(GetType(Enums.PDFUploadServersEnum)).
                     Cast(Of Enums.PDFUploadServersEnum).Select(Function(x) x.ToString).ToArray)
                ' The enum is used as a list index, so it selects its own name only if the enum
                ' values count up from zero in declaration order.
                .Value = .Items.Item(UploadServer)
            End With
            Cells.Add(CType(c, DataGridViewCell))
            ' Local and Url sources show their path text, while Stream and Bytes show a label from
            ' TypeString.
            .Add(New DataGridViewTextBoxCell With {.Value = If(PDFType = Enums.PdfPathTypeEnum.Local Or PDFType = Enums.PdfPathTypeEnum.Url, PDF.ToString, TypeString(PDFType))})
            ' The size is computed only when CB_GetPdfSize on _PDFuploader is checked; otherwise
            ' the cell stays empty.
            .Add(New DataGridViewTextBoxCell With {.Value = If(_PDFuploader.CB_GetPdfSize.Checked, FuncCore.IMGsize(PDF, PDFType), String.Empty)})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewProgressCell With {.Value = 0})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
        End With

        _Token = cts.Token
        _PdfPath = PDF
        _PdfPathType = PDFType
        With Me
            ' Only Local and Url sources have a path to take a file name from, so other types get
            ' RandomString10Chart(5) with ".pdf" appended.
            ._PdfName = If(_PdfPathType = Enums.PdfPathTypeEnum.Local Or _PdfPathType = Enums.PdfPathTypeEnum.Url,
                            IO.Path.GetFileName(PDF),
                            ISisFunctions.GenerateRandomString.RandomString10Chart(5) & ".pdf")
            _RemoveCompletedOrCancelled = RemoveCompleted
        End With
    End Sub


    ''' <summary>
    ''' The return type is undeclared (Object), and any type other than Stream or Bytes returns
    ''' Nothing.
    ''' </summary>
    Function TypeString(ByVal typ As Enums.PdfPathTypeEnum)
        Dim y
        Select Case typ
            Case Enums.PdfPathTypeEnum.Stream
                y = "In-Memory"
            Case Enums.PdfPathTypeEnum.Bytes
                y = "In-Bytes"
        End Select
        Return y
    End Function

End Class
