''' <summary>
''' Wraps System.Xml operations on one module-wide XmlDocument, xmlDOM, from which every helper here
''' creates its nodes. Loading replaces the document's contents from a string or a URL. The Get,
''' Read, Set, New and Remove routines address children through an XPath passed as Name and act on
''' the first match. Each routine catches its own exceptions, including the errors it raises itself
''' for missing nodes or attributes, and hands them to ErrorEx.Handler. When that handler returns,
''' the function yields whatever result it had already set. The combo routines fill a ComboBox from
''' the children of an element.
''' </summary>
Module XMLHelper

    ''' <summary>
    ''' With XmlResolver set to Nothing, the document resolves no external resources such as DTDs
    ''' while loading. Nodes created by another document cannot be appended here, so callers must
    ''' build under this instance.
    ''' </summary>
    Friend xmlDOM As New Xml.XmlDocument With {.XmlResolver = Nothing}

    ''' <summary>
    ''' Returns True only when LoadXml succeeds. An empty string returns False without touching the
    ''' current document, and malformed XML throws into the Catch while the result is still False.
    ''' </summary>
    Friend Function loadXMLDOM(ByVal data As String) As Boolean
        Try
            loadXMLDOM = False
            If Len(data) > 0 Then
                xmlDOM.LoadXml(data)
                If Err.Number = 0 Then loadXMLDOM = True
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' The result is set to True before loading and switched to False in the Catch, so it reports
    ''' whether Load threw; a successful load replaces the whole document.
    ''' </summary>
    Friend Function loadURL(ByVal url As String) As Boolean
        Try
            loadURL = True
            xmlDOM.Load(url)
        Catch ex As Exception
            loadURL = False
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' Name is an XPath evaluated relative to ParentNode. A Nothing parent throws inside the Try,
    ''' which leaves the result False.
    ''' </summary>
    Friend Function NodeExists(ByRef ParentNode As Xml.XmlNode, ByVal Name As String) As Boolean
        Try
            If ParentNode.SelectSingleNode(Name) Is Nothing Then
                NodeExists = False
            Else
                NodeExists = True
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' Returns the first node that matches the XPath, or Nothing when the parent is Nothing. A
    ''' missing node raises error 9, which the local Catch hands to the handler, and the result
    ''' stays Nothing.
    ''' </summary>
    Friend Function GetNode(ByRef ParentNode As Xml.XmlNode, ByVal Name As String) As Xml.XmlNode
        Try
            If ParentNode Is Nothing Then Exit Function
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                GetNode = ParentNode.SelectSingleNode(Name)
            Else
                Err.Raise(9, , "GetNode: " & Name & " node not found.")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' The same lookup against the document itself, so Name is matched from the document root; the
    ''' not-found error uses vbObjectError instead of 9.
    ''' </summary>
    Friend Function GetNode(ByRef ParentNode As Xml.XmlDocument, ByVal Name As String) As Xml.XmlNode
        Try
            If ParentNode Is Nothing Then Exit Function
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                GetNode = ParentNode.SelectSingleNode(Name)
            Else
                Err.Raise(vbObjectError, , "GetNode: " & Name & " node not found.")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' The attribute is created by xmlDOM, so ParentNode must belong to that document. SetNamedItem
    ''' replaces an existing attribute of the same name, and a blank or whitespace-only name is
    ''' ignored.
    ''' </summary>
    Friend Sub NewAttribute(ByRef ParentNode As Xml.XmlNode, ByVal Name As String, ByVal Value As String)
        Dim xmlA As Xml.XmlAttribute
        Try
            If ParentNode Is Nothing Then Exit Sub
            If Trim(Name) <> "" Then
                xmlA = xmlDOM.CreateAttribute(Name)
                xmlA.InnerText = Value
                ParentNode.Attributes.SetNamedItem(xmlA)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            xmlA = Nothing
        End Try
    End Sub

    ' --------------------------------------and nodes
    Friend Function NewNode(ByRef ParentNode As Xml.XmlNode, ByVal Name As String, ByVal Value As String) As Xml.XmlNode
        Try
            If ParentNode Is Nothing Then Exit Function
            If Trim(Name) <> "" Then
                ' The element is created by xmlDOM with no namespace, and the appended node is
                ' returned; a blank name or a Nothing parent returns Nothing. If AppendChild
                ' throws, the result already holds the created element, so the caller gets it back
                ' unattached.
                NewNode = xmlDOM.CreateNode(Xml.XmlNodeType.Element, Name, "")
                NewNode.InnerText = Value
                NewNode = ParentNode.AppendChild(NewNode)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' This overload appends a root element, which succeeds only while the document has none.
    ''' Otherwise the Catch path returns the unattached element, as above.
    ''' </summary>
    Friend Function NewNode(ByRef ParentNode As Xml.XmlDocument, ByVal Name As String, ByVal Value As String) As Xml.XmlNode
        Try
            If ParentNode Is Nothing Then Exit Function
            If Trim(Name) <> "" Then
                NewNode = xmlDOM.CreateNode(Xml.XmlNodeType.Element, Name, "")
                NewNode.InnerText = Value
                NewNode = ParentNode.AppendChild(NewNode)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' Returns the attribute's text, or Nothing when the parent is Nothing or the attribute is
    ''' missing; a missing attribute raises error 9 into the handler.
    ''' </summary>
    Friend Function ReadAttributeValue(ByRef ParentNode As Xml.XmlNode, ByVal Name As String) As String
        Try
            If ParentNode Is Nothing Then Exit Function
            If ParentNode.Attributes.GetNamedItem(Name) IsNot Nothing Then
                ReadAttributeValue = ParentNode.Attributes.GetNamedItem(Name).InnerText
            Else
                Err.Raise(9, , "ReadAttributeValue: " & Name & " attribute not found.")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    ''' <summary>
    ''' Returns the InnerText of the first node that matches the XPath, which joins the text of all
    ''' its descendants. A missing node raises error 9 into the handler and leaves Nothing.
    ''' </summary>
    Friend Function ReadNodeValue(ByRef ParentNode As Xml.XmlNode, ByVal Name As String) As String
        Try
            If ParentNode Is Nothing Then Exit Function
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                ReadNodeValue = ParentNode.SelectSingleNode(Name).InnerText
            Else
                Err.Raise(9, , "ReadNodeValue: " & Name & " node not found.")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    Friend Sub RemoveAttributeByName(ByRef ParentNode As Xml.XmlNode, ByVal Name As String)
        Dim xmlAtts As Xml.XmlNamedNodeMap
        Try
            If ParentNode Is Nothing Then Exit Sub
            xmlAtts = ParentNode.Attributes
            ' Removal happens only when the attribute exists, so a missing name passes without
            ' error.
            If xmlAtts.GetNamedItem(Name) IsNot Nothing Then xmlAtts.RemoveNamedItem(Name)
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            If xmlAtts IsNot Nothing Then xmlAtts = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the first match. RemoveChild requires that node to be a direct child of
    ''' ParentNode, so Name should be a plain child name rather than a deeper path.
    ''' </summary>
    Friend Sub RemoveNodeByName(ByRef ParentNode As Xml.XmlNode, ByVal Name As String)
        Try
            If ParentNode Is Nothing Then Exit Sub
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                ParentNode.RemoveChild(ParentNode.SelectSingleNode(Name))
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' ReadOldFile uses this overload to drop the WheelMaker root from xmlDOM.
    ''' </summary>
    Friend Sub RemoveNodeByName(ByRef ParentNode As Xml.XmlDocument, ByVal Name As String)
        Try
            If ParentNode Is Nothing Then Exit Sub
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                ParentNode.RemoveChild(ParentNode.SelectSingleNode(Name))
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing attribute in place. When it is missing, AutoCreate True adds it through
    ''' NewAttribute, and False raises error 9 into the handler.
    ''' </summary>
    Friend Sub SetAttributeValue(ByRef ParentNode As Xml.XmlNode, ByVal Name As String, ByVal Value As String, ByVal AutoCreate As Boolean)
        Dim xmlAtts As Xml.XmlNamedNodeMap
        Try
            If ParentNode Is Nothing Then Exit Sub
            xmlAtts = ParentNode.Attributes
            If xmlAtts.GetNamedItem(Name) IsNot Nothing Then
                xmlAtts.GetNamedItem(Name).InnerText = Value
            Else
                If AutoCreate = True Then
                    NewAttribute(ParentNode, Name, Value)
                Else
                    Err.Raise(9, , "SetAttributeValue: " & Name & " attribute not found.")
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            If xmlAtts IsNot Nothing Then xmlAtts = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Name serves as the XPath query and, when auto-creating, as the new element's name, so
    ''' auto-creation needs a plain element name. The new element is appended after the existing
    ''' children.
    ''' </summary>
    Friend Sub SetNodeValue(ByRef ParentNode As Xml.XmlNode, ByVal Name As String, ByVal Value As String, ByVal AutoCreate As Boolean)
        Try
            If ParentNode Is Nothing Then Exit Sub
            If ParentNode.SelectSingleNode(Name) IsNot Nothing Then
                ParentNode.SelectSingleNode(Name).InnerText = Value
            Else
                If AutoCreate = True Then
                    NewNode(ParentNode, Name, Value)
                Else
                    Err.Raise(9, , "SetNodeValue: " & Name & " node not found.")
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' The combo is hidden while it is cleared and refilled, and the Finally shows it again even
    ''' when an error stops the fill.
    ''' </summary>
    Friend Sub loadXMLCombo(ByRef xmlParentNode As Xml.XmlNode, ByRef cbo As ComboBox)
        Dim xmlChild As Xml.XmlNode
        Try
            cbo.Visible = False
            cbo.Items.Clear()
            For Each xmlChild In xmlParentNode.ChildNodes
                ' Each child becomes one item built from its Name attribute and from CIntEx of the
                ' element name without its first character; for example, a child element h12
                ' passes "12". A child with no Name attribute goes through ReadAttributeValue's
                ' error path.
                cbo.Items.Add(New ListBoxItemEx(ReadAttributeValue(xmlChild, "Name"), CIntEx(Right(xmlChild.Name, Len(xmlChild.Name) - 1))))
            Next
            ' Enabled is only ever set to True here, so a combo disabled by an earlier empty fill
            ' stays disabled until items are found. An empty parent gets the placeholder item
            ' instead.
            If cbo.Items.Count > 0 Then
                cbo.Enabled = True
            Else
                EmptyComboMsg(cbo, "No data")
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            cbo.Visible = True
            If xmlChild IsNot Nothing Then xmlChild = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Disables the combo, adds one placeholder item with value 0 and selects it. It does not clear
    ''' existing items, so the caller must clear first, as loadXMLCombo does.
    ''' </summary>
    Friend Sub EmptyComboMsg(ByRef cbo As ComboBox, ByVal Message As String)
        Try
            cbo.Enabled = False
            cbo.Items.Add(New ListBoxItemEx(Message, 0))
            cbo.SelectedIndex = 0
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

End Module
