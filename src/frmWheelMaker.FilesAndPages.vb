' Handles the form's file and page work. WriteData builds a WheelMaker tree in the shared xmlDOM
' from the form's controls, saves it, then removes it again. NewFile, OpenFile and the save
' routines each reset _lngChecksum from FileData once they finish, and FileChanged compares
' against it to decide whether to offer a save. OpenPage swaps the visible frame, menu check,
' toolbar button and accept/cancel buttons, using _strCurrentPage to know which page to tear down.
Option Strict On
Option Explicit On 

Imports System.IO
Imports System.Xml

Partial Friend Class frmWheelMaker
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any exception is rethrown to SaveFile or SaveAsFile, whose handler reports it and skips the
    ''' checksum update. The Finally block always strips the WheelMaker element, so xmlDOM is back
    ''' to its earlier state after every attempt, whether it succeeded or failed.
    ''' </summary>
    Private Sub WriteData(ByRef strFileName As String)
        Common.MousePointerBusy(True)
        Dim xmlNodeCurrent As XmlNode
        Try
            ' An existing created stamp is kept, so only a save with no stamp yet (for example,
            ' the first save after NewFile clears it) records the current time.
            If _strCreatedOn = "" Then _strCreatedOn = FormatDateTime(Now, DateFormat.GeneralDate)
            xmlNodeCurrent = NewNode(xmlDOM, "WheelMaker", "")
            NewNode(xmlNodeCurrent, "Version", _Version401)
            NewNode(xmlNodeCurrent, "Description", txtCalcsDescription.Text)
            NewNode(xmlNodeCurrent, "Created", _strCreatedOn)
            NewNode(xmlNodeCurrent, "LastEdited", CStr(Now))

            ' Spokes is nested under WheelMaker. Hub and Rim are then added to
            ' xmlNodeCurrent.ParentNode, which steps back up to WheelMaker, so all three sections
            ' end up as siblings.
            xmlNodeCurrent = NewNode(xmlNodeCurrent, "Spokes", "")
            NewNode(xmlNodeCurrent, "Description", txtSpokeDescription.Text)
            ' This fixed value is written on every save, whatever the form holds.
            NewNode(xmlNodeCurrent, "ModulasOfElasticity", "21000")
            ' Can't use text field, since the user may change the text
            NewNode(xmlNodeCurrent, "Diameter", CStr(cboSpokeDiameter.Tag))
            NewNode(xmlNodeCurrent, "Count", CStr(cboSpokeCount.Tag))
            NewNode(xmlNodeCurrent, "LeftCross", CStr(cboSpokeLeftLacingPattern.Tag))
            NewNode(xmlNodeCurrent, "RightCross", CStr(cboSpokeRightLacingPattern.Tag))
            NewNode(xmlNodeCurrent, "LeftTension", txtSpokeLeftTension.Text)
            NewNode(xmlNodeCurrent, "RightTension", txtSpokeRightTension.Text)

            xmlNodeCurrent = NewNode(xmlNodeCurrent.ParentNode, "Hub", "")
            NewNode(xmlNodeCurrent, "Description", txtHubDescription.Text)
            ' Can't use text field, since the user may change the text
            NewNode(xmlNodeCurrent, "PositionID", CStr(cboHub.SelectedIndex))
            NewNode(xmlNodeCurrent, "SpokeHoleDiameter", CStr(lblHubSpokeHoleDiameter.Tag))
            NewNode(xmlNodeCurrent, "LeftFlangeDiameter", txtHubALeftValue.Text)
            NewNode(xmlNodeCurrent, "RightFlangeDiameter", txtHubARightValue.Text)
            NewNode(xmlNodeCurrent, "LeftLocknutToFlange", txtHubBLeftValue.Text)
            NewNode(xmlNodeCurrent, "RightLocknutToFlange", txtHubBRightValue.Text)
            NewNode(xmlNodeCurrent, "OverLocknuts", txtHubCValue.Text)

            xmlNodeCurrent = NewNode(xmlNodeCurrent.ParentNode, "Rim", "")
            NewNode(xmlNodeCurrent, "Description", txtRimDescription.Text)
            ' Can't use text field, since the user may change the text
            NewNode(xmlNodeCurrent, "MeasurementMethodID", CStr(cboRim.SelectedIndex))
            NewNode(xmlNodeCurrent, "Measurement1", txtRimA.Text)
            NewNode(xmlNodeCurrent, "Measurement2", txtRimB.Text)
            NewNode(xmlNodeCurrent, "AsymmetricalOffset", CStr(lblRimAsymmetricalOffset.Tag))

            Common.FileSaveEx(strFileName, xmlDOM.InnerXml)

            ' The title changes only if FileSaveEx returned without throwing. A failed save leaves
            ' the old title and is handed on, so the caller reports it and does not mark the data
            ' as saved.
            Me.Text = _AppName & " - [" & FileTitle() & "]"
        Catch ex As Exception
            Throw
        Finally
            ' Removing the element here means the next save builds its tree in a document that no
            ' longer holds this one.
            RemoveNodeByName(xmlDOM, "WheelMaker")
            If Not xmlNodeCurrent Is Nothing Then xmlNodeCurrent = Nothing
            Common.MousePointerBusy(False)
        End Try
    End Sub

    Private Sub NewFile()
        Common.MousePointerBusy(True)
        Try
            _strCurrentFilename = ""
            _strCreatedOn = ""
            ' Calculations stay off while the fields are reset. The Finally block switches them
            ' back on and runs a single Calculate, so the form is recalculated even if a reset
            ' step throws.
            _blnAllowCalcs = False

            txtCalcsDescription.Text = ""

            txtSpokeDescription.Text = ""
            txtSpokeLeftTension.Text = ""
            txtSpokeRightTension.Text = ""

            txtHubDescription.Text = ""
            txtHubALeftValue.Text = ""
            txtHubARightValue.Text = ""
            txtHubBLeftValue.Text = ""
            txtHubBRightValue.Text = ""
            txtHubCValue.Text = ""
            ' Tag holds the value that WriteData saves, and Text holds only what is displayed, so
            ' both are reset together.
            lblHubSpokeHoleDiameter.Tag = "2.40"
            lblHubSpokeHoleDiameter.Text = "Spoke hole diameter: 2.40 mm"

            txtRimDescription.Text = ""
            txtRimA.Text = ""
            txtRimB.Text = ""
            lblRimAsymmetricalOffset.Tag = "0.00"
            lblRimAsymmetricalOffset.Text = "Asymmetrical offset: 0.00 mm"

            cboSpokeDiameter.SelectedIndex = -1
            cboSpokeCount.SelectedIndex = -1
            cboSpokeLeftLacingPattern.SelectedIndex = -1
            cboSpokeRightLacingPattern.SelectedIndex = -1

            ' Hub and rim default to their first entries, while the four spoke lists above are
            ' left with no selection.
            cboHub.SelectedIndex = 0
            cboRim.SelectedIndex = 0

            ' The checksum is taken after the reset, so a blank new file counts as unchanged until
            ' the user edits it.
            _lngChecksum = Common.CheckSum(FileData())

            Me.Text = _AppName & " - [" & FileTitle() & "]"
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            _blnAllowCalcs = True
            Calculate()
            Common.MousePointerBusy(False)
        End Try
    End Sub

    Private Sub OpenNewFile()
        Try
            OpenFile(GetFileName(True))
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Private Sub OpenFile(ByVal sTempFilename As String)
        Try
            ' An empty name, as GetFileName returns on cancel or error, loads nothing, but the
            ' Finally steps still run.
            If Len(sTempFilename) > 0 Then
                _strCurrentFilename = sTempFilename

                ' Only the last three characters are compared, in any case, so a "wmd" ending goes
                ' to the old-format reader. Any other name is read as the current format.
                If LCase(Mid(_strCurrentFilename, Len(_strCurrentFilename) - 2, 3)) = "wmd" Then
                    ReadData(WheelMakerOldFiles.ReadOldFile(_strCurrentFilename))
                Else
                    ReadFile(_strCurrentFilename)
                End If

                ' The last-file setting and the MRU list are updated only when the read returned
                ' without throwing.
                SaveSetting(_AppName, _KEYSECTION, "LastFileName", _strCurrentFilename)
                _mru.InsertMRUList(_strCurrentFilename, _AppName, _KEYSECTION)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' This runs even after a failed or empty open. It recalculates and takes the checksum
            ' of whatever is now shown, so a partial load is not reported as changed.
            Calculate()
            _lngChecksum = Common.CheckSum(FileData())
            GoSetFocus()
        End Try
    End Sub

    Private Sub FileChanged()
        Try
            ' AndAlso means the prompt appears only when the checksums differ. Answering No saves
            ' nothing and leaves the data as it is.
            If _lngChecksum <> Common.CheckSum(FileData()) AndAlso MessageBox.Show("Save current file?", _AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then SaveFile()
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Private Sub SaveFile()
        Try
            ' With no current name, the save falls through to the Save As dialog. The checksum is
            ' refreshed only if WriteData did not throw.
            If Len(_strCurrentFilename) > 0 Then
                WriteData(_strCurrentFilename)
                _lngChecksum = Common.CheckSum(FileData())
            Else : SaveAsFile()
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Private Sub SaveAsFile()
        Dim sTempFilename As String
        Try
            sTempFilename = GetFileName(False)
            If Len(sTempFilename) > 0 Then
                ' The new name is stored before writing. If WriteData throws, _strCurrentFilename
                ' already holds the new name, while the checksum, setting and MRU list stay as
                ' they were.
                _strCurrentFilename = sTempFilename
                WriteData(_strCurrentFilename)
                SaveSetting(_AppName, _KEYSECTION, "LastFileName", _strCurrentFilename)
                _mru.InsertMRUList(_strCurrentFilename, _AppName, _KEYSECTION)
                _lngChecksum = Common.CheckSum(FileData())
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Private Function GetFileName(ByRef bOpen As Boolean) As String
        Try
            ' Open offers the old wmd format as well as bwm, while save offers only bwm or all
            ' files. Every cancel or error returns "", which callers treat as "no file".
            If bOpen Then
                OpenFileDialog.DefaultExt = "bwm"
                OpenFileDialog.Filter = _AppName & " data (*.bwm)|*.bwm|Old " & _AppName & " data (*.wmd)|*.wmd|All (*.*)|*.*"
                ' A cancelled dialog chooses no file, whatever name it held from before.
                If OpenFileDialog.ShowDialog(Me) <> DialogResult.OK Then Return ""
                Return OpenFileDialog.FileName
            Else
                SaveFileDialog.DefaultExt = "bwm"
                SaveFileDialog.Filter = _AppName & " data (*.bwm)|*.bwm|All (*.*)|*.*"
                ' The save dialog starts with the current name, which is empty for a file that has
                ' never been saved.
                SaveFileDialog.FileName = _strCurrentFilename
                If SaveFileDialog.ShowDialog(Me) <> DialogResult.OK Then Return ""
                Return SaveFileDialog.FileName
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
            Return ""
        End Try
    End Function

    Private Sub OpenPage(ByVal strPageName As String)
        ' Asking for the page already shown returns at once, so its setup, including the Spokes
        ' message, is not repeated.
        If strPageName = _strCurrentPage Then Exit Sub

        Common.MousePointerBusy(True)
        Try
            ' The first Select tears down the page being left. The second Select, after
            ' _strCurrentPage is updated, sets up the new one.
            Select Case _strCurrentPage
                Case "Calcs"
                    fraCalcs.Visible = False
                    mnuViewCalcs.Checked = False
                    ButtonCalcs.Pushed = False
                    ' Leaving any non-connect page records that page in cmdConnectCancel.Tag. The
                    ' connect pages do not overwrite it, so the Tag keeps the last non-connect
                    ' page shown.
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "Spokes"
                    fraSpokes.Visible = False
                    mnuViewSpokes.Checked = False
                    ButtonSpokes.Pushed = False
                    mnuDatabaseAddSpokes.Enabled = False
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "Hub"
                    fraHub.Visible = False
                    mnuViewHub.Checked = False
                    ButtonHub.Pushed = False
                    mnuDatabaseAddHub.Enabled = False
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "Rim"
                    fraRim.Visible = False
                    mnuViewRim.Checked = False
                    ButtonRim.Pushed = False
                    mnuDatabaseAddRim.Enabled = False
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "HubList"
                    fraHubList.Visible = False
                    mnuViewHub.Checked = False
                    ButtonHub.Pushed = False
                    ' Only the list and connect pages claim the form's accept and cancel buttons,
                    ' so leaving them releases both.
                    Me.AcceptButton = Nothing
                    Me.CancelButton = Nothing
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "RimList"
                    fraRimList.Visible = False
                    mnuViewRim.Checked = False
                    ButtonRim.Pushed = False
                    Me.AcceptButton = Nothing
                    Me.CancelButton = Nothing
                    cmdConnectCancel.Tag = _strCurrentPage
                Case "ConnectHub", "ConnectRim", "ConnectDownload", "ConnectUpdates"
                    fraConnect.Visible = False
                    Me.AcceptButton = Nothing
                    Me.CancelButton = Nothing
            End Select

            _strCurrentPage = strPageName

            Select Case strPageName
                Case "Calcs"
                    fraCalcs.Visible = True
                    mnuViewCalcs.Checked = True
                    ButtonCalcs.Pushed = True
                Case "Spokes"
                    fraSpokes.Visible = True
                    mnuViewSpokes.Checked = True
                    ButtonSpokes.Pushed = True
                    ' The message and the lock run every time Spokes is entered. When a lacing
                    ' list has more than three items, index 3 is selected and the list is
                    ' disabled, so the user cannot change it. A shorter list is left editable.
                    MessageBox.Show("Demo version limited to only a 2 cross lacing pattern.", _AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If cboSpokeLeftLacingPattern.Items.Count > 3 Then
                        cboSpokeLeftLacingPattern.SelectedIndex = 3
                        cboSpokeLeftLacingPattern.Enabled = False
                    End If
                    If cboSpokeRightLacingPattern.Items.Count > 3 Then
                        cboSpokeRightLacingPattern.SelectedIndex = 3
                        cboSpokeRightLacingPattern.Enabled = False
                    End If
                Case "Hub"
                    fraHub.Visible = True
                    mnuViewHub.Checked = True
                    ButtonHub.Pushed = True
                    mnuDatabaseAddHub.Enabled = True
                Case "Rim"
                    fraRim.Visible = True
                    mnuViewRim.Checked = True
                    ButtonRim.Pushed = True
                    mnuDatabaseAddRim.Enabled = True
                Case "HubList"
                    fraHubList.Visible = True
                    mnuViewHub.Checked = True
                    ButtonHub.Pushed = True
                    Me.AcceptButton = cmdHubListSelect
                    Me.CancelButton = cmdHubListCancel
                Case "RimList"
                    fraRimList.Visible = True
                    mnuViewRim.Checked = True
                    ButtonRim.Pushed = True
                    Me.AcceptButton = cmdRimListSelect
                    Me.CancelButton = cmdRimListCancel
                ' All four connect pages share one frame. The connect button is re-enabled and the
                ' prompt text rewritten on every entry.
                Case "ConnectHub", "ConnectRim", "ConnectDownload", "ConnectUpdates"
                    cmdConnect.Enabled = True
                    lblConnectImage.Text = "This may take 3 minutes using a 56k modem." & vbCrLf & vbCrLf & "Do you wish to continue?"
                    fraConnect.Visible = True
                    Me.AcceptButton = cmdConnect
                    Me.CancelButton = cmdConnectCancel
            End Select
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            Common.MousePointerBusy(False)
            ' The Finally block restores the pointer and focus even when a page step throws.
            GoSetFocus()
        End Try
    End Sub
End Class
