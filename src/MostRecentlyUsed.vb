''' <summary>
''' Recent files live in slots 1 to 4. _sFileName(0) is unused, and mnu(0) is the menu made visible
''' as the File menu.
''' </summary>
Friend Class MostRecentlyUsed
	Friend mnu(4) As System.Windows.Forms.MenuItem
	Private _sFileName(4) As String
	Private _iNumMRUs As Integer
	Private Const MRU_FILELENGTH As Integer = 40
	Private Const MRU_KEY As String = "Most Recently Used file #"
	Private Const NumMRUs_KEY As String = "Number of Most Recently Used files"

	Friend Sub InsertMRUList( _
		ByVal sFileName As String, _
		ByRef AppName As String, ByRef KEYSECTION As String)

		Dim i As Integer, j As Integer, blnFound As Boolean

		Try
			blnFound = False

			'//Make sure the FILE menu is loaded
			mnu(0).Visible = True

			'Check if this file is already in the list, loaded at startup
			'change it to position &1, dec subsequent by 1
			For i = 1 To UBound(_sFileName)
				' A file already listed moves to slot 1 and the entries before it shift down one,
				' so the count is unchanged. For example, A,B,C becomes C,A,B when C is opened.
				If _sFileName(i) = sFileName Then
					For j = i - 1 To 1 Step -1
						_sFileName(j + 1) = _sFileName(j)
						mnu(j + 1).Text = "&" & j + 1 & " " & ShortenFilename(_sFileName(j + 1), MRU_FILELENGTH)
					Next j

					mnu(1).Text = "&1 " & ShortenFilename(sFileName, MRU_FILELENGTH)
					_sFileName(1) = sFileName
					blnFound = True
					Exit For
				End If
			Next i

			If blnFound = False Then
				' This is new, Create new menus under the MRU File menu to the new item.
				' Increment the number of most recently used files
				' load it across the array (shift all up)
				If _iNumMRUs < UBound(_sFileName) Then
					_iNumMRUs = _iNumMRUs + 1
					mnu(_iNumMRUs).Visible = True
				End If
				For i = _iNumMRUs To 2 Step -1
					_sFileName(i) = _sFileName(i - 1)
					mnu(i).Text = "&" & i & " " _
					 & ShortenFilename(_sFileName(i), MRU_FILELENGTH)
				Next i

				mnu(1).Text = "&1 " & ShortenFilename(sFileName, MRU_FILELENGTH)
				_sFileName(1) = sFileName
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			'//Update the profile values
			WriteProfileMRUs(AppName, KEYSECTION)
		End Try
	End Sub

	Friend Sub LoadProfileMRUs(ByRef AppName As String, ByRef KEYSECTION As String)
		Dim i As Integer, j As Integer
		Dim sTemp As String

		Try
			' Reads the count that WriteProfileMRUs saved, or 0 when none is saved.
			_iNumMRUs = CInt(GetSetting(AppName, KEYSECTION, NumMRUs_KEY, 0))

			'//Make sure the FILE menu is loaded
			If _iNumMRUs > 0 Then mnu(0).Visible = True

			j = 0
			For i = 1 To _iNumMRUs
				sTemp = GetSetting(AppName, KEYSECTION, MRU_KEY & i, "(none)")

				'Make sure the file still exists!
				If FileExists(sTemp) Then
					' j counts only files that still exist, so they fill slots 1 to j without gaps,
					' in the saved order, as GetMRUFileName and InsertMRUList expect.
					j = j + 1 'Only increment counter if the file exists
					_sFileName(j) = sTemp
					mnu(j).Text = "&" & j & " " & ShortenFilename(sTemp, MRU_FILELENGTH)
					mnu(j).Visible = True
				End If
			Next i

			_iNumMRUs = j

		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Sub

	Private Sub WriteProfileMRUs(ByRef AppName As String, ByRef KEYSECTION As String)
		Dim i As Integer

		Try

			SaveSetting(AppName, KEYSECTION, NumMRUs_KEY, CStr(_iNumMRUs))

			For i = 1 To _iNumMRUs
				SaveSetting(AppName, KEYSECTION, MRU_KEY & i, _sFileName(i))
			Next i

		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Sub

	Friend Function GetMRUFileName(ByVal Index As Integer) As String
		Try
			' An index outside 1 to the current count returns Nothing.
			If (Index >= 1 And Index <= _iNumMRUs) Then
				GetMRUFileName = _sFileName(Index)
			End If

		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Function

	Friend Function ShortenFilename(ByVal sFileName As String, _
	  ByVal Length As Integer) As String

		Dim aszFilename() As String, bUNCPath As Boolean
		Dim intCnt As Integer, iIndex As Integer

		'If a path is longer than X chars, then replace unneeded part of path with "..."
		'\\server\seg1\seg2\seg3\path\file.ext
		'\\server\seg1\...\path\file.ext
		'\\server\seg1\...\file.ext
		'c:\seg1\seg2\seg3\file.ext
		'c:\seg1\...\file.ext
		Try
			' Drops segments after the first one, from the left, until the path fits. For example,
			' c:\seg1\seg2\seg3\file.ext with Length 15 becomes c:\...\file.ext. A long file name
			' can still exceed Length.
			If Len(sFileName) > Length Then

				' The leading \\ is removed before splitting so it does not create empty segments.
				' It is restored at the end.
				If Left(sFileName, 2) = "\\" Then 'If starts with UNC path
					sFileName = Right(sFileName, Len(sFileName) - 2)
					bUNCPath = True
				End If

				aszFilename = Split(sFileName, "\")
				iIndex = 1

				Do
					sFileName = aszFilename(0)
					If iIndex > 1 Then sFileName = sFileName & "\..."

					For intCnt = iIndex To UBound(aszFilename)
						sFileName = sFileName & "\" & aszFilename(intCnt)
					Next

					iIndex = iIndex + 1
				Loop Until (Len(sFileName) <= Length) Or (iIndex > UBound(aszFilename))

				If bUNCPath Then sFileName = "\\" & sFileName
			End If

			ShortenFilename = sFileName
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Function

	Friend Function FileExists(ByRef Filename As String) As Boolean
		Try
			' FileLen raises an error for a missing file, which gives False. An existing empty
			' file also gives False, since its length is 0.
			FileExists = CBool(FileLen(Filename))
		Catch
			FileExists = False
		End Try
	End Function
End Class
