''' <summary>
''' Converts an old WheelMaker binary data file into the XML text that the rest of the program uses.
''' ReadOldFile reads the whole file as one fixed-length _WheelMakerData record, whose nested
''' _Spokes, _Hub and _Rim structures follow the old layout. It then builds a WheelMaker element
''' tree in the shared xmlDOM document through the XMLHelper routines. NewSpokeDiameter,
''' NewSpokeCount and NewCrossingPattern turn stored indexes and counts into the values written to
''' the XML. The tree is serialized as the return value and then removed from xmlDOM by name.
''' </summary>
Module WheelMakerOldFiles

#Region " WheelMaker old data structure "

    ' ====================================================
    ' WheelMaker Stuff        Message
    '   Old Stuff: (Pre release 1.0)
    '    WheelMaker Data structure release 2 (CRC was added)
    '    End Stuff

    Private Structure _Hub
        '   Hub dimensions
        <VBFixedString(255), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=255)> Public Name As String
        ''' <summary>
        ''' Converted to PositionID as 1 + CInt(Front); True is -1 in VB, so a front hub gives 0 and
        ''' any other hub gives 1.
        ''' </summary>
        Public Front As Boolean
        ''' <summary>
        ''' The flange and locknut measurements are copied into the Hub XML unchanged.
        ''' </summary>
        Public LeftFlangeDiameter As Single
        Public RightFlangeDiameter As Single
        Public LeftLocknutToFlange As Single
        Public RightLocknutToFlange As Single
        Public OverLocknuts As Single
    End Structure

    Private Structure _Rim
        '   Rim dimensions
        <VBFixedString(255), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=255)> Public Name As String
        ''' <summary>
        ''' Becomes MeasurementMethodID as Abs(CInt(Circumference)), so True gives 1 and False gives
        ''' 0.
        ''' </summary>
        Public Circumference As Boolean
        Public Measurement1 As Single
        Public Measurement2 As Single
    End Structure

    Private Structure _Spokes
        <VBFixedString(255), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=255)> Public Name As String
        ''' <summary>
        ''' Read as an index into the NewSpokeDiameter table when the version string matches a 98
        ''' release, otherwise written out as the stored number.
        ''' </summary>
        Public SpokeDiameter As Short
        ''' <summary>
        ''' Always decoded through NewSpokeCount, whatever the file version.
        ''' </summary>
        Public SpokeCount As Short
        ''' <summary>
        ''' Both lacing patterns pass through NewCrossingPattern before they are written.
        ''' </summary>
        Public LeftLacingPattern As Short
        Public RightLacingPattern As Short
        Public LeftSpokeTension As Single
        Public RightSpokeTension As Single
    End Structure

    ''' <summary>
    ''' The field order, the Short, Single and Boolean types and the fixed string widths define the
    ''' byte layout that FileGet reads. Len of this structure is also the only file size ReadOldFile
    ''' accepts, so changing any field changes which files can be read.
    ''' </summary>
    Private Structure _WheelMakerData
        <VBFixedString(255), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=255)> Public Version As String
        ''' <summary>
        ''' When the first character is a null, ReadOldFile treats the whole field as empty.
        ''' </summary>
        <VBFixedString(16384), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=16384)> Public Description As String
        Public Spokes As _Spokes
        Public Hub As _Hub
        Public Rim As _Rim
        Public Checksum As Integer
    End Structure

#End Region

    ' ====================================================
    ' WheelMaker Stuff        Message
    '   Old Stuff: (Pre release 1.0)
    '    WheelMaker Data structure release 2 (CRC was added)
    '    End Stuff

    Private Const _Version98 As String = "Wheel Maker v.98.02.010 datafile version 2 Copyright © 1998 Crazy Rides"
    ''' <summary>
    ''' The trimmed Version field is compared with this and with _Version98; a match on either
    ''' selects index decoding of the spoke diameter.
    ''' </summary>
    Private Const _Version98a As String = "Wheel Maker 98.02.010"
    Private Const _Version96 As String = "Wheel Maker 96.05.31"

    ''' <summary>
    ''' Returns the converted XML text. It returns Nothing when the file size is wrong (a message
    ''' box is shown) or when an error reaches the Catch before the text is captured; such errors go
    ''' to ErrorEx.Handler.
    ''' </summary>
    Friend Function ReadOldFile(ByVal sFilename As String) As String
        Dim Read98 As Boolean
        Dim wmNode As Xml.XmlNode

        Try
            Dim nFileNum As Integer
            Dim lFileLen As Long
            Dim wm98 As New _WheelMakerData

            lFileLen = FileLen(sFilename)
            ' The file must be exactly one record long, so a truncated or extended file fails here
            ' and only the message is shown.
            If lFileLen = Len(wm98) Then
                nFileNum = FreeFile()
                FileOpen(nFileNum, sFilename, OpenMode.Binary, OpenAccess.Read)
                If nFileNum > 0 Then
                    FileGet(nFileNum, wm98)
                    FileClose(nFileNum)
                    ' Trim removes the padding of the fixed-length field before comparing. Any
                    ' other version string, including _Version96, leaves Read98 False.
                    If Trim(wm98.Version) = _Version98 Or Trim(wm98.Version) = _Version98a Then
                        Read98 = True
                    End If
                    ' strip nulls characters & add just enough to populate a valid XML file 
                    If Left(wm98.Description, 1) = Chr(0) Then wm98.Description = ""
                    ' The same null test as for the description; only the first character is
                    ' checked.
                    If Left(wm98.Spokes.Name, 1) = Chr(0) Then wm98.Spokes.Name = ""
                    If Left(wm98.Hub.Name, 1) = Chr(0) Then wm98.Hub.Name = ""
                    If Left(wm98.Rim.Name, 1) = Chr(0) Then wm98.Rim.Name = ""

                    ' The root is appended directly to the shared document, which accepts only one
                    ' root element, so xmlDOM must hold no root element when this runs.
                    wmNode = NewNode(xmlDOM, "WheelMaker", "")
                    NewNode(wmNode, "Description", Trim(wm98.Description))
                    NewNode(wmNode, "Created", CStr(Now))
                    NewNode(wmNode, "LastEdited", CStr(Now))

                    ' wmNode is reused as the current parent, so the following children go under
                    ' Spokes.
                    wmNode = NewNode(wmNode, "Spokes", "")
                    NewNode(wmNode, "Description", Trim(wm98.Spokes.Name))
                    ' A fixed value written for every imported file; the old record has no field
                    ' for it.
                    NewNode(wmNode, "ModulasOfElasticity", "21000")
                    If Read98 Then ' read "new" spoke data with floating indexs
                        ' For example, a stored index of 3 becomes 1.8.
                        NewNode(wmNode, "Diameter", CStr(NewSpokeDiameter(wm98.Spokes.SpokeDiameter)))
                        NewNode(wmNode, "Count", CStr(NewSpokeCount(wm98.Spokes.SpokeCount)))
                    Else ' read the original data stuct indexs
                        NewNode(wmNode, "Diameter", CStr(wm98.Spokes.SpokeDiameter))
                        ' Count goes through the index table in both branches; only the diameter
                        ' handling differs.
                        NewNode(wmNode, "Count", CStr(NewSpokeCount(wm98.Spokes.SpokeCount)))
                    End If
                    NewNode(wmNode, "LeftCross", CStr(NewCrossingPattern(wm98.Spokes.LeftLacingPattern)))
                    NewNode(wmNode, "RightCross", CStr(NewCrossingPattern(wm98.Spokes.RightLacingPattern)))
                    NewNode(wmNode, "LeftTension", CStr(wm98.Spokes.LeftSpokeTension))
                    NewNode(wmNode, "RightTension", CStr(wm98.Spokes.RightSpokeTension))

                    ' ParentNode steps back up to WheelMaker, so Hub becomes a sibling of Spokes
                    ' rather than its child.
                    wmNode = NewNode(wmNode.ParentNode, "Hub", "")
                    NewNode(wmNode, "Description", Trim(wm98.Hub.Name))
                    NewNode(wmNode, "PositionID", CStr(1 + CInt(wm98.Hub.Front)))
                    NewNode(wmNode, "SpokeHoleDiameter", CStr(2.4)) ' last default?
                    NewNode(wmNode, "LeftFlangeDiameter", CStr(wm98.Hub.LeftFlangeDiameter))
                    NewNode(wmNode, "RightFlangeDiameter", CStr(wm98.Hub.RightFlangeDiameter))
                    NewNode(wmNode, "LeftLocknutToFlange", CStr(wm98.Hub.LeftLocknutToFlange))
                    NewNode(wmNode, "RightLocknutToFlange", CStr(wm98.Hub.RightLocknutToFlange))
                    NewNode(wmNode, "OverLocknuts", CStr(wm98.Hub.OverLocknuts))

                    wmNode = NewNode(wmNode.ParentNode, "Rim", "")
                    NewNode(wmNode, "Description", Trim(wm98.Rim.Name))
                    NewNode(wmNode, "MeasurementMethodID", CStr(System.Math.Abs(CInt(wm98.Rim.Circumference))))
                    NewNode(wmNode, "Measurement1", CStr(wm98.Rim.Measurement1))
                    NewNode(wmNode, "Measurement2", CStr(wm98.Rim.Measurement2))
                    ' A constant, since the old record stores no offset.
                    NewNode(wmNode, "AsyncOffset", CStr(0))

                    ' InnerXml is captured before the removal below, because afterwards the tree
                    ' is gone from xmlDOM.
                    ReadOldFile = xmlDOM.InnerXml

                End If
            Else
                MessageBox.Show("Sorry, this file could not read or the data maybe corrupted.", "Wheel Maker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' Runs after either branch unless an exception skipped it, and drops the WheelMaker
            ' root so that later users of xmlDOM no longer see the imported tree.
            RemoveNodeByName(xmlDOM, "WheelMaker")
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            wmNode = Nothing
        End Try
    End Function

    ' translate the old spoke diameter (indexs) to "new" ones
    Private Function NewSpokeDiameter(ByVal OldSpokeDiameterIndex As Integer) As Single
        ' Indexes 0 to 8 map to the listed diameters. Any other index, including a negative one,
        ' falls back to 2.0, the same as index 0.
        Select Case OldSpokeDiameterIndex
            Case 0 ' 2.0
                NewSpokeDiameter = 2.0
            Case 1 ' 1.98
                NewSpokeDiameter = 1.98
            Case 2 ' 1.81
                NewSpokeDiameter = 1.81
            Case 3 ' 1.8
                NewSpokeDiameter = 1.8
            Case 4 ' 1.78
                NewSpokeDiameter = 1.78
            Case 5 ' 1.62
                NewSpokeDiameter = 1.62
            Case 6 ' 1.61
                NewSpokeDiameter = 1.61
            Case 7 ' 1.6
                NewSpokeDiameter = 1.6
            Case 8 ' 1.52
                NewSpokeDiameter = 1.52
            Case Else
                NewSpokeDiameter = 2.0
        End Select
    End Function

    ' translate the old spoke Counts (indexs) to "new" ones
    Private Function NewSpokeCount(ByVal OldSpokeCount As Integer) As Integer
        ' An index n from 0 to 5 gives 24 + 4n, so 2 gives 32. Every other value, including a
        ' negative one, gives 48.
        Select Case OldSpokeCount
            Case 0
                NewSpokeCount = 24
            Case 1
                NewSpokeCount = 28
            Case 2
                NewSpokeCount = 32
            Case 3
                NewSpokeCount = 36
            Case 4
                NewSpokeCount = 40
            Case 5
                NewSpokeCount = 44
            Case Else
                NewSpokeCount = 48
        End Select
    End Function

    ' translate the old lacing patterns (ints) to "new" ones
    Private Function NewCrossingPattern(ByVal OldLacingPattern As Integer) As Integer
        ' Positive values move up by one, so 1 becomes 2 and 2 becomes 3; zero and negative values
        ' pass through unchanged.
        If OldLacingPattern > 0 Then OldLacingPattern += 1
        Return OldLacingPattern
    End Function


End Module
