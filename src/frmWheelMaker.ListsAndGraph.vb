Option Strict Off
Option Explicit On

Imports System.Xml

Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

    'loaded into memory for entire work session

    Private Sub LoadSpokes()
        Common.MousePointerBusy(True)
        Try
            If XMLHelper.loadURL(Common.LibPath & "\" & _DATAFILE) = True Then
                Dim node_XMLSpokes As XmlNode
                Dim node_XMLStaticData As XmlNode
                node_XMLStaticData = XMLHelper.GetNode(XMLHelper.xmlDOM, _ROOTDATANODE)
                node_XMLSpokes = XMLHelper.GetNode(node_XMLStaticData, "Spokes")
                XMLHelper.loadXMLCombo(XMLHelper.GetNode(node_XMLSpokes, "SpokeCounts"), cboSpokeCount)
                ' Both lacing lists are filled from the same CrossPatterns node, so their
                ' indexes match. The graph relies on this when it plots the right side using
                ' the left list's item data.
                XMLHelper.loadXMLCombo(XMLHelper.GetNode(XMLHelper.GetNode(XMLHelper.GetNode(XMLHelper.xmlDOM, _ROOTDATANODE), "Spokes"), "CrossPatterns"), cboSpokeLeftLacingPattern)
                XMLHelper.loadXMLCombo(XMLHelper.GetNode(XMLHelper.GetNode(XMLHelper.GetNode(XMLHelper.xmlDOM, _ROOTDATANODE), "Spokes"), "CrossPatterns"), cboSpokeRightLacingPattern)
            Else
                ' On a missing file only cboSpokeCount gets the message. The lacing lists are
                ' left as they were.
                XMLHelper.EmptyComboMsg(cboSpokeCount, "File not found: wmdata.xml")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' This runs in Finally, so the data root is removed from the shared DOM whether or
            ' not loading succeeded.
            XMLHelper.RemoveNodeByName(XMLHelper.xmlDOM, _ROOTDATANODE)
            Common.MousePointerBusy(False)
        End Try
    End Sub
    Private Sub DatabaseRefresh()
        Try
            cboHubListTypes.Items.Clear()
            cboHubList.Items.Clear()
            ' The list is disabled along with clearing its items, so it cannot be used while
            ' empty.
            cboHubList.Enabled = False
            ClearHubListPage()
            cboRimListTypes.Items.Clear()
            cboRimList.Items.Clear()
            cboRimList.Enabled = False
            ClearRimListPage()
            ' Types reload only for the list page in view or the one named in
            ' cmdConnectCancel.Tag. HubList is tested first, so when both apply the rim types
            ' stay empty. CStr of an unset Tag gives an empty string, which matches neither.
            If _strCurrentPage = "HubList" Or CStr(cmdConnectCancel.Tag) = "HubList" Then
                LoadHubTypes()
            ElseIf _strCurrentPage = "RimList" Or CStr(cmdConnectCancel.Tag) = "RimList" Then
                LoadRimTypes()
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub
    Private Sub ClearRimListPage()
        Try
            cmdRimListSelect.Enabled = False
            lblRimListImage.Visible = False
            lblRimListDiameterValue.Text = ""
            lblRimListAsymmetricalOffset.Tag = ""
            lblRimListAsymmetricalOffset.Text = ""
            ' Refresh repaints the panel at once, so the cleared fields show before the next
            ' step.
            fraRimList.Refresh()
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try

    End Sub
    Private Sub ClearHubListPage()
        Try
            cmdHubListSelect.Enabled = False
            lblHubListImage.Visible = False
            lblHubListImage.Tag = ""
            lblHubListALeftValue.Text = ""
            lblHubListARightValue.Text = ""
            lblHubListBLeftValue.Text = ""
            lblHubListBRightValue.Text = ""
            lblHubListCValue.Text = ""
            lblHubListDLeftValue.Text = ""
            lblHubListDRightValue.Text = ""
            ' The Tag is cleared together with the Text, so neither keeps the previous
            ' selection's value.
            lblHubListSpokeHoleDiameter.Tag = ""
            lblHubListSpokeHoleDiameter.Text = ""
            fraHubList.Refresh()
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub
    Private Sub GoSetFocus()
        Try
            Select Case _strCurrentPage
                Case "Calcs"
                    If Me.Visible Then
                        txtCalcsDescription.Focus()
                    End If
                Case "Spokes"
                    If Me.Visible Then
                        txtSpokeDescription.Focus()
                    End If
                Case "Hub"
                    If Me.Visible Then
                        txtHubDescription.Focus()
                    End If
                Case "Rim" 'call it rim page
                    If Me.Visible Then
                        txtRimDescription.Focus()
                    End If
                Case "HubList"
                    If Me.Visible Then
                        ' Focus falls back to Cancel when the types list is disabled, so it
                        ' always lands on an enabled control.
                        If cboHubListTypes.Enabled Then
                            cboHubListTypes.Focus()
                        Else
                            cmdHubListCancel.Focus()
                        End If
                    End If
                Case "RimList"
                    If Me.Visible Then
                        If cboRimListTypes.Enabled Then
                            cboRimListTypes.Focus()
                        Else
                            cmdRimListCancel.Focus()
                        End If
                    End If
                ' These pages skip the Visible check. Focus then returns False instead of
                ' raising an error.
                Case "ConnectHub", "ConnectRim", "ConnectDownload", "ConnectUpdates"
                    txtConnectEmail.Focus()
            End Select
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub
    ''' <summary>
    ''' This fills the shared frmAbout instance with contact text, this form's icon, the title
    ''' and the version.
    ''' </summary>
    Private Sub Setup_frmAbout()
        Dim s As New System.Text.StringBuilder

        Try
            s.Append("Contacting TalbeNor")
            s.Append(vbNewLine)
            s.Append(vbNewLine)
            s.Append("Phone: 555-0100")
            s.Append(vbNewLine)
            s.Append("Fax: 555-0101")
            s.Append(vbNewLine)
            s.Append(vbNewLine)
            s.Append("E-mail: support@talbenor.example")
            s.Append(vbNewLine)
            s.Append("Website: http://www.talbenor.example/")
            s.Append(vbNewLine)
            s.Append(vbNewLine)
            s.Append("Address: TalbeNor")
            s.Append(vbNewLine)
            s.Append("100 Sample Street, #1")
            s.Append(vbNewLine)
            s.Append("Anytown, Ontario A1A 1A1")
            s.Append(vbNewLine)
            s.Append("CANADA")
            frmAbout.DefInstance.lblComments.Text = s.ToString
            frmAbout.DefInstance.lblAppIcon.Image = Icon.ToBitmap
            frmAbout.DefInstance.lblAppTitle.Text = _AppName
            frmAbout.DefInstance.lblVersion.Text = "version " & _strVersion & vbNewLine & _strCopyright
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            If Not s Is Nothing Then s = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' This returns the part after the last path separator (a backslash on Windows, a slash under
    ''' Mono). For example, "\data\front.whl" has its last separator at position 6, so Mid takes 9
    ''' characters from position 7, giving "front.whl". A name with no separator is returned whole.
    ''' </summary>
    Private Function FileTitle() As String
        If _strCurrentFilename <> "" Then
            FileTitle = Mid(_strCurrentFilename, InStrRev(_strCurrentFilename, IO.Path.DirectorySeparatorChar) + 1, Len(_strCurrentFilename) - InStrRev(_strCurrentFilename, IO.Path.DirectorySeparatorChar))
        Else
            FileTitle = ""
        End If
    End Function
    ''' <summary>
    ''' This draws torsional elasticity (Y) against torsional stiffness (X). The left side is
    ''' shown as a green curve and the right side as a red curve across all lacing patterns,
    ''' each with an X marker at the currently shown values.
    ''' </summary>
    Private Sub picGraph_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles picGraph.Paint

        Dim cross As Double
        Dim rimdiameter As Double
        Dim s As Double
        Dim r As Double
        Dim TEMax As Single
        Dim TEMin As Single
        Dim TSMax As Single
        Dim leftstiffness As Single
        Dim rightstiffness As Single
        Dim leftelasticity As Single
        Dim rightelasticity As Single
        Dim leftcurve() As PointF
        Dim rightcurve() As PointF
        Dim TELineEnd(1) As PointF
        Dim TELineEnd2(1) As PointF
        Dim tpen As System.Drawing.Pen
        Dim tgrid As Pen
        Dim tbrush As SolidBrush
        Dim redpen As Pen
        Dim greenpen As Pen
        Dim tfont As Font
        Dim rtlformat As StringFormat
        Dim i As Integer
        Dim scalelines As Integer
        Dim gridright As Integer
        Dim gridtop As Integer
        Dim gridleft As Integer
        Dim gridbottom As Integer
        Dim xscalestep As Single
        Dim yscalestep As Single

        tpen = New System.Drawing.Pen(Color.Black, 1)

        'light grey for grid
        tgrid = New Pen(Color.Silver, 1)

        'the brush color for strings and such
        tbrush = New SolidBrush(Color.Black)

        'redpen defined here
        redpen = New Pen(Color.Red, 2.6)

        'greenpen defined here
        greenpen = New Pen(Color.DarkGreen, 2.6)


        'define the font for the labels
        tfont = New Font(System.Drawing.FontFamily.GenericSansSerif, 8.25, _
                FontStyle.Regular, GraphicsUnit.Point)

        'right to left layout for the right aligned labels
        rtlformat = New StringFormat(StringFormatFlags.DirectionRightToLeft)

        scalelines = 5

        ' These are the defaults used when either spoke length is not positive, so an empty
        ' graph still shows labelled scales.
        TEMax = 300
        TSMax = 30

        'min values must be at worst zero
        TEMin = 0

        ' The busy cursor is restored in Finally even when drawing fails.
        Common.MousePointerBusy(True)
        Try
            ' The rim diameter is used for every spoke length on both sides.
            _wm.Error_Code = 0 'clear error flag and get rim diameter
            rimdiameter = _wm.RimDiameter(Common.CDblEx(txtRimA.Text), Common.CDblEx(txtRimB.Text), cboRim.SelectedIndex)

            With eventArgs.Graphics

                ' Both spoke lengths must be positive before the scales are computed. The same
                ' test gates the curves below, so curves are never drawn against the default
                ' scale.
                If Common.CDblEx(lblSpokeLeftLength.Text) > 0.0# And Common.CDblEx(lblSpokeRightLength.Text) > 0.0# Then
                    'determine the axis limits from the torsional stiffness and torsional elasticity
                    'of both sides for 0 to 5 crosses
                    TSMax = 0
                    ' TSMax and TEMax start at 0 and TEMin at 10000, so the first computed
                    ' values replace them. An elasticity that never drops below 10000 leaves
                    ' the lower bound at 10000.
                    TEMax = 0
                    TEMin = 10000
                    ' The axis bounds come only from whole crosses 0 to 5. The lacing patterns
                    ' plotted further down do not widen these bounds.
                    For i = 0 To 5
                        _wm.Error_Code = 0 'clear error flag and get spoke length
                        ' As in Calculate, the left side uses its hub D value less the asymmetrical
                        ' offset and the right side plus it, and the spoke count is taken from
                        ' cboSpokeCount.Tag rather than its text.
                        s = _wm.SpokeLength(rimdiameter, Common.CDblEx(lblHubALeftValue.Text), Common.CDblEx(lblHubDLeftValue.Text) - _wm.AsymmetricalOffset, i, Common.CIntEx(cboSpokeCount.Tag))
                        _wm.Error_Code = 0 'clear error flag and get torsional elasticity (keep in memory)
                        ' r is kept because the stiffness on the next line depends on the
                        ' elasticity just computed.
                        r = _wm.TorsionalElasticity(s, Common.CDblEx(cboSpokeDiameter.Tag))
                        leftelasticity = CSng(r)
                        _wm.Error_Code = 0 'clear error flag and get torsional stiffness
                        leftstiffness = CSng(_wm.TorsionalStiffness(Common.CDblEx(lblHubALeftValue.Text), i, Common.CIntEx(cboSpokeCount.Tag), r))

                        _wm.Error_Code = 0 'clear error flag and get spoke length
                        s = _wm.SpokeLength(rimdiameter, Common.CDblEx(lblHubARightValue.Text), Common.CDblEx(lblHubDRightValue.Text) + _wm.AsymmetricalOffset, i, Common.CIntEx(cboSpokeCount.Tag))
                        _wm.Error_Code = 0 'clear error flag and get torsional elasticity (keep in memory)
                        r = _wm.TorsionalElasticity(s, Common.CDblEx(cboSpokeDiameter.Tag))
                        rightelasticity = CSng(r)
                        _wm.Error_Code = 0 'clear error flag and get torsional stiffness
                        rightstiffness = CSng(_wm.TorsionalStiffness(Common.CDblEx(lblHubARightValue.Text), i, Common.CIntEx(cboSpokeCount.Tag), r))

                        'determine if values extend the scales
                        If leftstiffness > TSMax Then
                            ' Adding 0.5 before CInt keeps the axis maximum at or above the
                            ' value even with banker's rounding. For example, 12.3 becomes 13,
                            ' and 12.0 stays 12.
                            TSMax = CInt(leftstiffness + 0.5F)
                        End If
                        If rightstiffness > TSMax Then
                            TSMax = CInt(rightstiffness + 0.5F)
                        End If
                        If leftelasticity > TEMax Then
                            TEMax = CInt(leftelasticity + 0.5F)
                        End If
                        If rightelasticity > TEMax Then
                            TEMax = CInt(rightelasticity + 0.5F)
                        End If
                        If leftelasticity < TEMin Then
                            ' Subtracting 0.5 keeps the lower bound at or below the value. For
                            ' example, 47.8 becomes 47.
                            TEMin = CInt(leftelasticity - 0.5F)
                        End If
                        If rightelasticity < TEMin Then
                            TEMin = CInt(rightelasticity - 0.5F)
                        End If
                    Next
                End If

                'clean the image

                .Clear(System.Drawing.Color.White)

                'calculate the width of the left label
                gridleft = .MeasureString("Elacticity", tfont).ToSize.Width + 5
                gridtop = 4

                gridright = picGraph.Width - 4

                'find the height of the bottom labels
                gridbottom = picGraph.Height - .MeasureString("0", tfont).ToSize.Height - 3

                ' For example, a 300 pixel picture with gridleft 60 gives a right edge of 296
                ' and a step of (296 - 60) / 5 = 47.2.
                xscalestep = ((gridright - gridleft) / scalelines)
                yscalestep = ((gridbottom - gridtop) / scalelines)

                .SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                'draw the grid
                For i = 1 To scalelines
                    .DrawLine(tgrid, gridleft + (xscalestep * i), gridtop, gridleft + (xscalestep * i), gridbottom)
                    .DrawLine(tpen, gridleft + (xscalestep * i), gridbottom, gridleft + (xscalestep * i), gridbottom + 2)
                    .DrawLine(tgrid, gridleft, gridbottom - (yscalestep * i), gridright, gridbottom - (yscalestep * i))
                    .DrawLine(tpen, gridleft, gridbottom - (yscalestep * i), gridleft - 2, gridbottom - (yscalestep * i))
                Next
                'draw the axis
                .DrawLine(tpen, gridleft, gridtop, gridleft, gridbottom)
                .DrawLine(tpen, gridleft, gridbottom, gridright, gridbottom)

                'draw the labels
                .DrawString("Torsional", tfont, tbrush, 0, (gridbottom - gridtop - 3 * .MeasureString("0", tfont).ToSize.Height) \ 2 + gridtop)
                .DrawString("Elasticity", tfont, tbrush, 0, (gridbottom - gridtop - .MeasureString("0", tfont).ToSize.Height) \ 2 + gridtop)
                .DrawString("(kg/mm)", tfont, tbrush, 0, (gridbottom - gridtop + .MeasureString("0", tfont).ToSize.Height) \ 2 + gridtop)

                'Ymax 
                .DrawString(CStr(TEMax), tfont, tbrush, gridleft, gridtop, rtlformat)
                'Ymin 
                .DrawString(CStr(TEMin), tfont, tbrush, gridleft, gridbottom - .MeasureString("0", tfont).ToSize.Height, rtlformat)
                ' xaxis label
                .DrawString("Torsional Stiffness (mkg/deg)", tfont, tbrush, (gridright - gridleft - .MeasureString("Torsional Stiffness (mkg/deg)", tfont).ToSize.Width) \ 2 + gridleft, gridbottom + 3)

                'Xmin 
                .DrawString("0", tfont, tbrush, gridleft, gridbottom + 2)
                'Xmax
                .DrawString(CStr(TSMax), tfont, tbrush, gridright, gridbottom + 2, rtlformat)

                If Common.CDblEx(lblSpokeLeftLength.Text) > 0.0# And Common.CDblEx(lblSpokeRightLength.Text) > 0.0# Then
                    ' Both arrays are sized from the left lacing list, and the loop reads the
                    ' item data of the left list for both sides. The right curve is therefore
                    ' only right when both lists hold the same patterns, which LoadSpokes
                    ' ensures by filling both from the same CrossPatterns node. With fewer
                    ' than two patterns, DrawLines throws and the handler below reports it.
                    ReDim leftcurve(cboSpokeLeftLacingPattern.Items.Count - 1)
                    ReDim rightcurve(cboSpokeLeftLacingPattern.Items.Count - 1)
                    For i = 0 To cboSpokeLeftLacingPattern.Items.Count - 1
                        ' The item data holds crosses times 100. For example, 300 gives 3
                        ' crosses.
                        cross = Common.CDblEx(CStr(Common.GetItemDataEx(cboSpokeLeftLacingPattern, i))) / 100
                        _wm.Error_Code = 0 'clear error flag and get torsional elasticity at this length 
                        r = _wm.TorsionalElasticity(_wm.SpokeLength(rimdiameter, Common.CDblEx(lblHubALeftValue.Text), Common.CDblEx(lblHubDLeftValue.Text) - _wm.AsymmetricalOffset, cross, Common.CIntEx(cboSpokeCount.Tag)), Common.CDblEx(cboSpokeDiameter.Tag))
                        ' This maps elasticity linearly so that TEMin sits at gridbottom and
                        ' TEMax at gridtop. With gridbottom 200, gridtop 4, TEMin 40,
                        ' TEMax 140 and r 90, Y = 200 - 196 * 50 / 100 = 102.
                        leftcurve(i).Y = gridbottom - ((gridbottom - gridtop) * CSng(r - TEMin) / (TEMax - TEMin))
                        _wm.Error_Code = 0 'clear error flag
                        ' Stiffness is plotted as a fraction of TSMax across the plot.
                        ' With gridleft 60, gridright 296 and stiffness half of TSMax, X
                        ' = 60 + 236 * 0.5 = 178.
                        leftcurve(i).X = gridleft + ((gridright - gridleft) * CSng(_wm.TorsionalStiffness(Common.CDblEx(lblHubALeftValue.Text), cross, Common.CIntEx(cboSpokeCount.Tag), r) / TSMax))
                        'now do the same for rightcurve

                        _wm.Error_Code = 0 'clear error flag and get torsional elasticity at this length 
                        r = _wm.TorsionalElasticity(_wm.SpokeLength(rimdiameter, Common.CDblEx(lblHubARightValue.Text), Common.CDblEx(lblHubDRightValue.Text) + _wm.AsymmetricalOffset, cross, Common.CIntEx(cboSpokeCount.Tag)), Common.CDblEx(cboSpokeDiameter.Tag))
                        rightcurve(i).Y = gridbottom - ((gridbottom - gridtop) * CSng(r - TEMin) / (TEMax - TEMin))
                        _wm.Error_Code = 0 'clear error flag
                        rightcurve(i).X = gridleft + ((gridright - gridleft) * CSng(_wm.TorsionalStiffness(Common.CDblEx(lblHubARightValue.Text), cross, Common.CIntEx(cboSpokeCount.Tag), r) / TSMax))
                    Next
                    .DrawLines(greenpen, leftcurve)
                    .DrawLines(redpen, rightcurve)


                    'Draw the point X = Torsional Stiffness at Y = Datum Torsional Elasticity
                    _wm.Error_Code = 0 'clear error flag
                    ' The -4 offsets start an 8 pixel diagonal centred on the current value.
                    ' Together with the second stroke drawn at the end, this forms an X
                    ' marker.
                    TELineEnd(0).Y = gridbottom - 4 - ((gridbottom - gridtop) * (CSng(Common.CDblEx(lblSpokeLeftTorsionalElasticity.Text)) - TEMin) / (TEMax - TEMin))
                    _wm.Error_Code = 0 'clear error flag
                    TELineEnd(0).X = gridleft - 4 + ((gridright - gridleft) * CSng(Common.CDblEx(lblSpokeLeftTorsionalStiffness.Text)) / TSMax)
                    _wm.Error_Code = 0 'clear error flag
                    TELineEnd2(0).Y = gridbottom - 4 - ((gridbottom - gridtop) * (CSng(Common.CDblEx(lblSpokeRightTorsionalElasticity.Text)) - TEMin) / (TEMax - TEMin))
                    _wm.Error_Code = 0 'clear error flag
                    TELineEnd2(0).X = gridleft - 4 + ((gridright - gridleft) * CSng(Common.CDblEx(lblSpokeRightTorsionalStiffness.Text)) / TSMax)

                    TELineEnd(1).Y = TELineEnd(0).Y + 8
                    TELineEnd(1).X = TELineEnd(0).X + 8

                    TELineEnd2(1).Y = TELineEnd2(0).Y + 8
                    TELineEnd2(1).X = TELineEnd2(0).X + 8

                    .DrawLines(tpen, TELineEnd)
                    .DrawLines(tpen, TELineEnd2)

                    'caption the end
                    Dim TEText As PointF
                    Dim TEText2 As PointF
                    TEText = TELineEnd(1)
                    TEText2 = TELineEnd2(1)
                    'Make Sure the Text fits on the Y Axis
                    If TEText.Y + .MeasureString(cboSpokeLeftLacingPattern.Text, tfont).ToSize.Height > gridbottom Then
                        TEText.Y = TEText.Y - 8 - .MeasureString(cboSpokeLeftLacingPattern.Text, tfont).ToSize.Height
                    End If

                    ' The right label moves above its marker unless its current position minus
                    ' its height is already above the top of the plot.
                    If Not (TEText2.Y - .MeasureString(cboSpokeRightLacingPattern.Text, tfont).ToSize.Height < gridtop) Then
                        TEText2.Y = TEText2.Y - 8 - .MeasureString(cboSpokeRightLacingPattern.Text, tfont).ToSize.Height
                    End If
                    ' Now check to see if the string will fit into the Y Axis

                    If TEText.X - .MeasureString(cboSpokeLeftLacingPattern.Text, tfont).ToSize.Width > gridleft Then
                        ' If the string will fit right justify
                        .DrawString(cboSpokeLeftLacingPattern.Text, tfont, tbrush, TEText, rtlformat)
                    Else
                        ' Left Justify the string
                        .DrawString(cboSpokeLeftLacingPattern.Text, tfont, tbrush, TEText)
                    End If

                    ' Now check to see if the string will fit into the Y Axis


                    If TEText2.X - .MeasureString(cboSpokeRightLacingPattern.Text, tfont).ToSize.Width > gridleft Then
                        ' If the string will fit right justify
                        .DrawString(cboSpokeRightLacingPattern.Text, tfont, tbrush, TEText2, rtlformat)
                    Else
                        ' Left Justify the string
                        .DrawString(cboSpokeRightLacingPattern.Text, tfont, tbrush, TEText2)
                    End If

                    ' Moving point 0 down 8 and point 1 up 8 turns the first diagonal into the
                    ' opposite one, which completes the X.
                    TELineEnd(0).Y = TELineEnd(0).Y + 8
                    TELineEnd2(0).Y = TELineEnd2(0).Y + 8
                    TELineEnd(1).Y = TELineEnd(1).Y - 8
                    TELineEnd2(1).Y = TELineEnd2(1).Y - 8
                    .DrawLines(tpen, TELineEnd)
                    .DrawLines(tpen, TELineEnd2)
                End If

            End With
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            Common.MousePointerBusy(False)
        End Try

    End Sub

End Class
