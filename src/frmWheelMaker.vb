' Declares the fields of a main window form: menu items, toolbar buttons, labels, text and combo
' boxes, panels, print and file dialogs, a timer, an image list, and help and tooltip providers,
' plus private constants and state fields. Every control field is Friend WithEvents, so any part
' of this partial class can attach handlers with Handles clauses, and other code in the assembly
' can reach the controls directly. No control is created, sized or placed here, so each field
' stays Nothing until something assigns it. Option Strict rejects implicit narrowing conversions
' and late binding anywhere in this file.
Option Strict On
Option Explicit On 

Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form

#Region " Windows Control Code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class handle these controls' events through Handles clauses.
    ''' Assigning a new object to such a field moves those handlers from the old object to the new
    ''' one. Assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents mnuEditClear As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPaste As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditCopy As System.Windows.Forms.MenuItem
    Friend WithEvents sep2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler can touch these
    ''' controls without marshalling. It raises nothing until it is enabled.
    ''' </summary>
    Friend WithEvents ButtonTimers As System.Windows.Forms.Timer
    Friend WithEvents mnuEditCut As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all of its buttons and passes the clicked
    ''' ToolBarButton in the event arguments. The ToolBarButton fields below are the references a
    ''' handler can compare that argument against.
    ''' </summary>
    Friend WithEvents ButtonBar As System.Windows.Forms.ToolBar
    Friend WithEvents mnuEditUndo As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuFilePrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonPrintPreview As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep1 As System.Windows.Forms.MenuItem
    Friend WithEvents ButtonDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonHelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A MainMenu only appears once it is assigned to the form's Menu property. The MenuItem fields
    ''' declared here are all of its entries and separators, nested through their MenuItems
    ''' collections.
    ''' </summary>
    Friend WithEvents FullMenu As System.Windows.Forms.MainMenu
    Friend WithEvents lblRimListImage As System.Windows.Forms.Label
    Friend WithEvents lblHubImageFront As System.Windows.Forms.Label
    Friend WithEvents mnuFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents lblHubImageRear As System.Windows.Forms.Label
    Friend WithEvents lblRimImageDiameter As System.Windows.Forms.Label
    Friend WithEvents lblRimImageCircumference As System.Windows.Forms.Label
    Friend WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents lblRimImageMeasuringRods As System.Windows.Forms.Label
    ''' <summary>
    ''' This field is a Panel despite its fra prefix. Controls placed inside it move, hide and show
    ''' with it, because their positions are relative to the panel.
    ''' </summary>
    Friend WithEvents fraHubList As System.Windows.Forms.Panel
    Friend WithEvents lblHubList As System.Windows.Forms.Label
    Friend WithEvents mnuFileNew As System.Windows.Forms.MenuItem
    Friend WithEvents lblHubListType As System.Windows.Forms.Label
    Friend WithEvents lblHubListHub As System.Windows.Forms.Label
    Friend WithEvents lblHubListLeftSide As System.Windows.Forms.Label
    ''' <summary>
    ''' PrintDialog, PrintPreviewDialog and PrintDocument work together through their Document
    ''' properties. Pages are drawn only in handlers of the PrintDocument's PrintPage event, which
    ''' is why that field is also WithEvents.
    ''' </summary>
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Toolbar buttons pick their pictures by ImageIndex from an ImageList that has been assigned
    ''' to the ToolBar's ImageList property. Reordering the images changes which button shows which
    ''' picture.
    ''' </summary>
    Friend WithEvents ImageListButtons As System.Windows.Forms.ImageList
    Friend WithEvents lblHubListRightSide As System.Windows.Forms.Label
    ''' <summary>
    ''' HelpProvider is an extender component: help text or a help topic is attached to each control
    ''' through its Set methods, and it appears when that control has focus and F1 is pressed.
    ''' </summary>
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents lblHubListALeftValue As System.Windows.Forms.Label
    Friend WithEvents lblHubListARightValue As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolTip is also an extender component. One instance serves every control, and each control's
    ''' text is registered with SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblHubListBLeftValue As System.Windows.Forms.Label
    Friend WithEvents lblHubListDLeftValue As System.Windows.Forms.Label
    Friend WithEvents lblHubListDRightValue As System.Windows.Forms.Label
    Friend WithEvents lblSpokeTensionmm As System.Windows.Forms.Label
    Friend WithEvents lblSpokeTension As System.Windows.Forms.Label
    Friend WithEvents lblHubListBRightValue As System.Windows.Forms.Label
    Friend WithEvents lblHubListCValue As System.Windows.Forms.Label
    Friend WithEvents txtRimDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblSpokeLacingPattern As System.Windows.Forms.Label
    Friend WithEvents cmdRimList As System.Windows.Forms.Button
    Friend WithEvents cboRim As System.Windows.Forms.ComboBox
    Friend WithEvents txtRimA As System.Windows.Forms.TextBox
    Friend WithEvents lblSpokeCount As System.Windows.Forms.Label
    Friend WithEvents txtRimB As System.Windows.Forms.TextBox
    Friend WithEvents lblRim As System.Windows.Forms.Label
    Friend WithEvents lblRimDescription As System.Windows.Forms.Label
    Friend WithEvents lblSpokeDiameter As System.Windows.Forms.Label
    Friend WithEvents lblSpokeA As System.Windows.Forms.Label
    Friend WithEvents lblRimA As System.Windows.Forms.Label
    Friend WithEvents lblRimADesc As System.Windows.Forms.Label
    Friend WithEvents lblRimAmm As System.Windows.Forms.Label
    Friend WithEvents lblSpokeRightSide As System.Windows.Forms.Label
    Friend WithEvents lblRimB As System.Windows.Forms.Label
    Friend WithEvents lblRimBDesc As System.Windows.Forms.Label
    Friend WithEvents lblRimBmm As System.Windows.Forms.Label
    Friend WithEvents lblSpokeLeftSide As System.Windows.Forms.Label
    Friend WithEvents lblRimDiameter As System.Windows.Forms.Label
    Friend WithEvents lblRimDiametermm As System.Windows.Forms.Label
    Friend WithEvents txtHubDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblSpokeDescription As System.Windows.Forms.Label
    Friend WithEvents cmdHubList As System.Windows.Forms.Button
    Friend WithEvents cboHub As System.Windows.Forms.ComboBox
    Friend WithEvents txtHubALeftValue As System.Windows.Forms.TextBox
    Friend WithEvents lblSpokes As System.Windows.Forms.Label
    Friend WithEvents txtHubARightValue As System.Windows.Forms.TextBox
    Friend WithEvents txtHubBLeftValue As System.Windows.Forms.TextBox
    Friend WithEvents txtHubBRightValue As System.Windows.Forms.TextBox
    Friend WithEvents txtSpokeRightTension As System.Windows.Forms.TextBox
    Friend WithEvents txtHubCValue As System.Windows.Forms.TextBox
    Friend WithEvents lblHub As System.Windows.Forms.Label
    Friend WithEvents lblHubALeftValue As System.Windows.Forms.Label
    Friend WithEvents txtSpokeLeftTension As System.Windows.Forms.TextBox
    Friend WithEvents cboSpokeRightLacingPattern As System.Windows.Forms.ComboBox
    Friend WithEvents lblHubARightValue As System.Windows.Forms.Label
    Friend WithEvents lblHubBLeftValue As System.Windows.Forms.Label
    Friend WithEvents lblHubDLeftValue As System.Windows.Forms.Label
    Friend WithEvents cboSpokeLeftLacingPattern As System.Windows.Forms.ComboBox
    Friend WithEvents lblHubDRightValue As System.Windows.Forms.Label
    Friend WithEvents lblHubBRightValue As System.Windows.Forms.Label
    Friend WithEvents lblHubCValue As System.Windows.Forms.Label
    Friend WithEvents cboSpokeCount As System.Windows.Forms.ComboBox
    Friend WithEvents lblHubA As System.Windows.Forms.Label
    Friend WithEvents lblHubADesc As System.Windows.Forms.Label
    Friend WithEvents lblHubAmm As System.Windows.Forms.Label
    Friend WithEvents cboSpokeDiameter As System.Windows.Forms.ComboBox
    Friend WithEvents lblHubB As System.Windows.Forms.Label
    Friend WithEvents lblHubBDesc As System.Windows.Forms.Label
    Friend WithEvents lblHubBmm As System.Windows.Forms.Label
    Friend WithEvents txtSpokeDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblHubC As System.Windows.Forms.Label
    Friend WithEvents lblHubCDesc As System.Windows.Forms.Label
    Friend WithEvents lblHubCmm As System.Windows.Forms.Label
    Friend WithEvents fraSpokes As System.Windows.Forms.Panel
    Friend WithEvents cboHubListTypes As System.Windows.Forms.ComboBox
    Friend WithEvents cboHubList As System.Windows.Forms.ComboBox
    Friend WithEvents cmdHubListSelect As System.Windows.Forms.Button
    Friend WithEvents lblCalcsDescription As System.Windows.Forms.Label
    Friend WithEvents lblCalcs As System.Windows.Forms.Label
    Friend WithEvents cmdHubListCancel As System.Windows.Forms.Button
    Friend WithEvents fraRimList As System.Windows.Forms.Panel
    Friend WithEvents cboRimListTypes As System.Windows.Forms.ComboBox
    Friend WithEvents lblCalcsLeftSide As System.Windows.Forms.Label
    Friend WithEvents cboRimList As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRimListSelect As System.Windows.Forms.Button
    Friend WithEvents cmdRimListCancel As System.Windows.Forms.Button
    Friend WithEvents lblCalcsRightSide As System.Windows.Forms.Label
    Friend WithEvents lblRimList As System.Windows.Forms.Label
    Friend WithEvents lblRimListType As System.Windows.Forms.Label
    Friend WithEvents lblRimListRim As System.Windows.Forms.Label
    Friend WithEvents lblSpokeLength As System.Windows.Forms.Label
    Friend WithEvents lblRimListDiameter As System.Windows.Forms.Label
    Friend WithEvents lblRimListDiameterValue As System.Windows.Forms.Label
    Friend WithEvents lblRimListDiametermm As System.Windows.Forms.Label
    Friend WithEvents lblSpokeLeftLength As System.Windows.Forms.Label
    ''' <summary>
    ''' The preview dialog renders pages by running the same PrintPage drawing that real printing
    ''' uses, so preview and paper match.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents ButtonCalcs As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblSpokeRightLength As System.Windows.Forms.Label
    Friend WithEvents ButtonSpokes As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonHub As System.Windows.Forms.ToolBarButton
    Friend WithEvents ButtonRim As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblSpokeLengthmm As System.Windows.Forms.Label
    Friend WithEvents lblHubDescription As System.Windows.Forms.Label
    Friend WithEvents lblHubSpokeHoleDiameter As System.Windows.Forms.Label
    Friend WithEvents lblSpokeStretch As System.Windows.Forms.Label
    Friend WithEvents lblHubListSpokeHoleDiameter As System.Windows.Forms.Label
    Friend WithEvents lblRimAsymmetricalOffset As System.Windows.Forms.Label
    Friend WithEvents lblRimListAsymmetricalOffset As System.Windows.Forms.Label
    Friend WithEvents lblSpokeLeftStretch As System.Windows.Forms.Label
    Friend WithEvents mnuDatabaseRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatabase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatabaseAddHub As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeRightStretch As System.Windows.Forms.Label
    Friend WithEvents mnuDatabaseAddRim As System.Windows.Forms.MenuItem
    Friend WithEvents sep4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDatabaseDownload As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeStretchmm As System.Windows.Forms.Label
    Friend WithEvents mnuDatabaseAddSpokes As System.Windows.Forms.MenuItem
    Friend WithEvents sep5 As System.Windows.Forms.MenuItem
    Friend WithEvents sep6 As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeTorsionalElasticity As System.Windows.Forms.Label
    ''' <summary>
    ''' There are five MRU fields, numbered 0 to 4. Code that fills them by index has to stay within
    ''' that range.
    ''' </summary>
    Friend WithEvents mnuMRU0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU2 As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeLeftTorsionalElasticity As System.Windows.Forms.Label
    Friend WithEvents mnuMRU3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMRU4 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A PictureBox shows either an Image or whatever a Paint handler draws. Anything drawn from
    ''' outside Paint is lost when the control repaints.
    ''' </summary>
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents lblSpokeRightTorsionalElasticity As System.Windows.Forms.Label
    Friend WithEvents lblConnectPrivacy As System.Windows.Forms.Label
    Friend WithEvents txtConnectEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents lblSpokeTorsionalElasticitymm As System.Windows.Forms.Label
    Friend WithEvents lblConnectEmail As System.Windows.Forms.Label
    Friend WithEvents cmdConnect As System.Windows.Forms.Button
    Friend WithEvents lblConnectImage As System.Windows.Forms.Label
    Friend WithEvents lblSpokeTorsionalStiffness As System.Windows.Forms.Label
    Friend WithEvents cmdConnectCancel As System.Windows.Forms.Button
    Friend WithEvents fraConnect As System.Windows.Forms.Panel
    Friend WithEvents mnuHelpOrderNow As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeLeftTorsionalStiffness As System.Windows.Forms.Label
    Friend WithEvents lblSpokeRightTorsionalStiffness As System.Windows.Forms.Label
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents lblSpokeTorsionalStiffnessmm As System.Windows.Forms.Label
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOntheWeb As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpNews As System.Windows.Forms.MenuItem
    Friend WithEvents lblError As System.Windows.Forms.Label
    ''' <summary>
    ''' Both file dialogs return a DialogResult from ShowDialog. Their FileName is meaningful only
    ''' when that result is OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sep3 As System.Windows.Forms.MenuItem
    Friend WithEvents txtCalcsDescription As System.Windows.Forms.TextBox
    Friend WithEvents mnuHelpTalbeNor As System.Windows.Forms.MenuItem
    Friend WithEvents lblHubListImage As System.Windows.Forms.Label
    Friend WithEvents lblSpokesImage As System.Windows.Forms.Label
    Friend WithEvents mnuHelpCheckForUpdates As System.Windows.Forms.MenuItem
    Friend WithEvents lblRimDiameterValue As System.Windows.Forms.Label
    Friend WithEvents fraRim As System.Windows.Forms.Panel
    Friend WithEvents lblHubRightSide As System.Windows.Forms.Label
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lblHubLeftSide As System.Windows.Forms.Label
    Friend WithEvents fraHub As System.Windows.Forms.Panel
    Friend WithEvents fraCalcs As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite its pic prefix, this field is a Panel, not a PictureBox, so it has no Image
    ''' property.
    ''' </summary>
    Friend WithEvents picBackground As System.Windows.Forms.Panel
    Friend WithEvents mnuViewCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewRim As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewHub As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewSpokes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditSelectAll As System.Windows.Forms.MenuItem

#End Region

#Region " Upgrade Support "
    ''' <summary>
    ''' Shared fields exist once for the type, not once per form instance. The instance held here is
    ''' therefore shared by every caller in the application domain.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmWheelMaker
    ''' <summary>
    ''' A Shared Boolean starts as False.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region

#Region " Constants "
    ''' <summary>
    ''' Const strings are copied into the code that uses them at compile time, so changing the text
    ''' requires a rebuild. Being Private, they can only be used inside this class.
    ''' </summary>
    Private Const _Version400 As String = "4.00 © 2002 TalbeNor"
    Private Const _Version401 As String = "4.01 © 2003 TalbeNor"
    Private Const _KEYSECTION As String = "Settings.NET"
    ''' <summary>
    ''' Because these flags are Const, any behaviour gated on them is fixed when the program is
    ''' compiled and cannot be switched at run time.
    ''' </summary>
    Private Const _DEMO As Boolean = True
    Private Const _BETA As Boolean = False
    Private Const _PLATFORM As String = "Windows.NET"

    ''' <summary>
    ''' A bare file name with no folder. It is always joined to LibPath, the program folder.
    ''' </summary>
    Private Const _DATAFILE As String = "wmdata.xml"                'Xml file
    ''' <summary>
    ''' XML element names are case-sensitive. If this name is compared with an element in the data
    ''' file, its spelling and casing must match exactly.
    ''' </summary>
    Private Const _ROOTDATANODE As String = "WheelMakerData"

    'Common Objects

    'Saving...
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, so code reading this before the first
    ''' save or open must handle Nothing.
    ''' </summary>
    Private _strCurrentFilename As String                            'Last saved: filename...
    ''' <summary>
    ''' Like the field above, this starts as Nothing. VB's = and &lt;&gt; operators treat Nothing
    ''' and "" as equal, but calling a member such as Length on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Private _strCurrentPage As String                            'The current notebook page...

    'Preferences

    'Allow calcs only after a rim and hub have been selected...

    Private _strCreatedOn As String                                 'Date file was first created
#End Region

#Region "Initialization Code"
    ''' <summary>
    ''' These three strings have no initializers despite their region name, so each is Nothing until
    ''' something assigns it.
    ''' </summary>
    Private _AppName As String                                      'The name of the application
    Private _strVersion As String                                    'Version
    Private _strCopyright As String                                    'Copyright message

#End Region

#Region " Global Variables "
    ''' <summary>
    ''' Long is 64-bit in VB.NET and starts at 0, so 0 is what is read before any value is stored.
    ''' </summary>
    Private _lngLastRim As Long
    Private _lngLastHub As Long
    ''' <summary>
    ''' This constant is declared as Long, the same type as the two fields above. Comparing or
    ''' assigning between them therefore needs no conversion, whereas under Option Strict putting a
    ''' Long into a narrower type would need an explicit conversion.
    ''' </summary>
    Private Const _UserDefined As Long = 10000
#End Region

End Class
