Imports RenneLin.ComboBox
Imports RenneLin.Panel
Imports RenneLin.TextBox

<TestFixture>
Public Class RenneLinControlsTests

    ''' <summary>Clicks the panel as the mouse does, at a point of its own.</summary>
    Private Class PanelUnderTest
        Inherits ExpandCollapsePanel

        Public Sub ClickAt(x As Integer, y As Integer)
            OnMouseClick(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        End Sub
    End Class

    ''' <summary>Clicks the button part or the text part of the box.</summary>
    Private Class TextboxButtonUnderTest
        Inherits TextboxButton

        Public Sub ClickButton()
            For Each part As Control In Controls
                If Not TypeOf part Is System.Windows.Forms.TextBox AndAlso Not TypeOf part Is Label Then InvokeOnClick(part, EventArgs.Empty)
            Next
        End Sub

        Public Sub ClickText()
            For Each part As Control In Controls
                If TypeOf part Is System.Windows.Forms.TextBox Then InvokeOnClick(part, EventArgs.Empty)
            Next
        End Sub
    End Class

    <Test>
    Public Sub AHeaderClickCollapsesThePanelToItsHeaderAndTheNextOneExpandsIt()
        Using panel As New PanelUnderTest With {.Expanded = True, .ExpandedSize = New Size(182, 136)}
            Dim seen As New List(Of Boolean)
            AddHandler panel.HeaderClick, Sub(s, e) seen.Add(panel.Expanded)

            panel.ClickAt(40, 10)
            Assert.IsFalse(panel.Expanded)
            Assert.AreEqual(New Size(182, 25), panel.Size)

            panel.ClickAt(40, 10)
            Assert.IsTrue(panel.Expanded)
            Assert.AreEqual(New Size(182, 136), panel.Size)
            CollectionAssert.AreEqual({False, True}, seen)
        End Using
    End Sub

    <Test>
    Public Sub AClickBelowTheHeaderNeitherFoldsThePanelNorRaisesHeaderClick()
        Using panel As New PanelUnderTest With {.Expanded = True, .ExpandedSize = New Size(182, 136)}
            Dim raised As Integer = 0
            AddHandler panel.HeaderClick, Sub(s, e) raised += 1

            panel.ClickAt(40, 80)

            Assert.IsTrue(panel.Expanded)
            Assert.AreEqual(136, panel.Height)
            Assert.AreEqual(0, raised)
        End Using
    End Sub

    <Test>
    Public Sub AHeaderClickHandlerThatExpandsThePanelLeavesItExpanded()
        ' The login dialogs' handlers set Expanded = True when a field is empty; the panel has
        ' already turned over when HeaderClick runs, so the handler has the last word.
        Using panel As New PanelUnderTest With {.ExpandedSize = New Size(182, 136), .Expanded = True}
            AddHandler panel.HeaderClick, Sub(s, e) panel.Expanded = True

            panel.ClickAt(40, 10)

            Assert.IsTrue(panel.Expanded)
            Assert.AreEqual(136, panel.Height)
        End Using
    End Sub

    <Test>
    Public Sub TheButtonRaisesBTNButtonClickedAndTheTextPartDoesNot()
        Using box As New TextboxButtonUnderTest With {.Text = "C:\archive.zip"}
            Dim senders As New List(Of Object)
            AddHandler box.BTNButtonClicked, Sub(s, e) senders.Add(s)

            box.ClickText()
            Assert.AreEqual(0, senders.Count)

            box.ClickButton()
            box.ClickButton()
            CollectionAssert.AreEqual({box, box}, senders)
        End Using
    End Sub

    <Test>
    Public Sub AFlatComboBoxTakesATransparentBackColorAndSelectsItsStartIndex()
        ' The designers set BackColor = Transparent before anything else, which Mono allows only
        ' on a drop-down list; StartIndex past the items selects nothing.
        Using combo As New FlatComboBox()
            combo.BackColor = Color.Transparent
            combo.Items.AddRange(New Object() {"Bitmap", "Gif", "Jpeg"})
            combo.StartIndex = 5
            Assert.AreEqual(-1, combo.SelectedIndex)

            combo.StartIndex = 1
            Assert.AreEqual("Gif", combo.SelectedItem)
        End Using
    End Sub

End Class
