Partial Friend Class frmWheelMaker
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    '
    ' Required by the Windows Form Designer
    '
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWheelMaker))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdHubList = New System.Windows.Forms.Button
        Me.lblHubSpokeHoleDiameter = New System.Windows.Forms.Label
        Me.cmdRimList = New System.Windows.Forms.Button
        Me.lblRimAsymmetricalOffset = New System.Windows.Forms.Label
        Me.txtHubALeftValue = New System.Windows.Forms.TextBox
        Me.txtHubARightValue = New System.Windows.Forms.TextBox
        Me.txtHubBLeftValue = New System.Windows.Forms.TextBox
        Me.txtHubBRightValue = New System.Windows.Forms.TextBox
        Me.txtHubCValue = New System.Windows.Forms.TextBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.sep1 = New System.Windows.Forms.MenuItem
        Me.mnuFilePrint = New System.Windows.Forms.MenuItem
        Me.mnuFilePrintPreview = New System.Windows.Forms.MenuItem
        Me.sep2 = New System.Windows.Forms.MenuItem
        Me.mnuMRU1 = New System.Windows.Forms.MenuItem
        Me.mnuMRU2 = New System.Windows.Forms.MenuItem
        Me.mnuMRU3 = New System.Windows.Forms.MenuItem
        Me.mnuMRU4 = New System.Windows.Forms.MenuItem
        Me.mnuMRU0 = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEditUndo = New System.Windows.Forms.MenuItem
        Me.sep3 = New System.Windows.Forms.MenuItem
        Me.mnuEditCut = New System.Windows.Forms.MenuItem
        Me.mnuEditCopy = New System.Windows.Forms.MenuItem
        Me.mnuEditPaste = New System.Windows.Forms.MenuItem
        Me.mnuEditClear = New System.Windows.Forms.MenuItem
        Me.mnuEditSelectAll = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuViewCalcs = New System.Windows.Forms.MenuItem
        Me.mnuViewSpokes = New System.Windows.Forms.MenuItem
        Me.mnuViewHub = New System.Windows.Forms.MenuItem
        Me.mnuViewRim = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseRefresh = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpContents = New System.Windows.Forms.MenuItem
        Me.mnuOntheWeb = New System.Windows.Forms.MenuItem
        Me.mnuHelpTalbeNor = New System.Windows.Forms.MenuItem
        Me.mnuHelpCheckForUpdates = New System.Windows.Forms.MenuItem
        Me.mnuHelpNews = New System.Windows.Forms.MenuItem
        Me.mnuHelpOrderNow = New System.Windows.Forms.MenuItem
        Me.sep6 = New System.Windows.Forms.MenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
        Me.FullMenu = New System.Windows.Forms.MainMenu
        Me.mnuDatabase = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseAddSpokes = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseAddHub = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseAddRim = New System.Windows.Forms.MenuItem
        Me.sep4 = New System.Windows.Forms.MenuItem
        Me.mnuDatabaseDownload = New System.Windows.Forms.MenuItem
        Me.sep5 = New System.Windows.Forms.MenuItem
        Me.picBackground = New System.Windows.Forms.Panel
        Me.fraCalcs = New System.Windows.Forms.Panel
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.txtCalcsDescription = New System.Windows.Forms.TextBox
        Me.lblError = New System.Windows.Forms.Label
        Me.lblSpokeTorsionalStiffnessmm = New System.Windows.Forms.Label
        Me.lblSpokeRightTorsionalStiffness = New System.Windows.Forms.Label
        Me.lblSpokeLeftTorsionalStiffness = New System.Windows.Forms.Label
        Me.lblSpokeTorsionalStiffness = New System.Windows.Forms.Label
        Me.lblSpokeTorsionalElasticitymm = New System.Windows.Forms.Label
        Me.lblSpokeRightTorsionalElasticity = New System.Windows.Forms.Label
        Me.lblSpokeLeftTorsionalElasticity = New System.Windows.Forms.Label
        Me.lblSpokeTorsionalElasticity = New System.Windows.Forms.Label
        Me.lblSpokeStretchmm = New System.Windows.Forms.Label
        Me.lblSpokeRightStretch = New System.Windows.Forms.Label
        Me.lblSpokeLeftStretch = New System.Windows.Forms.Label
        Me.lblSpokeStretch = New System.Windows.Forms.Label
        Me.lblSpokeLengthmm = New System.Windows.Forms.Label
        Me.lblSpokeRightLength = New System.Windows.Forms.Label
        Me.lblSpokeLeftLength = New System.Windows.Forms.Label
        Me.lblSpokeLength = New System.Windows.Forms.Label
        Me.lblCalcsRightSide = New System.Windows.Forms.Label
        Me.lblCalcsLeftSide = New System.Windows.Forms.Label
        Me.lblCalcs = New System.Windows.Forms.Label
        Me.lblCalcsDescription = New System.Windows.Forms.Label
        Me.fraSpokes = New System.Windows.Forms.Panel
        Me.lblSpokeTensionmm = New System.Windows.Forms.Label
        Me.txtSpokeDescription = New System.Windows.Forms.TextBox
        Me.cboSpokeDiameter = New System.Windows.Forms.ComboBox
        Me.cboSpokeCount = New System.Windows.Forms.ComboBox
        Me.cboSpokeLeftLacingPattern = New System.Windows.Forms.ComboBox
        Me.cboSpokeRightLacingPattern = New System.Windows.Forms.ComboBox
        Me.txtSpokeLeftTension = New System.Windows.Forms.TextBox
        Me.txtSpokeRightTension = New System.Windows.Forms.TextBox
        Me.lblSpokes = New System.Windows.Forms.Label
        Me.lblSpokeDescription = New System.Windows.Forms.Label
        Me.lblSpokeLeftSide = New System.Windows.Forms.Label
        Me.lblSpokeRightSide = New System.Windows.Forms.Label
        Me.lblSpokeA = New System.Windows.Forms.Label
        Me.lblSpokeDiameter = New System.Windows.Forms.Label
        Me.lblSpokeCount = New System.Windows.Forms.Label
        Me.lblSpokeLacingPattern = New System.Windows.Forms.Label
        Me.lblSpokeTension = New System.Windows.Forms.Label
        Me.lblSpokesImage = New System.Windows.Forms.Label
        Me.fraHub = New System.Windows.Forms.Panel
        Me.lblHub = New System.Windows.Forms.Label
        Me.lblHubDescription = New System.Windows.Forms.Label
        Me.txtHubDescription = New System.Windows.Forms.TextBox
        Me.cboHub = New System.Windows.Forms.ComboBox
        Me.lblHubLeftSide = New System.Windows.Forms.Label
        Me.lblHubARightValue = New System.Windows.Forms.Label
        Me.lblHubA = New System.Windows.Forms.Label
        Me.lblHubADesc = New System.Windows.Forms.Label
        Me.lblHubAmm = New System.Windows.Forms.Label
        Me.lblHubB = New System.Windows.Forms.Label
        Me.lblHubBDesc = New System.Windows.Forms.Label
        Me.lblHubBmm = New System.Windows.Forms.Label
        Me.lblHubC = New System.Windows.Forms.Label
        Me.lblHubCDesc = New System.Windows.Forms.Label
        Me.lblHubCmm = New System.Windows.Forms.Label
        Me.lblHubALeftValue = New System.Windows.Forms.Label
        Me.lblHubBLeftValue = New System.Windows.Forms.Label
        Me.lblHubDLeftValue = New System.Windows.Forms.Label
        Me.lblHubDRightValue = New System.Windows.Forms.Label
        Me.lblHubBRightValue = New System.Windows.Forms.Label
        Me.lblHubCValue = New System.Windows.Forms.Label
        Me.lblHubRightSide = New System.Windows.Forms.Label
        Me.lblHubImageFront = New System.Windows.Forms.Label
        Me.lblHubImageRear = New System.Windows.Forms.Label
        Me.fraHubList = New System.Windows.Forms.Panel
        Me.lblHubList = New System.Windows.Forms.Label
        Me.lblHubListType = New System.Windows.Forms.Label
        Me.cboHubListTypes = New System.Windows.Forms.ComboBox
        Me.lblHubListHub = New System.Windows.Forms.Label
        Me.cboHubList = New System.Windows.Forms.ComboBox
        Me.lblHubListLeftSide = New System.Windows.Forms.Label
        Me.lblHubListSpokeHoleDiameter = New System.Windows.Forms.Label
        Me.cmdHubListSelect = New System.Windows.Forms.Button
        Me.cmdHubListCancel = New System.Windows.Forms.Button
        Me.lblHubListRightSide = New System.Windows.Forms.Label
        Me.lblHubListALeftValue = New System.Windows.Forms.Label
        Me.lblHubListARightValue = New System.Windows.Forms.Label
        Me.lblHubListBLeftValue = New System.Windows.Forms.Label
        Me.lblHubListDLeftValue = New System.Windows.Forms.Label
        Me.lblHubListDRightValue = New System.Windows.Forms.Label
        Me.lblHubListBRightValue = New System.Windows.Forms.Label
        Me.lblHubListCValue = New System.Windows.Forms.Label
        Me.lblHubListImage = New System.Windows.Forms.Label
        Me.fraRim = New System.Windows.Forms.Panel
        Me.lblRim = New System.Windows.Forms.Label
        Me.lblRimDescription = New System.Windows.Forms.Label
        Me.txtRimDescription = New System.Windows.Forms.TextBox
        Me.cboRim = New System.Windows.Forms.ComboBox
        Me.txtRimA = New System.Windows.Forms.TextBox
        Me.txtRimB = New System.Windows.Forms.TextBox
        Me.lblRimA = New System.Windows.Forms.Label
        Me.lblRimADesc = New System.Windows.Forms.Label
        Me.lblRimAmm = New System.Windows.Forms.Label
        Me.lblRimB = New System.Windows.Forms.Label
        Me.lblRimBDesc = New System.Windows.Forms.Label
        Me.lblRimBmm = New System.Windows.Forms.Label
        Me.lblRimDiameter = New System.Windows.Forms.Label
        Me.lblRimDiameterValue = New System.Windows.Forms.Label
        Me.lblRimDiametermm = New System.Windows.Forms.Label
        Me.lblRimImageDiameter = New System.Windows.Forms.Label
        Me.lblRimImageCircumference = New System.Windows.Forms.Label
        Me.lblRimImageMeasuringRods = New System.Windows.Forms.Label
        Me.fraRimList = New System.Windows.Forms.Panel
        Me.lblRimList = New System.Windows.Forms.Label
        Me.lblRimListType = New System.Windows.Forms.Label
        Me.cboRimListTypes = New System.Windows.Forms.ComboBox
        Me.lblRimListRim = New System.Windows.Forms.Label
        Me.cboRimList = New System.Windows.Forms.ComboBox
        Me.lblRimListAsymmetricalOffset = New System.Windows.Forms.Label
        Me.cmdRimListSelect = New System.Windows.Forms.Button
        Me.cmdRimListCancel = New System.Windows.Forms.Button
        Me.lblRimListDiameter = New System.Windows.Forms.Label
        Me.lblRimListDiameterValue = New System.Windows.Forms.Label
        Me.lblRimListDiametermm = New System.Windows.Forms.Label
        Me.lblRimListImage = New System.Windows.Forms.Label
        Me.fraConnect = New System.Windows.Forms.Panel
        Me.lblConnect = New System.Windows.Forms.Label
        Me.lblConnectEmail = New System.Windows.Forms.Label
        Me.txtConnectEmail = New System.Windows.Forms.TextBox
        Me.lblConnectPrivacy = New System.Windows.Forms.Label
        Me.lblConnectImage = New System.Windows.Forms.Label
        Me.cmdConnect = New System.Windows.Forms.Button
        Me.cmdConnectCancel = New System.Windows.Forms.Button
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.ImageListButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.ButtonBar = New System.Windows.Forms.ToolBar
        Me.ButtonNew = New System.Windows.Forms.ToolBarButton
        Me.ButtonOpen = New System.Windows.Forms.ToolBarButton
        Me.ButtonSave = New System.Windows.Forms.ToolBarButton
        Me.ButtonPrint = New System.Windows.Forms.ToolBarButton
        Me.ButtonPrintPreview = New System.Windows.Forms.ToolBarButton
        Me.ButtonSep1 = New System.Windows.Forms.ToolBarButton
        Me.ButtonUndo = New System.Windows.Forms.ToolBarButton
        Me.ButtonCut = New System.Windows.Forms.ToolBarButton
        Me.ButtonCopy = New System.Windows.Forms.ToolBarButton
        Me.ButtonPaste = New System.Windows.Forms.ToolBarButton
        Me.ButtonDelete = New System.Windows.Forms.ToolBarButton
        Me.ButtonSep2 = New System.Windows.Forms.ToolBarButton
        Me.ButtonCalcs = New System.Windows.Forms.ToolBarButton
        Me.ButtonSpokes = New System.Windows.Forms.ToolBarButton
        Me.ButtonHub = New System.Windows.Forms.ToolBarButton
        Me.ButtonRim = New System.Windows.Forms.ToolBarButton
        Me.ButtonSep3 = New System.Windows.Forms.ToolBarButton
        Me.ButtonHelp = New System.Windows.Forms.ToolBarButton
        Me.ButtonTimers = New System.Windows.Forms.Timer(Me.components)
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog
        Me.picBackground.SuspendLayout()
        Me.fraCalcs.SuspendLayout()
        Me.fraSpokes.SuspendLayout()
        Me.fraHub.SuspendLayout()
        Me.fraHubList.SuspendLayout()
        Me.fraRim.SuspendLayout()
        Me.fraRimList.SuspendLayout()
        Me.fraConnect.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdHubList
        '
        Me.cmdHubList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHubList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHubList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHubList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.cmdHubList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHubList.Location = New System.Drawing.Point(324, 20)
        Me.cmdHubList.Name = "cmdHubList"
        Me.cmdHubList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHubList.Size = New System.Drawing.Size(21, 19)
        Me.cmdHubList.TabIndex = 46
        Me.cmdHubList.Text = "…"
        Me.ToolTip.SetToolTip(Me.cmdHubList, "Search the database for a hub")
        '
        'lblHubSpokeHoleDiameter
        '
        Me.lblHubSpokeHoleDiameter.BackColor = System.Drawing.Color.Transparent
        Me.lblHubSpokeHoleDiameter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHubSpokeHoleDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.lblHubSpokeHoleDiameter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHubSpokeHoleDiameter.Location = New System.Drawing.Point(140, 68)
        Me.lblHubSpokeHoleDiameter.Name = "lblHubSpokeHoleDiameter"
        Me.lblHubSpokeHoleDiameter.Size = New System.Drawing.Size(64, 40)
        Me.lblHubSpokeHoleDiameter.TabIndex = 49
        Me.lblHubSpokeHoleDiameter.Tag = "2.4"
        Me.lblHubSpokeHoleDiameter.Text = "Spoke hole diameter: 2.40 mm"
        Me.ToolTip.SetToolTip(Me.lblHubSpokeHoleDiameter, "Click to enter a new spoke hole diameter")
        '
        'cmdRimList
        '
        Me.cmdRimList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRimList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRimList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRimList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.cmdRimList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRimList.Location = New System.Drawing.Point(324, 20)
        Me.cmdRimList.Name = "cmdRimList"
        Me.cmdRimList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRimList.Size = New System.Drawing.Size(21, 19)
        Me.cmdRimList.TabIndex = 74
        Me.cmdRimList.Text = "…"
        Me.ToolTip.SetToolTip(Me.cmdRimList, "Search the database for a rim")
        '
        'lblRimAsymmetricalOffset
        '
        Me.lblRimAsymmetricalOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblRimAsymmetricalOffset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRimAsymmetricalOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.lblRimAsymmetricalOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRimAsymmetricalOffset.Location = New System.Drawing.Point(60, 112)
        Me.lblRimAsymmetricalOffset.Name = "lblRimAsymmetricalOffset"
        Me.lblRimAsymmetricalOffset.Size = New System.Drawing.Size(84, 28)
        Me.lblRimAsymmetricalOffset.TabIndex = 76
        Me.lblRimAsymmetricalOffset.Tag = "0.0"
        Me.lblRimAsymmetricalOffset.Text = "Asymmetrical offset: 0.00 mm"
        Me.ToolTip.SetToolTip(Me.lblRimAsymmetricalOffset, "Click to enter a new asymmetrical offset")
        '
        'txtHubALeftValue
        '
        Me.txtHubALeftValue.AcceptsReturn = True
        Me.txtHubALeftValue.AutoSize = False
        Me.txtHubALeftValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubALeftValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubALeftValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubALeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubALeftValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubALeftValue.Location = New System.Drawing.Point(160, 297)
        Me.txtHubALeftValue.MaxLength = 6
        Me.txtHubALeftValue.Name = "txtHubALeftValue"
        Me.txtHubALeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubALeftValue.Size = New System.Drawing.Size(80, 19)
        Me.txtHubALeftValue.TabIndex = 57
        Me.txtHubALeftValue.Text = ""
        Me.txtHubALeftValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHubARightValue
        '
        Me.txtHubARightValue.AcceptsReturn = True
        Me.txtHubARightValue.AutoSize = False
        Me.txtHubARightValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubARightValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubARightValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubARightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubARightValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubARightValue.Location = New System.Drawing.Point(242, 297)
        Me.txtHubARightValue.MaxLength = 6
        Me.txtHubARightValue.Name = "txtHubARightValue"
        Me.txtHubARightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubARightValue.Size = New System.Drawing.Size(80, 19)
        Me.txtHubARightValue.TabIndex = 58
        Me.txtHubARightValue.Text = ""
        Me.txtHubARightValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHubBLeftValue
        '
        Me.txtHubBLeftValue.AcceptsReturn = True
        Me.txtHubBLeftValue.AutoSize = False
        Me.txtHubBLeftValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubBLeftValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubBLeftValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubBLeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubBLeftValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubBLeftValue.Location = New System.Drawing.Point(160, 320)
        Me.txtHubBLeftValue.MaxLength = 6
        Me.txtHubBLeftValue.Name = "txtHubBLeftValue"
        Me.txtHubBLeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubBLeftValue.Size = New System.Drawing.Size(80, 19)
        Me.txtHubBLeftValue.TabIndex = 62
        Me.txtHubBLeftValue.Text = ""
        Me.txtHubBLeftValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHubBRightValue
        '
        Me.txtHubBRightValue.AcceptsReturn = True
        Me.txtHubBRightValue.AutoSize = False
        Me.txtHubBRightValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubBRightValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubBRightValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubBRightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubBRightValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubBRightValue.Location = New System.Drawing.Point(242, 320)
        Me.txtHubBRightValue.MaxLength = 6
        Me.txtHubBRightValue.Name = "txtHubBRightValue"
        Me.txtHubBRightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubBRightValue.Size = New System.Drawing.Size(80, 19)
        Me.txtHubBRightValue.TabIndex = 63
        Me.txtHubBRightValue.Text = ""
        Me.txtHubBRightValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHubCValue
        '
        Me.txtHubCValue.AcceptsReturn = True
        Me.txtHubCValue.AutoSize = False
        Me.txtHubCValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubCValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubCValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubCValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubCValue.Location = New System.Drawing.Point(160, 343)
        Me.txtHubCValue.MaxLength = 6
        Me.txtHubCValue.Name = "txtHubCValue"
        Me.txtHubCValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubCValue.Size = New System.Drawing.Size(80, 19)
        Me.txtHubCValue.TabIndex = 67
        Me.txtHubCValue.Text = ""
        Me.txtHubCValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "bwm"
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSave, Me.mnuFileSaveAs, Me.sep1, Me.mnuFilePrint, Me.mnuFilePrintPreview, Me.sep2, Me.mnuMRU1, Me.mnuMRU2, Me.mnuMRU3, Me.mnuMRU4, Me.mnuMRU0, Me.mnuFileExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuFileOpen.Text = "&Open..."
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 2
        Me.mnuFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 3
        Me.mnuFileSaveAs.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuFileSaveAs.Text = "Save &As..."
        '
        'sep1
        '
        Me.sep1.Index = 4
        Me.sep1.Text = "-"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Index = 5
        Me.mnuFilePrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuFilePrint.Text = "&Print..."
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Index = 6
        Me.mnuFilePrintPreview.Text = "P&rint Preview..."
        '
        'sep2
        '
        Me.sep2.Index = 7
        Me.sep2.Text = "-"
        '
        'mnuMRU1
        '
        Me.mnuMRU1.Index = 8
        Me.mnuMRU1.Text = ""
        Me.mnuMRU1.Visible = False
        '
        'mnuMRU2
        '
        Me.mnuMRU2.Index = 9
        Me.mnuMRU2.Text = ""
        Me.mnuMRU2.Visible = False
        '
        'mnuMRU3
        '
        Me.mnuMRU3.Index = 10
        Me.mnuMRU3.Text = ""
        Me.mnuMRU3.Visible = False
        '
        'mnuMRU4
        '
        Me.mnuMRU4.Index = 11
        Me.mnuMRU4.Text = ""
        Me.mnuMRU4.Visible = False
        '
        'mnuMRU0
        '
        Me.mnuMRU0.Index = 12
        Me.mnuMRU0.Text = "-"
        Me.mnuMRU0.Visible = False
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 13
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditUndo, Me.sep3, Me.mnuEditCut, Me.mnuEditCopy, Me.mnuEditPaste, Me.mnuEditClear, Me.mnuEditSelectAll})
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEditUndo
        '
        Me.mnuEditUndo.Enabled = False
        Me.mnuEditUndo.Index = 0
        Me.mnuEditUndo.Text = "&Undo"
        '
        'sep3
        '
        Me.sep3.Index = 1
        Me.sep3.Text = "-"
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Enabled = False
        Me.mnuEditCut.Index = 2
        Me.mnuEditCut.Text = "Cu&t"
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Enabled = False
        Me.mnuEditCopy.Index = 3
        Me.mnuEditCopy.Text = "&Copy"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Enabled = False
        Me.mnuEditPaste.Index = 4
        Me.mnuEditPaste.Text = "&Paste"
        '
        'mnuEditClear
        '
        Me.mnuEditClear.Enabled = False
        Me.mnuEditClear.Index = 5
        Me.mnuEditClear.Text = "Cle&ar"
        '
        'mnuEditSelectAll
        '
        Me.mnuEditSelectAll.Index = 6
        Me.mnuEditSelectAll.Text = "&Select All"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewCalcs, Me.mnuViewSpokes, Me.mnuViewHub, Me.mnuViewRim})
        Me.mnuView.Text = "&View"
        '
        'mnuViewCalcs
        '
        Me.mnuViewCalcs.Index = 0
        Me.mnuViewCalcs.Text = "&Calculations"
        '
        'mnuViewSpokes
        '
        Me.mnuViewSpokes.Index = 1
        Me.mnuViewSpokes.Text = "&Spoke Informantion"
        '
        'mnuViewHub
        '
        Me.mnuViewHub.Index = 2
        Me.mnuViewHub.Text = "&Hub Measurements"
        '
        'mnuViewRim
        '
        Me.mnuViewRim.Index = 3
        Me.mnuViewRim.Text = "&Rim Measurements"
        '
        'mnuDatabaseRefresh
        '
        Me.mnuDatabaseRefresh.Index = 6
        Me.mnuDatabaseRefresh.Text = "&Refresh"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.mnuOntheWeb, Me.sep6, Me.mnuHelpAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Text = "&Contents"
        '
        'mnuOntheWeb
        '
        Me.mnuOntheWeb.Index = 1
        Me.mnuOntheWeb.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpTalbeNor, Me.mnuHelpCheckForUpdates, Me.mnuHelpNews, Me.mnuHelpOrderNow})
        Me.mnuOntheWeb.Text = "&On the Web"
        '
        'mnuHelpTalbeNor
        '
        Me.mnuHelpTalbeNor.Index = 0
        Me.mnuHelpTalbeNor.Text = "Crazy &Rides..."
        '
        'mnuHelpCheckForUpdates
        '
        Me.mnuHelpCheckForUpdates.Index = 1
        Me.mnuHelpCheckForUpdates.Text = "Check for &updates..."
        '
        'mnuHelpNews
        '
        Me.mnuHelpNews.Index = 2
        Me.mnuHelpNews.Text = "Cycling &News..."
        '
        'mnuHelpOrderNow
        '
        Me.mnuHelpOrderNow.Index = 3
        Me.mnuHelpOrderNow.Text = "&Order Now..."
        Me.mnuHelpOrderNow.Visible = False
        '
        'sep6
        '
        Me.sep6.Index = 2
        Me.sep6.Text = "-"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Index = 3
        Me.mnuHelpAbout.Text = "&About..."
        '
        'FullMenu
        '
        Me.FullMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuDatabase, Me.mnuHelp})
        '
        'mnuDatabase
        '
        Me.mnuDatabase.Index = 3
        Me.mnuDatabase.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDatabaseAddSpokes, Me.mnuDatabaseAddHub, Me.mnuDatabaseAddRim, Me.sep4, Me.mnuDatabaseDownload, Me.sep5, Me.mnuDatabaseRefresh})
        Me.mnuDatabase.Text = "&Database"
        '
        'mnuDatabaseAddSpokes
        '
        Me.mnuDatabaseAddSpokes.Enabled = False
        Me.mnuDatabaseAddSpokes.Index = 0
        Me.mnuDatabaseAddSpokes.Text = "Add these &spokes"
        Me.mnuDatabaseAddSpokes.Visible = False
        '
        'mnuDatabaseAddHub
        '
        Me.mnuDatabaseAddHub.Enabled = False
        Me.mnuDatabaseAddHub.Index = 1
        Me.mnuDatabaseAddHub.Text = "Add this &hub"
        '
        'mnuDatabaseAddRim
        '
        Me.mnuDatabaseAddRim.Enabled = False
        Me.mnuDatabaseAddRim.Index = 2
        Me.mnuDatabaseAddRim.Text = "Add this &rim"
        '
        'sep4
        '
        Me.sep4.Index = 3
        Me.sep4.Text = "-"
        '
        'mnuDatabaseDownload
        '
        Me.mnuDatabaseDownload.Index = 4
        Me.mnuDatabaseDownload.Text = "&Download"
        '
        'sep5
        '
        Me.sep5.Index = 5
        Me.sep5.Text = "-"
        '
        'picBackground
        '
        Me.picBackground.BackColor = System.Drawing.SystemColors.Control
        Me.picBackground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBackground.Controls.AddRange(New System.Windows.Forms.Control() {Me.fraCalcs, Me.fraSpokes, Me.fraHub, Me.fraHubList, Me.fraRim, Me.fraRimList, Me.fraConnect})
        Me.picBackground.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.picBackground.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBackground.Location = New System.Drawing.Point(9, 26)
        Me.picBackground.Name = "picBackground"
        Me.picBackground.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBackground.Size = New System.Drawing.Size(355, 370)
        Me.picBackground.TabIndex = 1
        Me.picBackground.TabStop = True
        '
        'fraCalcs
        '
        Me.fraCalcs.BackColor = System.Drawing.Color.White
        Me.fraCalcs.Controls.AddRange(New System.Windows.Forms.Control() {Me.picGraph, Me.txtCalcsDescription, Me.lblError, Me.lblSpokeTorsionalStiffnessmm, Me.lblSpokeRightTorsionalStiffness, Me.lblSpokeLeftTorsionalStiffness, Me.lblSpokeTorsionalStiffness, Me.lblSpokeTorsionalElasticitymm, Me.lblSpokeRightTorsionalElasticity, Me.lblSpokeLeftTorsionalElasticity, Me.lblSpokeTorsionalElasticity, Me.lblSpokeStretchmm, Me.lblSpokeRightStretch, Me.lblSpokeLeftStretch, Me.lblSpokeStretch, Me.lblSpokeLengthmm, Me.lblSpokeRightLength, Me.lblSpokeLeftLength, Me.lblSpokeLength, Me.lblCalcsRightSide, Me.lblCalcsLeftSide, Me.lblCalcs, Me.lblCalcsDescription})
        Me.fraCalcs.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraCalcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraCalcs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraCalcs.Name = "fraCalcs"
        Me.fraCalcs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCalcs.Size = New System.Drawing.Size(351, 366)
        Me.fraCalcs.TabIndex = 1
        Me.fraCalcs.Visible = False
        '
        'picGraph
        '
        Me.picGraph.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picGraph.Location = New System.Drawing.Point(4, 220)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(343, 140)
        Me.picGraph.TabIndex = 24
        Me.picGraph.TabStop = False
        '
        'txtCalcsDescription
        '
        Me.txtCalcsDescription.AcceptsReturn = True
        Me.txtCalcsDescription.AutoSize = False
        Me.txtCalcsDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtCalcsDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCalcsDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtCalcsDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCalcsDescription.Location = New System.Drawing.Point(4, 20)
        Me.txtCalcsDescription.MaxLength = 16384
        Me.txtCalcsDescription.Multiline = True
        Me.txtCalcsDescription.Name = "txtCalcsDescription"
        Me.txtCalcsDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCalcsDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCalcsDescription.Size = New System.Drawing.Size(343, 51)
        Me.txtCalcsDescription.TabIndex = 3
        Me.txtCalcsDescription.Text = ""
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Red
        Me.lblError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.Location = New System.Drawing.Point(4, 194)
        Me.lblError.Name = "lblError"
        Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblError.Size = New System.Drawing.Size(343, 20)
        Me.lblError.TabIndex = 23
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeTorsionalStiffnessmm
        '
        Me.lblSpokeTorsionalStiffnessmm.AutoSize = True
        Me.lblSpokeTorsionalStiffnessmm.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTorsionalStiffnessmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTorsionalStiffnessmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTorsionalStiffnessmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTorsionalStiffnessmm.Location = New System.Drawing.Point(288, 170)
        Me.lblSpokeTorsionalStiffnessmm.Name = "lblSpokeTorsionalStiffnessmm"
        Me.lblSpokeTorsionalStiffnessmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTorsionalStiffnessmm.Size = New System.Drawing.Size(48, 13)
        Me.lblSpokeTorsionalStiffnessmm.TabIndex = 22
        Me.lblSpokeTorsionalStiffnessmm.Text = "mkg/deg"
        Me.lblSpokeTorsionalStiffnessmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeRightTorsionalStiffness
        '
        Me.lblSpokeRightTorsionalStiffness.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeRightTorsionalStiffness.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeRightTorsionalStiffness.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeRightTorsionalStiffness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeRightTorsionalStiffness.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeRightTorsionalStiffness.Location = New System.Drawing.Point(208, 170)
        Me.lblSpokeRightTorsionalStiffness.Name = "lblSpokeRightTorsionalStiffness"
        Me.lblSpokeRightTorsionalStiffness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeRightTorsionalStiffness.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeRightTorsionalStiffness.TabIndex = 21
        Me.lblSpokeRightTorsionalStiffness.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeLeftTorsionalStiffness
        '
        Me.lblSpokeLeftTorsionalStiffness.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeLeftTorsionalStiffness.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLeftTorsionalStiffness.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLeftTorsionalStiffness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLeftTorsionalStiffness.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLeftTorsionalStiffness.Location = New System.Drawing.Point(130, 170)
        Me.lblSpokeLeftTorsionalStiffness.Name = "lblSpokeLeftTorsionalStiffness"
        Me.lblSpokeLeftTorsionalStiffness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLeftTorsionalStiffness.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeLeftTorsionalStiffness.TabIndex = 20
        Me.lblSpokeLeftTorsionalStiffness.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeTorsionalStiffness
        '
        Me.lblSpokeTorsionalStiffness.AutoSize = True
        Me.lblSpokeTorsionalStiffness.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTorsionalStiffness.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTorsionalStiffness.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTorsionalStiffness.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTorsionalStiffness.Location = New System.Drawing.Point(4, 170)
        Me.lblSpokeTorsionalStiffness.Name = "lblSpokeTorsionalStiffness"
        Me.lblSpokeTorsionalStiffness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTorsionalStiffness.Size = New System.Drawing.Size(99, 13)
        Me.lblSpokeTorsionalStiffness.TabIndex = 19
        Me.lblSpokeTorsionalStiffness.Text = "Torsional stiffness:"
        Me.lblSpokeTorsionalStiffness.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeTorsionalElasticitymm
        '
        Me.lblSpokeTorsionalElasticitymm.AutoSize = True
        Me.lblSpokeTorsionalElasticitymm.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTorsionalElasticitymm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTorsionalElasticitymm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTorsionalElasticitymm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTorsionalElasticitymm.Location = New System.Drawing.Point(288, 148)
        Me.lblSpokeTorsionalElasticitymm.Name = "lblSpokeTorsionalElasticitymm"
        Me.lblSpokeTorsionalElasticitymm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTorsionalElasticitymm.Size = New System.Drawing.Size(38, 13)
        Me.lblSpokeTorsionalElasticitymm.TabIndex = 18
        Me.lblSpokeTorsionalElasticitymm.Text = "kg/mm"
        Me.lblSpokeTorsionalElasticitymm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeRightTorsionalElasticity
        '
        Me.lblSpokeRightTorsionalElasticity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeRightTorsionalElasticity.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeRightTorsionalElasticity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeRightTorsionalElasticity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeRightTorsionalElasticity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeRightTorsionalElasticity.Location = New System.Drawing.Point(208, 148)
        Me.lblSpokeRightTorsionalElasticity.Name = "lblSpokeRightTorsionalElasticity"
        Me.lblSpokeRightTorsionalElasticity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeRightTorsionalElasticity.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeRightTorsionalElasticity.TabIndex = 17
        Me.lblSpokeRightTorsionalElasticity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeLeftTorsionalElasticity
        '
        Me.lblSpokeLeftTorsionalElasticity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeLeftTorsionalElasticity.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLeftTorsionalElasticity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLeftTorsionalElasticity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLeftTorsionalElasticity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLeftTorsionalElasticity.Location = New System.Drawing.Point(130, 148)
        Me.lblSpokeLeftTorsionalElasticity.Name = "lblSpokeLeftTorsionalElasticity"
        Me.lblSpokeLeftTorsionalElasticity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLeftTorsionalElasticity.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeLeftTorsionalElasticity.TabIndex = 16
        Me.lblSpokeLeftTorsionalElasticity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeTorsionalElasticity
        '
        Me.lblSpokeTorsionalElasticity.AutoSize = True
        Me.lblSpokeTorsionalElasticity.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTorsionalElasticity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTorsionalElasticity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTorsionalElasticity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTorsionalElasticity.Location = New System.Drawing.Point(4, 148)
        Me.lblSpokeTorsionalElasticity.Name = "lblSpokeTorsionalElasticity"
        Me.lblSpokeTorsionalElasticity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTorsionalElasticity.Size = New System.Drawing.Size(101, 13)
        Me.lblSpokeTorsionalElasticity.TabIndex = 15
        Me.lblSpokeTorsionalElasticity.Text = "Torsional elasticity:"
        Me.lblSpokeTorsionalElasticity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeStretchmm
        '
        Me.lblSpokeStretchmm.AutoSize = True
        Me.lblSpokeStretchmm.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeStretchmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeStretchmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeStretchmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeStretchmm.Location = New System.Drawing.Point(288, 126)
        Me.lblSpokeStretchmm.Name = "lblSpokeStretchmm"
        Me.lblSpokeStretchmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeStretchmm.Size = New System.Drawing.Size(23, 13)
        Me.lblSpokeStretchmm.TabIndex = 14
        Me.lblSpokeStretchmm.Text = "mm"
        Me.lblSpokeStretchmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeRightStretch
        '
        Me.lblSpokeRightStretch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeRightStretch.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeRightStretch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeRightStretch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeRightStretch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeRightStretch.Location = New System.Drawing.Point(208, 126)
        Me.lblSpokeRightStretch.Name = "lblSpokeRightStretch"
        Me.lblSpokeRightStretch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeRightStretch.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeRightStretch.TabIndex = 13
        Me.lblSpokeRightStretch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeLeftStretch
        '
        Me.lblSpokeLeftStretch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeLeftStretch.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLeftStretch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLeftStretch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLeftStretch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLeftStretch.Location = New System.Drawing.Point(130, 126)
        Me.lblSpokeLeftStretch.Name = "lblSpokeLeftStretch"
        Me.lblSpokeLeftStretch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLeftStretch.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeLeftStretch.TabIndex = 12
        Me.lblSpokeLeftStretch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeStretch
        '
        Me.lblSpokeStretch.AutoSize = True
        Me.lblSpokeStretch.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeStretch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeStretch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeStretch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeStretch.Location = New System.Drawing.Point(4, 126)
        Me.lblSpokeStretch.Name = "lblSpokeStretch"
        Me.lblSpokeStretch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeStretch.Size = New System.Drawing.Size(76, 13)
        Me.lblSpokeStretch.TabIndex = 11
        Me.lblSpokeStretch.Text = "Spoke stretch:"
        Me.lblSpokeStretch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeLengthmm
        '
        Me.lblSpokeLengthmm.AutoSize = True
        Me.lblSpokeLengthmm.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLengthmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLengthmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLengthmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLengthmm.Location = New System.Drawing.Point(288, 104)
        Me.lblSpokeLengthmm.Name = "lblSpokeLengthmm"
        Me.lblSpokeLengthmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLengthmm.Size = New System.Drawing.Size(23, 13)
        Me.lblSpokeLengthmm.TabIndex = 10
        Me.lblSpokeLengthmm.Text = "mm"
        Me.lblSpokeLengthmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeRightLength
        '
        Me.lblSpokeRightLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeRightLength.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeRightLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeRightLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeRightLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeRightLength.Location = New System.Drawing.Point(208, 104)
        Me.lblSpokeRightLength.Name = "lblSpokeRightLength"
        Me.lblSpokeRightLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeRightLength.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeRightLength.TabIndex = 9
        Me.lblSpokeRightLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeLeftLength
        '
        Me.lblSpokeLeftLength.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpokeLeftLength.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLeftLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLeftLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLeftLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLeftLength.Location = New System.Drawing.Point(130, 104)
        Me.lblSpokeLeftLength.Name = "lblSpokeLeftLength"
        Me.lblSpokeLeftLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLeftLength.Size = New System.Drawing.Size(70, 14)
        Me.lblSpokeLeftLength.TabIndex = 8
        Me.lblSpokeLeftLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpokeLength
        '
        Me.lblSpokeLength.AutoSize = True
        Me.lblSpokeLength.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLength.Location = New System.Drawing.Point(4, 104)
        Me.lblSpokeLength.Name = "lblSpokeLength"
        Me.lblSpokeLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLength.Size = New System.Drawing.Size(73, 13)
        Me.lblSpokeLength.TabIndex = 7
        Me.lblSpokeLength.Text = "Spoke length:"
        Me.lblSpokeLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCalcsRightSide
        '
        Me.lblCalcsRightSide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCalcsRightSide.AutoSize = True
        Me.lblCalcsRightSide.BackColor = System.Drawing.Color.Transparent
        Me.lblCalcsRightSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcsRightSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCalcsRightSide.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.lblCalcsRightSide.Location = New System.Drawing.Point(218, 84)
        Me.lblCalcsRightSide.Name = "lblCalcsRightSide"
        Me.lblCalcsRightSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcsRightSide.Size = New System.Drawing.Size(60, 13)
        Me.lblCalcsRightSide.TabIndex = 6
        Me.lblCalcsRightSide.Text = "Right side "
        Me.lblCalcsRightSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCalcsLeftSide
        '
        Me.lblCalcsLeftSide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCalcsLeftSide.AutoSize = True
        Me.lblCalcsLeftSide.BackColor = System.Drawing.Color.Transparent
        Me.lblCalcsLeftSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcsLeftSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCalcsLeftSide.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
        Me.lblCalcsLeftSide.Location = New System.Drawing.Point(140, 84)
        Me.lblCalcsLeftSide.Name = "lblCalcsLeftSide"
        Me.lblCalcsLeftSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcsLeftSide.Size = New System.Drawing.Size(52, 13)
        Me.lblCalcsLeftSide.TabIndex = 5
        Me.lblCalcsLeftSide.Text = "Left side "
        Me.lblCalcsLeftSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCalcs
        '
        Me.lblCalcs.AutoSize = True
        Me.lblCalcs.BackColor = System.Drawing.Color.Transparent
        Me.lblCalcs.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCalcs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCalcs.Location = New System.Drawing.Point(4, 74)
        Me.lblCalcs.Name = "lblCalcs"
        Me.lblCalcs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcs.Size = New System.Drawing.Size(69, 13)
        Me.lblCalcs.TabIndex = 4
        Me.lblCalcs.Text = "Calculations"
        Me.lblCalcs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCalcsDescription
        '
        Me.lblCalcsDescription.AutoSize = True
        Me.lblCalcsDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblCalcsDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCalcsDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCalcsDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCalcsDescription.Location = New System.Drawing.Point(4, 4)
        Me.lblCalcsDescription.Name = "lblCalcsDescription"
        Me.lblCalcsDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCalcsDescription.Size = New System.Drawing.Size(64, 13)
        Me.lblCalcsDescription.TabIndex = 2
        Me.lblCalcsDescription.Text = "Description:"
        Me.lblCalcsDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fraSpokes
        '
        Me.fraSpokes.BackColor = System.Drawing.Color.White
        Me.fraSpokes.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSpokeTensionmm, Me.txtSpokeDescription, Me.cboSpokeDiameter, Me.cboSpokeCount, Me.cboSpokeLeftLacingPattern, Me.cboSpokeRightLacingPattern, Me.txtSpokeLeftTension, Me.txtSpokeRightTension, Me.lblSpokes, Me.lblSpokeDescription, Me.lblSpokeLeftSide, Me.lblSpokeRightSide, Me.lblSpokeA, Me.lblSpokeDiameter, Me.lblSpokeCount, Me.lblSpokeLacingPattern, Me.lblSpokeTension, Me.lblSpokesImage})
        Me.fraSpokes.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraSpokes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraSpokes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraSpokes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraSpokes.Name = "fraSpokes"
        Me.fraSpokes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSpokes.Size = New System.Drawing.Size(351, 366)
        Me.fraSpokes.TabIndex = 24
        Me.fraSpokes.Visible = False
        '
        'lblSpokeTensionmm
        '
        Me.lblSpokeTensionmm.AutoSize = True
        Me.lblSpokeTensionmm.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTensionmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTensionmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTensionmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTensionmm.Location = New System.Drawing.Point(326, 276)
        Me.lblSpokeTensionmm.Name = "lblSpokeTensionmm"
        Me.lblSpokeTensionmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTensionmm.Size = New System.Drawing.Size(16, 13)
        Me.lblSpokeTensionmm.TabIndex = 41
        Me.lblSpokeTensionmm.Text = "kg"
        Me.lblSpokeTensionmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSpokeDescription
        '
        Me.txtSpokeDescription.AcceptsReturn = True
        Me.txtSpokeDescription.AutoSize = False
        Me.txtSpokeDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpokeDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpokeDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpokeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSpokeDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpokeDescription.Location = New System.Drawing.Point(76, 20)
        Me.txtSpokeDescription.MaxLength = 255
        Me.txtSpokeDescription.Name = "txtSpokeDescription"
        Me.txtSpokeDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpokeDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSpokeDescription.Size = New System.Drawing.Size(270, 19)
        Me.txtSpokeDescription.TabIndex = 27
        Me.txtSpokeDescription.Text = ""
        '
        'cboSpokeDiameter
        '
        Me.cboSpokeDiameter.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpokeDiameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSpokeDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpokeDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSpokeDiameter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpokeDiameter.ItemHeight = 13
        Me.cboSpokeDiameter.Location = New System.Drawing.Point(160, 204)
        Me.cboSpokeDiameter.Name = "cboSpokeDiameter"
        Me.cboSpokeDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSpokeDiameter.Size = New System.Drawing.Size(186, 21)
        Me.cboSpokeDiameter.TabIndex = 32
        '
        'cboSpokeCount
        '
        Me.cboSpokeCount.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpokeCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSpokeCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpokeCount.Enabled = False
        Me.cboSpokeCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSpokeCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpokeCount.Location = New System.Drawing.Point(160, 227)
        Me.cboSpokeCount.Name = "cboSpokeCount"
        Me.cboSpokeCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSpokeCount.Size = New System.Drawing.Size(186, 21)
        Me.cboSpokeCount.TabIndex = 34
        '
        'cboSpokeLeftLacingPattern
        '
        Me.cboSpokeLeftLacingPattern.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpokeLeftLacingPattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSpokeLeftLacingPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpokeLeftLacingPattern.Enabled = False
        Me.cboSpokeLeftLacingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSpokeLeftLacingPattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpokeLeftLacingPattern.Location = New System.Drawing.Point(160, 250)
        Me.cboSpokeLeftLacingPattern.Name = "cboSpokeLeftLacingPattern"
        Me.cboSpokeLeftLacingPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSpokeLeftLacingPattern.Size = New System.Drawing.Size(80, 21)
        Me.cboSpokeLeftLacingPattern.TabIndex = 36
        '
        'cboSpokeRightLacingPattern
        '
        Me.cboSpokeRightLacingPattern.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpokeRightLacingPattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSpokeRightLacingPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpokeRightLacingPattern.Enabled = False
        Me.cboSpokeRightLacingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboSpokeRightLacingPattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpokeRightLacingPattern.Location = New System.Drawing.Point(242, 250)
        Me.cboSpokeRightLacingPattern.Name = "cboSpokeRightLacingPattern"
        Me.cboSpokeRightLacingPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSpokeRightLacingPattern.Size = New System.Drawing.Size(80, 21)
        Me.cboSpokeRightLacingPattern.TabIndex = 37
        '
        'txtSpokeLeftTension
        '
        Me.txtSpokeLeftTension.AcceptsReturn = True
        Me.txtSpokeLeftTension.AutoSize = False
        Me.txtSpokeLeftTension.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpokeLeftTension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpokeLeftTension.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpokeLeftTension.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSpokeLeftTension.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpokeLeftTension.Location = New System.Drawing.Point(160, 273)
        Me.txtSpokeLeftTension.MaxLength = 10
        Me.txtSpokeLeftTension.Name = "txtSpokeLeftTension"
        Me.txtSpokeLeftTension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpokeLeftTension.Size = New System.Drawing.Size(80, 21)
        Me.txtSpokeLeftTension.TabIndex = 39
        Me.txtSpokeLeftTension.Text = ""
        Me.txtSpokeLeftTension.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpokeRightTension
        '
        Me.txtSpokeRightTension.AcceptsReturn = True
        Me.txtSpokeRightTension.AutoSize = False
        Me.txtSpokeRightTension.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpokeRightTension.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpokeRightTension.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpokeRightTension.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSpokeRightTension.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpokeRightTension.Location = New System.Drawing.Point(242, 273)
        Me.txtSpokeRightTension.MaxLength = 10
        Me.txtSpokeRightTension.Name = "txtSpokeRightTension"
        Me.txtSpokeRightTension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpokeRightTension.Size = New System.Drawing.Size(80, 21)
        Me.txtSpokeRightTension.TabIndex = 40
        Me.txtSpokeRightTension.Text = ""
        Me.txtSpokeRightTension.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSpokes
        '
        Me.lblSpokes.AutoSize = True
        Me.lblSpokes.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSpokes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokes.Location = New System.Drawing.Point(4, 4)
        Me.lblSpokes.Name = "lblSpokes"
        Me.lblSpokes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokes.TabIndex = 25
        Me.lblSpokes.Text = "Spoke Information"
        Me.lblSpokes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeDescription
        '
        Me.lblSpokeDescription.AutoSize = True
        Me.lblSpokeDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeDescription.Location = New System.Drawing.Point(4, 23)
        Me.lblSpokeDescription.Name = "lblSpokeDescription"
        Me.lblSpokeDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeDescription.Size = New System.Drawing.Size(67, 13)
        Me.lblSpokeDescription.TabIndex = 26
        Me.lblSpokeDescription.Text = "Description: "
        Me.lblSpokeDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeLeftSide
        '
        Me.lblSpokeLeftSide.AutoSize = True
        Me.lblSpokeLeftSide.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLeftSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLeftSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSpokeLeftSide.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
        Me.lblSpokeLeftSide.Location = New System.Drawing.Point(160, 185)
        Me.lblSpokeLeftSide.Name = "lblSpokeLeftSide"
        Me.lblSpokeLeftSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLeftSide.Size = New System.Drawing.Size(52, 13)
        Me.lblSpokeLeftSide.TabIndex = 28
        Me.lblSpokeLeftSide.Text = "Left side "
        Me.lblSpokeLeftSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpokeRightSide
        '
        Me.lblSpokeRightSide.AutoSize = True
        Me.lblSpokeRightSide.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeRightSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeRightSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSpokeRightSide.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.lblSpokeRightSide.Location = New System.Drawing.Point(277, 185)
        Me.lblSpokeRightSide.Name = "lblSpokeRightSide"
        Me.lblSpokeRightSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeRightSide.Size = New System.Drawing.Size(60, 13)
        Me.lblSpokeRightSide.TabIndex = 29
        Me.lblSpokeRightSide.Text = "Right side "
        Me.lblSpokeRightSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpokeA
        '
        Me.lblSpokeA.AutoSize = True
        Me.lblSpokeA.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSpokeA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeA.Location = New System.Drawing.Point(4, 207)
        Me.lblSpokeA.Name = "lblSpokeA"
        Me.lblSpokeA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeA.Size = New System.Drawing.Size(15, 13)
        Me.lblSpokeA.TabIndex = 30
        Me.lblSpokeA.Text = "A."
        Me.lblSpokeA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeDiameter
        '
        Me.lblSpokeDiameter.AutoSize = True
        Me.lblSpokeDiameter.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeDiameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeDiameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeDiameter.Location = New System.Drawing.Point(20, 207)
        Me.lblSpokeDiameter.Name = "lblSpokeDiameter"
        Me.lblSpokeDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeDiameter.Size = New System.Drawing.Size(90, 13)
        Me.lblSpokeDiameter.TabIndex = 31
        Me.lblSpokeDiameter.Text = "Spoke diameter: "
        Me.lblSpokeDiameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeCount
        '
        Me.lblSpokeCount.AutoSize = True
        Me.lblSpokeCount.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeCount.Location = New System.Drawing.Point(20, 230)
        Me.lblSpokeCount.Name = "lblSpokeCount"
        Me.lblSpokeCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeCount.Size = New System.Drawing.Size(73, 13)
        Me.lblSpokeCount.TabIndex = 33
        Me.lblSpokeCount.Text = "Spoke count: "
        Me.lblSpokeCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeLacingPattern
        '
        Me.lblSpokeLacingPattern.AutoSize = True
        Me.lblSpokeLacingPattern.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeLacingPattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeLacingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeLacingPattern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeLacingPattern.Location = New System.Drawing.Point(20, 253)
        Me.lblSpokeLacingPattern.Name = "lblSpokeLacingPattern"
        Me.lblSpokeLacingPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeLacingPattern.Size = New System.Drawing.Size(82, 13)
        Me.lblSpokeLacingPattern.TabIndex = 35
        Me.lblSpokeLacingPattern.Text = "Lacing pattern: "
        Me.lblSpokeLacingPattern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokeTension
        '
        Me.lblSpokeTension.AutoSize = True
        Me.lblSpokeTension.BackColor = System.Drawing.Color.Transparent
        Me.lblSpokeTension.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpokeTension.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSpokeTension.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpokeTension.Location = New System.Drawing.Point(20, 276)
        Me.lblSpokeTension.Name = "lblSpokeTension"
        Me.lblSpokeTension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpokeTension.Size = New System.Drawing.Size(82, 13)
        Me.lblSpokeTension.TabIndex = 38
        Me.lblSpokeTension.Text = "Spoke tension: "
        Me.lblSpokeTension.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpokesImage
        '
        Me.lblSpokesImage.Image = CType(resources.GetObject("lblSpokesImage.Image"), System.Drawing.Bitmap)
        Me.lblSpokesImage.Location = New System.Drawing.Point(0, 40)
        Me.lblSpokesImage.Name = "lblSpokesImage"
        Me.lblSpokesImage.Size = New System.Drawing.Size(351, 144)
        Me.lblSpokesImage.TabIndex = 28
        '
        'fraHub
        '
        Me.fraHub.BackColor = System.Drawing.Color.White
        Me.fraHub.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHub, Me.lblHubDescription, Me.txtHubDescription, Me.cmdHubList, Me.cboHub, Me.lblHubLeftSide, Me.lblHubSpokeHoleDiameter, Me.txtHubALeftValue, Me.txtHubARightValue, Me.txtHubBLeftValue, Me.txtHubBRightValue, Me.txtHubCValue, Me.lblHubARightValue, Me.lblHubA, Me.lblHubADesc, Me.lblHubAmm, Me.lblHubB, Me.lblHubBDesc, Me.lblHubBmm, Me.lblHubC, Me.lblHubCDesc, Me.lblHubCmm, Me.lblHubALeftValue, Me.lblHubBLeftValue, Me.lblHubDLeftValue, Me.lblHubDRightValue, Me.lblHubBRightValue, Me.lblHubCValue, Me.lblHubRightSide, Me.lblHubImageFront, Me.lblHubImageRear})
        Me.fraHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraHub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraHub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraHub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraHub.Name = "fraHub"
        Me.fraHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHub.Size = New System.Drawing.Size(351, 366)
        Me.fraHub.TabIndex = 42
        Me.fraHub.Visible = False
        '
        'lblHub
        '
        Me.lblHub.AutoSize = True
        Me.lblHub.BackColor = System.Drawing.Color.Transparent
        Me.lblHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHub.Location = New System.Drawing.Point(4, 4)
        Me.lblHub.Name = "lblHub"
        Me.lblHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHub.Size = New System.Drawing.Size(106, 13)
        Me.lblHub.TabIndex = 43
        Me.lblHub.Text = "Hub Measurements"
        Me.lblHub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubDescription
        '
        Me.lblHubDescription.AutoSize = True
        Me.lblHubDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblHubDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubDescription.Location = New System.Drawing.Point(4, 23)
        Me.lblHubDescription.Name = "lblHubDescription"
        Me.lblHubDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubDescription.Size = New System.Drawing.Size(64, 13)
        Me.lblHubDescription.TabIndex = 44
        Me.lblHubDescription.Text = "Description:"
        Me.lblHubDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHubDescription
        '
        Me.txtHubDescription.AcceptsReturn = True
        Me.txtHubDescription.AutoSize = False
        Me.txtHubDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtHubDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHubDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHubDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtHubDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHubDescription.Location = New System.Drawing.Point(76, 20)
        Me.txtHubDescription.MaxLength = 100
        Me.txtHubDescription.Name = "txtHubDescription"
        Me.txtHubDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHubDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHubDescription.Size = New System.Drawing.Size(246, 19)
        Me.txtHubDescription.TabIndex = 45
        Me.txtHubDescription.Text = ""
        '
        'cboHub
        '
        Me.cboHub.BackColor = System.Drawing.SystemColors.Window
        Me.cboHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboHub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHub.Location = New System.Drawing.Point(160, 43)
        Me.cboHub.Name = "cboHub"
        Me.cboHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHub.Size = New System.Drawing.Size(186, 21)
        Me.cboHub.TabIndex = 47
        '
        'lblHubLeftSide
        '
        Me.lblHubLeftSide.AutoSize = True
        Me.lblHubLeftSide.BackColor = System.Drawing.Color.Transparent
        Me.lblHubLeftSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubLeftSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubLeftSide.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
        Me.lblHubLeftSide.Location = New System.Drawing.Point(4, 72)
        Me.lblHubLeftSide.Name = "lblHubLeftSide"
        Me.lblHubLeftSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubLeftSide.Size = New System.Drawing.Size(52, 13)
        Me.lblHubLeftSide.TabIndex = 48
        Me.lblHubLeftSide.Text = "Left side "
        Me.lblHubLeftSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubARightValue
        '
        Me.lblHubARightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubARightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubARightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubARightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubARightValue.Location = New System.Drawing.Point(304, 132)
        Me.lblHubARightValue.Name = "lblHubARightValue"
        Me.lblHubARightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubARightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubARightValue.TabIndex = 49
        Me.lblHubARightValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubA
        '
        Me.lblHubA.AutoSize = True
        Me.lblHubA.BackColor = System.Drawing.Color.Transparent
        Me.lblHubA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubA.Location = New System.Drawing.Point(4, 300)
        Me.lblHubA.Name = "lblHubA"
        Me.lblHubA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubA.Size = New System.Drawing.Size(15, 13)
        Me.lblHubA.TabIndex = 55
        Me.lblHubA.Text = "A."
        Me.lblHubA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubADesc
        '
        Me.lblHubADesc.AutoSize = True
        Me.lblHubADesc.BackColor = System.Drawing.Color.Transparent
        Me.lblHubADesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubADesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubADesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubADesc.Location = New System.Drawing.Point(20, 300)
        Me.lblHubADesc.Name = "lblHubADesc"
        Me.lblHubADesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubADesc.Size = New System.Drawing.Size(89, 13)
        Me.lblHubADesc.TabIndex = 56
        Me.lblHubADesc.Text = "Flange diameter:"
        Me.lblHubADesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubAmm
        '
        Me.lblHubAmm.AutoSize = True
        Me.lblHubAmm.BackColor = System.Drawing.Color.Transparent
        Me.lblHubAmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubAmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubAmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubAmm.Location = New System.Drawing.Point(326, 300)
        Me.lblHubAmm.Name = "lblHubAmm"
        Me.lblHubAmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubAmm.Size = New System.Drawing.Size(23, 13)
        Me.lblHubAmm.TabIndex = 59
        Me.lblHubAmm.Text = "mm"
        Me.lblHubAmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubB
        '
        Me.lblHubB.AutoSize = True
        Me.lblHubB.BackColor = System.Drawing.Color.Transparent
        Me.lblHubB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubB.Location = New System.Drawing.Point(4, 323)
        Me.lblHubB.Name = "lblHubB"
        Me.lblHubB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubB.Size = New System.Drawing.Size(15, 13)
        Me.lblHubB.TabIndex = 60
        Me.lblHubB.Text = "B."
        Me.lblHubB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubBDesc
        '
        Me.lblHubBDesc.AutoSize = True
        Me.lblHubBDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblHubBDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubBDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubBDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubBDesc.Location = New System.Drawing.Point(20, 323)
        Me.lblHubBDesc.Name = "lblHubBDesc"
        Me.lblHubBDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubBDesc.Size = New System.Drawing.Size(93, 13)
        Me.lblHubBDesc.TabIndex = 61
        Me.lblHubBDesc.Text = "Locknut to flange:"
        Me.lblHubBDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubBmm
        '
        Me.lblHubBmm.AutoSize = True
        Me.lblHubBmm.BackColor = System.Drawing.Color.Transparent
        Me.lblHubBmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubBmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubBmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubBmm.Location = New System.Drawing.Point(326, 323)
        Me.lblHubBmm.Name = "lblHubBmm"
        Me.lblHubBmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubBmm.Size = New System.Drawing.Size(23, 13)
        Me.lblHubBmm.TabIndex = 64
        Me.lblHubBmm.Text = "mm"
        Me.lblHubBmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubC
        '
        Me.lblHubC.AutoSize = True
        Me.lblHubC.BackColor = System.Drawing.Color.Transparent
        Me.lblHubC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubC.Location = New System.Drawing.Point(4, 346)
        Me.lblHubC.Name = "lblHubC"
        Me.lblHubC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubC.Size = New System.Drawing.Size(16, 13)
        Me.lblHubC.TabIndex = 65
        Me.lblHubC.Text = "C."
        Me.lblHubC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubCDesc
        '
        Me.lblHubCDesc.AutoSize = True
        Me.lblHubCDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblHubCDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubCDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubCDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubCDesc.Location = New System.Drawing.Point(20, 346)
        Me.lblHubCDesc.Name = "lblHubCDesc"
        Me.lblHubCDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubCDesc.Size = New System.Drawing.Size(77, 13)
        Me.lblHubCDesc.TabIndex = 66
        Me.lblHubCDesc.Text = "Over-locknuts:"
        Me.lblHubCDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubCmm
        '
        Me.lblHubCmm.AutoSize = True
        Me.lblHubCmm.BackColor = System.Drawing.Color.Transparent
        Me.lblHubCmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubCmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubCmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubCmm.Location = New System.Drawing.Point(326, 346)
        Me.lblHubCmm.Name = "lblHubCmm"
        Me.lblHubCmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubCmm.Size = New System.Drawing.Size(23, 13)
        Me.lblHubCmm.TabIndex = 68
        Me.lblHubCmm.Text = "mm"
        Me.lblHubCmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubALeftValue
        '
        Me.lblHubALeftValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHubALeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubALeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubALeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubALeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubALeftValue.Location = New System.Drawing.Point(8, 132)
        Me.lblHubALeftValue.Name = "lblHubALeftValue"
        Me.lblHubALeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubALeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubALeftValue.TabIndex = 48
        Me.lblHubALeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHubBLeftValue
        '
        Me.lblHubBLeftValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubBLeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubBLeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubBLeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubBLeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubBLeftValue.Location = New System.Drawing.Point(80, 232)
        Me.lblHubBLeftValue.Name = "lblHubBLeftValue"
        Me.lblHubBLeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubBLeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubBLeftValue.TabIndex = 50
        Me.lblHubBLeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubDLeftValue
        '
        Me.lblHubDLeftValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubDLeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubDLeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubDLeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubDLeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubDLeftValue.Location = New System.Drawing.Point(130, 232)
        Me.lblHubDLeftValue.Name = "lblHubDLeftValue"
        Me.lblHubDLeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubDLeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubDLeftValue.TabIndex = 51
        Me.lblHubDLeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubDRightValue
        '
        Me.lblHubDRightValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubDRightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubDRightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubDRightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubDRightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubDRightValue.Location = New System.Drawing.Point(180, 232)
        Me.lblHubDRightValue.Name = "lblHubDRightValue"
        Me.lblHubDRightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubDRightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubDRightValue.TabIndex = 52
        Me.lblHubDRightValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubBRightValue
        '
        Me.lblHubBRightValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubBRightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubBRightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubBRightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubBRightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubBRightValue.Location = New System.Drawing.Point(230, 232)
        Me.lblHubBRightValue.Name = "lblHubBRightValue"
        Me.lblHubBRightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubBRightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubBRightValue.TabIndex = 53
        Me.lblHubBRightValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubCValue
        '
        Me.lblHubCValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubCValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubCValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubCValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubCValue.Location = New System.Drawing.Point(178, 262)
        Me.lblHubCValue.Name = "lblHubCValue"
        Me.lblHubCValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubCValue.Size = New System.Drawing.Size(70, 13)
        Me.lblHubCValue.TabIndex = 54
        Me.lblHubCValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubRightSide
        '
        Me.lblHubRightSide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHubRightSide.AutoSize = True
        Me.lblHubRightSide.BackColor = System.Drawing.Color.Transparent
        Me.lblHubRightSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubRightSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubRightSide.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.lblHubRightSide.Location = New System.Drawing.Point(284, 72)
        Me.lblHubRightSide.Name = "lblHubRightSide"
        Me.lblHubRightSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubRightSide.Size = New System.Drawing.Size(60, 13)
        Me.lblHubRightSide.TabIndex = 49
        Me.lblHubRightSide.Text = "Right side "
        Me.lblHubRightSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubImageFront
        '
        Me.lblHubImageFront.Image = CType(resources.GetObject("lblHubImageFront.Image"), System.Drawing.Bitmap)
        Me.lblHubImageFront.Location = New System.Drawing.Point(0, 66)
        Me.lblHubImageFront.Name = "lblHubImageFront"
        Me.lblHubImageFront.Size = New System.Drawing.Size(351, 231)
        Me.lblHubImageFront.TabIndex = 70
        Me.lblHubImageFront.Visible = False
        '
        'lblHubImageRear
        '
        Me.lblHubImageRear.Image = CType(resources.GetObject("lblHubImageRear.Image"), System.Drawing.Bitmap)
        Me.lblHubImageRear.Location = New System.Drawing.Point(0, 66)
        Me.lblHubImageRear.Name = "lblHubImageRear"
        Me.lblHubImageRear.Size = New System.Drawing.Size(351, 231)
        Me.lblHubImageRear.TabIndex = 69
        Me.lblHubImageRear.Visible = False
        '
        'fraHubList
        '
        Me.fraHubList.BackColor = System.Drawing.Color.White
        Me.fraHubList.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHubList, Me.lblHubListType, Me.cboHubListTypes, Me.lblHubListHub, Me.cboHubList, Me.lblHubListLeftSide, Me.lblHubListSpokeHoleDiameter, Me.cmdHubListSelect, Me.cmdHubListCancel, Me.lblHubListRightSide, Me.lblHubListALeftValue, Me.lblHubListARightValue, Me.lblHubListBLeftValue, Me.lblHubListDLeftValue, Me.lblHubListDRightValue, Me.lblHubListBRightValue, Me.lblHubListCValue, Me.lblHubListImage})
        Me.fraHubList.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraHubList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraHubList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraHubList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraHubList.Name = "fraHubList"
        Me.fraHubList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHubList.Size = New System.Drawing.Size(351, 366)
        Me.fraHubList.TabIndex = 98
        Me.fraHubList.Visible = False
        '
        'lblHubList
        '
        Me.lblHubList.AutoSize = True
        Me.lblHubList.BackColor = System.Drawing.Color.Transparent
        Me.lblHubList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubList.Location = New System.Drawing.Point(4, 4)
        Me.lblHubList.Name = "lblHubList"
        Me.lblHubList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubList.Size = New System.Drawing.Size(47, 13)
        Me.lblHubList.TabIndex = 100
        Me.lblHubList.Text = "Hub List"
        Me.lblHubList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubListType
        '
        Me.lblHubListType.AutoSize = True
        Me.lblHubListType.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListType.Location = New System.Drawing.Point(4, 23)
        Me.lblHubListType.Name = "lblHubListType"
        Me.lblHubListType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListType.Size = New System.Drawing.Size(36, 13)
        Me.lblHubListType.TabIndex = 101
        Me.lblHubListType.Text = "Type: "
        Me.lblHubListType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboHubListTypes
        '
        Me.cboHubListTypes.BackColor = System.Drawing.SystemColors.Window
        Me.cboHubListTypes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHubListTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHubListTypes.Enabled = False
        Me.cboHubListTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboHubListTypes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHubListTypes.Location = New System.Drawing.Point(54, 20)
        Me.cboHubListTypes.Name = "cboHubListTypes"
        Me.cboHubListTypes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHubListTypes.Size = New System.Drawing.Size(292, 21)
        Me.cboHubListTypes.TabIndex = 102
        '
        'lblHubListHub
        '
        Me.lblHubListHub.AutoSize = True
        Me.lblHubListHub.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListHub.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListHub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListHub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListHub.Location = New System.Drawing.Point(4, 46)
        Me.lblHubListHub.Name = "lblHubListHub"
        Me.lblHubListHub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListHub.Size = New System.Drawing.Size(31, 13)
        Me.lblHubListHub.TabIndex = 103
        Me.lblHubListHub.Text = "Hub: "
        Me.lblHubListHub.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboHubList
        '
        Me.cboHubList.BackColor = System.Drawing.SystemColors.Window
        Me.cboHubList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHubList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHubList.Enabled = False
        Me.cboHubList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboHubList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHubList.Location = New System.Drawing.Point(54, 43)
        Me.cboHubList.Name = "cboHubList"
        Me.cboHubList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHubList.Size = New System.Drawing.Size(292, 21)
        Me.cboHubList.TabIndex = 104
        '
        'lblHubListLeftSide
        '
        Me.lblHubListLeftSide.AutoSize = True
        Me.lblHubListLeftSide.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListLeftSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListLeftSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubListLeftSide.ForeColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(128, Byte), CType(0, Byte))
        Me.lblHubListLeftSide.Location = New System.Drawing.Point(4, 72)
        Me.lblHubListLeftSide.Name = "lblHubListLeftSide"
        Me.lblHubListLeftSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListLeftSide.Size = New System.Drawing.Size(52, 13)
        Me.lblHubListLeftSide.TabIndex = 105
        Me.lblHubListLeftSide.Text = "Left side "
        Me.lblHubListLeftSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListSpokeHoleDiameter
        '
        Me.lblHubListSpokeHoleDiameter.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListSpokeHoleDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.lblHubListSpokeHoleDiameter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHubListSpokeHoleDiameter.Location = New System.Drawing.Point(140, 68)
        Me.lblHubListSpokeHoleDiameter.Name = "lblHubListSpokeHoleDiameter"
        Me.lblHubListSpokeHoleDiameter.Size = New System.Drawing.Size(64, 40)
        Me.lblHubListSpokeHoleDiameter.TabIndex = 106
        '
        'cmdHubListSelect
        '
        Me.cmdHubListSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHubListSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHubListSelect.Enabled = False
        Me.cmdHubListSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHubListSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdHubListSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHubListSelect.Location = New System.Drawing.Point(180, 308)
        Me.cmdHubListSelect.Name = "cmdHubListSelect"
        Me.cmdHubListSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHubListSelect.Size = New System.Drawing.Size(80, 21)
        Me.cmdHubListSelect.TabIndex = 114
        Me.cmdHubListSelect.Text = "Select"
        '
        'cmdHubListCancel
        '
        Me.cmdHubListCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHubListCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHubListCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdHubListCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHubListCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdHubListCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHubListCancel.Location = New System.Drawing.Point(266, 308)
        Me.cmdHubListCancel.Name = "cmdHubListCancel"
        Me.cmdHubListCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHubListCancel.Size = New System.Drawing.Size(80, 21)
        Me.cmdHubListCancel.TabIndex = 115
        Me.cmdHubListCancel.Text = "Cancel"
        '
        'lblHubListRightSide
        '
        Me.lblHubListRightSide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHubListRightSide.AutoSize = True
        Me.lblHubListRightSide.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListRightSide.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListRightSide.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHubListRightSide.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
        Me.lblHubListRightSide.Location = New System.Drawing.Point(284, 72)
        Me.lblHubListRightSide.Name = "lblHubListRightSide"
        Me.lblHubListRightSide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListRightSide.Size = New System.Drawing.Size(60, 13)
        Me.lblHubListRightSide.TabIndex = 106
        Me.lblHubListRightSide.Text = "Right side "
        Me.lblHubListRightSide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListALeftValue
        '
        Me.lblHubListALeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListALeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListALeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListALeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListALeftValue.Location = New System.Drawing.Point(8, 132)
        Me.lblHubListALeftValue.Name = "lblHubListALeftValue"
        Me.lblHubListALeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListALeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListALeftValue.TabIndex = 107
        Me.lblHubListALeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHubListARightValue
        '
        Me.lblHubListARightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListARightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListARightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListARightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListARightValue.Location = New System.Drawing.Point(304, 132)
        Me.lblHubListARightValue.Name = "lblHubListARightValue"
        Me.lblHubListARightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListARightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListARightValue.TabIndex = 108
        Me.lblHubListARightValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHubListBLeftValue
        '
        Me.lblHubListBLeftValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubListBLeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListBLeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListBLeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListBLeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListBLeftValue.Location = New System.Drawing.Point(80, 232)
        Me.lblHubListBLeftValue.Name = "lblHubListBLeftValue"
        Me.lblHubListBLeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListBLeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListBLeftValue.TabIndex = 109
        Me.lblHubListBLeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListDLeftValue
        '
        Me.lblHubListDLeftValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListDLeftValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListDLeftValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListDLeftValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListDLeftValue.Location = New System.Drawing.Point(130, 232)
        Me.lblHubListDLeftValue.Name = "lblHubListDLeftValue"
        Me.lblHubListDLeftValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListDLeftValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListDLeftValue.TabIndex = 110
        Me.lblHubListDLeftValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListDRightValue
        '
        Me.lblHubListDRightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListDRightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListDRightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListDRightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListDRightValue.Location = New System.Drawing.Point(180, 232)
        Me.lblHubListDRightValue.Name = "lblHubListDRightValue"
        Me.lblHubListDRightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListDRightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListDRightValue.TabIndex = 111
        Me.lblHubListDRightValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListBRightValue
        '
        Me.lblHubListBRightValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListBRightValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListBRightValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListBRightValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListBRightValue.Location = New System.Drawing.Point(230, 232)
        Me.lblHubListBRightValue.Name = "lblHubListBRightValue"
        Me.lblHubListBRightValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListBRightValue.Size = New System.Drawing.Size(40, 13)
        Me.lblHubListBRightValue.TabIndex = 112
        Me.lblHubListBRightValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListCValue
        '
        Me.lblHubListCValue.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblHubListCValue.BackColor = System.Drawing.Color.Transparent
        Me.lblHubListCValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHubListCValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListCValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHubListCValue.Location = New System.Drawing.Point(178, 262)
        Me.lblHubListCValue.Name = "lblHubListCValue"
        Me.lblHubListCValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHubListCValue.Size = New System.Drawing.Size(70, 13)
        Me.lblHubListCValue.TabIndex = 113
        Me.lblHubListCValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHubListImage
        '
        Me.lblHubListImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblHubListImage.Location = New System.Drawing.Point(0, 66)
        Me.lblHubListImage.Name = "lblHubListImage"
        Me.lblHubListImage.Size = New System.Drawing.Size(351, 231)
        Me.lblHubListImage.TabIndex = 116
        Me.lblHubListImage.Visible = False
        '
        'fraRim
        '
        Me.fraRim.BackColor = System.Drawing.Color.White
        Me.fraRim.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRim, Me.lblRimDescription, Me.txtRimDescription, Me.cmdRimList, Me.cboRim, Me.lblRimAsymmetricalOffset, Me.txtRimA, Me.txtRimB, Me.lblRimA, Me.lblRimADesc, Me.lblRimAmm, Me.lblRimB, Me.lblRimBDesc, Me.lblRimBmm, Me.lblRimDiameter, Me.lblRimDiameterValue, Me.lblRimDiametermm, Me.lblRimImageDiameter, Me.lblRimImageCircumference, Me.lblRimImageMeasuringRods})
        Me.fraRim.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraRim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraRim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraRim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraRim.Name = "fraRim"
        Me.fraRim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRim.Size = New System.Drawing.Size(351, 366)
        Me.fraRim.TabIndex = 77
        Me.fraRim.Visible = False
        '
        'lblRim
        '
        Me.lblRim.AutoSize = True
        Me.lblRim.BackColor = System.Drawing.Color.Transparent
        Me.lblRim.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRim.Location = New System.Drawing.Point(4, 4)
        Me.lblRim.Name = "lblRim"
        Me.lblRim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRim.Size = New System.Drawing.Size(106, 13)
        Me.lblRim.TabIndex = 71
        Me.lblRim.Text = "Rim Measurements"
        Me.lblRim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimDescription
        '
        Me.lblRimDescription.AutoSize = True
        Me.lblRimDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblRimDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimDescription.Location = New System.Drawing.Point(4, 23)
        Me.lblRimDescription.Name = "lblRimDescription"
        Me.lblRimDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimDescription.Size = New System.Drawing.Size(64, 13)
        Me.lblRimDescription.TabIndex = 72
        Me.lblRimDescription.Text = "Description:"
        Me.lblRimDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRimDescription
        '
        Me.txtRimDescription.AcceptsReturn = True
        Me.txtRimDescription.AutoSize = False
        Me.txtRimDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtRimDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRimDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRimDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRimDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRimDescription.Location = New System.Drawing.Point(76, 20)
        Me.txtRimDescription.MaxLength = 255
        Me.txtRimDescription.Name = "txtRimDescription"
        Me.txtRimDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRimDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRimDescription.Size = New System.Drawing.Size(246, 19)
        Me.txtRimDescription.TabIndex = 73
        Me.txtRimDescription.Text = ""
        '
        'cboRim
        '
        Me.cboRim.BackColor = System.Drawing.SystemColors.Window
        Me.cboRim.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboRim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRim.Location = New System.Drawing.Point(160, 43)
        Me.cboRim.Name = "cboRim"
        Me.cboRim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRim.Size = New System.Drawing.Size(186, 21)
        Me.cboRim.TabIndex = 75
        '
        'txtRimA
        '
        Me.txtRimA.AcceptsReturn = True
        Me.txtRimA.AutoSize = False
        Me.txtRimA.BackColor = System.Drawing.SystemColors.Window
        Me.txtRimA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRimA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRimA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRimA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRimA.Location = New System.Drawing.Point(160, 297)
        Me.txtRimA.MaxLength = 12
        Me.txtRimA.Name = "txtRimA"
        Me.txtRimA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRimA.Size = New System.Drawing.Size(80, 19)
        Me.txtRimA.TabIndex = 78
        Me.txtRimA.Text = ""
        Me.txtRimA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRimB
        '
        Me.txtRimB.AcceptsReturn = True
        Me.txtRimB.AutoSize = False
        Me.txtRimB.BackColor = System.Drawing.SystemColors.Window
        Me.txtRimB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRimB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRimB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRimB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRimB.Location = New System.Drawing.Point(160, 320)
        Me.txtRimB.MaxLength = 12
        Me.txtRimB.Name = "txtRimB"
        Me.txtRimB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRimB.Size = New System.Drawing.Size(80, 19)
        Me.txtRimB.TabIndex = 82
        Me.txtRimB.Text = ""
        Me.txtRimB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRimA
        '
        Me.lblRimA.AutoSize = True
        Me.lblRimA.BackColor = System.Drawing.Color.Transparent
        Me.lblRimA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRimA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimA.Location = New System.Drawing.Point(4, 300)
        Me.lblRimA.Name = "lblRimA"
        Me.lblRimA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimA.Size = New System.Drawing.Size(15, 13)
        Me.lblRimA.TabIndex = 76
        Me.lblRimA.Text = "A."
        Me.lblRimA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimADesc
        '
        Me.lblRimADesc.AutoSize = True
        Me.lblRimADesc.BackColor = System.Drawing.Color.Transparent
        Me.lblRimADesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimADesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimADesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimADesc.Location = New System.Drawing.Point(20, 300)
        Me.lblRimADesc.Name = "lblRimADesc"
        Me.lblRimADesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimADesc.Size = New System.Drawing.Size(0, 13)
        Me.lblRimADesc.TabIndex = 99
        Me.lblRimADesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimAmm
        '
        Me.lblRimAmm.AutoSize = True
        Me.lblRimAmm.BackColor = System.Drawing.Color.Transparent
        Me.lblRimAmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimAmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimAmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimAmm.Location = New System.Drawing.Point(244, 300)
        Me.lblRimAmm.Name = "lblRimAmm"
        Me.lblRimAmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimAmm.Size = New System.Drawing.Size(23, 13)
        Me.lblRimAmm.TabIndex = 79
        Me.lblRimAmm.Text = "mm"
        Me.lblRimAmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimB
        '
        Me.lblRimB.AutoSize = True
        Me.lblRimB.BackColor = System.Drawing.Color.Transparent
        Me.lblRimB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRimB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimB.Location = New System.Drawing.Point(4, 323)
        Me.lblRimB.Name = "lblRimB"
        Me.lblRimB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimB.Size = New System.Drawing.Size(15, 13)
        Me.lblRimB.TabIndex = 80
        Me.lblRimB.Text = "B."
        Me.lblRimB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimBDesc
        '
        Me.lblRimBDesc.AutoSize = True
        Me.lblRimBDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblRimBDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimBDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimBDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimBDesc.Location = New System.Drawing.Point(20, 323)
        Me.lblRimBDesc.Name = "lblRimBDesc"
        Me.lblRimBDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimBDesc.Size = New System.Drawing.Size(0, 13)
        Me.lblRimBDesc.TabIndex = 81
        Me.lblRimBDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimBmm
        '
        Me.lblRimBmm.AutoSize = True
        Me.lblRimBmm.BackColor = System.Drawing.Color.Transparent
        Me.lblRimBmm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimBmm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimBmm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimBmm.Location = New System.Drawing.Point(244, 323)
        Me.lblRimBmm.Name = "lblRimBmm"
        Me.lblRimBmm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimBmm.Size = New System.Drawing.Size(23, 13)
        Me.lblRimBmm.TabIndex = 83
        Me.lblRimBmm.Text = "mm"
        Me.lblRimBmm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimDiameter
        '
        Me.lblRimDiameter.AutoSize = True
        Me.lblRimDiameter.BackColor = System.Drawing.Color.Transparent
        Me.lblRimDiameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimDiameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimDiameter.Location = New System.Drawing.Point(20, 346)
        Me.lblRimDiameter.Name = "lblRimDiameter"
        Me.lblRimDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimDiameter.Size = New System.Drawing.Size(75, 13)
        Me.lblRimDiameter.TabIndex = 84
        Me.lblRimDiameter.Text = "Rim diameter:"
        Me.lblRimDiameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimDiameterValue
        '
        Me.lblRimDiameterValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRimDiameterValue.BackColor = System.Drawing.Color.Transparent
        Me.lblRimDiameterValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimDiameterValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimDiameterValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimDiameterValue.Location = New System.Drawing.Point(166, 346)
        Me.lblRimDiameterValue.Name = "lblRimDiameterValue"
        Me.lblRimDiameterValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimDiameterValue.Size = New System.Drawing.Size(70, 14)
        Me.lblRimDiameterValue.TabIndex = 85
        Me.lblRimDiameterValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRimDiametermm
        '
        Me.lblRimDiametermm.AutoSize = True
        Me.lblRimDiametermm.BackColor = System.Drawing.Color.Transparent
        Me.lblRimDiametermm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimDiametermm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimDiametermm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimDiametermm.Location = New System.Drawing.Point(244, 346)
        Me.lblRimDiametermm.Name = "lblRimDiametermm"
        Me.lblRimDiametermm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimDiametermm.Size = New System.Drawing.Size(23, 13)
        Me.lblRimDiametermm.TabIndex = 86
        Me.lblRimDiametermm.Text = "mm"
        Me.lblRimDiametermm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimImageDiameter
        '
        Me.lblRimImageDiameter.Image = CType(resources.GetObject("lblRimImageDiameter.Image"), System.Drawing.Bitmap)
        Me.lblRimImageDiameter.Location = New System.Drawing.Point(0, 40)
        Me.lblRimImageDiameter.Name = "lblRimImageDiameter"
        Me.lblRimImageDiameter.Size = New System.Drawing.Size(351, 261)
        Me.lblRimImageDiameter.TabIndex = 101
        Me.lblRimImageDiameter.Visible = False
        '
        'lblRimImageCircumference
        '
        Me.lblRimImageCircumference.Image = CType(resources.GetObject("lblRimImageCircumference.Image"), System.Drawing.Bitmap)
        Me.lblRimImageCircumference.Location = New System.Drawing.Point(0, 40)
        Me.lblRimImageCircumference.Name = "lblRimImageCircumference"
        Me.lblRimImageCircumference.Size = New System.Drawing.Size(351, 261)
        Me.lblRimImageCircumference.TabIndex = 100
        Me.lblRimImageCircumference.Visible = False
        '
        'lblRimImageMeasuringRods
        '
        Me.lblRimImageMeasuringRods.Image = CType(resources.GetObject("lblRimImageMeasuringRods.Image"), System.Drawing.Bitmap)
        Me.lblRimImageMeasuringRods.Location = New System.Drawing.Point(0, 40)
        Me.lblRimImageMeasuringRods.Name = "lblRimImageMeasuringRods"
        Me.lblRimImageMeasuringRods.Size = New System.Drawing.Size(351, 261)
        Me.lblRimImageMeasuringRods.TabIndex = 102
        Me.lblRimImageMeasuringRods.Visible = False
        '
        'fraRimList
        '
        Me.fraRimList.BackColor = System.Drawing.Color.White
        Me.fraRimList.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRimList, Me.lblRimListType, Me.cboRimListTypes, Me.lblRimListRim, Me.cboRimList, Me.lblRimListAsymmetricalOffset, Me.cmdRimListSelect, Me.cmdRimListCancel, Me.lblRimListDiameter, Me.lblRimListDiameterValue, Me.lblRimListDiametermm, Me.lblRimListImage})
        Me.fraRimList.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraRimList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraRimList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.fraRimList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraRimList.Name = "fraRimList"
        Me.fraRimList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRimList.Size = New System.Drawing.Size(351, 366)
        Me.fraRimList.TabIndex = 88
        Me.fraRimList.Visible = False
        '
        'lblRimList
        '
        Me.lblRimList.AutoSize = True
        Me.lblRimList.BackColor = System.Drawing.Color.Transparent
        Me.lblRimList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRimList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimList.Location = New System.Drawing.Point(4, 4)
        Me.lblRimList.Name = "lblRimList"
        Me.lblRimList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimList.Size = New System.Drawing.Size(47, 13)
        Me.lblRimList.TabIndex = 87
        Me.lblRimList.Text = "Rim List"
        Me.lblRimList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimListType
        '
        Me.lblRimListType.AutoSize = True
        Me.lblRimListType.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimListType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimListType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimListType.Location = New System.Drawing.Point(4, 23)
        Me.lblRimListType.Name = "lblRimListType"
        Me.lblRimListType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimListType.Size = New System.Drawing.Size(36, 13)
        Me.lblRimListType.TabIndex = 89
        Me.lblRimListType.Text = "Type: "
        Me.lblRimListType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRimListTypes
        '
        Me.cboRimListTypes.BackColor = System.Drawing.SystemColors.Window
        Me.cboRimListTypes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRimListTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRimListTypes.Enabled = False
        Me.cboRimListTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboRimListTypes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRimListTypes.Location = New System.Drawing.Point(54, 20)
        Me.cboRimListTypes.Name = "cboRimListTypes"
        Me.cboRimListTypes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRimListTypes.Size = New System.Drawing.Size(292, 21)
        Me.cboRimListTypes.TabIndex = 90
        '
        'lblRimListRim
        '
        Me.lblRimListRim.AutoSize = True
        Me.lblRimListRim.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListRim.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimListRim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimListRim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimListRim.Location = New System.Drawing.Point(4, 46)
        Me.lblRimListRim.Name = "lblRimListRim"
        Me.lblRimListRim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimListRim.Size = New System.Drawing.Size(31, 13)
        Me.lblRimListRim.TabIndex = 91
        Me.lblRimListRim.Text = "Rim: "
        Me.lblRimListRim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRimList
        '
        Me.cboRimList.BackColor = System.Drawing.SystemColors.Window
        Me.cboRimList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRimList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRimList.Enabled = False
        Me.cboRimList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboRimList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRimList.Location = New System.Drawing.Point(54, 43)
        Me.cboRimList.Name = "cboRimList"
        Me.cboRimList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRimList.Size = New System.Drawing.Size(292, 21)
        Me.cboRimList.TabIndex = 92
        '
        'lblRimListAsymmetricalOffset
        '
        Me.lblRimListAsymmetricalOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListAsymmetricalOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.lblRimListAsymmetricalOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRimListAsymmetricalOffset.Location = New System.Drawing.Point(60, 112)
        Me.lblRimListAsymmetricalOffset.Name = "lblRimListAsymmetricalOffset"
        Me.lblRimListAsymmetricalOffset.Size = New System.Drawing.Size(84, 28)
        Me.lblRimListAsymmetricalOffset.TabIndex = 93
        '
        'cmdRimListSelect
        '
        Me.cmdRimListSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRimListSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRimListSelect.Enabled = False
        Me.cmdRimListSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRimListSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdRimListSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRimListSelect.Location = New System.Drawing.Point(180, 308)
        Me.cmdRimListSelect.Name = "cmdRimListSelect"
        Me.cmdRimListSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRimListSelect.Size = New System.Drawing.Size(80, 21)
        Me.cmdRimListSelect.TabIndex = 93
        Me.cmdRimListSelect.Text = "Select"
        '
        'cmdRimListCancel
        '
        Me.cmdRimListCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRimListCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRimListCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRimListCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdRimListCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRimListCancel.Location = New System.Drawing.Point(266, 308)
        Me.cmdRimListCancel.Name = "cmdRimListCancel"
        Me.cmdRimListCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRimListCancel.Size = New System.Drawing.Size(80, 21)
        Me.cmdRimListCancel.TabIndex = 94
        Me.cmdRimListCancel.Text = "Cancel"
        '
        'lblRimListDiameter
        '
        Me.lblRimListDiameter.AutoSize = True
        Me.lblRimListDiameter.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListDiameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimListDiameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimListDiameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimListDiameter.Location = New System.Drawing.Point(20, 346)
        Me.lblRimListDiameter.Name = "lblRimListDiameter"
        Me.lblRimListDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimListDiameter.Size = New System.Drawing.Size(75, 13)
        Me.lblRimListDiameter.TabIndex = 95
        Me.lblRimListDiameter.Text = "Rim diameter:"
        Me.lblRimListDiameter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimListDiameterValue
        '
        Me.lblRimListDiameterValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRimListDiameterValue.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListDiameterValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimListDiameterValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimListDiameterValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimListDiameterValue.Location = New System.Drawing.Point(166, 346)
        Me.lblRimListDiameterValue.Name = "lblRimListDiameterValue"
        Me.lblRimListDiameterValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimListDiameterValue.Size = New System.Drawing.Size(70, 14)
        Me.lblRimListDiameterValue.TabIndex = 96
        Me.lblRimListDiameterValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRimListDiametermm
        '
        Me.lblRimListDiametermm.AutoSize = True
        Me.lblRimListDiametermm.BackColor = System.Drawing.Color.Transparent
        Me.lblRimListDiametermm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRimListDiametermm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRimListDiametermm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRimListDiametermm.Location = New System.Drawing.Point(244, 346)
        Me.lblRimListDiametermm.Name = "lblRimListDiametermm"
        Me.lblRimListDiametermm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRimListDiametermm.Size = New System.Drawing.Size(23, 13)
        Me.lblRimListDiametermm.TabIndex = 97
        Me.lblRimListDiametermm.Text = "mm"
        Me.lblRimListDiametermm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRimListImage
        '
        Me.lblRimListImage.Location = New System.Drawing.Point(0, 40)
        Me.lblRimListImage.Name = "lblRimListImage"
        Me.lblRimListImage.Size = New System.Drawing.Size(351, 261)
        Me.lblRimListImage.TabIndex = 98
        Me.lblRimListImage.Visible = False
        '
        'fraConnect
        '
        Me.fraConnect.BackColor = System.Drawing.Color.White
        Me.fraConnect.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblConnect, Me.lblConnectEmail, Me.txtConnectEmail, Me.lblConnectPrivacy, Me.lblConnectImage, Me.cmdConnect, Me.cmdConnectCancel})
        Me.fraConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.fraConnect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fraConnect.Name = "fraConnect"
        Me.fraConnect.Size = New System.Drawing.Size(351, 366)
        Me.fraConnect.TabIndex = 99
        Me.fraConnect.Visible = False
        '
        'lblConnect
        '
        Me.lblConnect.AutoSize = True
        Me.lblConnect.BackColor = System.Drawing.Color.Transparent
        Me.lblConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConnect.Location = New System.Drawing.Point(4, 4)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnect.Size = New System.Drawing.Size(104, 13)
        Me.lblConnect.TabIndex = 100
        Me.lblConnect.Text = "Connect to Internet"
        Me.lblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectEmail
        '
        Me.lblConnectEmail.AutoSize = True
        Me.lblConnectEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblConnectEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConnectEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblConnectEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConnectEmail.Location = New System.Drawing.Point(4, 23)
        Me.lblConnectEmail.Name = "lblConnectEmail"
        Me.lblConnectEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnectEmail.Size = New System.Drawing.Size(39, 13)
        Me.lblConnectEmail.TabIndex = 101
        Me.lblConnectEmail.Text = "Email: "
        Me.lblConnectEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConnectEmail
        '
        Me.txtConnectEmail.AcceptsReturn = True
        Me.txtConnectEmail.AutoSize = False
        Me.txtConnectEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtConnectEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConnectEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConnectEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtConnectEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConnectEmail.Location = New System.Drawing.Point(76, 20)
        Me.txtConnectEmail.MaxLength = 255
        Me.txtConnectEmail.Name = "txtConnectEmail"
        Me.txtConnectEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConnectEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConnectEmail.Size = New System.Drawing.Size(270, 19)
        Me.txtConnectEmail.TabIndex = 102
        Me.txtConnectEmail.Text = ""
        '
        'lblConnectPrivacy
        '
        Me.lblConnectPrivacy.BackColor = System.Drawing.Color.Transparent
        Me.lblConnectPrivacy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConnectPrivacy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblConnectPrivacy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConnectPrivacy.Location = New System.Drawing.Point(76, 44)
        Me.lblConnectPrivacy.Name = "lblConnectPrivacy"
        Me.lblConnectPrivacy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnectPrivacy.Size = New System.Drawing.Size(264, 60)
        Me.lblConnectPrivacy.TabIndex = 103
        Me.lblConnectPrivacy.Text = "Please send us your email address in case we need to contact you. We will not gi" & _
            "ve or sell your email address to anyone outside TalbeNor."
        '
        'lblConnectImage
        '
        Me.lblConnectImage.Image = CType(resources.GetObject("lblConnectImage.Image"), System.Drawing.Bitmap)
        Me.lblConnectImage.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConnectImage.Location = New System.Drawing.Point(76, 92)
        Me.lblConnectImage.Name = "lblConnectImage"
        Me.lblConnectImage.Size = New System.Drawing.Size(264, 164)
        Me.lblConnectImage.TabIndex = 104
        Me.lblConnectImage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmdConnect
        '
        Me.cmdConnect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnect.Location = New System.Drawing.Point(180, 308)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConnect.Size = New System.Drawing.Size(80, 21)
        Me.cmdConnect.TabIndex = 105
        Me.cmdConnect.Text = "Connect"
        '
        'cmdConnectCancel
        '
        Me.cmdConnectCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConnectCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConnectCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdConnectCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConnectCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdConnectCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConnectCancel.Location = New System.Drawing.Point(266, 308)
        Me.cmdConnectCancel.Name = "cmdConnectCancel"
        Me.cmdConnectCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConnectCancel.Size = New System.Drawing.Size(80, 21)
        Me.cmdConnectCancel.TabIndex = 106
        Me.cmdConnectCancel.Text = "Return"
        '
        'ImageListButtons
        '
        Me.ImageListButtons.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageListButtons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListButtons.ImageStream = CType(resources.GetObject("ImageListButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListButtons.TransparentColor = System.Drawing.Color.Magenta
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDocument
        '
        'ButtonBar
        '
        Me.ButtonBar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ButtonBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ButtonNew, Me.ButtonOpen, Me.ButtonSave, Me.ButtonPrint, Me.ButtonPrintPreview, Me.ButtonSep1, Me.ButtonUndo, Me.ButtonCut, Me.ButtonCopy, Me.ButtonPaste, Me.ButtonDelete, Me.ButtonSep2, Me.ButtonCalcs, Me.ButtonSpokes, Me.ButtonHub, Me.ButtonRim, Me.ButtonSep3, Me.ButtonHelp})
        Me.ButtonBar.ButtonSize = New System.Drawing.Size(23, 23)
        Me.ButtonBar.DropDownArrows = True
        Me.ButtonBar.ImageList = Me.ImageListButtons
        Me.ButtonBar.Location = New System.Drawing.Point(1, 0)
        Me.ButtonBar.Name = "ButtonBar"
        Me.ButtonBar.ShowToolTips = True
        Me.ButtonBar.Size = New System.Drawing.Size(370, 26)
        Me.ButtonBar.TabIndex = 2
        Me.ButtonBar.Wrappable = False
        ' Unlike Windows' toolbar, Mono's takes the focus when clicked, so the Edit buttons would act on the toolbar.
        GetType(Control).GetMethod("SetStyle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me.ButtonBar, New Object() {ControlStyles.Selectable, False})
        '
        'ButtonNew
        '
        Me.ButtonNew.ImageIndex = 5
        Me.ButtonNew.ToolTipText = "New"
        '
        'ButtonOpen
        '
        Me.ButtonOpen.ImageIndex = 7
        Me.ButtonOpen.ToolTipText = "Open"
        '
        'ButtonSave
        '
        Me.ButtonSave.ImageIndex = 8
        Me.ButtonSave.ToolTipText = "Save"
        '
        'ButtonPrint
        '
        Me.ButtonPrint.ImageIndex = 12
        Me.ButtonPrint.ToolTipText = "Print"
        '
        'ButtonPrintPreview
        '
        Me.ButtonPrintPreview.ImageIndex = 11
        Me.ButtonPrintPreview.ToolTipText = "Print Preview"
        '
        'ButtonSep1
        '
        Me.ButtonSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ButtonUndo
        '
        Me.ButtonUndo.Enabled = False
        Me.ButtonUndo.ImageIndex = 4
        Me.ButtonUndo.ToolTipText = "Undo"
        '
        'ButtonCut
        '
        Me.ButtonCut.Enabled = False
        Me.ButtonCut.ImageIndex = 1
        Me.ButtonCut.ToolTipText = "Cut"
        '
        'ButtonCopy
        '
        Me.ButtonCopy.Enabled = False
        Me.ButtonCopy.ImageIndex = 0
        Me.ButtonCopy.ToolTipText = "Copy"
        '
        'ButtonPaste
        '
        Me.ButtonPaste.Enabled = False
        Me.ButtonPaste.ImageIndex = 2
        Me.ButtonPaste.ToolTipText = "Paste"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Enabled = False
        Me.ButtonDelete.ImageIndex = 3
        Me.ButtonDelete.ToolTipText = "Delete"
        '
        'ButtonSep2
        '
        Me.ButtonSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ButtonCalcs
        '
        Me.ButtonCalcs.ImageIndex = 13
        Me.ButtonCalcs.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ButtonCalcs.ToolTipText = "Calculations"
        '
        'ButtonSpokes
        '
        Me.ButtonSpokes.ImageIndex = 14
        Me.ButtonSpokes.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ButtonSpokes.ToolTipText = "Spoke Information"
        '
        'ButtonHub
        '
        Me.ButtonHub.ImageIndex = 15
        Me.ButtonHub.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ButtonHub.ToolTipText = "Hub Measurements"
        '
        'ButtonRim
        '
        Me.ButtonRim.ImageIndex = 16
        Me.ButtonRim.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ButtonRim.ToolTipText = "Rim Measurements"
        '
        'ButtonSep3
        '
        Me.ButtonSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ButtonHelp
        '
        Me.ButtonHelp.ImageIndex = 9
        Me.ButtonHelp.ToolTipText = "Help"
        '
        'ButtonTimers
        '
        Me.ButtonTimers.Enabled = True
        Me.ButtonTimers.Interval = 1000
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = True
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog.Location = New System.Drawing.Point(23, 14)
        Me.PrintPreviewDialog.MaximumSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Opacity = 1
        Me.PrintPreviewDialog.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog.Visible = False
        '
        'frmWheelMaker
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(372, 405)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonBar, Me.picBackground})
        Me.DockPadding.Bottom = 1
        Me.DockPadding.Left = 1
        Me.DockPadding.Right = 1
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 41)
        Me.MaximizeBox = False
        Me.Menu = Me.FullMenu
        Me.Name = "frmWheelMaker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Wheel Maker"
        Me.picBackground.ResumeLayout(False)
        Me.fraCalcs.ResumeLayout(False)
        Me.fraSpokes.ResumeLayout(False)
        Me.fraHub.ResumeLayout(False)
        Me.fraHubList.ResumeLayout(False)
        Me.fraRim.ResumeLayout(False)
        Me.fraRimList.ResumeLayout(False)
        Me.fraConnect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
