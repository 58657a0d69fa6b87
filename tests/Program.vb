Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that the program opens during a test (message boxes, input boxes,
''' previews) and keeps their texts. A dialog with no answer queued is cancelled, which never ends
''' the program.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Friend ReadOnly Texts As New List(Of String)
    Private ReadOnly _answers As New Queue(Of Object)
    Private _last, _seen As Form
    Private _answered As Date
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Friend Sub New(ParamArray answers() As Object)
        For Each reply In answers
            _answers.Enqueue(reply)
        Next
        _timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles _timer.Tick
        ' A dialog that its answer left open is noted and cancelled, so that the test goes on.
        If _last IsNot Nothing AndAlso _last.Visible AndAlso (Date.Now - _answered).TotalSeconds > 5 Then
            Texts.Add("Left open: " & _last.Name)
            _last.DialogResult = DialogResult.Cancel
            Return
        End If
        Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f IsNot _last)
        ' A dialog is answered on the tick after it is first seen, once it has settled.
        If dialog Is Nothing OrElse dialog IsNot _seen Then
            _seen = dialog
            Return
        End If
        _last = dialog
        _answered = Date.Now
        AddHandler dialog.VisibleChanged, AddressOf Closed
        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim label = dialog.Controls.OfType(Of Label)().FirstOrDefault()
        Texts.Add(If(message IsNot Nothing, CStr(message.GetValue(dialog)), If(label IsNot Nothing, label.Text, dialog.Text)))
        Dim reply As Object = If(_answers.Count > 0, _answers.Dequeue(), DialogResult.Cancel)
        If TypeOf reply Is Action(Of Form) Then
            dialog.BeginInvoke(reply, dialog)
        ElseIf TypeOf reply Is String Then
            ' An input box's text box, or a file dialog's file name box, then its accepting button.
            Dim box = Descendants(dialog).First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
            box.Text = CStr(reply)
            dialog.BeginInvoke(New MethodInvoker(AddressOf dialog.AcceptButton.PerformClick))
        Else
            dialog.DialogResult = CType(reply, DialogResult)
        End If
    End Sub

    ''' <summary>A dialog that closes may be shown again: it is then a new one to answer.</summary>
    Private Sub Closed(sender As Object, e As EventArgs)
        RemoveHandler _last.VisibleChanged, AddressOf Closed
        _last = Nothing
        _seen = Nothing
    End Sub

    Private Shared Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
    End Sub
End Class

''' <summary>Starts the program's main form as Main does, and reaches its private methods.</summary>
Friend Module Program
    Friend Const AppName As String = "Wheel Maker"
    Friend Const KeySection As String = "Settings.NET"

    ''' <summary>Creates and shows the main form; its Load runs as under Application.Run.</summary>
    Friend Function Start() As frmWheelMaker
        Dim form As New frmWheelMaker
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Forgets every setting the program kept, as on a first run.</summary>
    Friend Sub ClearSettings()
        Try
            DeleteSetting(AppName)
        Catch
        End Try
    End Sub

    Friend Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function
End Module

''' <summary>
''' A stand-in for xdg-open or a help viewer: a script that writes down what it is handed, so a
''' test can read what the program asked it to open.
''' </summary>
Friend Class Opener
    Friend ReadOnly Script As String

    Friend Sub New(name As String)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "opener")
        IO.Directory.CreateDirectory(folder)
        Script = IO.Path.Combine(folder, name)
        IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Script & ".txt""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Script).WaitForExit()
        IO.File.Delete(Script & ".txt")
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(folder) Then
            Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
    End Sub

    ''' <summary>What the script was last handed, waiting a few seconds for it to run.</summary>
    Friend Function Opened() As String
        For i = 1 To 100
            If IO.File.Exists(Script & ".txt") AndAlso IO.File.ReadAllText(Script & ".txt").EndsWith(vbLf) Then
                Dim text = IO.File.ReadAllText(Script & ".txt").TrimEnd()
                IO.File.Delete(Script & ".txt")
                Return text
            End If
            Threading.Thread.Sleep(50)
        Next
        Return Nothing
    End Function
End Class
