Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

#Region " WheelMaker Launch"

    ''' <summary>
    ''' STAThread puts the UI thread in a single-threaded COM apartment, which Windows Forms needs
    ''' for the clipboard, drag and drop and common dialogs. Without it those features can fail at
    ''' run time.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        ' Run blocks until this form closes, so closing the main window ends the program.
        Application.Run(New frmWheelMaker)
    End Sub

#End Region

#Region " Control - lblHubList"

#End Region

#Region " Control - lblHubListType"

#End Region

#Region " Control - lblHubListHub"

#End Region

#Region " Control - lblHubListLeftSide"

#End Region

#Region " Control - lblHubListRightSide"

#End Region

#Region " Control - lblHubListALeftValue"

#End Region

#Region " Control - lblHubListARightValue"

#End Region

#Region " Control - lblHubListBLeftValue"

#End Region

#Region " Control - lblHubListDLeftValue"

#End Region

#Region " Control - lblHubListDRightValue"

#End Region

#Region " Control - lblHubListBRightValue"

#End Region

#Region " Control - lblHubListCValue"

#End Region

#Region " Control - txtRimDescription"

#End Region

#Region " Control - cmdRimList"

#End Region

#Region " Control - cboRim"

#End Region

#Region " Control - txtRimA"

#End Region

#Region " Control - txtRimB"

#End Region

#Region " Control - lblRim"

#End Region

#Region " Control - lblRimDescription"

#End Region

#Region " Control - lblRimA"

#End Region

#Region " Control - lblRimADesc"

#End Region

#Region " Control - lblRimAmm"

#End Region

#Region " Control - lblRimB"

#End Region

#Region " Control - lblRimBDesc"

#End Region

#Region " Control - lblRimBmm"

#End Region

#Region " Control - lblRimDiameter"

#End Region

#Region " Control - lblRimDiametermm"

#End Region

#Region " Control - txtHubDescription"

#End Region

#Region " Control - cmdHubList"

#End Region

#Region " Control - cboHub"

#End Region

#Region " Control - txtHubALeftValue"

#End Region

#Region " Control - txtHubARightValue"

#End Region

#Region " Control - txtHubBLeftValue"

#End Region

#Region " Control - txtHubBRightValue"

#End Region

#Region " Control - txtHubCValue"

#End Region

#Region " Control - lblHub"

#End Region

#Region " Control - lblHubALeftValue"

#End Region

#Region " Control - lblHubARightValue"

#End Region

#Region " Control - lblHubBLeftValue"

#End Region

#Region " Control - HelpProvider"

#End Region

#Region " Control - lblHubDLeftValue"

#End Region

#Region " Control - lblHubDRightValue"

#End Region

#Region " Control - lblHubBRightValue"

#End Region

#Region " Control - lblHubCValue"

#End Region

#Region " Control - lblHubA"

#End Region

#Region " Control - lblHubADesc"

#End Region

#Region " Control - lblHubAmm"

#End Region

#Region " Control - lblHubB"

#End Region

#Region " Control - lblHubBDesc"

#End Region

#Region " Control - lblHubBmm"

#End Region

#Region " Control - lblHubC"

#End Region

#Region " Control - lblHubCDesc"

#End Region

End Class
