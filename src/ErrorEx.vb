' Reports exceptions passed in from catch blocks throughout the program. Handler asks the user
' whether to continue (unless QuietMode is on) and builds a report of system and memory details.
' _Create_ErrorLog writes that report. Handler can then offer an online report link, and finally
' either returns or ends the application. The module fields AppName, Version and KeySection label
' the dialogs, the log and the stored e-mail setting.
Imports System.Text '//Access to StringBuilder object

Friend Module ErrorEx
	''' <summary>
	''' Only a bare file name is kept; the log is always placed in the application's startup folder.
	''' </summary>
	Private _strFileName As String = "error.log"
	Friend AppName As String
	Friend Version As String
	Friend Copyright As String
	Friend KeySection As String

	Friend Property FileName() As String
		Get
			FileName = _strFileName
		End Get

		Set(ByVal Value As String)
			'/Catch invalid path characters (we're only offering a filename)
			' *, ?, ", <, >, |, /, \ and :
			Try
				' The Like character class rejects any name containing \ / : * ? " < > or |. The
				' raised error is swallowed by the empty Catch, so a rejected value leaves the old
				' name in place. Example: "logs\run.log" is ignored, while "run.log" is accepted.
				If Not Value Like "*[\/:*?""<>|]*" Then
					_strFileName = Value
				Else
					Err.Raise(vbObjectError, , "Invald FileName: " & Value)
				End If
			Catch ex As Exception
			End Try
		End Set
	End Property

	Friend CreateLog As Boolean = True '//Optionally create a log file
	Friend QuietMode As Boolean = False '//No message displayed to the user

	Friend Sub Handler(ByRef e As Exception, ByVal ErrorNumber As Long, ByVal ErrorMessage As String, ByVal ErrorSource As String)
		Dim Response As System.Windows.Forms.DialogResult
		Dim sysInfo As New SystemInformation
		Dim stc As SystemInformation.SYSTEM_INFO = sysInfo.GetSystemInformation
		Dim sb As New StringBuilder

		Try
			' In QuietMode no dialog is shown and the response is taken as No, so the application
			' ends after logging.
			If QuietMode = False Then
				Response = MessageBox.Show(e.Message & " Do you wish to continue?", AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
			Else
				Response = System.Windows.Forms.DialogResult.No
			End If

			sb.Append("Application : " & AppName & " " & Version & vbNewLine)
			sb.Append("Date Time : " & FormatDateTime(Now, DateFormat.GeneralDate) & vbNewLine)
			sb.Append("Operating System : " & stc.OS & vbNewLine)
			sb.Append("Computer System : " & stc.CPU & vbNewLine)
			sb.Append("Memory Load : " & stc.MEMORY.Load & "%" & vbNewLine)
			sb.Append("Physical Memory Available : " & stc.MEMORY.AvailPhysical & "MB" & vbNewLine)
			sb.Append("Physical Memory Total : " & stc.MEMORY.TotalPhysical & "MB" & vbNewLine)
			sb.Append("Virtual Memory Available : " & stc.MEMORY.AvailVirtual & "MB" & vbNewLine)
			sb.Append("Virtual Memory Total : " & stc.MEMORY.TotalVirtual & "MB" & vbNewLine)
			sb.Append("Error Number : " & ErrorNumber & vbNewLine)
			sb.Append("Error Source : " & ErrorSource & vbNewLine)
			' The exception's ToString output, including its type and stack trace, follows the
			' passed message.
			sb.Append("Error Message : " & ErrorMessage & e.ToString & vbNewLine)
			sb.Append("Last DLL Error : " & Err.LastDllError)

			_Create_ErrorLog(sb.ToString, Response)
			Common.MousePointerReset()

			sb.Remove(0, sb.Length)

			'//Option to generate a URL to the online Error Database search, not offered in QuietMode.
			If QuietMode = False AndAlso MessageBox.Show("Report this error online at talbenor.example or check to see if this problem has already been fixed?", _
			  AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

				' The stored e-mail address is offered as the default and then saved back, so the
				' next report pre-fills the last value entered.
				Dim strEMail As String
				strEMail = GetSetting(AppName, KeySection, "Email", "")
				strEMail = InputBox("Do you wish to send your e-mail address in case " & _
				  "we need to contact you for more information?", AppName, strEMail)
				SaveSetting(AppName, KeySection, "Email", strEMail)

				' Free-text values are URL-encoded before being appended as query parameters,
				' while numeric values are appended unchanged.
				sb.Append("www.talbenor.example/apps/errorex.asp?app=")
				sb.Append(Common.URLEncode(AppName & " " & Version))
				sb.Append("&os=" & Common.URLEncode(stc.OS))
				sb.Append("&cs=" & Common.URLEncode(stc.CPU))
				sb.Append("&ml=" & stc.MEMORY.Load)
				sb.Append("&pa=" & stc.MEMORY.AvailPhysical)
				sb.Append("&pt=" & stc.MEMORY.TotalPhysical)
				sb.Append("&en=" & ErrorNumber)
				sb.Append("&es=" & Common.URLEncode(ErrorSource))
				sb.Append("&em=" & Common.URLEncode(ErrorMessage))
				sb.Append("&ea=" & Common.URLEncode(strEMail))

				Common.Hyperlink(sb.ToString)
			End If

			' No ends the whole application at once through End; Yes returns to the caller's catch
			' block so the program carries on.
			Select Case Response
				Case DialogResult.No
					End
				Case DialogResult.Yes
					Exit Sub
			End Select

		Catch ex As Exception
			'/The error handler crashed !!!
			Call _Create_ErrorLog(ex.Message, Nothing)
		Finally
			stc = Nothing
			sb = Nothing

		End Try
	End Sub

	''' <summary>
	''' Appends the report, a line with the user's answer when it is one of the listed results, and
	''' a dashed separator. The Handler catch block passes Nothing, which is DialogResult.None, so
	''' no answer line is written in that case. If writing fails, the report is shown in a message
	''' box unless QuietMode is on.
	''' </summary>
	Private Sub _Create_ErrorLog(ByVal sMsg As String, ByRef Response As System.Windows.Forms.DialogResult)
		Dim iFile As Integer
		Dim sPath As String
		Try
			If CreateLog = True Then
				iFile = FreeFile()
				sPath = Application.StartupPath
				' Adds a trailing backslash when the path lacks one. Example: C:\Apps\Tool becomes
				' C:\Apps\Tool\error.log.
				If Mid$(Trim$(sPath), Len(Trim$(sPath)), 1) <> "\" Then sPath = sPath & "\"
				sPath = sPath & _strFileName

				FileOpen(iFile, sPath, OpenMode.Append, OpenAccess.Default, OpenShare.Default)
				If iFile > 0 Then
					PrintLine(iFile, sMsg)
					Select Case Response
						Case DialogResult.Abort
							PrintLine(iFile, "Response : ***Abort***")
						Case DialogResult.Retry
							PrintLine(iFile, "Response : ---Retry---")
						Case DialogResult.Cancel
							PrintLine(iFile, "Response : Cancel")
						Case DialogResult.Ignore
							PrintLine(iFile, "Response : Ignore")
						Case DialogResult.Yes
							PrintLine(iFile, "Response : Yes")
						Case DialogResult.No
							PrintLine(iFile, "Response : No")
						Case DialogResult.OK
							PrintLine(iFile, "Response : Ok")
					End Select
					PrintLine(iFile, "----------------------------------------------------------------------")
				End If
				FileClose(iFile)
			End If
		Catch ex As Exception
			If QuietMode = False Then
				MessageBox.Show(sMsg & vbNewLine & vbNewLine & "*** Attention ***" & vbNewLine & _
				  "The error handler could not create the file: " & LCase$(sPath) & vbNewLine & _
				  "Please make a note of this problem.", "Critical Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try
	End Sub
End Module
