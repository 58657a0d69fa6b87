' Partial form code that turns the hub, rim and spoke inputs into per-side spoke results, and
' fills the rim and hub library pages from the XML data file. Calculate passes the form's values
' through the _wm calculator, left side first and then right, and writes the results to labels; it
' runs only while _blnAllowCalcs is set. The setup routines share state: SetupAppName fills
' _AppName, _strVersion and _strCopyright, which SetupErrorHandler, LoadMenus and SetupPrinter
' then use. The library loaders walk a fixed node path under _ROOTDATANODE, with types chosen
' first and then a single rim or hub, and remove that root from the shared xmlDOM after each read.
Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

#Region " Private Methods "

    ''' <summary>
    ''' Recomputes every result label from the current inputs. Each side runs the chain SpokeLength,
    ''' then TorsionalElasticity, then SpokeStretch and TorsionalStiffness, so each step feeds the
    ''' next and the order must stay as it is.
    ''' </summary>
    Private Sub Calculate()

        Dim dblRimDiameter As Double
        Dim dblSpokeLength As Double
        Dim dblSpokeStretch As Double
        Dim dblTorsionalElasticity As Double
        Dim dblTorsionalStiffness As Double

        ' Lets callers silence recalculation, for example while many controls are being filled, so
        ' that half-loaded inputs are never calculated.
        If Not _blnAllowCalcs Then Exit Sub

        MousePointerBusy(True)

        Try
            ' Clears any error left from the previous run, so the status label shows only this
            ' run's outcome.
            _wm.Error_Code = 0
            ' A fixed modulus is applied on every run, so it cannot be set from the form.
            _wm.ModulusOfElasticity = 21000

            ' Spoke hole diameter and asymmetrical offset come from the labels' Tag values, not
            ' their displayed text.
            _wm.SpokeHoleDiameter = CDblEx(lblHubSpokeHoleDiameter.Tag)
            _wm.AsymmetricalOffset = CDblEx(lblRimAsymmetricalOffset.Tag)

            ' The flange distances are written as formatted text and read back further down, so
            ' the spoke lengths use values rounded to _intDecimals, which match what the user
            ' sees.
            lblHubDLeftValue.Text = FormatNumber(_wm.CenterToFlange(CDblEx(lblHubCValue.Text), CDblEx(lblHubBLeftValue.Text)), _intDecimals, , , )
            lblHubDRightValue.Text = FormatNumber(_wm.CenterToFlange(CDblEx(lblHubCValue.Text), CDblEx(lblHubBRightValue.Text)), _intDecimals, , , )

            ' The selected index of cboRim tells RimDiameter how to read the A and B fields: 0
            ' means diameter, 1 circumference and 2 measuring rods, in the order LoadMenus adds
            ' them.
            dblRimDiameter = _wm.RimDiameter(CDblEx(txtRimA.Text), _
                                             CDblEx(txtRimB.Text), _
                                             cboRim.SelectedIndex)
            lblRimDiameterValue.Text = FormatNumber(dblRimDiameter, _intDecimals, , , )

            '----- Left side -----
            dblSpokeLength = _wm.SpokeLength(dblRimDiameter, _
                                             CDblEx(lblHubALeftValue.Text), _
                                             CDblEx(lblHubDLeftValue.Text) - _wm.AsymmetricalOffset, _
                                             CDblEx(cboSpokeLeftLacingPattern.Tag), _
                                             CIntEx(cboSpokeCount.Tag))

            dblTorsionalElasticity = _wm.TorsionalElasticity(dblSpokeLength, CDblEx(cboSpokeDiameter.Tag))
            dblSpokeStretch = _wm.SpokeStretch(CDblEx(txtSpokeLeftTension.Text), dblTorsionalElasticity)

            dblTorsionalStiffness = _wm.TorsionalStiffness(CDblEx(lblHubALeftValue.Text), _
                                                           CDblEx(cboSpokeLeftLacingPattern.Tag), _
                                                           CIntEx(cboSpokeCount.Tag), _
                                                           dblTorsionalElasticity)
            ' If the calculator flagged an error, this side's results are forced to zero rather
            ' than shown as partial figures.
            If _wm.Error_Code > 0 Then
                dblSpokeLength = 0
                dblSpokeStretch = 0
                dblTorsionalElasticity = 0
                dblTorsionalStiffness = 0
            End If

            ' The displayed length is the computed length minus the stretch. A length of 290 with
            ' a stretch of 0.8 shows 289.2.
            lblSpokeLeftLength.Text = FormatNumber(dblSpokeLength - dblSpokeStretch, _intDecimals, , , )
            lblSpokeLeftStretch.Text = FormatNumber(dblSpokeStretch, _intDecimals, , , )
            lblSpokeLeftTorsionalElasticity.Text = FormatNumber(dblTorsionalElasticity, _intDecimals, , , )
            lblSpokeLeftTorsionalStiffness.Text = FormatNumber(dblTorsionalStiffness, _intDecimals, , , )

            '----- Right side -----
            dblSpokeLength = _wm.SpokeLength(dblRimDiameter, _
                                             CDblEx(lblHubARightValue.Text), _
                                             CDblEx(lblHubDRightValue.Text) + _wm.AsymmetricalOffset, _
                                             CDblEx(cboSpokeRightLacingPattern.Tag), _
                                             CIntEx(cboSpokeCount.Tag))

            dblTorsionalElasticity = _wm.TorsionalElasticity(dblSpokeLength, CDblEx(cboSpokeDiameter.Tag))
            dblSpokeStretch = _wm.SpokeStretch(CDblEx(txtSpokeRightTension.Text), dblTorsionalElasticity)

            dblTorsionalStiffness = _wm.TorsionalStiffness(CDblEx(lblHubARightValue.Text), _
                                                           CDblEx(cboSpokeRightLacingPattern.Tag), _
                                                           CIntEx(cboSpokeCount.Tag), _
                                                           dblTorsionalElasticity)
            If _wm.Error_Code > 0 Then
                dblSpokeLength = 0
                dblSpokeStretch = 0
                dblTorsionalElasticity = 0
                dblTorsionalStiffness = 0
            End If

            lblSpokeRightLength.Text = FormatNumber(dblSpokeLength - dblSpokeStretch, _intDecimals, , , )
            lblSpokeRightStretch.Text = FormatNumber(dblSpokeStretch, _intDecimals, , , )
            lblSpokeRightTorsionalElasticity.Text = FormatNumber(dblTorsionalElasticity, _intDecimals, , , )
            lblSpokeRightTorsionalStiffness.Text = FormatNumber(dblTorsionalStiffness, _intDecimals, , , )

            ' Green means Error_Code is still 0 after both sides. Any positive code turns the
            ' label red and shows the calculator's description.
            If _wm.Error_Code = 0 Then
                lblError.BackColor = Color.DarkGreen
            Else
                lblError.BackColor = Color.Red
            End If
            lblError.Text = " " & _wm.Error_Description

        Catch ex As Exception
            ' An unexpected exception is logged and its message replaces the status text in red.
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
            lblError.BackColor = Color.Red
            lblError.Text = " " & Err.Description
        Finally
            ' Runs on success and on failure, so the graph repaints and the busy cursor is always
            ' cleared.
            picGraph.Refresh()
            MousePointerBusy(False)
        End Try

    End Sub

    Private Sub SetupAppName()

        Try
            _AppName = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductName
            _strVersion = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart
            _strVersion &= "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
            _strVersion &= "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
            ' The version string always carries the DEMO suffix, and the order menu item is made
            ' visible together with it.
            _strVersion &= " DEMO"
            mnuHelpOrderNow.Visible = True

            _strCopyright = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).LegalCopyright
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub

    Private Sub SetupErrorHandler()
        Try
            ErrorEx.AppName = _AppName
            ErrorEx.Version = "version " & _strVersion
            ErrorEx.Copyright = _strCopyright
            ErrorEx.KeySection = _KEYSECTION
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the fixed drop-down lists, picks their default entries, and connects the recent-files
    ''' menu.
    ''' </summary>
    Private Sub LoadMenus()

        Try
            ' Each spoke entry pairs a label with an integer value that is stored in the
            ' ListBoxItemEx.
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("2.34mm 13 gauge", 234))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("2.34mm Blades 13 gauge", 230))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("2.00mm 14 gauge", 200))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("2.00mm Blades 14 gauge", 198))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.80mm DB 13/15/14 gauge", 182))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.80mm DB 14/15/14 gauge", 181))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.80mm 15 gauge", 180))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.80mm Blades 15 gauge", 178))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.60mm DB 14/16/14 gauge", 162))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.60mm DB 15/16/15 gauge", 161))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.60mm 16 gauge", 160))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.60mm Oval 14/16 gauge", 159))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.50mm DB 14/17/14 gauge", 153))
            cboSpokeDiameter.Items.Add(New ListBoxItemEx("1.50mm DB 15/17/15 gauge", 152))
            ' Index 2 selects "2.00mm 14 gauge" as the default. LoadSpokes is called only after
            ' the list is complete and a selection exists.
            cboSpokeDiameter.SelectedIndex = 2
            LoadSpokes()

            ' Item order matters elsewhere: Calculate passes cboRim.SelectedIndex straight to
            ' RimDiameter, so inserting or reordering rim entries changes how the inputs are read.
            cboHub.Items.Add("Front Hub")
            cboHub.Items.Add("Rear Hub")
            cboHub.SelectedIndex = 0

            cboRim.Items.Add("Diameter")
            cboRim.Items.Add("Circumference")
            cboRim.Items.Add("Measuring Rods")
            cboRim.SelectedIndex = 0

            ' Five menu slots (0 to 4) are handed to the MRU helper before it loads the saved
            ' entries, which lets it place each entry in a slot.
            _mru.mnu(0) = mnuMRU0
            _mru.mnu(1) = mnuMRU1
            _mru.mnu(2) = mnuMRU2
            _mru.mnu(3) = mnuMRU3
            _mru.mnu(4) = mnuMRU4
            _mru.LoadProfileMRUs(_AppName, _KEYSECTION)

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub

    ''' <summary>
    ''' Limits printing to page 1 and links the print dialog to the form's PrintDocument. The
    ''' preview window takes the form icon and application name and opens maximized.
    ''' </summary>
    Private Sub SetupPrinter()

        Try
            PrintDialog.PrinterSettings.FromPage = 1
            PrintDialog.PrinterSettings.ToPage = 1
            PrintDialog.Document = PrintDocument

            PrintPreviewDialog.Icon = Me.Icon
            PrintPreviewDialog.Text = _AppName & " Print Preview"
            PrintPreviewDialog.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub

#Region " Load Rims "

    ''' <summary>
    ''' Fills the rim type list only once. Later calls return at once while the list has items, so
    ''' the data file is not read again for types.
    ''' </summary>
    Private Sub LoadRimTypes()

        If cboRimListTypes.Items.Count > 0 Then Exit Sub

        MousePointerBusy(True)

        Try
            ' On every load the file is read from the library path, the path root, Rims is
            ' followed, and the root node is removed again, so xmlDOM does not keep the library
            ' data between calls.
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLRims As Xml.XmlNode

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLRims = GetNode(node_XMLStaticData, "Rims")
                loadXMLCombo(node_XMLRims, cboRimListTypes)
                RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            Else
                ' A missing file leaves the combo holding only a message instead of throwing.
                EmptyComboMsg(cboRimListTypes, "File not found: wmdata.xml")
            End If

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' Whether loading worked or not, the rim list is reset: it is cleared, disabled and
            ' its detail page emptied, so no rim from an earlier type stays selectable.
            lblRimListImage.Image = lblRimImageDiameter.Image
            cboRimList.Items.Clear()
            cboRimList.Enabled = False
            ClearRimListPage()
            MousePointerBusy(False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills cboRim List with the rims under the given type node. Type IDs map to node names by
    ''' prefix, so type 3 reads node "T3".
    ''' </summary>
    Private Sub LoadRims(ByVal RimTypeID As Integer)

        MousePointerBusy(True)

        Try
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLRims As Xml.XmlNode
                Dim node_XMLRimType As Xml.XmlNode

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLRims = GetNode(node_XMLStaticData, "Rims")
                node_XMLRimType = GetNode(node_XMLRims, "T" & RimTypeID)
                loadXMLCombo(node_XMLRimType, cboRimList)
                RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            Else
                EmptyComboMsg(cboRimList, "File not found: wmdata.xml")
            End If

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' The detail page is cleared even on failure, so it never shows a rim from the
            ' previous list.
            ClearRimListPage()
            MousePointerBusy(False)
        End Try

    End Sub

    ''' <summary>
    ''' Shows one rim's diameter and offset on the library page. It reads node "R" &amp; ID under
    ''' the type node, so rim 12 of type 3 comes from T3/R12.
    ''' </summary>
    Private Sub LoadRim(ByVal RimTypeID As Integer, ByVal ID As Integer)

        MousePointerBusy(True)

        ' Declared outside the Try so that the Finally block can reach it.
        Dim node_XMLRimID As Xml.XmlNode

        Try
            ' When the file cannot be loaded, nothing is shown or cleared and the page keeps its
            ' earlier values.
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLRims As Xml.XmlNode
                Dim node_XMLRimType As Xml.XmlNode

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLRims = GetNode(node_XMLStaticData, "Rims")
                node_XMLRimType = GetNode(node_XMLRims, "T" & RimTypeID)
                node_XMLRimID = GetNode(node_XMLRimType, "R" & ID)

                lblRimListImage.Visible = True
                lblRimListDiameterValue.Text = FormatNumberEx(ReadNodeValue(node_XMLRimID, "Diameter"), _intDecimals)
                ' The offset is kept twice: as a bare formatted number in Tag, for use in
                ' calculation, and as labelled text for display.
                lblRimListAsymmetricalOffset.Tag = FormatNumberEx(ReadNodeValue(node_XMLRimID, "AsymmetricalOffset"), _intDecimals)
                lblRimListAsymmetricalOffset.Text = "Asymmetrical offset: " & FormatNumberEx(ReadNodeValue(node_XMLRimID, "AsymmetricalOffset"), _intDecimals) & " mm"
            End If

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' The root node is removed in Finally, so it is removed even if reading a value failed
            ' partway.
            RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            If node_XMLRimID IsNot Nothing Then node_XMLRimID = Nothing
            MousePointerBusy(False)
        End Try

    End Sub

#End Region

#Region " Load Hubs "

    ''' <summary>
    ''' Same pattern as LoadRimTypes, applied to hubs. It runs once while the list has items, and
    ''' the Finally block always clears and disables the hub list and its detail page.
    ''' </summary>
    Private Sub LoadHubTypes()

        If cboHubListTypes.Items.Count > 0 Then Exit Sub

        MousePointerBusy(True)

        Try
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLHubs As Xml.XmlNode

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLHubs = GetNode(node_XMLStaticData, "Hubs")
                loadXMLCombo(node_XMLHubs, cboHubListTypes)
                RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            Else
                EmptyComboMsg(cboHubListTypes, "File not found: wmdata.xml")
            End If

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            cboHubList.Items.Clear()
            cboHubList.Enabled = False
            ClearHubListPage()
            MousePointerBusy(False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills cboHubList from node "T" &amp; HubTypeID under Hubs. The detail page is cleared
    ''' whatever the outcome.
    ''' </summary>
    Private Sub LoadHubs(ByVal HubTypeID As Integer)

        MousePointerBusy(True)

        Try
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLHubs As Xml.XmlNode
                Dim node_XMLHubType As Xml.XmlNode

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLHubs = GetNode(node_XMLStaticData, "Hubs")
                node_XMLHubType = GetNode(node_XMLHubs, "T" & HubTypeID)
                loadXMLCombo(node_XMLHubType, cboHubList)
                RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            Else
                EmptyComboMsg(cboHubList, "File not found: wmdata.xml")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ClearHubListPage()
            MousePointerBusy(False)
        End Try

    End Sub

    ''' <summary>
    ''' Shows one hub's measurements from node "H" &amp; ID under its type node.
    ''' </summary>
    Private Sub LoadHub(ByVal HubTypeID As Integer, ByVal ID As Integer)

        MousePointerBusy(True)

        Dim node_XMLHubID As Xml.XmlNode

        Try
            If loadURL(LibPath() & "\" & _DATAFILE) = True Then
                Dim node_XMLStaticData As Xml.XmlNode
                Dim node_XMLHubs As Xml.XmlNode
                Dim node_XMLHubType As Xml.XmlNode
                Dim strPositionID As String

                node_XMLStaticData = GetNode(xmlDOM, _ROOTDATANODE)
                node_XMLHubs = GetNode(node_XMLStaticData, "Hubs")
                node_XMLHubType = GetNode(node_XMLHubs, "T" & HubTypeID)
                node_XMLHubID = GetNode(node_XMLHubType, "H" & ID)
                strPositionID = ReadNodeValue(node_XMLHubID, "PositionID")
                ' PositionID "1" shows the front hub image and "2" the rear. Any other value keeps
                ' whatever image was shown before.
                If strPositionID = "1" Then
                    lblHubListImage.Image = lblHubImageFront.Image
                ElseIf strPositionID = "2" Then
                    lblHubListImage.Image = lblHubImageRear.Image
                End If
                lblHubListImage.Visible = True
                ' The raw PositionID is stored in Tag for later use, separate from the image
                ' choice.
                lblHubListImage.Tag = ReadNodeValue(node_XMLHubID, "PositionID")
                lblHubListALeftValue.Text = FormatNumberEx(ReadNodeValue(node_XMLHubID, "LeftFlangeDiameter"), _intDecimals)
                lblHubListARightValue.Text = FormatNumberEx(ReadNodeValue(node_XMLHubID, "RightFlangeDiameter"), _intDecimals)
                lblHubListBLeftValue.Text = FormatNumberEx(ReadNodeValue(node_XMLHubID, "LeftLocknutToFlange"), _intDecimals)
                lblHubListBRightValue.Text = FormatNumberEx(ReadNodeValue(node_XMLHubID, "RightLocknutToFlange"), _intDecimals)
                lblHubListCValue.Text = FormatNumberEx(ReadNodeValue(node_XMLHubID, "OverLocknuts"), _intDecimals)
                ' The centre-to-flange distance is derived as half the over-locknut width minus
                ' the locknut-to-flange distance. With C = 100 and B = 20 this gives 30. The
                ' already formatted label text is used as input.
                lblHubListDLeftValue.Text = FormatNumber(CDblEx(lblHubListCValue.Text) / 2 - CDblEx(lblHubListBLeftValue.Text), _intDecimals, , , )
                lblHubListDRightValue.Text = FormatNumber(CDblEx(lblHubListCValue.Text) / 2 - CDblEx(lblHubListBRightValue.Text), _intDecimals, , , )
                ' As with the rim offset, the spoke hole diameter is kept as a bare number in Tag
                ' and as labelled text for display.
                lblHubListSpokeHoleDiameter.Tag = FormatNumberEx(ReadNodeValue(node_XMLHubID, "SpokeHoleDiameter"), _intDecimals)
                lblHubListSpokeHoleDiameter.Text = "Spoke hole diameter: " & FormatNumberEx(ReadNodeValue(node_XMLHubID, "SpokeHoleDiameter"), _intDecimals) & " mm"

            End If

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            RemoveNodeByName(xmlDOM, _ROOTDATANODE)
            If node_XMLHubID IsNot Nothing Then node_XMLHubID = Nothing
            MousePointerBusy(False)
        End Try

    End Sub

#End Region

#End Region

End Class
