' Entry point that runs a new frmWheelMaker as the application's main window.
Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

#Region " WheelMaker Launch"

    ''' <summary>
    ''' Windows Forms needs STAThread because it runs in a single-threaded apartment.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        ' Application.Run blocks until this form closes, which then ends the program.
        Application.Run(New frmWheelMaker)
    End Sub

#End Region

End Class
