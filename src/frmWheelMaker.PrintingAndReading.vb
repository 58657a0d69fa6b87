Option Strict On
Option Explicit On

Imports System.Text
Imports System.Drawing.Printing

Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

    '                              **************************
    'Application framework code --**************************
    '                              **************************

    'Prints the current page
    Private Sub PrintDocument_PrintPage(ByVal eventSender As Object, ByVal eventArgs As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        'Purpose: Prints the contents of a page

        Dim pen As New Pen(Color.Black, 5)

        'Fonts and colours
        Dim brushBlack As New SolidBrush(Color.Black)
        Dim brushRed As New SolidBrush(Color.Red)
        Dim brushGreen As New SolidBrush(Color.DarkGreen)
        Dim fontTitle As New Font(FontFamily.GenericSansSerif, 36, Drawing.FontStyle.Bold, GraphicsUnit.Point)
        Dim fontNonBold As New Font(FontFamily.GenericSansSerif, 10, Drawing.FontStyle.Regular, GraphicsUnit.Point)
        Dim fontBold As New Font(FontFamily.GenericSansSerif, 10, Drawing.FontStyle.Bold, GraphicsUnit.Point)

        Dim rectLocation As New RectangleF
        Dim pointLocation As New PointF

        ' With DirectionRightToLeft and a point origin the text ends at the given X. Values drawn
        ' with this format therefore line up on their right edge at x 370, 520 or 600.
        Dim stringFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim stringFormatNoWrap As New StringFormat(StringFormatFlags.NoWrap)
        Dim rectSize As New SizeF

        ' Everything is drawn inside this Try. An exception stops the rest of the page and goes to
        ' the handler. HasMorePages is never set, so the printout is always a single page.
        Try
            'Positioning
            Dim intLeftMargin As Integer = eventArgs.MarginBounds.Left
            Dim intTopMargin As Integer = eventArgs.MarginBounds.Top
            Dim intRightMargin As Integer = eventArgs.MarginBounds.Right
            Dim intBottomMargin As Integer = eventArgs.MarginBounds.Bottom

            ' Get a reference to the printer's graphics object. 
            With eventArgs.Graphics
                'Handle printers that have clipping ranges that cannot be trusted
                Dim rectClipBounds As RectangleF = eventArgs.Graphics.VisibleClipBounds
                ' VisibleClipBounds is read before the unit change below. A printer's default unit
                ' is already hundredths of an inch, so it compares directly with PageBounds.
                ' Example: a page 850 wide with a clip width of 800 moves the left margin 25 to
                ' the left.
                ' Mono's printer graphics report an empty clip, which says nothing about the margins.
                If rectClipBounds.Width > 0 AndAlso rectClipBounds.Width < eventArgs.PageBounds.Width Then
                    'Attempt to center the page content
                    intLeftMargin -= (eventArgs.PageBounds.Width - CInt(rectClipBounds.Width)) \ 2
                End If

                'Set the units to "HundredthsOfAnInch."
                ' Display is a hundredth of an inch on a preview; on a printer Mono places text in
                ' points whatever the page unit, but follows a world transform, and points scaled by
                ' 0.72 are hundredths of an inch. Mono drops strings drawn into a rectangle under
                ' Inch with a 0.01 page scale.
                ' MarginBounds and PageBounds come in hundredths of an inch. With this scale the
                ' margins read above can be used as drawing coordinates without conversion, so all
                ' offsets on this page are in hundredths of an inch.
                If PrintDocument.PrintController.IsPreview Then
                    .PageUnit = GraphicsUnit.Display
                Else
                    .PageUnit = GraphicsUnit.Point
                    .ScaleTransform(0.72F, 0.72F)
                End If
                'Insure that empty space cannot be created in any orientation by setting the page scale
                'to 100th of an inch. Use this additional scale factor and the measurements discussed
                'above to compute where to draw the page content.

                '             ******************************
                'Page header --******************************
                '             ******************************

                'Draw the icon
                .DrawImage(Me.Icon.ToBitmap, intLeftMargin, intTopMargin, 50, 50)

                'Draw a line below the icon
                .DrawLine(pen, intLeftMargin, intTopMargin + 80 - 21, intRightMargin, intTopMargin + 80 - 21)

                'Draw the application name
                .DrawString(_AppName, fontTitle, brushBlack, intLeftMargin + 60, intTopMargin)

                'Version & copyright
                .DrawString("version " & _strVersion, fontNonBold, brushBlack, intLeftMargin + 413, intTopMargin + 15)
                .DrawString(_strCopyright, fontNonBold, brushBlack, intLeftMargin + 413, intTopMargin + 21 + 11)


                '                                          *****************************
                '1. print WheelMaker calculations settings --*****************************
                '                                          *****************************

                .DrawString(lblCalcsDescription.Text, fontBold, brushBlack, intLeftMargin, intTopMargin + 80)
                pointLocation.X = intLeftMargin
                ' Rows are 21 apart, so the text box starts one row below its heading.
                pointLocation.Y = intTopMargin + 80 + 21
                rectLocation.Location = pointLocation
                rectSize.Width = intRightMargin - intLeftMargin
                ' The box runs from top+101 to top+195 and ends just above the spokes heading at
                ' top+205, whatever the top margin.
                rectSize.Height = 205 - (80 + 21) - 10
                rectLocation.Size = rectSize
                .DrawString(txtCalcsDescription.Text, fontNonBold, brushBlack, rectLocation)

                '                                          *****************
                '2. print spoke side printout area to the page graphic      --*****************
                '                                          *****************

                '          **************
                '          Description  --**************
                '          **************

                .DrawString(lblSpokes.Text, fontBold, brushBlack, intLeftMargin, intTopMargin + 205)
                .DrawString(txtSpokeDescription.Text, fontNonBold, brushBlack, intLeftMargin, intTopMargin + 205 + 21)

                '          **************
                '          Spokes list  --**************
                '          **************

                .DrawString(lblSpokeLeftSide.Text, fontBold, brushGreen, intLeftMargin + 370, intTopMargin + 205 + 42, stringFormat)
                .DrawString(lblSpokeRightSide.Text, fontBold, brushRed, intLeftMargin + 520, intTopMargin + 205 + 42, stringFormat)

                .DrawString(lblSpokeDiameter.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 205 + 63)
                ' Spoke diameter and count have a single value, shown in the right-hand column
                ' only.
                .DrawString(cboSpokeDiameter.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 205 + 63, stringFormat)

                .DrawString(lblSpokeCount.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 205 + 84)
                .DrawString(cboSpokeCount.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 205 + 84, stringFormat)

                .DrawString(lblSpokeLacingPattern.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 205 + 105)
                .DrawString(cboSpokeLeftLacingPattern.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 205 + 105, stringFormat)
                .DrawString(cboSpokeRightLacingPattern.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 205 + 105, stringFormat)

                .DrawString(lblSpokeTension.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 205 + 126)
                .DrawString(txtSpokeLeftTension.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 205 + 126, stringFormat)
                .DrawString(txtSpokeRightTension.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 205 + 126, stringFormat)
                ' The unit text starts 9 past the column edge where the right-aligned value ends.
                .DrawString(lblSpokeTensionmm.Text, fontNonBold, brushBlack, intLeftMargin + 520 + 9, intTopMargin + 205 + 126)


                '                                               *****************************************
                '3. print Hub and Rim aspects to the page graphic --*****************************************
                '                                               *****************************************

                '          *********************
                '          Hub & Rim labels   --*********************
                '          *********************

                .DrawString(lblHub.Text, fontBold, brushBlack, intLeftMargin, intTopMargin + 365)
                .DrawString(lblRim.Text, fontBold, brushBlack, intLeftMargin + 325, intTopMargin + 365)

                pointLocation.X = intLeftMargin
                pointLocation.Y = intTopMargin + 365 + 21
                rectLocation.Location = pointLocation
                rectSize.Width = 300
                rectSize.Height = 50
                rectLocation.Size = rectSize
                ' NoWrap keeps the description on one line, clipped to the 300 by 50 box so it
                ' stays out of the rim column at +325.
                .DrawString(txtHubDescription.Text, fontNonBold, brushBlack, rectLocation, stringFormatNoWrap)

                pointLocation.X = intLeftMargin + 325
                pointLocation.Y = intTopMargin + 365 + 21
                rectLocation.Location = pointLocation
                rectSize.Width = 300
                rectSize.Height = 50
                rectLocation.Size = rectSize
                .DrawString(txtRimDescription.Text, fontNonBold, brushBlack, rectLocation, stringFormatNoWrap)

                '          ************
                '          Hub images --************
                '          ************

                Select Case cboHub.SelectedIndex
                    ' Only indexes 0 and 1 draw a hub image. Any other index, including -1 with no
                    ' selection, leaves the area blank.
                    Case 0 'Front hub
                        ' The image spans top+415 to top+638, just above the first rim row at
                        ' top+642.
                        .DrawImage(lblHubImageFront.Image, intLeftMargin, intTopMargin + 365 + 50, 295, 223)

                    Case 1 'Rear hub
                        .DrawImage(lblHubImageRear.Image, intLeftMargin, intTopMargin + 365 + 50, 295, 223)

                End Select

                '          ************
                '          Rim images --************
                '          ************

                Select Case cboRim.SelectedIndex
                    ' Only indexes 0 to 2 draw a rim image. Any other index leaves the area blank.
                    Case 0 'Diameter
                        .DrawImage(lblRimImageDiameter.Image, intLeftMargin + 325, intTopMargin + 365 + 50, 300, 223)

                    Case 1 'Circumference
                        .DrawImage(lblRimImageCircumference.Image, intLeftMargin + 325, intTopMargin + 365 + 50, 300, 223)

                    Case 2 'Depression
                        .DrawImage(lblRimImageMeasuringRods.Image, intLeftMargin + 325, intTopMargin + 365 + 50, 300, 223)

                End Select

                '          ********************************
                '          Hub & Rim left/right headings --********************************
                '          ********************************

                .DrawString(lblHubLeftSide.Text, fontBold, brushGreen, intLeftMargin + 7, intTopMargin + 365 + 48)
                ' The right heading ends at x 293, inside the 295-wide hub image.
                .DrawString(lblHubRightSide.Text, fontBold, brushRed, intLeftMargin + 293, intTopMargin + 365 + 48, stringFormat)

                '          ****************
                '          Hub dimensions --****************
                '          ****************

                pointLocation.X = intLeftMargin + 113
                pointLocation.Y = intTopMargin + 365 + 42 + 4
                rectLocation.Location = pointLocation
                rectSize.Width = 90
                rectSize.Height = 80
                rectLocation.Size = rectSize
                .DrawString(lblHubSpokeHoleDiameter.Text, fontNonBold, brushBlack, rectLocation)

                .DrawString(lblHubALeftValue.Text, fontNonBold, brushBlack, intLeftMargin + 31, intTopMargin + 365 + 105, stringFormat)
                ' Unlike the other hub values this one has no right-to-left format, so it starts
                ' at x 264 rather than ending there.
                .DrawString(lblHubARightValue.Text, fontNonBold, brushBlack, intLeftMargin + 264, intTopMargin + 365 + 105)

                .DrawString(lblHubBLeftValue.Text, fontNonBold, brushBlack, intLeftMargin + 93, intTopMargin + 365 + 207, stringFormat)
                .DrawString(lblHubBRightValue.Text, fontNonBold, brushBlack, intLeftMargin + 236, intTopMargin + 365 + 207, stringFormat)

                .DrawString(lblHubDLeftValue.Text, fontNonBold, brushBlack, intLeftMargin + 142, intTopMargin + 365 + 207, stringFormat)
                .DrawString(lblHubDRightValue.Text, fontNonBold, brushBlack, intLeftMargin + 188, intTopMargin + 365 + 207, stringFormat)

                .DrawString(lblHubCValue.Text, fontNonBold, brushBlack, intLeftMargin + 140, intTopMargin + 365 + 237)

                '          *****************
                '          Rim dimensions --*****************
                '          *****************

                pointLocation.X = intLeftMargin + 350
                pointLocation.Y = intTopMargin + 365 + 126
                rectLocation.Location = pointLocation
                rectSize.Width = 120
                rectSize.Height = 80
                rectLocation.Size = rectSize
                .DrawString(lblRimAsymmetricalOffset.Text, fontNonBold, brushBlack, rectLocation)

                ' These rows are placed upward from the Calculations heading at top+705, so the
                ' third row at -21 ends one row above it.
                .DrawString(lblRimA.Text, fontBold, brushBlack, intLeftMargin + 325, intTopMargin + 705 - 63)
                .DrawString(lblRimB.Text, fontBold, brushBlack, intLeftMargin + 325, intTopMargin + 705 - 42)

                .DrawString(lblRimADesc.Text, fontNonBold, brushBlack, intLeftMargin + 345, intTopMargin + 705 - 63)
                .DrawString(lblRimBDesc.Text, fontNonBold, brushBlack, intLeftMargin + 345, intTopMargin + 705 - 42)
                .DrawString(lblRimDiameter.Text, fontNonBold, brushBlack, intLeftMargin + 345, intTopMargin + 705 - 21)

                .DrawString(txtRimA.Text, fontNonBold, brushBlack, intLeftMargin + 600, intTopMargin + 705 - 63, stringFormat)
                .DrawString(txtRimB.Text, fontNonBold, brushBlack, intLeftMargin + 600, intTopMargin + 705 - 42, stringFormat)
                .DrawString(lblRimDiameterValue.Text, fontNonBold, brushBlack, intLeftMargin + 600, intTopMargin + 705 - 21, stringFormat)

                .DrawString(lblRimAmm.Text, fontNonBold, brushBlack, intLeftMargin + 600 + 9, intTopMargin + 705 - 63)
                .DrawString(lblRimBmm.Text, fontNonBold, brushBlack, intLeftMargin + 600 + 9, intTopMargin + 705 - 42)
                .DrawString(lblRimDiametermm.Text, fontNonBold, brushBlack, intLeftMargin + 600 + 9, intTopMargin + 705 - 21)


                '                                         ****************************************
                '4. print calculations output to the page --***************************************
                '                                         ****************************************

                '          ****************
                '          Calculations --****************
                '          ****************

                .DrawString(lblCalcs.Text, fontBold, brushBlack, intLeftMargin, intTopMargin + 705)

                .DrawString(lblCalcsLeftSide.Text, fontBold, brushGreen, intLeftMargin + 370, intTopMargin + 705 + 21, stringFormat)
                .DrawString(lblCalcsRightSide.Text, fontBold, brushRed, intLeftMargin + 520, intTopMargin + 705 + 21, stringFormat)

                .DrawString(lblSpokeLength.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 705 + 42)
                .DrawString(lblSpokeLeftLength.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 705 + 42, stringFormat)
                .DrawString(lblSpokeRightLength.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 705 + 42, stringFormat)
                .DrawString(lblSpokeLengthmm.Text, fontNonBold, brushBlack, intLeftMargin + 520 + 9, intTopMargin + 705 + 42)

                .DrawString(lblSpokeStretch.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 705 + 63)
                .DrawString(lblSpokeLeftStretch.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 705 + 63, stringFormat)
                .DrawString(lblSpokeRightStretch.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 705 + 63, stringFormat)
                .DrawString(lblSpokeStretchmm.Text, fontNonBold, brushBlack, intLeftMargin + 520 + 9, intTopMargin + 705 + 63)

                .DrawString(lblSpokeTorsionalElasticity.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 705 + 84)
                .DrawString(lblSpokeLeftTorsionalElasticity.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 705 + 84, stringFormat)
                .DrawString(lblSpokeRightTorsionalElasticity.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 705 + 84, stringFormat)
                .DrawString(lblSpokeTorsionalElasticitymm.Text, fontNonBold, brushBlack, intLeftMargin + 520 + 9, intTopMargin + 705 + 84)


                .DrawString(lblSpokeTorsionalStiffness.Text, fontBold, brushBlack, intLeftMargin + 100, intTopMargin + 705 + 105)
                .DrawString(lblSpokeLeftTorsionalStiffness.Text, fontNonBold, brushBlack, intLeftMargin + 370, intTopMargin + 705 + 105, stringFormat)
                .DrawString(lblSpokeRightTorsionalStiffness.Text, fontNonBold, brushBlack, intLeftMargin + 520, intTopMargin + 705 + 105, stringFormat)
                .DrawString(lblSpokeTorsionalStiffnessmm.Text, fontNonBold, brushBlack, intLeftMargin + 520 + 9, intTopMargin + 705 + 105)

                ' The colour follows the error label's background. Red gives red text; any other
                ' colour gives green text.
                If lblError.BackColor.Equals(Color.Red) Then
                    .DrawString(lblError.Text, fontBold, brushRed, intLeftMargin + 100, intTopMargin + 705 + 126)
                Else
                    .DrawString(lblError.Text, fontBold, brushGreen, intLeftMargin + 100, intTopMargin + 705 + 126)
                End If


                '                                        ******************************
                '5. print WheelMaker footer (last page) --******************************
                '                                        ******************************

                'Draw a line above the footer
                .DrawLine(pen, intLeftMargin, intBottomMargin - 21 - 10, intRightMargin, intBottomMargin - 21 - 10)

                ' The footer date is the date of printing, not the file's creation date.
                .DrawString(FileTitle() & " - " & FormatDateTime(Now(), DateFormat.LongDate) _
                       , fontNonBold, brushBlack, intLeftMargin, intBottomMargin - 21)

                'Free the memory
            End With

        Catch exp As Exception
            ErrorEx.Handler(exp, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    'Application termination code
    '------------------------------------------------------------------------------------------------------------------------

    Private Sub CloseApp()
        'Purpose: terminates the application

        FileChanged()

        'Store the window's position for use next time
        PositionSave(Me, _AppName, _KEYSECTION)

        'Release application resources
        If _mru IsNot Nothing Then _mru = Nothing
        If _em IsNot Nothing Then _em = Nothing
        If _wm IsNot Nothing Then _wm = Nothing
        If XMLHelper.xmlDOM IsNot Nothing Then XMLHelper.xmlDOM = Nothing
        'Release forms except for main form
        frmAbout.DefInstance.Dispose()

        'End the application, releasing all loaded forms (only useful if not all forms have been released)
        End

    End Sub


    '                               ****************************
    'Application file I/O framework --****************************
    '                               ****************************

    Private Sub ReadFile(ByRef strFileName As String)
        'Purpose: Reads the file

        Dim strBuffer As String = Nothing

        Try

            'Open the document
            If Not FileOpenEx(strFileName, strBuffer) Then
                ' Any False result from FileOpenEx is reported as "not found", and nothing on the
                ' form changes.
                MessageBox.Show("File not found: " & strFileName, _AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Confirm that this data is from this application
            If InStr(strBuffer, _Version400) <= 0 And InStr(strBuffer, _Version401) <= 0 Then
                ' Either version marker is accepted anywhere in the raw text. This check runs
                ' before the XML is parsed, so a file that passes can still be rejected in
                ' ReadData.
                MessageBox.Show("This file does not contain " & _AppName & " data.", _AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Read the data
            ReadData(strBuffer)

        Catch exp As Exception
            ErrorEx.Handler(exp, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub

    Private Sub ReadData(ByVal strBuffer As String)
        'Purpose: Reads the contents of the file into the form

        MousePointerBusy(True)
        ' This stays False while the controls are filled. The Finally block restores it even after
        ' the early Exit Sub or an exception.
        _blnAllowCalcs = False

        Dim node As System.Xml.XmlNode = Nothing
        Dim nodeParent As System.Xml.XmlNode

        Try

            'Gather the data and fill the form
            If Not XMLHelper.loadXMLDOM(strBuffer) Then
                MessageBox.Show("This file does not contain valid " & _AppName & " data.", _AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            node = XMLHelper.GetNode(XMLHelper.xmlDOM, "WheelMaker")

            'Logic statements:
            'For insurance, the spokes node is sought out, using the root node as the starting point
            'This allows for the insertion of another node between the root node and the target node,
            'while allowing the save and restore to still work, because the relative position of the spokes node is
            'resolved by seeking out the target node name without regard for its relative location

            'WheelMaker common data
            txtCalcsDescription.Text = XMLHelper.ReadNodeValue(node, "Description")
            _strCreatedOn = XMLHelper.ReadNodeValue(node, "Created")

            'Spokes data

            'Format for presentation
            node = XMLHelper.GetNode(node, "Spokes")
            txtSpokeDescription.Text = XMLHelper.ReadNodeValue(node, "Description")
            ' ItemData holds values scaled by 100 as integers. Example: a diameter of 1.8 is
            ' matched as 180, and a 3-cross pattern as 300. Count below is matched unscaled.
            cboSpokeDiameter.SelectedIndex = MatchItemData(cboSpokeDiameter, CInt(100 * CDblEx(XMLHelper.ReadNodeValue(node, "Diameter"))))
            cboSpokeCount.SelectedIndex = MatchItemData(cboSpokeCount, CIntEx(XMLHelper.ReadNodeValue(node, "Count")))
            cboSpokeLeftLacingPattern.SelectedIndex = MatchItemData(cboSpokeLeftLacingPattern, CInt(100 * CDblEx(XMLHelper.ReadNodeValue(node, "LeftCross"))))
            cboSpokeRightLacingPattern.SelectedIndex = MatchItemData(cboSpokeRightLacingPattern, CInt(100 * CDblEx(XMLHelper.ReadNodeValue(node, "RightCross"))))
            txtSpokeLeftTension.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "LeftTension"), _intDecimals)
            txtSpokeRightTension.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "RightTension"), _intDecimals)

            'Hub data
            nodeParent = node.ParentNode
            ' The Hub search starts from the parent of the Spokes node, not from the root. The Rim
            ' search likewise starts from the parent of the Hub node.
            node = XMLHelper.GetNode(nodeParent, "Hub")
            txtHubDescription.Text = XMLHelper.ReadNodeValue(node, "Description")
            ' PositionID is the raw combo index, the same value FileData saves. Reordering cboHub
            ' items changes the meaning of saved files.
            cboHub.SelectedIndex = CIntEx(XMLHelper.ReadNodeValue(node, "PositionID"))
            'Normalise the input values by storing these values into the Objects.Tag() property,
            'and use the label as a custom display control, and update the recovery label.
            lblHubSpokeHoleDiameter.Tag = FormatNumberEx(XMLHelper.ReadNodeValue(node, "SpokeHoleDiameter"), _intDecimals)
            lblHubSpokeHoleDiameter.Text = "Spoke hole diameter: " & _
                  FormatNumberEx(XMLHelper.ReadNodeValue(node, "SpokeHoleDiameter"), _intDecimals) & " mm"
            txtHubALeftValue.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "LeftFlangeDiameter"), _intDecimals)
            txtHubARightValue.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "RightFlangeDiameter"), _intDecimals)
            txtHubBLeftValue.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "LeftLocknutToFlange"), _intDecimals)
            txtHubBRightValue.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "RightLocknutToFlange"), _intDecimals)
            txtHubCValue.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "OverLocknuts"), _intDecimals)

            'Rim data
            nodeParent = node.ParentNode
            node = XMLHelper.GetNode(nodeParent, "Rim")
            txtRimDescription.Text = XMLHelper.ReadNodeValue(node, "Description")
            ' MeasurementMethodID is the raw cboRim index, saved the same way in FileData. Item
            ' order must stay 0 Diameter, 1 Circumference, 2 Depression.
            cboRim.SelectedIndex = CIntEx(XMLHelper.ReadNodeValue(node, "MeasurementMethodID"))
            txtRimA.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "Measurement1"), _intDecimals)
            txtRimB.Text = FormatNumberEx(XMLHelper.ReadNodeValue(node, "Measurement2"), _intDecimals)
            'Normalise the input values by storing these values into the Objects.Tag() property,
            'and use the label as a custom display control, and update the recovery label.
            If InStr(strBuffer, _Version401) > 0 Then
                lblRimAsymmetricalOffset.Tag = FormatNumberEx(XMLHelper.ReadNodeValue(node, "AsymmetricalOffset"), _intDecimals)
                lblRimAsymmetricalOffset.Text = "Asymmetrical offset: " & _
                      FormatNumberEx(XMLHelper.ReadNodeValue(node, "AsymmetricalOffset"), _intDecimals) & " mm"
            Else
                lblRimAsymmetricalOffset.Tag = FormatNumberEx(CStr(0), _intDecimals)
                lblRimAsymmetricalOffset.Text = "Asymmetrical offset: " & _
                      FormatNumberEx(CStr(0), _intDecimals) & " mm"
            End If
            ' The title is set only when every read above succeeded. An exception skips it.
            Me.Text = _AppName & " - [" & FileTitle() & "]"

        Catch exp As Exception
            ErrorEx.Handler(exp, Err.Number, Err.Description, Err.Source)

        Finally
            ' The Finally block also runs after the Exit Sub for invalid XML, so the flag, the
            ' node removal and the cursor reset always happen.
            _blnAllowCalcs = True

            'Remove the wheelmaker node
            XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, "WheelMaker")
            If node IsNot Nothing Then node = Nothing
            MousePointerBusy(False)
        End Try

    End Sub

    '                               ******************************************
    'Application support methods    --******************************************
    '                               ******************************************

    Private Function FileData() As String
        'Purpose: Formats data to be stored back to disk as a file
        'Returns: String containing formatted WheelMaker data

        Dim strBuffer As New StringBuilder

        ' The Finally block resets the busy cursor even if an append throws.
        MousePointerBusy(True)

        Try
            'Add the wheelmaker data
            'Common calculator data
            strBuffer.Append(txtCalcsDescription.Text)
            'Spokes data
            strBuffer.Append(txtSpokeDescription.Text)
            ' For these combos the Tag is stored, not the text or index. Hub and rim store
            ' SelectedIndex, which matches how ReadData reads them back.
            strBuffer.Append(CStr(cboSpokeDiameter.Tag))
            strBuffer.Append(CStr(cboSpokeCount.Tag))
            strBuffer.Append(CStr(cboSpokeLeftLacingPattern.Tag))
            strBuffer.Append(CStr(cboSpokeRightLacingPattern.Tag))
            strBuffer.Append(txtSpokeLeftTension.Text)
            strBuffer.Append(txtSpokeRightTension.Text)

            strBuffer.Append(txtHubDescription.Text)
            ' The fields are appended in the same order ReadData reads them: calculator, spokes,
            ' hub, rim.
            strBuffer.Append(CStr(cboHub.SelectedIndex))
            ' The Tag is saved here, not the label text, so the "Spoke hole diameter:" prefix and
            ' the unit stay out of the data.
            strBuffer.Append(CStr(lblHubSpokeHoleDiameter.Tag))
            strBuffer.Append(txtHubALeftValue.Text)
            strBuffer.Append(txtHubARightValue.Text)
            strBuffer.Append(txtHubBLeftValue.Text)
            strBuffer.Append(txtHubBRightValue.Text)
            strBuffer.Append(txtHubCValue.Text)

            strBuffer.Append(txtRimDescription.Text)
            strBuffer.Append(CStr(cboRim.SelectedIndex))
            strBuffer.Append(txtRimA.Text)
            strBuffer.Append(txtRimB.Text)
            strBuffer.Append(CStr(lblRimAsymmetricalOffset.Tag))

            'Convert from StringBuilder to String
            FileData = strBuffer.ToString

        Catch exp As Exception
            ' FileData is assigned only after every append succeeds. After an exception the
            ' function returns Nothing.
            ErrorEx.Handler(exp, Err.Number, Err.Description, Err.Source)

        Finally
            If strBuffer IsNot Nothing Then strBuffer = Nothing
            MousePointerBusy(False)
        End Try
    End Function

End Class
