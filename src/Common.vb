Option Explicit On

Imports System.Text

Module Common

    ''' <summary>
    ''' ANSI entry point of the shell call that opens a document or URL with its associated program;
    ''' Hyperlink passes the desktop window as owner and ignores the returned integer.
    ''' </summary>
    Private Declare Function _ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" ( _
    ByVal hwnd As Integer, _
    ByVal lpOperation As String, _
    ByVal lpFile As String, _
    ByVal lpParameters As String, _
    ByVal lpDirectory As String, _
    ByVal nShowCmd As Integer) As Integer

    Private Declare Function _GetDesktopWindow Lib "user32" Alias "GetDesktopWindow" () As Integer

    ''' <summary>
    ''' Nesting depth of MousePointerBusy(True) calls not yet matched by MousePointerBusy(False).
    ''' The wait cursor is shown while it is above zero, and MousePointerReset forces it back to
    ''' zero.
    ''' </summary>
    Private _intPointer As Integer

    Friend Sub Hyperlink(ByVal url As String)
        Try
            Dim lHandle As Integer
            Dim sNull As String
            lHandle = _GetDesktopWindow()
            ' Empty, not vbNullString: Mono copies these ByRef strings back and fails on Nothing.
            sNull = ""
            ' Show command 1 asks for a normal window. The url goes in as the file, so the shell
            ' picks the program that handles it.
            _ShellExecute(lHandle, sNull, url, sNull, sNull, 1)
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the startup folder without a trailing backslash, e.g. "C:\App\" gives "C:\App". An
    ''' empty StartupPath makes Mid$ fail on start position 0, which lands in the Catch and returns
    ''' "".
    ''' </summary>
    Friend Function AppPath() As String
        Try
            AppPath = Application.StartupPath
            Dim i As Integer = Len(AppPath)
            If Mid$(AppPath, i, 1) = "\" Then
                AppPath = Mid$(AppPath, 1, i - 1)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
            AppPath = ""
        Finally
        End Try
    End Function

    Friend Function LibPath() As String
        Try
            ' The library folder is the same as the application folder. AppPath handles its own
            ' errors, so this normally returns whatever AppPath returned.
            LibPath = AppPath()
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    Friend Function CDblEx(ByVal Value As String) As Double
        Try
            ' IsNumeric and CDbl both follow the current culture, so "12.5" gives 12.5 under a "."
            ' separator. Text that is not numeric, including "", gives 0 instead of raising.
            If IsNumeric(Value) Then
                CDblEx = CDbl(Value)
            Else
                CDblEx = 0
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    Friend Function CIntEx(ByVal Value As String) As Integer
        Try
            If IsNumeric(Value) Then
                ' CInt rounds halves to even ("2.5" gives 2, "3.5" gives 4). A numeric string
                ' beyond Integer range passes IsNumeric but overflows in CInt; the handler runs
                ' and the function returns 0.
                CIntEx = CInt(Value)
            Else
                CIntEx = 0
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    Friend Function FormatNumberEx(ByVal Value As String, ByVal Decimals As Integer) As String
        Try
            If IsNumeric(Value) Then
                ' Text that is not numeric is shown as zero with the requested decimals, so a
                ' display field never ends up blank.
                FormatNumberEx = FormatNumber(CDbl(Value), Decimals)
            Else
                FormatNumberEx = FormatNumber(0, Decimals)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

    Friend Function OnlyIntegerKeys(ByRef KeyAscii As Integer) As Integer
        Try
            ' 0-9, and backspace keys
            Select Case KeyAscii
                ' Keys.D0 to Keys.D9 are 48 to 57, the same codes as the characters '0' to '9',
                ' and Keys.Back is 8. Any other code is replaced by 0 through the ByRef argument
                ' and also returned.
                Case Keys.D0 To Keys.D9, Keys.Back
                Case Else
                    KeyAscii = 0
            End Select
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            OnlyIntegerKeys = KeyAscii
        End Try
    End Function

    Friend Function OnlyNumericKeys(ByRef KeyAscii As Integer) As Integer
        Try
            ' keep the decimal separator
            If KeyAscii <> Asc(Mid$(FormatNumberEx(1.1, 1), 2, 1)) Then
                OnlyNumericKeys = OnlyIntegerKeys(KeyAscii)
            Else
                OnlyNumericKeys = KeyAscii
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            OnlyNumericKeys = KeyAscii
        End Try
    End Function

    Friend Function OnlyNumericKeysEx(ByRef KeyAscii As Integer) As Integer
        Try
            ' 45 is '-' and 43 is '+'. Both are let through wherever they are typed, because only
            ' single characters are filtered here, not their position.
            If KeyAscii = 45 Or KeyAscii = 43 Then
                OnlyNumericKeysEx = KeyAscii
            Else
                OnlyNumericKeysEx = OnlyNumericKeys(KeyAscii)
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            OnlyNumericKeysEx = KeyAscii
        End Try
    End Function

    Friend Function MatchItemString(ByRef cbo As ComboBox, ByVal ItemString As String) As Integer
        Try
            Dim x As Integer

            ' The busy count is raised here and lowered in Finally, so an error during the scan
            ' cannot leave the wait cursor on.
            MousePointerBusy(True)
            ' default to no match
            MatchItemString = -1
            ' for each item in the drop-down list
            For x = 0 To cbo.Items.Count - 1
                ' string match
                If ItemString = GetItemStringEx(cbo, x) Then
                    ' got our match
                    MatchItemString = x
                    ' exit now
                    Exit For
                End If
            Next

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            MousePointerBusy(False)
        End Try
    End Function

    Friend Function MatchItemID(ByRef cbo As ComboBox, ByVal ItemID As String) As Integer
        Try
            Dim x As Integer

            MousePointerBusy(True)
            ' default to no match
            MatchItemID = -1
            ' for each item in the drop-down list
            For x = 0 To cbo.Items.Count - 1
                ' string match
                If ItemID = GetItemIDEx(cbo, x) Then
                    ' got our match
                    MatchItemID = x
                    ' exit now
                    Exit For
                End If
            Next

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            MousePointerBusy(False)
        End Try
    End Function

    Friend Function MatchItemData(ByRef cbo As ComboBox, ByVal ItemData As Integer) As Integer
        Try
            Dim x As Integer

            MousePointerBusy(True)
            ' default to no match
            MatchItemData = -1
            ' for each item in the drop-down list
            For x = 0 To cbo.Items.Count - 1
                ' numeric match
                If ItemData = GetItemDataEx(cbo, x) Then
                    ' got our match
                    MatchItemData = x
                    ' exit now
                    Exit For
                End If
            Next

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            MousePointerBusy(False)
        End Try
    End Function

    Friend Function MatchItemValue(ByRef cbo As ComboBox, ByVal ItemValue As Double) As Integer
        Try
            Dim x As Integer

            MousePointerBusy(True)
            ' default to no match
            MatchItemValue = -1
            ' for each item in the drop-down list
            For x = 0 To cbo.Items.Count - 1
                ' numeric match
                If ItemValue = GetItemValueEx(cbo, x) Then
                    ' got our match
                    MatchItemValue = x
                    ' exit now
                    Exit For
                End If
            Next

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            MousePointerBusy(False)
        End Try
    End Function

    Friend Function GetItemStringEx(ByRef cbo As ComboBox, ByRef Index As Integer) As String
        Dim li As ListBoxItemEx
        Try
            ' Every entry must be a ListBoxItemEx. A bad index or an item of another type raises
            ' here; the handler runs and the function returns Nothing. The Index argument is never
            ' changed.
            li = CType(cbo.Items(Index), ListBoxItemEx)
            GetItemStringEx = li.ItemString
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            li = Nothing
        End Try
    End Function

    Friend Function GetItemIDEx(ByRef cbo As ComboBox, ByRef Index As Integer) As String
        Dim li As ListBoxItemEx
        Try
            ' Raises for a bad index or an item that is not a ListBoxItemEx; after the handler
            ' runs, the result is Nothing.
            li = CType(cbo.Items(Index), ListBoxItemEx)
            GetItemIDEx = li.ItemID
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            li = Nothing
        End Try
    End Function

    Friend Function GetItemDataEx(ByRef cbo As ComboBox, ByRef Index As Integer) As Integer
        Dim li As ListBoxItemEx
        Try
            ' On a bad index or an item of another type, the handler runs and the result is 0.
            li = CType(cbo.Items(Index), ListBoxItemEx)
            GetItemDataEx = li.ItemData
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            li = Nothing
        End Try
    End Function

    Friend Function GetItemValueEx(ByRef cbo As ComboBox, ByRef Index As Integer) As Double
        Dim li As ListBoxItemEx
        Try
            ' On a bad index or an item of another type, the handler runs and the result is 0.
            li = CType(cbo.Items(Index), ListBoxItemEx)
            GetItemValueEx = li.ItemValue
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            li = Nothing
        End Try
    End Function

    Friend Function FileOpenEx(ByRef strFileName As String, ByRef data As String) As Boolean
        Dim fileNo As Integer
        Try
            fileNo = FreeFile()
            FileOpen(fileNo, strFileName, OpenMode.Input, OpenAccess.Read)
            If fileNo > 0 Then
                ' Reads the whole file as one string of FileLen characters. On any error the
                ' caller gets "" and False.
                data = InputString(fileNo, FileLen(strFileName))
            End If
            FileOpenEx = True
        Catch ex As Exception
            data = ""
            FileOpenEx = False
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            ' The file is closed only if FreeFile handed out a number, whether or not the read
            ' succeeded.
            If fileNo > 0 Then FileClose(fileNo)
        End Try
    End Function

    Friend Sub FileSaveEx(ByRef strFileName As String, ByRef data As String)
        Dim fileNo As Integer
        Try
            ' Every saved file starts with the ISO-8859-1 XML declaration. Because data is ByRef,
            ' the caller's string also gains the prefix when it was missing.
            If Left(data, Len("<?xml version=""1.0"" encoding=""ISO-8859-1""?>")) <> "<?xml version=""1.0"" encoding=""ISO-8859-1""?>" Then data = "<?xml version=""1.0"" encoding=""ISO-8859-1""?>" & data
            fileNo = FreeFile()
            FileOpen(fileNo, strFileName, OpenMode.Output, OpenAccess.Write)
            If fileNo > 0 Then
                ' Print writes the text without adding a line break after it.
                Print(fileNo, data)
            End If

        Catch ex As Exception
            ' A failed save is handed on to the caller, which reports it and keeps the data unsaved.
            Throw
        Finally
            ' The file is closed before the rethrown error reaches the caller.
            If fileNo > 0 Then FileClose(fileNo)
        End Try
    End Sub

    ''' <summary>
    ''' Works in both directions. When Value is not empty it is encrypted into Cypher; otherwise
    ''' Cypher is decoded into Value. Results are appended to the output argument, so it should come
    ''' in empty.
    ''' </summary>
    Friend Sub Encrypt(ByRef Value As String, ByRef Cypher As String, ByVal Key As String)
        Dim bEncrypt As Boolean, x As Integer, y As Integer, E_Char As Integer
        Dim sb As StringBuilder = New StringBuilder()
        Try
            y = Len(Key)
            Dim s As String
            If Len(Value) > 0 Then
                s = Value
                bEncrypt = True
            Else
                For x = 1 To Len(Cypher) Step 2
                    ' Each pair of hex digits becomes one character. An odd-length Cypher leaves a
                    ' last single digit, which is parsed on its own.
                    sb.Append(Chr(CInt(Val("&H" & Mid$(Cypher, x, 2)))))
                Next
                s = sb.ToString
                bEncrypt = False
            End If
            ' The builder is cleared here because only the hex-decode step uses it.
            sb.Remove(0, sb.Length)
            For x = 1 To Len(s)
                ' Get character from value or cypher to encrypt
                E_Char = Asc(Mid$(s, x, 1)) Xor Asc(Mid$(Key, (x Mod y) + 1, 1)) Xor (x Mod 255)
                If bEncrypt Then
                    Cypher = Cypher & Right("0" & Hex(E_Char), 2)
                Else
                    Value = Value & Chr(E_Char)
                End If
            Next
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            sb = Nothing
        End Try
    End Sub

    Friend Function CheckSum(ByVal Message As String) As Long
        Dim sum As Integer, idx As Integer
        Try
            For idx = 1 To Len(Message)
                ' Each character code is weighted by its position, and the sum is kept below
                ' 65536. For "AB", the result is 65*1 + 66*2 = 197.
                sum += (Asc(Mid$(Message, idx, 1)) * idx)
                Do While sum >= 65536
                    sum -= 65536
                Loop
            Next
            CheckSum = sum
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
            CheckSum = 0
        End Try
    End Function

    Friend Sub MousePointerBusy(ByVal Value As Boolean)
        Try
            ' busy mouse pointer count
            If _intPointer > 0 And Value = True Then
                _intPointer = _intPointer + 1
            ElseIf _intPointer <= 0 And Value = True Then
                Cursor.Current = Cursors.WaitCursor
                _intPointer = 1
            ElseIf _intPointer > 1 And Value = False Then
                _intPointer = _intPointer - 1
            ElseIf _intPointer <= 1 And Value = False Then
                _intPointer = 0
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Friend Sub MousePointerReset()
        Try
            ' Drops all nesting at once, for cases where matching False calls will never arrive.
            _intPointer = 0
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ' Central Screen for a specific form, load/save values from registry

    Friend Sub PositionGet(ByRef frm As Form, ByRef AppName As String, ByRef KEYSECTION As String)
        Dim ptn As Point
        Try
            ' When no position has been saved, the form is centred in the working area of its
            ' screen. For a working area running from 0 to 1920 and a form 800 wide, the left edge
            ' is 560.
            Dim r As Rectangle = Screen.GetWorkingArea(frm)
            ptn.X = CInt(GetSetting(AppName, KEYSECTION, "WindowLeft", CStr(r.Left + (r.Right - r.Left - frm.Width) \ 2)))
            ptn.Y = CInt(GetSetting(AppName, KEYSECTION, "WindowTop", CStr(r.Top + (r.Bottom - r.Top - frm.Height) \ 2)))
            ' A saved value that is not numeric makes CInt raise, so the handler runs and the form
            ' keeps its current location.
            frm.Location = ptn

        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Left and Top are saved in separate Try blocks, so a failure saving Left still lets Top be
    ''' saved.
    ''' </summary>
    Friend Sub PositionSave(ByRef frm As Form, ByRef AppName As String, ByRef KEYSECTION As String)
        Try
            SaveSetting(AppName, KEYSECTION, "WindowLeft", frm.Location.X)
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
        Try
            SaveSetting(AppName, KEYSECTION, "WindowTop", frm.Location.Y)
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Sub

    Friend Function URLEncode(ByVal Value As String) As String
        Dim x As Integer, sb As StringBuilder = New StringBuilder
        Try
            Dim c As String
            For x = 1 To Len(Value)
                c = Mid$(Value, x, 1)
                Select Case Asc(c)
                    ' Keys.Space is 32, and a space is written as "+".
                    Case Keys.Space
                        sb.Append("+")
                    ' Keys.A to Keys.Z are the codes of 'A' to 'Z', and adding 32 gives 'a' to
                    ' 'z'. Only letters and digits pass through; everything else, including '-',
                    ' '.' and '_', becomes %XX. For example, "a b&" becomes "a+b%26".
                    Case Keys.A To Keys.Z, Keys.D0 To Keys.D9, Keys.A + 32 To Keys.Z + 32
                        sb.Append(c)
                    Case Else
                        sb.Append("%")
                        sb.Append(Right("0" & Hex(Asc(c)), 2))
                End Select
            Next
            URLEncode = sb.ToString
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        Finally
            If Not sb Is Nothing Then sb = Nothing
        End Try
    End Function

End Module
