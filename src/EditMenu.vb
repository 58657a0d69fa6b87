' Routes Edit menu commands to the control passed in, acting only when it is a TextBox. Each
' action sends the matching edit message to the control's window handle. Each Can_ function
' reports whether its menu item should be enabled, and first checks through _IsEditable that the
' control is a TextBox that is not read-only. Any exception goes to ErrorEx.Handler, which logs it
' and may end the application.
Imports WinControl = System.Windows.Forms.Control

Friend Class EditMenu

	'**************************************************************************************
	' Win32 API Declarations
	'**************************************************************************************
	Private Declare Function _SendMessage Lib "user32" Alias "SendMessageA" _
	 (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

	' Windows Messages
	Private Const EM_UNDO As Short = &HC7S
	Private Const EM_CANUNDO As Short = &HC6S
	Private Const EM_GETMODIFY As Short = &HB8S
	Private Const EM_EMPTYUNDOBUFFER As Short = &HCDS

	Private Const WM_CUT As Short = &H300S
	Private Const WM_COPY As Short = &H301S
	Private Const WM_PASTE As Short = &H302S
	Private Const WM_CLEAR As Short = &H303S
	Private Const WM_UNDO As Short = &H304S
	'**************************************************************************************

	Private Function _IsEditable(ByRef ctl As WinControl) As Boolean
		Dim txtCntrl As TextBox
		Try
			_IsEditable = False
			If TypeOf ctl Is TextBox Then
				txtCntrl = ctl
				If txtCntrl.ReadOnly = False Then
					_IsEditable = True
				End If
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try
	End Function

	Friend Sub Undo(ByRef ctl As WinControl)
		Try
			If TypeOf ctl Is TextBox Then
				Call _SendMessage(ctl.Handle.ToInt32, WM_UNDO, 0, 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Sub

	Friend Function Can_Undo(ByRef ctl As WinControl) As Boolean
		Try
			If _IsEditable(ctl) Then
				' EM_CANUNDO returns nonzero when the control holds an undoable edit. When the
				' control is not editable, the result is never assigned, so the function returns
				' False.
				Can_Undo = _SendMessage(ctl.Handle.ToInt32, EM_CANUNDO, 0, 0) > 0
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Function

	Friend Sub Cut(ByRef ctl As WinControl)
		Try
			If TypeOf ctl Is TextBox Then
				Call _SendMessage(ctl.Handle.ToInt32, WM_CUT, 0, 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)

		End Try
	End Sub

	Friend Function Can_Cut(ByRef ctl As WinControl) As Boolean
		Dim txtCntrl As TextBox
		Try
			If _IsEditable(ctl) Then
				txtCntrl = ctl
				' Cut is offered only while text is selected; an empty selection has length 0 and
				' gives False.
				Can_Cut = (Len(txtCntrl.SelectedText) > 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try
	End Function

	Friend Sub Copy(ByRef ctl As WinControl)
		Try
			If TypeOf ctl Is TextBox Then
				Call _SendMessage(ctl.Handle.ToInt32, WM_COPY, 0, 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)

		End Try

	End Sub

	Friend Function Can_Copy(ByRef ctl As WinControl) As Boolean
		Dim txtCntrl As TextBox
		Try
			If _IsEditable(ctl) Then

				txtCntrl = ctl
				' This uses the same test as Can_Cut, so a read-only box reports False even when
				' text is selected.
				Can_Copy = (Len(txtCntrl.SelectedText) > 0)
			End If

		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try
	End Function

	Friend Sub Paste(ByRef ctl As WinControl)
		Try
			If TypeOf ctl Is TextBox Then
				Call _SendMessage(ctl.Handle.ToInt32, WM_PASTE, 0, 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Sub

	Friend Function Can_Paste(ByRef ctl As WinControl) As Boolean
		Try
			If _IsEditable(ctl) Then
				' Here the clipboard decides, not the selection: the result is True when the
				' clipboard holds data in Text format.
				Can_Paste = Clipboard.ContainsData(DataFormats.Text)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Function

	Friend Sub Delete(ByRef ctl As WinControl)
		Try
			If TypeOf ctl Is TextBox Then
				Call _SendMessage(ctl.Handle.ToInt32, WM_CLEAR, 0, 0)
			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		End Try
	End Sub

	Friend Function Can_Delete(ByRef ctl As WinControl) As Boolean
		Dim txtCntrl As TextBox
		Try
			If _IsEditable(ctl) Then

				txtCntrl = ctl
				' WM_CLEAR removes the selection, so Delete needs a non-empty selection, as Cut
				' does.
				Can_Delete = (Len(txtCntrl.SelectedText) > 0)

			End If
		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try

	End Function

	Friend Sub SelectAll(ByRef ctl As WinControl)
		Dim txtCntrl As TextBox
		Try
			If _IsEditable(ctl) Then
				txtCntrl = ctl
				txtCntrl.SelectAll()
			End If

		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try

	End Sub

	Friend Function Can_SelectAll(ByRef ctl As WinControl) As Boolean
		Dim txtCntrl As TextBox
		Try
			Can_SelectAll = False

			If _IsEditable(ctl) Then
				txtCntrl = ctl

				' Offered while the selection is not already the whole text. Example: with Text
				' "abc" and "ab" selected the result is True. With all of "abc" selected, or with
				' an empty box where both strings are empty, the result is False.
				If txtCntrl.SelectedText() <> txtCntrl.Text Then
					Can_SelectAll = True
				End If
			End If


		Catch ex As Exception
			Call ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
		Finally
			txtCntrl = Nothing
		End Try
	End Function

End Class
