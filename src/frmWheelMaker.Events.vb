Option Strict Off
Option Explicit On
Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support"

    ''' <summary>
    ''' Builds the form lazily: a new instance is created when none is cached or the cached one has
    ''' been disposed, and m_InitializingDefInstance is True only while that constructor runs. The
    ''' setter swaps the cached instance, and the getter keeps returning it until it is disposed or
    ''' set to Nothing.
    ''' </summary>
    Public Shared Property DefInstance() As frmWheelMaker
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWheelMaker()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWheelMaker)
            m_vb6FormDefInstance = Value
        End Set
    End Property

#End Region

#Region "Form Events"
#Region "cbo Events"

    ''' <summary>
    ''' Indexes 0 and 1 match the "Front Hub" and "Rear Hub" items added in LoadMenus. Any other
    ''' index, such as -1, leaves both pictures as they were. The Calculate call does nothing while
    ''' _blnAllowCalcs is False, so setting the index from LoadMenus or from cmdHubListSelect_Click
    ''' does not recalculate here.
    ''' </summary>
    Private Sub cboHub_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHub.SelectedIndexChanged
        Select Case cboHub.SelectedIndex
            Case 0 'Front
                lblHubImageFront.Visible = True
                lblHubImageRear.Visible = False
            Case 1 'Rear
                lblHubImageFront.Visible = False
                lblHubImageRear.Visible = True
        End Select
        Calculate()
    End Sub

    Private Sub cboRim_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRim.SelectedIndexChanged
        ' The captions rename the two rim inputs for each way of measuring. The same index goes to
        ' RimDiameter in Calculate, so the case order must match the order of the items in cboRim.
        Select Case cboRim.SelectedIndex
            Case 0 'Diameter
                lblRimImageDiameter.Visible = True
                lblRimImageCircumference.Visible = False
                lblRimImageMeasuringRods.Visible = False
                lblRimADesc.Text = "First measurement:"
                lblRimBDesc.Text = "Second measurement:"
            Case 1 'Circumference
                lblRimImageDiameter.Visible = False
                lblRimImageCircumference.Visible = True
                lblRimImageMeasuringRods.Visible = False
                lblRimADesc.Text = "Depth to nipple:"
                lblRimBDesc.Text = "Circumference:"
            Case 2 'Measuring rods
                lblRimImageDiameter.Visible = False
                lblRimImageCircumference.Visible = False
                lblRimImageMeasuringRods.Visible = True
                lblRimADesc.Text = "Length of overlap:"
                lblRimBDesc.Text = "Length of rods:"
        End Select
        Calculate()
    End Sub

    Private Sub cboHubList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHubList.SelectedIndexChanged
        ' And evaluates both sides. The Select button is disabled only when nothing is selected
        ' and the list is also disabled. In every other case the button is enabled and LoadHub
        ' gets the type's and the hub's item data, which it turns into the "T" and "H" node names.
        If cboHubList.SelectedIndex < 0 And Not cboHubList.Enabled Then
            cmdHubListSelect.Enabled = False
        Else
            cmdHubListSelect.Enabled = True
            LoadHub(GetItemDataEx(cboHubListTypes, cboHubListTypes.SelectedIndex), GetItemDataEx(cboHubList, cboHubList.SelectedIndex))
        End If
    End Sub

    Private Sub cboHubListTypes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHubListTypes.SelectedIndexChanged
        ' Selection changes made while the type combo is disabled do not reload the hub list.
        If cboHubListTypes.Enabled Then
            LoadHubs(GetItemDataEx(cboHubListTypes, cboHubListTypes.SelectedIndex))
        End If
    End Sub

    Private Sub cboRimList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRimList.SelectedIndexChanged
        ' This mirrors the hub list: the Select button is disabled only when there is no selection
        ' and the list is disabled. Otherwise LoadRim gets the type ID and the rim ID as item
        ' data.
        If cboRimList.SelectedIndex < 0 And Not cboRimList.Enabled Then
            cmdRimListSelect.Enabled = False
        Else
            cmdRimListSelect.Enabled = True
            LoadRim(GetItemDataEx(cboRimListTypes, cboRimListTypes.SelectedIndex), GetItemDataEx(cboRimList, cboRimList.SelectedIndex))
        End If
    End Sub

    Private Sub cboRimListTypes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRimListTypes.SelectedIndexChanged
        If cboRimListTypes.Enabled Then
            LoadRims(GetItemDataEx(cboRimListTypes, cboRimListTypes.SelectedIndex))
        End If
    End Sub

    Private Sub cboSpokeCount_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSpokeCount.SelectedIndexChanged
        ' Calculate reads the spoke count from this Tag through CIntEx, not from the combo. An
        ' empty string stands for no selection.
        If cboSpokeCount.SelectedIndex >= 0 Then
            cboSpokeCount.Tag = GetItemDataEx(cboSpokeCount, cboSpokeCount.SelectedIndex)
        Else
            cboSpokeCount.Tag = ""
        End If
        Calculate()
    End Sub

    Private Sub cboSpokeDiameter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSpokeDiameter.SelectedIndexChanged
        If cboSpokeDiameter.SelectedIndex >= 0 Then
            ' Item data holds the diameter in hundredths of a millimetre. For "2.00mm 14 gauge",
            ' 200 / 100 gives 2, and for "1.80mm DB 13/15/14 gauge", 182 / 100 gives 1.82. The
            ' value in Tag is what Calculate passes to TorsionalElasticity.
            cboSpokeDiameter.Tag = CDblEx(CStr(GetItemDataEx(cboSpokeDiameter, cboSpokeDiameter.SelectedIndex))) / 100
        Else
            cboSpokeDiameter.Tag = ""
        End If
        Calculate()
    End Sub

    Private Sub cboSpokeLeftLacingPattern_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSpokeLeftLacingPattern.SelectedIndexChanged
        If cboSpokeLeftLacingPattern.SelectedIndex >= 0 Then
            ' As with the spoke diameter, the item data is divided by 100 before it is stored in
            ' Tag. Item data of 300, for example, becomes 3. Calculate reads this Tag for the left
            ' side's SpokeLength and TorsionalStiffness.
            cboSpokeLeftLacingPattern.Tag = CDblEx(CStr(GetItemDataEx(cboSpokeLeftLacingPattern, cboSpokeLeftLacingPattern.SelectedIndex))) / 100
        Else
            cboSpokeLeftLacingPattern.Tag = ""
        End If
        Calculate()
    End Sub

    Private Sub cboSpokeRightLacingPattern_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSpokeRightLacingPattern.SelectedIndexChanged
        If cboSpokeRightLacingPattern.SelectedIndex >= 0 Then
            ' This is the same conversion as for the left pattern. Calculate reads this Tag only
            ' for the right-side calculation.
            cboSpokeRightLacingPattern.Tag = CDblEx(CStr(GetItemDataEx(cboSpokeRightLacingPattern, cboSpokeRightLacingPattern.SelectedIndex))) / 100
        Else
            cboSpokeRightLacingPattern.Tag = ""
        End If
        Calculate()
    End Sub

#End Region

    Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
        ' Sends a hub or rim to the remote service, or downloads the catalogue, depending on
        ' fraConnect.Tag. Any other Tag value does nothing. xmlDOM is shared with the catalogue
        ' loaders, so the Finally block strips both root nodes whatever happens.
        MousePointerBusy(True)
        Dim xmlNode As System.Xml.XmlNode
        Dim xmlListNode As System.Xml.XmlNode
        Try
            cmdConnect.Enabled = False

            ' The trimmed address is saved to the settings before any request, so it is kept even
            ' if the connection fails.
            txtConnectEmail.Text = Trim(txtConnectEmail.Text)
            SaveSetting(_AppName, _KEYSECTION, "Email", txtConnectEmail.Text)

            lblConnectImage.Text = "Please wait..." & vbCrLf & vbCrLf & vbCrLf
            ' The form is disabled and DoEvents runs so the "Please wait" text paints and no input
            ' is taken while loadURL blocks.
            Me.Enabled = False
            Application.DoEvents()
            Select Case fraConnect.Tag
                Case "Hub"
                    ' The position is sent as SelectedIndex + 1, so front is 1 and rear is 2.
                    ' These are the PositionID values that LoadHub checks when it picks a picture.
                    If XMLHelper.loadURL( _
                        "http://www.wheelparts.example/apps/wheeldb/add_hub.asp?Name=" & URLEncode(txtHubDescription.Text) & _
                        "&P=" & CStr(cboHub.SelectedIndex + 1) & _
                        "&SH=" & CStr(lblHubSpokeHoleDiameter.Tag) & _
                        "&AL=" & txtHubALeftValue.Text & _
                        "&AR=" & txtHubARightValue.Text & _
                        "&BL=" & txtHubBLeftValue.Text & _
                        "&BR=" & txtHubBRightValue.Text & _
                        "&C=" & txtHubCValue.Text & _
                        "&E=" & URLEncode(txtConnectEmail.Text) _
                    ) Then
                        xmlNode = XMLHelper.GetNode(XMLHelper.xmlDOM, "WheelMaker")
                        lblConnectImage.Text = XMLHelper.ReadNodeValue(xmlNode, "Response") & vbCrLf
                        ' The response node is removed before the local file is loaded, so the two
                        ' documents do not mix in xmlDOM.
                        XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, "WheelMaker")
                        If XMLHelper.loadURL(LibPath() & "\" & _DATAFILE) Then
                            xmlNode = XMLHelper.GetNode(XMLHelper.xmlDOM, _ROOTDATANODE)
                            xmlListNode = XMLHelper.GetNode(xmlNode, "Hubs")
                            ' The first user-defined hub creates the type node and takes
                            ' _UserDefined as its ID. Later hubs take LastHub + 1, so a stored "7"
                            ' gives node "H8".
                            If Not XMLHelper.NodeExists(xmlListNode, "T" & CStr(_UserDefined)) Then
                                xmlListNode = XMLHelper.NewNode(xmlListNode, "T" & CStr(_UserDefined), "")
                                Call XMLHelper.NewAttribute(xmlListNode, "Name", "User Defined")
                                _lngLastHub = _UserDefined
                            Else
                                xmlListNode = XMLHelper.GetNode(xmlListNode, "T" & CStr(_UserDefined))
                                _lngLastHub = CIntEx(XMLHelper.ReadAttributeValue(xmlListNode, "LastHub")) + 1
                            End If
                            ' LastHub is written back before the new node is added, so the next
                            ' submission continues from this ID.
                            XMLHelper.SetAttributeValue(xmlListNode, "LastHub", CStr(_lngLastHub), True)
                            xmlListNode = XMLHelper.NewNode(xmlListNode, "H" & CStr(_lngLastHub), "")
                            Call XMLHelper.NewAttribute(xmlListNode, "Name", txtHubDescription.Text)
                            XMLHelper.NewNode(xmlListNode, "PositionID", CStr(cboHub.SelectedIndex + 1))
                            XMLHelper.NewNode(xmlListNode, "SpokeHoleDiameter", lblHubSpokeHoleDiameter.Tag)
                            XMLHelper.NewNode(xmlListNode, "LeftFlangeDiameter", txtHubALeftValue.Text)
                            XMLHelper.NewNode(xmlListNode, "RightFlangeDiameter", txtHubARightValue.Text)
                            XMLHelper.NewNode(xmlListNode, "LeftLocknutToFlange", txtHubBLeftValue.Text)
                            XMLHelper.NewNode(xmlListNode, "RightLocknutToFlange", txtHubBRightValue.Text)
                            XMLHelper.NewNode(xmlListNode, "OverLocknuts", txtHubCValue.Text)
                            ' The whole document, with the added hub, is saved back to the data
                            ' file. DatabaseRefresh is then called.
                            XMLHelper.xmlDOM.Save(LibPath() & "\" & _DATAFILE)
                            DatabaseRefresh()
                        End If
                    Else
                        lblConnectImage.Text = "Could not connect" & vbCrLf & vbCrLf
                    End If
                Case "Rim"
                    ' The diameter sent here is the formatted text of lblRimDiameterValue, so it
                    ' is already rounded to _intDecimals.
                    If XMLHelper.loadURL( _
                        "http://www.wheelparts.example/apps/wheeldb/add_rim.asp?Name=" & URLEncode(txtRimDescription.Text) & _
                        "&D=" & lblRimDiameterValue.Text & _
                        "&O=" & CStr(lblRimAsymmetricalOffset.Tag) & _
                        "&E=" & URLEncode(txtConnectEmail.Text) _
                    ) Then
                        xmlNode = XMLHelper.GetNode(XMLHelper.xmlDOM, "WheelMaker")
                        lblConnectImage.Text = XMLHelper.ReadNodeValue(xmlNode, "Response") & vbCrLf
                        XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, "WheelMaker")
                        If XMLHelper.loadURL(LibPath() & "\" & _DATAFILE) Then
                            xmlNode = XMLHelper.GetNode(XMLHelper.xmlDOM, _ROOTDATANODE)
                            xmlListNode = XMLHelper.GetNode(xmlNode, "Rims")
                            ' IDs for user-defined rims follow the same rule as for hubs, using
                            ' the LastRim attribute instead.
                            If Not XMLHelper.NodeExists(xmlListNode, "T" & CStr(_UserDefined)) Then
                                xmlListNode = XMLHelper.NewNode(xmlListNode, "T" & CStr(_UserDefined), "")
                                Call XMLHelper.NewAttribute(xmlListNode, "Name", "User Defined")
                                _lngLastRim = _UserDefined
                            Else
                                xmlListNode = XMLHelper.GetNode(xmlListNode, "T" & CStr(_UserDefined))
                                _lngLastRim = CIntEx(XMLHelper.ReadAttributeValue(xmlListNode, "LastRim")) + 1
                            End If
                            XMLHelper.SetAttributeValue(xmlListNode, "LastRim", CStr(_lngLastRim), True)
                            xmlListNode = XMLHelper.NewNode(xmlListNode, "R" & CStr(_lngLastRim), "")
                            Call XMLHelper.NewAttribute(xmlListNode, "Name", txtRimDescription.Text)
                            XMLHelper.NewNode(xmlListNode, "Diameter", lblRimDiameterValue.Text)
                            XMLHelper.NewNode(xmlListNode, "AsymmetricalOffset", lblRimAsymmetricalOffset.Tag)
                            XMLHelper.xmlDOM.Save(LibPath() & "\" & _DATAFILE)
                            DatabaseRefresh()
                        End If
                    Else
                        lblConnectImage.Text = "Could not connect" & vbCrLf & vbCrLf
                    End If
                Case "Download"
                    ' Whatever the service returns replaces the local data file as a whole.
                    If XMLHelper.loadURL("http://www.wheelparts.example/apps/wheeldb/wmdata_xml.asp?E=" & URLEncode(txtConnectEmail.Text)) Then
                        XMLHelper.xmlDOM.Save(LibPath() & "\" & _DATAFILE)
                        DatabaseRefresh()
                        lblConnectImage.Text = "Download completed" & vbCrLf & vbCrLf
                    Else
                        lblConnectImage.Text = "Could not connect" & vbCrLf & vbCrLf
                    End If
            End Select
        Catch exError As Exception
            ' Exceptions here only change the status text. They are not passed to ErrorEx.Handler.
            lblConnectImage.Text = "An error occurred" & vbCrLf & vbCrLf
        Finally
            ' The nodes are removed here so that later loaders start from a document without
            ' catalogue or response data. Re-enabling the form here undoes the earlier disable,
            ' even after an error.
            XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, _ROOTDATANODE)
            XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, "WheelMaker")
            xmlListNode = Nothing
            MousePointerBusy(False)
            Me.Enabled = True
        End Try
    End Sub

    Private Sub cmdConnectCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnectCancel.Click
        ' The button's Tag names the page to return to.
        OpenPage(cmdConnectCancel.Tag)
    End Sub

    Private Sub cmdHubList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHubList.Click
        ' The types load only on the first open, but every open empties and disables the hub list.
        LoadHubTypes()
        OpenPage("HubList")
    End Sub

    Private Sub cmdHubListCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHubListCancel.Click
        OpenPage("Hub")
    End Sub

    Private Sub cmdHubListSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHubListSelect.Click
        Dim exError As Exception
        Try
            ' With calculations off, changing cboHub and the text boxes does not trigger a
            ' Calculate for each field. The Finally block turns them back on and runs one
            ' calculation, even if copying failed.
            _blnAllowCalcs = False

            ' PositionID "1" or "2" is stored in the image Tag by LoadHub and becomes index 0 or 1
            ' here.
            cboHub.SelectedIndex = CIntEx(lblHubListImage.Tag) - 1
            txtHubDescription.Text = GetItemStringEx(cboHubList, cboHubList.SelectedIndex)
            txtHubALeftValue.Text = lblHubListALeftValue.Text
            txtHubARightValue.Text = lblHubListARightValue.Text
            txtHubBLeftValue.Text = lblHubListBLeftValue.Text
            txtHubBRightValue.Text = lblHubListBRightValue.Text
            txtHubCValue.Text = lblHubListCValue.Text
            ' Calculate reads the spoke hole diameter from this Tag, so the Tag must hold the bare
            ' number and the Text the caption.
            lblHubSpokeHoleDiameter.Tag = FormatNumberEx(lblHubListSpokeHoleDiameter.Tag, _intDecimals)
            lblHubSpokeHoleDiameter.Text = "Spoke hole diameter: " & FormatNumberEx(lblHubListSpokeHoleDiameter.Tag, _intDecimals) & " mm"
        Catch exError
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        Finally
            _blnAllowCalcs = True
            Calculate()
            OpenPage("Hub")
        End Try
    End Sub

    Private Sub cmdRimList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRimList.Click
        LoadRimTypes()
        OpenPage("RimList")
    End Sub

    Private Sub cmdRimListCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRimListCancel.Click
        OpenPage("Rim")
    End Sub

    Private Sub cmdRimListSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRimListSelect.Click
        Dim exError As Exception
        Try
            _blnAllowCalcs = False

            ' Catalogue rims supply a single diameter. Diameter mode is therefore chosen and the
            ' same value goes into both measurement fields, which Calculate passes to RimDiameter
            ' with index 0.
            cboRim.SelectedIndex = 0 'Diameter
            txtRimDescription.Text = GetItemStringEx(cboRimList, cboRimList.SelectedIndex)
            txtRimA.Text = lblRimListDiameterValue.Text
            txtRimB.Text = lblRimListDiameterValue.Text
            lblRimAsymmetricalOffset.Tag = FormatNumberEx(lblRimListAsymmetricalOffset.Tag, _intDecimals)
            lblRimAsymmetricalOffset.Text = "Asymmetrical offset: " & FormatNumberEx(lblRimListAsymmetricalOffset.Tag, _intDecimals) & " mm"
        Catch exError
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        Finally
            ' Calculations are turned back on before Calculate, which would otherwise exit at
            ' once.
            _blnAllowCalcs = True
            Calculate()
            OpenPage("Rim")
        End Try
    End Sub

    Private Sub frmWheelMaker_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' ButtonTimers runs only while this form is the active window.
        ButtonTimers.Enabled = True
    End Sub

    Private Sub frmWheelMaker_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        ButtonTimers.Enabled = False
    End Sub

    Private Sub frmWheelMaker_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim exError As Exception
        Try
            SetupAppName()
            SetupErrorHandler()
            MousePointerBusy(True)
            ' The about form acts as a splash window while settings, menus and the printer are set
            ' up. It is hidden again at the end of loading.
            Setup_frmAbout()
            frmAbout.DefInstance.Show()
            frmAbout.DefInstance.Refresh()
            PositionGet(Me, _AppName, _KEYSECTION)
            Me.Text = _AppName & " - [" & FileTitle() & "]"
            ' LoadMenus sets several SelectedIndex values whose handlers call Calculate. Because
            ' _blnAllowCalcs is still False, none of them calculate yet.
            LoadMenus()
            SetupPrinter()
            txtConnectEmail.Text = GetSetting(_AppName, _KEYSECTION, "Email")

            OpenPage("Calcs")
            _blnAllowCalcs = True

            ' A file named on the command line, with its quotes removed, takes precedence over the
            ' last file saved in the settings.
            _strCurrentFilename = Replace(Command(), Chr(34), "")
            If _strCurrentFilename = "" Then
                _strCurrentFilename = GetSetting(_AppName, _KEYSECTION, "LastFileName")
            End If
            If _strCurrentFilename <> "" Then
                OpenFile(_strCurrentFilename)
            Else
                ' With no file to open, the defaults are calculated once and the checksum of that
                ' data is kept in _lngChecksum.
                Calculate()
                _lngChecksum = CheckSum(FileData())
                GoSetFocus()
            End If
            MousePointerBusy(False)
            frmAbout.DefInstance.StartPosition = FormStartPosition.CenterParent
            frmAbout.DefInstance.Refresh()
            frmAbout.DefInstance.Hide()
            ' The disclaimer appears until it has been dismissed once, because "Agree" is saved
            ' right after the message box closes.
            If GetSetting(_AppName, _KEYSECTION, "Disclaimer") <> "Agree" Then
                MessageBox.Show("Disclaimer: Although we have tried to ensure accuracy, any use of this data is meant only as a reference for building a wheel. We recommend always measuring rims, hubs, and spokes with the appropriate equipment before building.", _AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                SaveSetting(_AppName, _KEYSECTION, "Disclaimer", "Agree")
            End If
        Catch exError
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Private Sub frmWheelMaker_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        CloseApp()
    End Sub

    ''' <summary>
    ''' One handler serves both clickable labels. The colour change marks them as editable by
    ''' clicking.
    ''' </summary>
    Private Sub lblHover_MouseEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHubSpokeHoleDiameter.MouseEnter, lblRimAsymmetricalOffset.MouseEnter
        Dim lblHover As Label
        Try
            ' The TypeOf check guards the late-bound assignment that Option Strict Off permits.
            If TypeOf eventSender Is Label Then
                lblHover = eventSender
                lblHover.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.HotTrack)
            End If
        Catch exError As Exception
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        Finally
            lblHover = Nothing
        End Try
    End Sub

    Private Sub lblHover_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHubSpokeHoleDiameter.MouseLeave, lblRimAsymmetricalOffset.MouseLeave
        Dim lblHover As Label
        Try
            If TypeOf eventSender Is Label Then
                lblHover = eventSender
                lblHover.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.WindowText)
            End If
        Catch exError As Exception
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        Finally
            lblHover = Nothing
        End Try
    End Sub

    Private Sub lblHubSpokeHoleDiameter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblHubSpokeHoleDiameter.Click
        Dim strSHD As String
        Dim exError As Exception
        Try
            ' The prompt starts from the current Tag. Cancel or non-numeric input fails IsNumeric
            ' and changes nothing, while 0 or a negative number shows a message instead. Calculate
            ' runs in Finally in every case.
            strSHD = InputBox("Enter a new spoke hole diameter in mm.", _AppName, lblHubSpokeHoleDiameter.Tag)
            If IsNumeric(strSHD) Then
                If CDbl(strSHD) > 0 Then
                    lblHubSpokeHoleDiameter.Tag = FormatNumberEx(strSHD, _intDecimals)
                    lblHubSpokeHoleDiameter.Text = "Spoke hole diameter: " & FormatNumberEx(strSHD, _intDecimals) & " mm"
                Else
                    MessageBox.Show("Spoke hole diameter must be greater than 0.", _AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch exError
            ErrorEx.Handler(exError, Err.Number, Err.Description, Err.Source)
        Finally
            Calculate()
        End Try
    End Sub

#End Region

End Class
