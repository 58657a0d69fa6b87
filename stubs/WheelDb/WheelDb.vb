Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Stand-in for the wheel database server at www.wheelparts.example, which this machine cannot
''' reach. It listens on 127.0.0.1 as an HTTP proxy would, so the program reaches it through the
''' http_proxy setting with its addresses unchanged, and serves /apps/wheeldb/:
''' add_hub.asp and add_rim.asp add the hub or rim of the query to its component data, kept in a
''' WheelMakerData file, and answer with a WheelMaker document whose Response says what was done;
''' wmdata_xml.asp answers with the whole component data.
''' Start: mono WheelDb.exe PORT DATAFILE (DATAFILE is created from wmdata.xml beside it if missing).
''' </summary>
Module WheelDb
    Private Const _UserDefined As Integer = 10000
    Private ReadOnly _Latin1 As Encoding = Encoding.GetEncoding("ISO-8859-1")
    Private _DataFile As String

    Sub Main(ByVal args() As String)
        _DataFile = args(1)
        If Not File.Exists(_DataFile) Then
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "wmdata.xml"), _DataFile)
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream, _Latin1)
                Dim requestLine = reader.ReadLine()
                If requestLine Is Nothing Then Continue Do ' a client that only tried the port
                Do While reader.ReadLine() <> ""
                Loop
                Dim status = "200 OK"
                Dim body As String
                Try
                    body = Answer(New Uri(New Uri("http://www.wheelparts.example"), requestLine.Split(" "c)(1)))
                Catch ex As Exception
                    status = "404 Not Found"
                    body = ex.Message
                End Try
                Dim bytes = _Latin1.GetBytes(body)
                Dim head = _Latin1.GetBytes("HTTP/1.0 " & status & vbCrLf & "Content-Type: text/xml" & vbCrLf &
                                            "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(bytes, 0, bytes.Length)
            End Using
        Loop
    End Sub

    Private Function Answer(ByVal address As Uri) As String
        Dim query = Fields(address.Query)
        Dim data As New XmlDocument
        data.Load(_DataFile)
        Select Case address.AbsolutePath
            Case "/apps/wheeldb/wmdata_xml.asp"
                Return data.OuterXml
            Case "/apps/wheeldb/add_hub.asp"
                Dim hub = NewItem(data, "Hubs", "H", "LastHub", query("Name"))
                For Each field In {"PositionID=P", "SpokeHoleDiameter=SH", "LeftFlangeDiameter=AL", "RightFlangeDiameter=AR",
                                   "LeftLocknutToFlange=BL", "RightLocknutToFlange=BR", "OverLocknuts=C"}
                    hub.AppendChild(data.CreateElement(field.Split("="c)(0))).InnerText = query(field.Split("="c)(1))
                Next
                data.Save(_DataFile)
                Return Response("Hub " & query("Name") & " added to the wheel database as " & hub.Name & ".")
            Case "/apps/wheeldb/add_rim.asp"
                Dim rim = NewItem(data, "Rims", "R", "LastRim", query("Name"))
                rim.AppendChild(data.CreateElement("Diameter")).InnerText = query("D")
                rim.AppendChild(data.CreateElement("AsymmetricalOffset")).InnerText = query("O")
                data.Save(_DataFile)
                Return Response("Rim " & query("Name") & " added to the wheel database as " & rim.Name & ".")
        End Select
        Throw New FileNotFoundException("No such page: " & address.AbsolutePath)
    End Function

    ''' <summary>
    ''' A new hub or rim under the User Defined type, numbered on from that type's last number, the
    ''' layout that the program keeps its own additions in.
    ''' </summary>
    Private Function NewItem(ByVal data As XmlDocument, ByVal list As String, ByVal prefix As String, ByVal last As String, ByVal name As String) As XmlElement
        Dim type = CType(data.DocumentElement.SelectSingleNode(list & "/T" & _UserDefined), XmlElement)
        Dim number = _UserDefined
        If type Is Nothing Then
            type = CType(data.DocumentElement.SelectSingleNode(list).AppendChild(data.CreateElement("T" & _UserDefined)), XmlElement)
            type.SetAttribute("Name", "User Defined")
        Else
            number = CInt(type.GetAttribute(last)) + 1
        End If
        type.SetAttribute(last, CStr(number))
        Dim item = CType(type.AppendChild(data.CreateElement(prefix & number)), XmlElement)
        item.SetAttribute("Name", name)
        Return item
    End Function

    Private Function Response(ByVal text As String) As String
        Dim document As New XmlDocument
        document.AppendChild(document.CreateXmlDeclaration("1.0", "ISO-8859-1", Nothing))
        document.AppendChild(document.CreateElement("WheelMaker")).AppendChild(document.CreateElement("Response")).InnerText = text
        Return document.OuterXml
    End Function

    ''' <summary>The fields of a query string, decoded as the program's URLEncode encodes them.</summary>
    Private Function Fields(ByVal query As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each pair In query.TrimStart("?"c).Split("&"c)
            Dim parts = pair.Split("="c)
            If parts.Length = 2 Then result(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        Return result
    End Function
End Module
