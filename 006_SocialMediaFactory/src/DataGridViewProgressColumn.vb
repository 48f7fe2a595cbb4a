''' <summary>
''' A grid column whose cells show their value (0 to 100) as a progress bar with the percentage.
''' </summary>
Public Class DataGridViewProgressColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New DataGridViewProgressCell())
    End Sub
End Class

''' <summary>
''' A cell that draws its value, a percentage from 0 to 100, as a bar with the number on it.
''' </summary>
Public Class DataGridViewProgressCell
    Inherits DataGridViewImageCell

    Public Sub New()
        ValueType = GetType(Integer)
    End Sub

    Public Overrides ReadOnly Property DefaultNewRowValue As Object
        Get
            Return 0
        End Get
    End Property

    Private Shared ReadOnly EmptyImage As New Bitmap(1, 1)

    ' An image cell's formatted value must be an image; the bar is drawn from the raw value in Paint.
    Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                                                   valueTypeConverter As System.ComponentModel.TypeConverter,
                                                   formattedValueTypeConverter As System.ComponentModel.TypeConverter,
                                                   context As DataGridViewDataErrorContexts) As Object
        Return EmptyImage
    End Function

    Protected Overrides Sub Paint(g As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer,
                                  cellState As DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String,
                                  cellStyle As DataGridViewCellStyle, advancedBorderStyle As DataGridViewAdvancedBorderStyle,
                                  paintParts As DataGridViewPaintParts)
        Dim percent As Integer = 0
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then
            Integer.TryParse(Convert.ToString(value), percent)
        End If
        percent = Math.Max(0, Math.Min(100, percent))

        ' Background and borders as a plain cell, without the image.
        MyBase.Paint(g, clipBounds, cellBounds, rowIndex, cellState, Nothing, Nothing, errorText, cellStyle, advancedBorderStyle,
                     paintParts And Not DataGridViewPaintParts.ContentForeground)

        Dim bar As New Rectangle(cellBounds.X + 3, cellBounds.Y + 3, cellBounds.Width - 7, cellBounds.Height - 7)
        If bar.Width > 0 AndAlso bar.Height > 0 Then
            Using back As New SolidBrush(Color.FromArgb(230, 236, 245))
                g.FillRectangle(back, bar)
            End Using
            If percent > 0 Then
                Using fill As New SolidBrush(Color.FromArgb(80, 142, 245))
                    g.FillRectangle(fill, bar.X, bar.Y, CInt(bar.Width * percent / 100), bar.Height)
                End Using
            End If
            TextRenderer.DrawText(g, percent.ToString() & "%", cellStyle.Font, bar, cellStyle.ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub
End Class
