Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Public WithEvents sbStatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Public WithEvents ilMain As System.Windows.Forms.ImageList
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mmMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFileApri As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageReflex As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageReflexVert As System.Windows.Forms.MenuItem
    Friend WithEvents wmpMain As AxAMovie.AxActiveMovie
    Friend WithEvents chkShowFiles As System.Windows.Forms.CheckBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents mnuImageReflexOrizz As System.Windows.Forms.MenuItem
    Friend WithEvents tmrLoadingBall As System.Windows.Forms.Timer
    Friend WithEvents mnuImageRotate As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanelLoading As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuImageRotate90 As System.Windows.Forms.MenuItem
    Friend WithEvents picBall As System.Windows.Forms.PictureBox
    Friend WithEvents mnuImageRotate270 As System.Windows.Forms.MenuItem
    Friend WithEvents pnlIcons As System.Windows.Forms.Panel
    Friend WithEvents lstImgIcons As System.Windows.Forms.ImageList
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextFind As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLine1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLine2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewAuto As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewText As System.Windows.Forms.MenuItem
    Friend WithEvents ilToolbar As System.Windows.Forms.ImageList
    Friend WithEvents mnuTextFindNext As System.Windows.Forms.MenuItem
    Friend WithEvents picPicture As System.Windows.Forms.PictureBox
    Friend WithEvents rtfText As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlView As System.Windows.Forms.Panel
    Friend WithEvents pnlPath As System.Windows.Forms.Panel
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel5 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel6 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel7 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuFileTopmost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageZoomIngr As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageZoomRid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageZoom As System.Windows.Forms.MenuItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlFiles As System.Windows.Forms.Panel
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpGuide As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents tlpFiles As System.Windows.Forms.ToolTip
    Friend WithEvents tmrScroll As System.Windows.Forms.Timer
    Friend WithEvents tabFiles As System.Windows.Forms.TabControl
    Friend WithEvents pnlFilesControl As System.Windows.Forms.Panel
    Friend WithEvents txtScroll As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkScroll As System.Windows.Forms.CheckBox
    Friend WithEvents lstIcons As System.Windows.Forms.ListView
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents dirDirs As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents drvDrives As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents fleFiles As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents txtJolly As System.Windows.Forms.TextBox
    Friend WithEvents chkExplore As System.Windows.Forms.CheckBox
    Friend WithEvents TabFB As System.Windows.Forms.TabPage
    Friend WithEvents TabDAD As System.Windows.Forms.TabPage
    Friend WithEvents pnlPathDirs As System.Windows.Forms.Panel
    Friend WithEvents pnlPathFiles As System.Windows.Forms.Panel
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents cmbLang As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPicture As System.Windows.Forms.Panel
    Friend WithEvents pnlPictureManagement As System.Windows.Forms.Panel
    Friend WithEvents tbRotate As System.Windows.Forms.TrackBar
    Friend WithEvents cmbZoom As System.Windows.Forms.ComboBox
    Friend WithEvents lblZoom As System.Windows.Forms.Label
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents pnlRight As System.Windows.Forms.Panel

    'Le istruzioni NOTA che seguono sono richieste da Progettazione Windows Form.
    'Possono essere modificate utilizzando Progettazione Windows Form.
    'Non modificarle mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.sbStatusBar = New System.Windows.Forms.StatusBar
        Me.StatusBarPanelLoading = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel6 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel7 = New System.Windows.Forms.StatusBarPanel
        Me.ilMain = New System.Windows.Forms.ImageList(Me.components)
        Me.ilToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.mmMenu = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileApri = New System.Windows.Forms.MenuItem
        Me.mnuLine2 = New System.Windows.Forms.MenuItem
        Me.mnuFileTopmost = New System.Windows.Forms.MenuItem
        Me.mnuLine1 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuViewAuto = New System.Windows.Forms.MenuItem
        Me.mnuViewText = New System.Windows.Forms.MenuItem
        Me.mnuImage = New System.Windows.Forms.MenuItem
        Me.mnuImageReflex = New System.Windows.Forms.MenuItem
        Me.mnuImageReflexVert = New System.Windows.Forms.MenuItem
        Me.mnuImageReflexOrizz = New System.Windows.Forms.MenuItem
        Me.mnuImageRotate = New System.Windows.Forms.MenuItem
        Me.mnuImageRotate270 = New System.Windows.Forms.MenuItem
        Me.mnuImageRotate90 = New System.Windows.Forms.MenuItem
        Me.mnuImageZoom = New System.Windows.Forms.MenuItem
        Me.mnuImageZoomIngr = New System.Windows.Forms.MenuItem
        Me.mnuImageZoomRid = New System.Windows.Forms.MenuItem
        Me.mnuText = New System.Windows.Forms.MenuItem
        Me.mnuTextFind = New System.Windows.Forms.MenuItem
        Me.mnuTextFindNext = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpGuide = New System.Windows.Forms.MenuItem
        Me.mnuHelpInfo = New System.Windows.Forms.MenuItem
        Me.mnuRegister = New System.Windows.Forms.MenuItem
        Me.pnlView = New System.Windows.Forms.Panel
        Me.wmpMain = New AxAMovie.AxActiveMovie
        Me.pnlPicture = New System.Windows.Forms.Panel
        Me.pnlPictureManagement = New System.Windows.Forms.Panel
        Me.lblZoom = New System.Windows.Forms.Label
        Me.cmbZoom = New System.Windows.Forms.ComboBox
        Me.tbRotate = New System.Windows.Forms.TrackBar
        Me.picPicture = New System.Windows.Forms.PictureBox
        Me.rtfText = New System.Windows.Forms.RichTextBox
        Me.lblError = New System.Windows.Forms.Label
        Me.pnlPath = New System.Windows.Forms.Panel
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.cmbLang = New System.Windows.Forms.ComboBox
        Me.lblPath = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtScroll = New System.Windows.Forms.NumericUpDown
        Me.chkScroll = New System.Windows.Forms.CheckBox
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlFiles = New System.Windows.Forms.Panel
        Me.tabFiles = New System.Windows.Forms.TabControl
        Me.TabFB = New System.Windows.Forms.TabPage
        Me.pnlPathFiles = New System.Windows.Forms.Panel
        Me.fleFiles = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.txtJolly = New System.Windows.Forms.TextBox
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlPathDirs = New System.Windows.Forms.Panel
        Me.dirDirs = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.drvDrives = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.TabDAD = New System.Windows.Forms.TabPage
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.pnlFilesControl = New System.Windows.Forms.Panel
        Me.chkExplore = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.tlpFiles = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrScroll = New System.Windows.Forms.Timer(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pnlIcons = New System.Windows.Forms.Panel
        Me.lstIcons = New System.Windows.Forms.ListView
        Me.lstImgIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.picBall = New System.Windows.Forms.PictureBox
        Me.tmrLoadingBall = New System.Windows.Forms.Timer(Me.components)
        Me.chkShowFiles = New System.Windows.Forms.CheckBox
        CType(Me.StatusBarPanelLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlView.SuspendLayout()
        CType(Me.wmpMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPicture.SuspendLayout()
        Me.pnlPictureManagement.SuspendLayout()
        CType(Me.tbRotate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPath.SuspendLayout()
        CType(Me.txtScroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiles.SuspendLayout()
        Me.tabFiles.SuspendLayout()
        Me.TabFB.SuspendLayout()
        Me.pnlPathFiles.SuspendLayout()
        Me.pnlPathDirs.SuspendLayout()
        Me.TabDAD.SuspendLayout()
        Me.pnlFilesControl.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.pnlIcons.SuspendLayout()
        Me.SuspendLayout()
        '
        'sbStatusBar
        '
        Me.sbStatusBar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbStatusBar.Location = New System.Drawing.Point(0, 323)
        Me.sbStatusBar.Name = "sbStatusBar"
        Me.sbStatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelLoading, Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4, Me.StatusBarPanel5, Me.StatusBarPanel6, Me.StatusBarPanel7})
        Me.sbStatusBar.ShowPanels = True
        Me.sbStatusBar.Size = New System.Drawing.Size(656, 22)
        Me.sbStatusBar.SizingGrip = False
        Me.sbStatusBar.TabIndex = 23
        Me.sbStatusBar.Text = "http://www.vendor.example"
        '
        'StatusBarPanelLoading
        '
        Me.StatusBarPanelLoading.Width = 50
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel1.ToolTipText = "View Mode"
        Me.StatusBarPanel1.Width = 10
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.ToolTipText = "Size"
        Me.StatusBarPanel2.Width = 10
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel3.ToolTipText = "Attributes"
        Me.StatusBarPanel3.Width = 10
        '
        'StatusBarPanel4
        '
        Me.StatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel4.ToolTipText = "Creation Date"
        Me.StatusBarPanel4.Width = 10
        '
        'StatusBarPanel5
        '
        Me.StatusBarPanel5.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel5.ToolTipText = "Last Access Date"
        Me.StatusBarPanel5.Width = 10
        '
        'StatusBarPanel6
        '
        Me.StatusBarPanel6.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel6.ToolTipText = "Last Modify Date"
        Me.StatusBarPanel6.Width = 10
        '
        'StatusBarPanel7
        '
        Me.StatusBarPanel7.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel7.Text = "http://www.vendor.example"
        Me.StatusBarPanel7.Width = 546
        '
        'ilMain
        '
        Me.ilMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilMain.ImageStream = CType(resources.GetObject("ilMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilMain.TransparentColor = System.Drawing.Color.Transparent
        '
        'ilToolbar
        '
        Me.ilToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilToolbar.ImageStream = CType(resources.GetObject("ilToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'mmMenu
        '
        Me.mmMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuView, Me.mnuImage, Me.mnuText, Me.mnuHelp, Me.mnuRegister})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileApri, Me.mnuLine2, Me.mnuFileTopmost, Me.mnuLine1, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileApri
        '
        Me.mnuFileApri.Index = 0
        Me.mnuFileApri.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuFileApri.Text = "&Open"
        '
        'mnuLine2
        '
        Me.mnuLine2.Index = 1
        Me.mnuLine2.Text = "-"
        '
        'mnuFileTopmost
        '
        Me.mnuFileTopmost.Checked = True
        Me.mnuFileTopmost.Index = 2
        Me.mnuFileTopmost.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuFileTopmost.Text = "Always On &Top"
        '
        'mnuLine1
        '
        Me.mnuLine1.Index = 3
        Me.mnuLine1.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuExit.Text = "&Exit"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewAuto, Me.mnuViewText})
        Me.mnuView.Text = "&View"
        '
        'mnuViewAuto
        '
        Me.mnuViewAuto.Checked = True
        Me.mnuViewAuto.Index = 0
        Me.mnuViewAuto.RadioCheck = True
        Me.mnuViewAuto.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.mnuViewAuto.Text = "&Automatic"
        '
        'mnuViewText
        '
        Me.mnuViewText.Index = 1
        Me.mnuViewText.RadioCheck = True
        Me.mnuViewText.Shortcut = System.Windows.Forms.Shortcut.F7
        Me.mnuViewText.Text = "&Text"
        '
        'mnuImage
        '
        Me.mnuImage.Index = 2
        Me.mnuImage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImageReflex, Me.mnuImageRotate, Me.mnuImageZoom})
        Me.mnuImage.Text = "&Image"
        '
        'mnuImageReflex
        '
        Me.mnuImageReflex.Index = 0
        Me.mnuImageReflex.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImageReflexVert, Me.mnuImageReflexOrizz})
        Me.mnuImageReflex.Text = "&Mirror"
        '
        'mnuImageReflexVert
        '
        Me.mnuImageReflexVert.Index = 0
        Me.mnuImageReflexVert.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        Me.mnuImageReflexVert.Text = "&Flip"
        '
        'mnuImageReflexOrizz
        '
        Me.mnuImageReflexOrizz.Index = 1
        Me.mnuImageReflexOrizz.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuImageReflexOrizz.Text = "&Mirror"
        '
        'mnuImageRotate
        '
        Me.mnuImageRotate.Index = 1
        Me.mnuImageRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImageRotate270, Me.mnuImageRotate90})
        Me.mnuImageRotate.Text = "&Rotate"
        '
        'mnuImageRotate270
        '
        Me.mnuImageRotate270.Index = 0
        Me.mnuImageRotate270.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuImageRotate270.Text = "&Right 90 deg"
        '
        'mnuImageRotate90
        '
        Me.mnuImageRotate90.Index = 1
        Me.mnuImageRotate90.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuImageRotate90.Text = "&Left 90 deg"
        '
        'mnuImageZoom
        '
        Me.mnuImageZoom.Index = 2
        Me.mnuImageZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuImageZoomIngr, Me.mnuImageZoomRid})
        Me.mnuImageZoom.Text = "&Zoom"
        '
        'mnuImageZoomIngr
        '
        Me.mnuImageZoomIngr.Index = 0
        Me.mnuImageZoomIngr.Text = "Zoom &In"
        '
        'mnuImageZoomRid
        '
        Me.mnuImageZoomRid.Index = 1
        Me.mnuImageZoomRid.Text = "Zoom &Out"
        '
        'mnuText
        '
        Me.mnuText.Index = 3
        Me.mnuText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextFind, Me.mnuTextFindNext})
        Me.mnuText.Text = "&Text"
        '
        'mnuTextFind
        '
        Me.mnuTextFind.Index = 0
        Me.mnuTextFind.Shortcut = System.Windows.Forms.Shortcut.CtrlF3
        Me.mnuTextFind.Text = "&Find..."
        '
        'mnuTextFindNext
        '
        Me.mnuTextFindNext.Index = 1
        Me.mnuTextFindNext.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuTextFindNext.Text = "&Find Next"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpGuide, Me.mnuHelpInfo})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpGuide
        '
        Me.mnuHelpGuide.Index = 0
        Me.mnuHelpGuide.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpGuide.Text = "&Usage"
        '
        'mnuHelpInfo
        '
        Me.mnuHelpInfo.Index = 1
        Me.mnuHelpInfo.Text = "&About"
        '
        'mnuRegister
        '
        Me.mnuRegister.Enabled = False
        Me.mnuRegister.Index = 5
        Me.mnuRegister.Text = "&Registra"
        Me.mnuRegister.Visible = False
        '
        'pnlView
        '
        Me.pnlView.Controls.Add(Me.wmpMain)
        Me.pnlView.Controls.Add(Me.pnlPicture)
        Me.pnlView.Controls.Add(Me.rtfText)
        Me.pnlView.Controls.Add(Me.lblError)
        Me.pnlView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlView.DockPadding.All = 3
        Me.pnlView.Location = New System.Drawing.Point(0, 67)
        Me.pnlView.Name = "pnlView"
        Me.pnlView.Size = New System.Drawing.Size(381, 224)
        Me.pnlView.TabIndex = 42
        '
        'wmpMain
        '
        Me.wmpMain.ContainingControl = Me
        Me.wmpMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.wmpMain.Location = New System.Drawing.Point(3, 3)
        Me.wmpMain.Name = "wmpMain"
        Me.wmpMain.OcxState = CType(resources.GetObject("wmpMain.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmpMain.Size = New System.Drawing.Size(375, 77)
        Me.wmpMain.TabIndex = 43
        '
        'pnlPicture
        '
        Me.pnlPicture.Controls.Add(Me.pnlPictureManagement)
        Me.pnlPicture.Controls.Add(Me.picPicture)
        Me.pnlPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPicture.Location = New System.Drawing.Point(3, 3)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(375, 218)
        Me.pnlPicture.TabIndex = 46
        Me.pnlPicture.Visible = False
        '
        'pnlPictureManagement
        '
        Me.pnlPictureManagement.Controls.Add(Me.lblZoom)
        Me.pnlPictureManagement.Controls.Add(Me.cmbZoom)
        Me.pnlPictureManagement.Controls.Add(Me.tbRotate)
        Me.pnlPictureManagement.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPictureManagement.Location = New System.Drawing.Point(0, 0)
        Me.pnlPictureManagement.Name = "pnlPictureManagement"
        Me.pnlPictureManagement.Size = New System.Drawing.Size(375, 56)
        Me.pnlPictureManagement.TabIndex = 42
        '
        'lblZoom
        '
        Me.lblZoom.AutoSize = True
        Me.lblZoom.Location = New System.Drawing.Point(96, 16)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(36, 16)
        Me.lblZoom.TabIndex = 2
        Me.lblZoom.Text = "Zoom:"
        '
        'cmbZoom
        '
        Me.cmbZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZoom.Location = New System.Drawing.Point(136, 16)
        Me.cmbZoom.Name = "cmbZoom"
        Me.cmbZoom.Size = New System.Drawing.Size(64, 21)
        Me.cmbZoom.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbZoom, "Zoom %")
        '
        'tbRotate
        '
        Me.tbRotate.LargeChange = 1
        Me.tbRotate.Location = New System.Drawing.Point(8, 8)
        Me.tbRotate.Maximum = 4
        Me.tbRotate.Name = "tbRotate"
        Me.tbRotate.Size = New System.Drawing.Size(80, 45)
        Me.tbRotate.TabIndex = 0
        Me.tbRotate.Value = 2
        '
        'picPicture
        '
        Me.picPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPicture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPicture.Location = New System.Drawing.Point(0, 0)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(375, 218)
        Me.picPicture.TabIndex = 41
        Me.picPicture.TabStop = False
        '
        'rtfText
        '
        Me.rtfText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfText.Location = New System.Drawing.Point(3, 3)
        Me.rtfText.Name = "rtfText"
        Me.rtfText.ReadOnly = True
        Me.rtfText.Size = New System.Drawing.Size(375, 218)
        Me.rtfText.TabIndex = 42
        Me.rtfText.Text = ""
        Me.rtfText.Visible = False
        '
        'lblError
        '
        Me.lblError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblError.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblError.Location = New System.Drawing.Point(3, 3)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(375, 218)
        Me.lblError.TabIndex = 44
        Me.lblError.Text = "Error"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblError.Visible = False
        '
        'pnlPath
        '
        Me.pnlPath.Controls.Add(Me.Splitter3)
        Me.pnlPath.Controls.Add(Me.txtPath)
        Me.pnlPath.Controls.Add(Me.cmbLang)
        Me.pnlPath.Controls.Add(Me.lblPath)
        Me.pnlPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPath.DockPadding.All = 5
        Me.pnlPath.Location = New System.Drawing.Point(0, 0)
        Me.pnlPath.Name = "pnlPath"
        Me.pnlPath.Size = New System.Drawing.Size(656, 32)
        Me.pnlPath.TabIndex = 45
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter3.Location = New System.Drawing.Point(552, 5)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 22)
        Me.Splitter3.TabIndex = 3
        Me.Splitter3.TabStop = False
        '
        'txtPath
        '
        Me.txtPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPath.Location = New System.Drawing.Point(32, 5)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(523, 20)
        Me.txtPath.TabIndex = 1
        Me.txtPath.Text = ""
        '
        'cmbLang
        '
        Me.cmbLang.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmbLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLang.Location = New System.Drawing.Point(555, 5)
        Me.cmbLang.Name = "cmbLang"
        Me.cmbLang.Size = New System.Drawing.Size(96, 21)
        Me.cmbLang.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbLang, "Change Language")
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPath.Location = New System.Drawing.Point(5, 5)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(27, 16)
        Me.lblPath.TabIndex = 0
        Me.lblPath.Text = "&Path"
        Me.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtScroll
        '
        Me.txtScroll.Enabled = False
        Me.txtScroll.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtScroll.Location = New System.Drawing.Point(176, 8)
        Me.txtScroll.Maximum = New Decimal(New Integer() {64767, 0, 0, 0})
        Me.txtScroll.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtScroll.Name = "txtScroll"
        Me.txtScroll.Size = New System.Drawing.Size(56, 20)
        Me.txtScroll.TabIndex = 7
        Me.txtScroll.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.txtScroll, "Interval between one file and the next (in ms)")
        Me.txtScroll.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'chkScroll
        '
        Me.chkScroll.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkScroll.Enabled = False
        Me.chkScroll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkScroll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkScroll.Location = New System.Drawing.Point(136, 8)
        Me.chkScroll.Name = "chkScroll"
        Me.chkScroll.Size = New System.Drawing.Size(40, 24)
        Me.chkScroll.TabIndex = 6
        Me.chkScroll.Text = "&Scroll"
        Me.chkScroll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tlpFiles.SetToolTip(Me.chkScroll, "Start/Stop the files scroll")
        '
        'Splitter1
        '
        Me.Splitter1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter1.Location = New System.Drawing.Point(272, 32)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 291)
        Me.Splitter1.TabIndex = 52
        Me.Splitter1.TabStop = False
        '
        'pnlFiles
        '
        Me.pnlFiles.Controls.Add(Me.tabFiles)
        Me.pnlFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFiles.DockPadding.Left = 5
        Me.pnlFiles.Location = New System.Drawing.Point(24, 32)
        Me.pnlFiles.Name = "pnlFiles"
        Me.pnlFiles.Size = New System.Drawing.Size(248, 291)
        Me.pnlFiles.TabIndex = 53
        '
        'tabFiles
        '
        Me.tabFiles.Controls.Add(Me.TabFB)
        Me.tabFiles.Controls.Add(Me.TabDAD)
        Me.tabFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabFiles.HotTrack = True
        Me.tabFiles.ItemSize = New System.Drawing.Size(82, 18)
        Me.tabFiles.Location = New System.Drawing.Point(5, 0)
        Me.tabFiles.Name = "tabFiles"
        Me.tabFiles.SelectedIndex = 0
        Me.tabFiles.Size = New System.Drawing.Size(243, 291)
        Me.tabFiles.TabIndex = 9
        '
        'TabFB
        '
        Me.TabFB.Controls.Add(Me.pnlPathFiles)
        Me.TabFB.Controls.Add(Me.Splitter2)
        Me.TabFB.Controls.Add(Me.pnlPathDirs)
        Me.TabFB.DockPadding.All = 3
        Me.TabFB.Location = New System.Drawing.Point(4, 22)
        Me.TabFB.Name = "TabFB"
        Me.TabFB.Size = New System.Drawing.Size(235, 265)
        Me.TabFB.TabIndex = 1
        Me.TabFB.Text = "File Browser"
        '
        'pnlPathFiles
        '
        Me.pnlPathFiles.Controls.Add(Me.fleFiles)
        Me.pnlPathFiles.Controls.Add(Me.txtJolly)
        Me.pnlPathFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPathFiles.Location = New System.Drawing.Point(123, 3)
        Me.pnlPathFiles.Name = "pnlPathFiles"
        Me.pnlPathFiles.Size = New System.Drawing.Size(109, 259)
        Me.pnlPathFiles.TabIndex = 6
        '
        'fleFiles
        '
        Me.fleFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fleFiles.Location = New System.Drawing.Point(0, 20)
        Me.fleFiles.Name = "fleFiles"
        Me.fleFiles.Pattern = "*.*"
        Me.fleFiles.Size = New System.Drawing.Size(109, 238)
        Me.fleFiles.TabIndex = 1
        '
        'txtJolly
        '
        Me.txtJolly.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtJolly.Location = New System.Drawing.Point(0, 0)
        Me.txtJolly.Name = "txtJolly"
        Me.txtJolly.Size = New System.Drawing.Size(109, 20)
        Me.txtJolly.TabIndex = 0
        Me.txtJolly.Text = "*.*"
        '
        'Splitter2
        '
        Me.Splitter2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter2.Location = New System.Drawing.Point(120, 3)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 259)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'pnlPathDirs
        '
        Me.pnlPathDirs.Controls.Add(Me.dirDirs)
        Me.pnlPathDirs.Controls.Add(Me.drvDrives)
        Me.pnlPathDirs.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPathDirs.Location = New System.Drawing.Point(3, 3)
        Me.pnlPathDirs.Name = "pnlPathDirs"
        Me.pnlPathDirs.Size = New System.Drawing.Size(117, 259)
        Me.pnlPathDirs.TabIndex = 5
        '
        'dirDirs
        '
        Me.dirDirs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dirDirs.IntegralHeight = False
        Me.dirDirs.Location = New System.Drawing.Point(0, 21)
        Me.dirDirs.Name = "dirDirs"
        Me.dirDirs.Size = New System.Drawing.Size(117, 238)
        Me.dirDirs.TabIndex = 1
        '
        'drvDrives
        '
        Me.drvDrives.Dock = System.Windows.Forms.DockStyle.Top
        Me.drvDrives.Location = New System.Drawing.Point(0, 0)
        Me.drvDrives.Name = "drvDrives"
        Me.drvDrives.Size = New System.Drawing.Size(117, 21)
        Me.drvDrives.TabIndex = 0
        '
        'TabDAD
        '
        Me.TabDAD.Controls.Add(Me.lstFiles)
        Me.TabDAD.Controls.Add(Me.pnlFilesControl)
        Me.TabDAD.Location = New System.Drawing.Point(4, 22)
        Me.TabDAD.Name = "TabDAD"
        Me.TabDAD.Size = New System.Drawing.Size(235, 265)
        Me.TabDAD.TabIndex = 0
        Me.TabDAD.Text = "Drag and Drop"
        '
        'lstFiles
        '
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.Location = New System.Drawing.Point(0, 40)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(235, 225)
        Me.lstFiles.TabIndex = 10
        '
        'pnlFilesControl
        '
        Me.pnlFilesControl.Controls.Add(Me.chkExplore)
        Me.pnlFilesControl.Controls.Add(Me.txtScroll)
        Me.pnlFilesControl.Controls.Add(Me.chkScroll)
        Me.pnlFilesControl.Controls.Add(Me.btnDelete)
        Me.pnlFilesControl.Controls.Add(Me.btnDown)
        Me.pnlFilesControl.Controls.Add(Me.btnUp)
        Me.pnlFilesControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilesControl.Location = New System.Drawing.Point(0, 0)
        Me.pnlFilesControl.Name = "pnlFilesControl"
        Me.pnlFilesControl.Size = New System.Drawing.Size(235, 40)
        Me.pnlFilesControl.TabIndex = 9
        '
        'chkExplore
        '
        Me.chkExplore.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkExplore.Checked = True
        Me.chkExplore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExplore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExplore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkExplore.Location = New System.Drawing.Point(192, 8)
        Me.chkExplore.Name = "chkExplore"
        Me.chkExplore.Size = New System.Drawing.Size(104, 32)
        Me.chkExplore.TabIndex = 12
        Me.chkExplore.Text = "Enable Exploration"
        Me.chkExplore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tlpFiles.SetToolTip(Me.chkExplore, "Enable/Disable files exploring")
        Me.chkExplore.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(88, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(40, 24)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Del"
        Me.tlpFiles.SetToolTip(Me.btnDelete, "Remove the selected file from the list")
        '
        'btnDown
        '
        Me.btnDown.Enabled = False
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDown.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDown.Location = New System.Drawing.Point(48, 8)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(40, 24)
        Me.btnDown.TabIndex = 4
        Me.btnDown.Text = "&Dn"
        Me.tlpFiles.SetToolTip(Me.btnDown, "Move down the selected file")
        '
        'btnUp
        '
        Me.btnUp.Enabled = False
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUp.Location = New System.Drawing.Point(8, 8)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(40, 24)
        Me.btnUp.TabIndex = 3
        Me.btnUp.Text = "&Up"
        Me.tlpFiles.SetToolTip(Me.btnUp, "Move up the selected file")
        '
        'tlpFiles
        '
        Me.tlpFiles.AutoPopDelay = 10000
        Me.tlpFiles.InitialDelay = 500
        Me.tlpFiles.ReshowDelay = 250
        Me.tlpFiles.ShowAlways = True
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.pnlView)
        Me.pnlRight.Controls.Add(Me.Splitter4)
        Me.pnlRight.Controls.Add(Me.pnlIcons)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(275, 32)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(381, 291)
        Me.pnlRight.TabIndex = 55
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 64)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(381, 3)
        Me.Splitter4.TabIndex = 50
        Me.Splitter4.TabStop = False
        '
        'pnlIcons
        '
        Me.pnlIcons.Controls.Add(Me.lstIcons)
        Me.pnlIcons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIcons.DockPadding.All = 3
        Me.pnlIcons.Location = New System.Drawing.Point(0, 0)
        Me.pnlIcons.Name = "pnlIcons"
        Me.pnlIcons.Size = New System.Drawing.Size(381, 64)
        Me.pnlIcons.TabIndex = 51
        '
        'lstIcons
        '
        Me.lstIcons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstIcons.Location = New System.Drawing.Point(3, 3)
        Me.lstIcons.Name = "lstIcons"
        Me.lstIcons.Size = New System.Drawing.Size(375, 58)
        Me.lstIcons.SmallImageList = Me.lstImgIcons
        Me.lstIcons.StateImageList = Me.lstImgIcons
        Me.lstIcons.TabIndex = 49
        '
        'lstImgIcons
        '
        Me.lstImgIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImgIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'picBall
        '
        Me.picBall.Image = CType(resources.GetObject("picBall.Image"), System.Drawing.Image)
        Me.picBall.Location = New System.Drawing.Point(8, 328)
        Me.picBall.Name = "picBall"
        Me.picBall.Size = New System.Drawing.Size(8, 8)
        Me.picBall.TabIndex = 56
        Me.picBall.TabStop = False
        Me.picBall.Visible = False
        '
        'tmrLoadingBall
        '
        Me.tmrLoadingBall.Enabled = True
        Me.tmrLoadingBall.Interval = 50
        '
        'chkShowFiles
        '
        Me.chkShowFiles.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkShowFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkShowFiles.Image = CType(resources.GetObject("chkShowFiles.Image"), System.Drawing.Image)
        Me.chkShowFiles.Location = New System.Drawing.Point(0, 32)
        Me.chkShowFiles.Name = "chkShowFiles"
        Me.chkShowFiles.Size = New System.Drawing.Size(24, 291)
        Me.chkShowFiles.TabIndex = 57
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 345)
        Me.Controls.Add(Me.picBall)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlFiles)
        Me.Controls.Add(Me.chkShowFiles)
        Me.Controls.Add(Me.pnlPath)
        Me.Controls.Add(Me.sbStatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.mmMenu
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fenrara FileXplorer 5 |Elektron Version"
        CType(Me.StatusBarPanelLoading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlView.ResumeLayout(False)
        CType(Me.wmpMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPicture.ResumeLayout(False)
        Me.pnlPictureManagement.ResumeLayout(False)
        CType(Me.tbRotate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPath.ResumeLayout(False)
        CType(Me.txtScroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiles.ResumeLayout(False)
        Me.tabFiles.ResumeLayout(False)
        Me.TabFB.ResumeLayout(False)
        Me.pnlPathFiles.ResumeLayout(False)
        Me.pnlPathDirs.ResumeLayout(False)
        Me.TabDAD.ResumeLayout(False)
        Me.pnlFilesControl.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlIcons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
