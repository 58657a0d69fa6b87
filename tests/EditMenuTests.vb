''' <summary>
''' Exercises the Edit menu and the toolbar against the text box that has focus. OnPopup is run
''' before each group of asserts because the items' enabled states are checked only after it
''' refreshes them. The clipboard is cleared first, so Paste starts disabled and later reflects what
''' Cut put there.
''' </summary>
Public Class EditMenuTests
    <Fact>
    Public Sub EditMenuCutsCopiesPastesDeletesAndUndoesInTheFocusedBox()
        ClearSettings()
        Using dialogs As New Dialogs()
            Dim form = Start()
            Dim box = form.txtCalcsDescription
            form.ActiveControl = box
            box.Text = "front wheel"
            Clipboard.Clear()

            box.Select(0, 5)
            Run(form.mnuEdit, "OnPopup", EventArgs.Empty)
            Assert.True(form.mnuEditCut.Enabled)
            Assert.True(form.mnuEditCopy.Enabled)
            Assert.True(form.mnuEditClear.Enabled)
            Assert.True(form.mnuEditSelectAll.Enabled)
            Assert.False(form.mnuEditPaste.Enabled)

            form.mnuEditCut.PerformClick()
            Assert.Equal(" wheel", box.Text)
            Assert.Equal("front", Clipboard.GetText())

            ' With the caret at the end and nothing selected, Paste is on and Cut is off.
            box.Select(box.TextLength, 0)
            Run(form.mnuEdit, "OnPopup", EventArgs.Empty)
            Assert.True(form.mnuEditPaste.Enabled)
            Assert.False(form.mnuEditCut.Enabled)
            form.mnuEditPaste.PerformClick()
            ' Paste inserts at the caret, and one Undo removes the whole pasted text.
            Assert.Equal(" wheelfront", box.Text)

            Run(form.mnuEdit, "OnPopup", EventArgs.Empty)
            Assert.True(form.mnuEditUndo.Enabled)
            form.mnuEditUndo.PerformClick()
            Assert.Equal(" wheel", box.Text)

            box.Select(1, 5)
            form.mnuEditCopy.PerformClick()
            Assert.Equal("wheel", Clipboard.GetText())
            ' Clear removes only the selected word, leaving the leading space.
            form.mnuEditClear.PerformClick()
            Assert.Equal(" ", box.Text)

            form.mnuEditSelectAll.PerformClick()
            Assert.Equal(" ", box.SelectedText)

            ' The toolbar: its buttons follow the focused box, and clicking it leaves the focus there.
            Run(form, "ButtonTimers_Tick", Nothing, EventArgs.Empty)
            Assert.True(form.ButtonDelete.Enabled)
            ' The bar cannot take focus, so clicking Delete acts on the box still active and
            ' empties its last space. The next timer tick then turns Delete off.
            Assert.False(form.ButtonBar.CanSelect)
            Run(form.ButtonBar, "OnButtonClick", New ToolBarButtonClickEventArgs(form.ButtonDelete))
            Assert.Equal("", box.Text)
            Run(form, "ButtonTimers_Tick", Nothing, EventArgs.Empty)
            Assert.False(form.ButtonDelete.Enabled)
            form.Hide()
        End Using
    End Sub
End Class
