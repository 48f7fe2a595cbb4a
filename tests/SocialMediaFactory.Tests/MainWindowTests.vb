Imports System.IO
Imports SQLite

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class MainWindowTests

    <SetUp>
    Public Sub EmptyHistory()
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.DeleteAll(Of TheHistory)()
        End Using
        File.Delete(MainWindow.TabHistoryPath)
    End Sub

    Private Shared Sub AddShortUrl(input As String, daysAgo As Integer)
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.Insert(New TheHistory With {.OutputType = TheHistory.Output_Type.ShortUrl, .InsertedDate = Date.Now.AddDays(-daysAgo),
                      .Input = input, .Output = "https://is.gd/" & daysAgo, .ShortenServices = "is.gd"})
        End Using
    End Sub

    <Test>
    Public Sub HistoryTabsListTheShortLinksOfTheirRange_AndCopyPutsTheOldLinksOnTheClipboard()
        AddShortUrl("https://example.com/today", 0)
        AddShortUrl("https://example.com/three", 3)
        AddShortUrl("https://example.com/twenty", 20)
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.Insert(New TheHistory With {.OutputType = TheHistory.Output_Type.Webpage, .InsertedDate = Date.Now, .Input = "pw", .Output = "https://page"})
        End Using

        Using window As New MainWindow()
            window.Show()
            window.Tab_ShortenLinkToday_Btn.PerformClick()
            Assert.AreEqual(1, window.ShortenerLinks_DGV.Rows.Count)
            window.Tab_ShortenLink_Last7Days_Btn.PerformClick()
            Assert.AreEqual(2, window.ShortenerLinks_DGV.Rows.Count)
            window.Tab_ShortenLink_Last30Days_Btn.PerformClick()
            Assert.AreEqual(3, window.ShortenerLinks_DGV.Rows.Count)

            window.ShortenerLinks_DGV.ClearSelection()
            For Each row As DataGridViewRow In window.ShortenerLinks_DGV.Rows
                If CStr(row.Cells(0).Value) <> "https://example.com/three" Then row.Selected = True
            Next
            window.ShortenerLinks_CopySelectedLink.PerformClick()
            Dim copied = Clipboard.GetText().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            CollectionAssert.AreEquivalent({"https://example.com/today", "https://example.com/twenty"}, copied)
        End Using
    End Sub

    <Test>
    Public Sub ClosingSavesTheTabHistory_AndTheNextStartRestoresIt()
        Using window As New MainWindow()
            window.Show()
            window.ShortenerLinks_NewLinks_CB.Checked = True
            window.Close()
        End Using
        Assert.AreEqual("ShortenerLinks_NewLinks_CB", File.ReadAllLines(MainWindow.TabHistoryPath)(0))

        Using window As New MainWindow()
            window.Show()
            window.Close()
        End Using
        Assert.AreEqual("ShortenerLinks_NewLinks_CB", File.ReadAllLines(MainWindow.TabHistoryPath)(0))
    End Sub

    <Test>
    Public Sub TheScreensMenuOpensAScreen()
        Using window As New MainWindow()
            StartUp.StartupForm = window
            window.Show()
            window.FileUploaderMenu.PerformClick()
            Dim opened = Application.OpenForms.OfType(Of _FileUploader)().SingleOrDefault()
            Assert.IsNotNull(opened)
            opened.Close()
        End Using
    End Sub

End Class
