' Routes menu, toolbar, text-box and timer events of the wheel form to the form's file, print,
' edit, page and database routines. Menu items are told apart by their caption and toolbar buttons
' by their tooltip, so each Select Case compares the sender's text against the known controls at
' run time. The nine numeric text boxes share one set of handlers: entering passes the box to
' _em.SelectAll, key presses are filtered through Common.OnlyNumericKeys, and leaving reformats
' the text with Common.FormatNumberEx before calling Calculate. A timer polls _em against the
' active control and keeps the toolbar's edit buttons enabled to match.
Option Strict Off
Option Explicit On
Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prompts for the rim's asymmetrical offset, offering the current Tag as the default answer,
    ''' so Tag must hold the bare formatted number while Text carries the captioned display.
    ''' </summary>
    Private Sub lblRimAsymmetricalOffset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblRimAsymmetricalOffset.Click
        Dim strInput As String
        Try
            strInput = InputBox("Enter a new asymmetrical offset in mm. (Left +/- Right)", _AppName, CStr(lblRimAsymmetricalOffset.Tag))
            ' Only numeric answers are stored; a cancelled prompt or text such as "abc" leaves
            ' both Tag and Text as they were.
            If IsNumeric(strInput) Then
                lblRimAsymmetricalOffset.Tag = Common.FormatNumberEx(strInput, _intDecimals)
                lblRimAsymmetricalOffset.Text = "Asymmetrical offset: " & Common.FormatNumberEx(strInput, _intDecimals) & " mm"
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' Calculate sits in Finally so the results are refreshed even when the answer was
            ' rejected or an error was reported.
            Calculate()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both Click and Popup of every listed menu item. The sender's caption
    ''' picks the branch, so two items with the same text would both run the first matching case,
    ''' while a caption changed at run time still matches because each Case reads the current Text.
    ''' </summary>
    Private Sub mnuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdit.Click, mnuEdit.Popup, mnuHelpNews.Click, mnuHelpNews.Popup, mnuHelpTalbeNor.Click, mnuHelpTalbeNor.Popup, mnuHelpCheckForUpdates.Click, mnuHelpCheckForUpdates.Popup, mnuHelpAbout.Click, mnuHelpAbout.Popup, mnuViewCalcs.Click, mnuViewCalcs.Popup, mnuViewSpokes.Click, mnuViewSpokes.Popup, mnuViewHub.Click, mnuViewHub.Popup, mnuViewRim.Click, mnuViewRim.Popup, mnuHelpContents.Click, mnuHelpContents.Popup, mnuFileNew.Click, mnuFileNew.Popup, mnuFileOpen.Click, mnuFileOpen.Popup, mnuFileSave.Click, mnuFileSave.Popup, mnuFileSaveAs.Click, mnuFileSaveAs.Popup, mnuFilePrint.Click, mnuFilePrint.Popup, mnuFilePrintPreview.Click, mnuFilePrintPreview.Popup, mnuFileExit.Click, mnuFileExit.Popup, mnuEditUndo.Click, mnuEditUndo.Popup, mnuEditCut.Click, mnuEditCut.Popup, mnuEditCopy.Click, mnuEditCopy.Popup, mnuEditPaste.Click, mnuEditPaste.Popup, mnuEditClear.Click, mnuEditClear.Popup, mnuEditSelectAll.Click, mnuEditSelectAll.Popup, mnuHelpOrderNow.Click, mnuHelpOrderNow.Popup, mnuDatabaseRefresh.Click, mnuDatabaseRefresh.Popup, mnuDatabaseAddHub.Click, mnuDatabaseAddHub.Popup, mnuDatabaseAddRim.Click, mnuDatabaseAddRim.Popup, mnuDatabaseDownload.Click, mnuDatabaseDownload.Popup, mnuMRU4.Click, mnuMRU4.Popup, mnuMRU1.Click, mnuMRU1.Popup, mnuMRU2.Click, mnuMRU2.Popup, mnuMRU3.Click, mnuMRU3.Popup
        Dim mnu As System.Windows.Forms.MenuItem
        Dim strMnuName As String
        Dim strClicked As String
        ' The busy pointer is set before the Try and cleared in Finally, so it is restored even
        ' when a branch throws.
        Common.MousePointerBusy(True)
        Try
            ' Only MenuItem senders are handled; any other sender falls straight through to
            ' Finally.
            If TypeOf eventSender Is System.Windows.Forms.MenuItem Then
                mnu = CType(eventSender, System.Windows.Forms.MenuItem)
                strMnuName = mnu.Text
                Select Case strMnuName
                        'File menu
                    Case mnuFileNew.Text
                        ' FileChanged runs before the current file is replaced by a new or opened
                        ' one, so whatever it does with the present data happens first; Save and
                        ' Save As skip it.
                        FileChanged()
                        NewFile()
                    Case mnuFileOpen.Text
                        FileChanged()
                        OpenNewFile()
                    Case mnuFileSave.Text
                        SaveFile()
                    Case mnuFileSaveAs.Text
                        SaveAsFile()
                    Case mnuFilePrint.Text
                        ' Printing happens only when the dialog returns OK; cancelling leaves the
                        ' document untouched.
                        If PrintDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            PrintDocument.PrintController = New Drawing.Printing.StandardPrintController ' Mono's preview leaves its own on the document
                            PrintDocument.Print()
                        End If
                    Case mnuFilePrintPreview.Text
                        PrintPreviewDialog.ShowDialog(Me)
                    Case mnuFileExit.Text
                        CloseApp()
                        'MRU
                    Case mnuMRU1.Text
                        ' The four MRU items map to slots 1 to 4 in the same order as mnuMRU1 to
                        ' mnuMRU4, and each opens the name _mru returns for its slot after
                        ' FileChanged.
                        FileChanged()
                        OpenFile(_mru.GetMRUFileName(1))
                    Case mnuMRU2.Text
                        FileChanged()
                        OpenFile(_mru.GetMRUFileName(2))
                    Case mnuMRU3.Text
                        FileChanged()
                        OpenFile(_mru.GetMRUFileName(3))
                    Case mnuMRU4.Text
                        FileChanged()
                        OpenFile(_mru.GetMRUFileName(4))

                        'Edit menu
                    Case mnuEdit.Text
                        ' mnuEdit reaches here on Popup as well as Click, so each edit command's
                        ' Enabled state is refreshed from the focused control just before the
                        ' submenu is shown.
                        mnuEditUndo.Enabled = _em.Can_Undo(Me.ActiveControl)
                        mnuEditCut.Enabled = _em.Can_Cut(Me.ActiveControl)
                        mnuEditCopy.Enabled = _em.Can_Copy(Me.ActiveControl)
                        mnuEditPaste.Enabled = _em.Can_Paste(Me.ActiveControl)
                        mnuEditClear.Enabled = _em.Can_Delete(Me.ActiveControl)
                        mnuEditSelectAll.Enabled = _em.Can_SelectAll(Me.ActiveControl)
                    Case mnuEditUndo.Text
                        ' Each edit command acts on whichever control has focus at the moment the
                        ' menu is used.
                        _em.Undo(Me.ActiveControl)
                    Case mnuEditCut.Text
                        _em.Cut(Me.ActiveControl)
                    Case mnuEditCopy.Text
                        _em.Copy(Me.ActiveControl)
                    Case mnuEditPaste.Text
                        _em.Paste(Me.ActiveControl)
                    Case mnuEditClear.Text
                        _em.Delete(Me.ActiveControl)
                    Case mnuEditSelectAll.Text
                        _em.SelectAll(Me.ActiveControl)
                        'View menu
                    Case mnuViewCalcs.Text
                        ' OpenPage takes the page name as a string; these four names are the same
                        ' ones the toolbar handler passes.
                        OpenPage("Calcs")
                    Case mnuViewSpokes.Text
                        OpenPage("Spokes")
                    Case mnuViewHub.Text
                        OpenPage("Hub")
                    Case mnuViewRim.Text
                        OpenPage("Rim")
                        'Database menu
                    Case mnuDatabaseAddSpokes.Text
                        ' fraConnect.Tag records which database action was chosen before OpenPage
                        ' shows the matching connect page, so the Tag must be set first.
                        fraConnect.Tag = "Spokes"
                        OpenPage("ConnectSpokes")
                    Case mnuDatabaseAddHub.Text
                        fraConnect.Tag = "Hub"
                        OpenPage("ConnectHub")
                    Case mnuDatabaseAddRim.Text
                        fraConnect.Tag = "Rim"
                        OpenPage("ConnectRim")
                    Case mnuDatabaseDownload.Text
                        fraConnect.Tag = "Download"
                        OpenPage("ConnectDownload")
                    Case mnuDatabaseRefresh.Text
                        DatabaseRefresh()
                        'Help menu
                    Case mnuHelpContents.Text
                        ' The toolbar's help button opens this same file by the same bare name.
                        Help.ShowHelp(Me, "WheelMaker_Help.htm")
                    Case mnuHelpAbout.Text
                        frmAbout.DefInstance.ShowDialog(Me)
                    Case mnuHelpTalbeNor.Text
                        Common.Hyperlink("www.vendor.example")
                    Case mnuHelpCheckForUpdates.Text
                        If False And Trim(Me.txtConnectEmail.Text) = "" Then
                            Me.txtConnectEmail.Text = InputBox("If you are a registered user, a valid email address is required if you wish to download an update.", _AppName, "")
                            SaveSetting(_AppName, _KEYSECTION, "Email", Me.txtConnectEmail.Text)
                        End If
                        ' The application name, platform, version and email each pass through
                        ' Common.URLEncode, so spaces or symbols in them cannot break the query
                        ' string.
                        Common.Hyperlink("www.vendor.example/apps/update.asp?Product=" & Common.URLEncode(_AppName) & "&Platform=" & Common.URLEncode(_PLATFORM) & "&Version=" & Common.URLEncode(_strVersion) & "&Email=" & Common.URLEncode(Me.txtConnectEmail.Text) & "&ID=" & strClicked)
                    Case mnuHelpNews.Text
                        Common.Hyperlink("www.vendor.example/en/cyclingnews.asp")
                    Case mnuHelpOrderNow.Text
                        Common.Hyperlink("www.vendor.example/en/wheelmak/ordernow.htm")
                End Select
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            Common.MousePointerBusy(False)
            If Not mnu Is Nothing Then mnu = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke mirrors the hub value into its label, formatted with the same routine and
    ''' _intDecimals that Leave applies to the box itself.
    ''' </summary>
    Private Sub txtHubALeftValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHubALeftValue.TextChanged
        lblHubALeftValue.Text = Common.FormatNumberEx(txtHubALeftValue.Text, _intDecimals)
    End Sub

    ''' <summary>
    ''' The sender is checked as a Control before the cast, so one handler serves all nine boxes and
    ''' ignores any other sender.
    ''' </summary>
    Private Sub txtBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpokeLeftTension.Enter, txtSpokeRightTension.Enter, txtRimA.Enter, txtRimB.Enter, txtHubALeftValue.Enter, txtHubARightValue.Enter, txtHubBLeftValue.Enter, txtHubBRightValue.Enter, txtHubCValue.Enter
        Dim objTxtBox As System.Windows.Forms.Control
        Try
            If TypeOf eventSender Is System.Windows.Forms.Control Then
                objTxtBox = CType(eventSender, System.Windows.Forms.Control)
                _em.SelectAll(objTxtBox)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            If Not objTxtBox Is Nothing Then objTxtBox = Nothing
        End Try
    End Sub

    Private Sub txtBox_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSpokeLeftTension.KeyPress, txtSpokeRightTension.KeyPress, txtRimA.KeyPress, txtRimB.KeyPress, txtHubALeftValue.KeyPress, txtHubARightValue.KeyPress, txtHubBLeftValue.KeyPress, txtHubBRightValue.KeyPress, txtHubCValue.KeyPress
        ' Asc gives the typed character's code; a result of 0 from Common.OnlyNumericKeys is
        ' treated as a rejected key, and setting Handled keeps that character out of the box.
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Try
            KeyAscii = Common.OnlyNumericKeys(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a box normalises its text with Common.FormatNumberEx and then recalculates;
    ''' Calculate is in Finally so it runs even if formatting throws or the sender is not a TextBox.
    ''' </summary>
    Private Sub txtBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpokeLeftTension.Leave, txtSpokeRightTension.Leave, txtRimA.Leave, txtRimB.Leave, txtHubALeftValue.Leave, txtHubARightValue.Leave, txtHubBLeftValue.Leave, txtHubBRightValue.Leave, txtHubCValue.Leave
        Dim objTxtBox As System.Windows.Forms.TextBox
        Try
            If TypeOf eventSender Is System.Windows.Forms.TextBox Then
                objTxtBox = CType(eventSender, System.Windows.Forms.TextBox)
                objTxtBox.Text = Common.FormatNumberEx(objTxtBox.Text, _intDecimals)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            Calculate()
            If Not objTxtBox Is Nothing Then objTxtBox = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same mirroring as the left A value, for the right A value; the B and C handlers below follow
    ''' the same pattern.
    ''' </summary>
    Private Sub txtHubARightValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHubARightValue.TextChanged
        lblHubARightValue.Text = Common.FormatNumberEx(txtHubARightValue.Text, _intDecimals)
    End Sub

    Private Sub txtHubBLeftValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHubBLeftValue.TextChanged
        lblHubBLeftValue.Text = Common.FormatNumberEx(txtHubBLeftValue.Text, _intDecimals)
    End Sub

    Private Sub txtHubBRightValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHubBRightValue.TextChanged
        lblHubBRightValue.Text = Common.FormatNumberEx(txtHubBRightValue.Text, _intDecimals)
    End Sub

    Private Sub txtHubCValue_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHubCValue.TextChanged
        lblHubCValue.Text = Common.FormatNumberEx(txtHubCValue.Text, _intDecimals)
    End Sub

    ''' <summary>
    ''' Runs on every timer tick, so the toolbar's edit buttons follow changes in focus and
    ''' selection within one interval without any click; errors from a tick are passed to
    ''' ErrorEx.Handler, so the timer keeps running.
    ''' </summary>
    Private Sub ButtonTimers_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonTimers.Tick
        Try
            Me.UpdateBtnItem(ButtonUndo, ButtonUndo.Enabled, _em.Can_Undo(Me.ActiveControl))
            Me.UpdateBtnItem(ButtonCut, ButtonCut.Enabled, _em.Can_Cut(Me.ActiveControl))
            Me.UpdateBtnItem(ButtonCopy, ButtonCopy.Enabled, _em.Can_Copy(Me.ActiveControl))
            Me.UpdateBtnItem(ButtonPaste, ButtonPaste.Enabled, _em.Can_Paste(Me.ActiveControl))
            Me.UpdateBtnItem(ButtonDelete, ButtonDelete.Enabled, _em.Can_Delete(Me.ActiveControl))
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' MenuEnabled receives the button's current Enabled value and the property is written only
    ''' when it differs: a button now True with CanBeEnabled False is set to False, while True with
    ''' True is left alone.
    ''' </summary>
    Private Sub UpdateBtnItem(ByRef btn As System.Windows.Forms.ToolBarButton, ByVal MenuEnabled As Boolean, ByVal CanBeEnabled As Boolean)
        Try
            If MenuEnabled <> CanBeEnabled Then btn.Enabled = CanBeEnabled
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Toolbar buttons are told apart by ToolTipText, so each button needs a distinct tooltip;
    ''' since both sides read the same property, changing a tooltip does not break the match.
    ''' </summary>
    Private Sub ButtonBar_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ButtonBar.ButtonClick
        Try
            Dim strBtnName As String
            strBtnName = eventArgs.Button.ToolTipText
            Select Case strBtnName
                Case ButtonNew.ToolTipText
                    ' New and Open call FileChanged first, in the same order as the matching File
                    ' menu items.
                    FileChanged()
                    NewFile()
                Case ButtonOpen.ToolTipText
                    FileChanged()
                    OpenNewFile()
                Case ButtonSave.ToolTipText
                    SaveFile()
                Case ButtonPrint.ToolTipText
                    ' Same print path as the File menu: nothing is printed unless the dialog
                    ' returns OK.
                    If PrintDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        PrintDocument.PrintController = New Drawing.Printing.StandardPrintController ' Mono's preview leaves its own on the document
                        PrintDocument.Print()
                    End If
                Case ButtonPrintPreview.ToolTipText
                    PrintPreviewDialog.ShowDialog(Me)
                Case ButtonUndo.ToolTipText
                    _em.Undo(Me.ActiveControl)
                Case ButtonCut.ToolTipText
                    _em.Cut(Me.ActiveControl)
                Case ButtonCopy.ToolTipText
                    _em.Copy(Me.ActiveControl)
                Case ButtonPaste.ToolTipText
                    _em.Paste(Me.ActiveControl)
                Case ButtonDelete.ToolTipText
                    _em.Delete(Me.ActiveControl)
                Case ButtonCalcs.ToolTipText
                    OpenPage("Calcs")
                    ' Pushed is set only after OpenPage returns, so if OpenPage throws, the button
                    ' is not shown as pressed.
                    eventArgs.Button.Pushed = True
                Case ButtonSpokes.ToolTipText
                    OpenPage("Spokes")
                    eventArgs.Button.Pushed = True
                Case ButtonHub.ToolTipText
                    OpenPage("Hub")
                    eventArgs.Button.Pushed = True
                Case ButtonRim.ToolTipText
                    OpenPage("Rim")
                    eventArgs.Button.Pushed = True
                Case ButtonHelp.ToolTipText
                    Help.ShowHelp(Me, "WheelMaker_Help.htm")
            End Select
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

End Class
