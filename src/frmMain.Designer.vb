Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picOriginal As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picNew As System.Windows.Forms.PictureBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSaveImage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileLoadImage As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditCopytoClipboard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditSelectFont As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditDefaultSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWatermark As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWatermarkWatermarkColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWatermarkShadowColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWatermarkApplyWatermark As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImageOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUndo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRotate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRotateLeft As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRotateRight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFlipHorizontally As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFlipVertically As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmboss As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSharpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSmooth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDiffuse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents lblWatermarkAlphaValue As System.Windows.Forms.Label
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents Separator00 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator02 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrLoad As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator04 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator06 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator07 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrApplyWatermark As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator09 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrWatermarkColor As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrShadowColor As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDefaultSettings As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrFont As System.Windows.Forms.ToolBarButton
    Friend WithEvents Separator17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HSYValue As System.Windows.Forms.HScrollBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HSXValue As System.Windows.Forms.HScrollBar
    Friend WithEvents lblXLocation As System.Windows.Forms.Label
    Friend WithEvents lblYLocation As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HSShadowAlpha As System.Windows.Forms.HScrollBar
    Friend WithEvents lblShadowAlphaValue As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents HSWatermarkAlpha As System.Windows.Forms.HScrollBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents pnlOrignal As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlSize As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlColorDepth As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlImageRes As System.Windows.Forms.StatusBarPanel
    Friend WithEvents rad3D As System.Windows.Forms.RadioButton
    Friend WithEvents radDropShadow As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents tmrOne As System.Windows.Forms.Timer
    Friend WithEvents dlgFont1 As System.Windows.Forms.FontDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.lblFont = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picOriginal = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.picNew = New System.Windows.Forms.PictureBox
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveImage = New System.Windows.Forms.MenuItem
        Me.mnuFileLoadImage = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuEditCopytoClipboard = New System.Windows.Forms.MenuItem
        Me.mnuEditSelectFont = New System.Windows.Forms.MenuItem
        Me.mnuEditDefaultSettings = New System.Windows.Forms.MenuItem
        Me.mnuWatermark = New System.Windows.Forms.MenuItem
        Me.mnuWatermarkWatermarkColor = New System.Windows.Forms.MenuItem
        Me.mnuWatermarkShadowColor = New System.Windows.Forms.MenuItem
        Me.mnuWatermarkApplyWatermark = New System.Windows.Forms.MenuItem
        Me.mnuImageOptions = New System.Windows.Forms.MenuItem
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuRotate = New System.Windows.Forms.MenuItem
        Me.mnuRotateLeft = New System.Windows.Forms.MenuItem
        Me.mnuRotateRight = New System.Windows.Forms.MenuItem
        Me.mnuFlipHorizontally = New System.Windows.Forms.MenuItem
        Me.mnuFlipVertically = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuEmboss = New System.Windows.Forms.MenuItem
        Me.mnuSharpen = New System.Windows.Forms.MenuItem
        Me.mnuSmooth = New System.Windows.Forms.MenuItem
        Me.mnuDiffuse = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.lblWatermarkAlphaValue = New System.Windows.Forms.Label
        Me.btnDefault = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.Separator00 = New System.Windows.Forms.ToolBarButton
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.Separator02 = New System.Windows.Forms.ToolBarButton
        Me.tbrLoad = New System.Windows.Forms.ToolBarButton
        Me.Separator04 = New System.Windows.Forms.ToolBarButton
        Me.tbrCopy = New System.Windows.Forms.ToolBarButton
        Me.Separator06 = New System.Windows.Forms.ToolBarButton
        Me.Separator07 = New System.Windows.Forms.ToolBarButton
        Me.tbrApplyWatermark = New System.Windows.Forms.ToolBarButton
        Me.Separator09 = New System.Windows.Forms.ToolBarButton
        Me.tbrWatermarkColor = New System.Windows.Forms.ToolBarButton
        Me.Separator11 = New System.Windows.Forms.ToolBarButton
        Me.tbrShadowColor = New System.Windows.Forms.ToolBarButton
        Me.Separator13 = New System.Windows.Forms.ToolBarButton
        Me.tbrDefaultSettings = New System.Windows.Forms.ToolBarButton
        Me.Separator15 = New System.Windows.Forms.ToolBarButton
        Me.tbrFont = New System.Windows.Forms.ToolBarButton
        Me.Separator17 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.HSYValue = New System.Windows.Forms.HScrollBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.HSXValue = New System.Windows.Forms.HScrollBar
        Me.lblXLocation = New System.Windows.Forms.Label
        Me.lblYLocation = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.HSShadowAlpha = New System.Windows.Forms.HScrollBar
        Me.lblShadowAlphaValue = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.HSWatermarkAlpha = New System.Windows.Forms.HScrollBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.pnlOrignal = New System.Windows.Forms.StatusBarPanel
        Me.pnlSize = New System.Windows.Forms.StatusBarPanel
        Me.pnlColorDepth = New System.Windows.Forms.StatusBarPanel
        Me.pnlImageRes = New System.Windows.Forms.StatusBarPanel
        Me.rad3D = New System.Windows.Forms.RadioButton
        Me.radDropShadow = New System.Windows.Forms.RadioButton
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.tmrOne = New System.Windows.Forms.Timer(Me.components)
        Me.dlgFont1 = New System.Windows.Forms.FontDialog
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pnlOrignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlColorDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlImageRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInput
        '
        Me.txtInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput.Location = New System.Drawing.Point(16, 56)
        Me.txtInput.Multiline = True
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(256, 48)
        Me.txtInput.TabIndex = 2
        Me.txtInput.Text = "Enter Text Here..."
        '
        'lblFont
        '
        Me.lblFont.BackColor = System.Drawing.Color.Black
        Me.lblFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.White
        Me.lblFont.Location = New System.Drawing.Point(216, 112)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(80, 24)
        Me.lblFont.TabIndex = 9
        Me.lblFont.Text = "Label1"
        Me.lblFont.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.picOriginal)
        Me.Panel1.Location = New System.Drawing.Point(17, 136)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 272)
        Me.Panel1.TabIndex = 10
        '
        'picOriginal
        '
        Me.picOriginal.Location = New System.Drawing.Point(0, 0)
        Me.picOriginal.Name = "picOriginal"
        Me.picOriginal.Size = New System.Drawing.Size(312, 344)
        Me.picOriginal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOriginal.TabIndex = 11
        Me.picOriginal.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picOriginal, "Left click and drag")
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.picNew)
        Me.Panel2.Location = New System.Drawing.Point(410, 136)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(375, 272)
        Me.Panel2.TabIndex = 11
        '
        'picNew
        '
        Me.picNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.picNew.Location = New System.Drawing.Point(0, 0)
        Me.picNew.Name = "picNew"
        Me.picNew.Size = New System.Drawing.Size(288, 344)
        Me.picNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNew.TabIndex = 12
        Me.picNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picNew, "Left click and drag")
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuWatermark, Me.mnuImageOptions, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileSaveImage, Me.mnuFileLoadImage, Me.mnuFileExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFileSaveImage
        '
        Me.mnuFileSaveImage.Index = 0
        Me.mnuFileSaveImage.Text = "&Save Image"
        '
        'mnuFileLoadImage
        '
        Me.mnuFileLoadImage.Index = 1
        Me.mnuFileLoadImage.Text = "&Load Image"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 2
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditCopytoClipboard, Me.mnuEditSelectFont, Me.mnuEditDefaultSettings})
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEditCopytoClipboard
        '
        Me.mnuEditCopytoClipboard.Index = 0
        Me.mnuEditCopytoClipboard.Text = "&Copy to Clipboard"
        '
        'mnuEditSelectFont
        '
        Me.mnuEditSelectFont.Index = 1
        Me.mnuEditSelectFont.Text = "&Select Font"
        '
        'mnuEditDefaultSettings
        '
        Me.mnuEditDefaultSettings.Index = 2
        Me.mnuEditDefaultSettings.Text = "&Default Settings"
        '
        'mnuWatermark
        '
        Me.mnuWatermark.Index = 2
        Me.mnuWatermark.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWatermarkWatermarkColor, Me.mnuWatermarkShadowColor, Me.mnuWatermarkApplyWatermark})
        Me.mnuWatermark.Text = "&Watermark"
        '
        'mnuWatermarkWatermarkColor
        '
        Me.mnuWatermarkWatermarkColor.Index = 0
        Me.mnuWatermarkWatermarkColor.Text = "Water&mark Color"
        '
        'mnuWatermarkShadowColor
        '
        Me.mnuWatermarkShadowColor.Index = 1
        Me.mnuWatermarkShadowColor.Text = "&Shadow Color"
        '
        'mnuWatermarkApplyWatermark
        '
        Me.mnuWatermarkApplyWatermark.Index = 2
        Me.mnuWatermarkApplyWatermark.Text = "&Apply Watermark"
        '
        'mnuImageOptions
        '
        Me.mnuImageOptions.Index = 3
        Me.mnuImageOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.MenuItem2, Me.mnuRotate, Me.MenuItem14})
        Me.mnuImageOptions.Text = "&Image Options"
        '
        'mnuUndo
        '
        Me.mnuUndo.Enabled = False
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Text = "&Undo"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuRotate
        '
        Me.mnuRotate.Index = 2
        Me.mnuRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRotateLeft, Me.mnuRotateRight, Me.mnuFlipHorizontally, Me.mnuFlipVertically})
        Me.mnuRotate.Text = "Rotate"
        '
        'mnuRotateLeft
        '
        Me.mnuRotateLeft.Index = 0
        Me.mnuRotateLeft.Text = "Rotate &Left"
        '
        'mnuRotateRight
        '
        Me.mnuRotateRight.Index = 1
        Me.mnuRotateRight.Text = "Rotate &Right"
        '
        'mnuFlipHorizontally
        '
        Me.mnuFlipHorizontally.Index = 2
        Me.mnuFlipHorizontally.Text = "Flip &Horizontally"
        '
        'mnuFlipVertically
        '
        Me.mnuFlipVertically.Index = 3
        Me.mnuFlipVertically.Text = "Flip &Vertically"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmboss, Me.mnuSharpen, Me.mnuSmooth, Me.mnuDiffuse})
        Me.MenuItem14.Text = "Effects"
        '
        'mnuEmboss
        '
        Me.mnuEmboss.Index = 0
        Me.mnuEmboss.Text = "&Emboss"
        '
        'mnuSharpen
        '
        Me.mnuSharpen.Index = 1
        Me.mnuSharpen.Text = "&Sharpen"
        '
        'mnuSmooth
        '
        Me.mnuSmooth.Index = 2
        Me.mnuSmooth.Text = "&Smooth"
        '
        'mnuDiffuse
        '
        Me.mnuDiffuse.Index = 3
        Me.mnuDiffuse.Text = "&Diffuse"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "&About"
        '
        'lblWatermarkAlphaValue
        '
        Me.lblWatermarkAlphaValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWatermarkAlphaValue.Location = New System.Drawing.Point(208, 16)
        Me.lblWatermarkAlphaValue.Name = "lblWatermarkAlphaValue"
        Me.lblWatermarkAlphaValue.Size = New System.Drawing.Size(32, 16)
        Me.lblWatermarkAlphaValue.TabIndex = 17
        Me.lblWatermarkAlphaValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDefault
        '
        Me.btnDefault.Location = New System.Drawing.Point(616, 448)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(128, 24)
        Me.btnDefault.TabIndex = 18
        Me.btnDefault.Text = "&Default Settings"
        Me.ToolTip1.SetToolTip(Me.btnDefault, "Default Settings")
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.Separator00, Me.tbrSave, Me.Separator02, Me.tbrLoad, Me.Separator04, Me.tbrCopy, Me.Separator06, Me.Separator07, Me.tbrApplyWatermark, Me.Separator09, Me.tbrWatermarkColor, Me.Separator11, Me.tbrShadowColor, Me.Separator13, Me.tbrDefaultSettings, Me.Separator15, Me.tbrFont, Me.Separator17})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(25, 25)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(802, 43)
        Me.ToolBar1.TabIndex = 19
        '
        'Separator00
        '
        Me.Separator00.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Text = "Save Image"
        Me.tbrSave.ToolTipText = "Save Image"
        '
        'Separator02
        '
        Me.Separator02.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrLoad
        '
        Me.tbrLoad.ImageIndex = 1
        Me.tbrLoad.Text = "Load Image"
        Me.tbrLoad.ToolTipText = "Load Image"
        '
        'Separator04
        '
        Me.Separator04.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrCopy
        '
        Me.tbrCopy.ImageIndex = 2
        Me.tbrCopy.Text = "Copy to Clipboard"
        Me.tbrCopy.ToolTipText = "Copy to clipboard"
        '
        'Separator06
        '
        Me.Separator06.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Separator07
        '
        Me.Separator07.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrApplyWatermark
        '
        Me.tbrApplyWatermark.ImageIndex = 6
        Me.tbrApplyWatermark.Text = "Apply Watermark"
        Me.tbrApplyWatermark.ToolTipText = "Apply Watermark"
        '
        'Separator09
        '
        Me.Separator09.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrWatermarkColor
        '
        Me.tbrWatermarkColor.ImageIndex = 3
        Me.tbrWatermarkColor.Text = "Watermark Color"
        Me.tbrWatermarkColor.ToolTipText = "Watermark Color"
        '
        'Separator11
        '
        Me.Separator11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrShadowColor
        '
        Me.tbrShadowColor.ImageIndex = 4
        Me.tbrShadowColor.Text = "Shadow Color"
        Me.tbrShadowColor.ToolTipText = "Shadow Color"
        '
        'Separator13
        '
        Me.Separator13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrDefaultSettings
        '
        Me.tbrDefaultSettings.ImageIndex = 5
        Me.tbrDefaultSettings.Text = "Default Settings"
        Me.tbrDefaultSettings.ToolTipText = "Default Settings"
        '
        'Separator15
        '
        Me.Separator15.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbrFont
        '
        Me.tbrFont.ImageIndex = 1
        Me.tbrFont.Text = "Select Font"
        Me.tbrFont.ToolTipText = "Select Font"
        '
        'Separator17
        '
        Me.Separator17.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(280, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Original Image"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(672, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Watermarked Image"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.HSYValue)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.HSXValue)
        Me.GroupBox1.Controls.Add(Me.lblXLocation)
        Me.GroupBox1.Controls.Add(Me.lblYLocation)
        Me.GroupBox1.Location = New System.Drawing.Point(280, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 64)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Text Position"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Y- Position"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HSYValue
        '
        Me.HSYValue.LargeChange = 5
        Me.HSYValue.Location = New System.Drawing.Point(120, 40)
        Me.HSYValue.Name = "HSYValue"
        Me.HSYValue.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "X - Position"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HSXValue
        '
        Me.HSXValue.LargeChange = 5
        Me.HSXValue.Location = New System.Drawing.Point(120, 16)
        Me.HSXValue.Name = "HSXValue"
        Me.HSXValue.TabIndex = 29
        '
        'lblXLocation
        '
        Me.lblXLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblXLocation.Location = New System.Drawing.Point(208, 16)
        Me.lblXLocation.Name = "lblXLocation"
        Me.lblXLocation.Size = New System.Drawing.Size(32, 16)
        Me.lblXLocation.TabIndex = 27
        Me.lblXLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYLocation
        '
        Me.lblYLocation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYLocation.Location = New System.Drawing.Point(208, 40)
        Me.lblYLocation.Name = "lblYLocation"
        Me.lblYLocation.Size = New System.Drawing.Size(32, 16)
        Me.lblYLocation.TabIndex = 28
        Me.lblYLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.HSShadowAlpha)
        Me.GroupBox2.Controls.Add(Me.lblShadowAlphaValue)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.HSWatermarkAlpha)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblWatermarkAlphaValue)
        Me.GroupBox2.Location = New System.Drawing.Point(536, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 64)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Brightness"
        '
        'HSShadowAlpha
        '
        Me.HSShadowAlpha.LargeChange = 5
        Me.HSShadowAlpha.Location = New System.Drawing.Point(120, 40)
        Me.HSShadowAlpha.Maximum = 259
        Me.HSShadowAlpha.Name = "HSShadowAlpha"
        Me.HSShadowAlpha.TabIndex = 28
        Me.HSShadowAlpha.Value = 55
        '
        'lblShadowAlphaValue
        '
        Me.lblShadowAlphaValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShadowAlphaValue.Location = New System.Drawing.Point(208, 40)
        Me.lblShadowAlphaValue.Name = "lblShadowAlphaValue"
        Me.lblShadowAlphaValue.Size = New System.Drawing.Size(32, 16)
        Me.lblShadowAlphaValue.TabIndex = 27
        Me.lblShadowAlphaValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Shadow Color"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HSWatermarkAlpha
        '
        Me.HSWatermarkAlpha.LargeChange = 5
        Me.HSWatermarkAlpha.Location = New System.Drawing.Point(120, 16)
        Me.HSWatermarkAlpha.Maximum = 259
        Me.HSWatermarkAlpha.Name = "HSWatermarkAlpha"
        Me.HSWatermarkAlpha.TabIndex = 25
        Me.HSWatermarkAlpha.Value = 55
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Watermark Color"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 411)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlOrignal, Me.pnlSize, Me.pnlColorDepth, Me.pnlImageRes})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(802, 22)
        Me.StatusBar1.TabIndex = 25
        '
        'pnlOrignal
        '
        Me.pnlOrignal.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlOrignal.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlOrignal.Text = "Original Image Values:"
        Me.pnlOrignal.Width = 129
        '
        'pnlSize
        '
        Me.pnlSize.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlSize.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlSize.ToolTipText = "Image Size"
        Me.pnlSize.Width = 10
        '
        'pnlColorDepth
        '
        Me.pnlColorDepth.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlColorDepth.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlColorDepth.ToolTipText = "Color Depth"
        Me.pnlColorDepth.Width = 10
        '
        'pnlImageRes
        '
        Me.pnlImageRes.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.pnlImageRes.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlImageRes.ToolTipText = "Image Resolution"
        Me.pnlImageRes.Width = 10
        '
        'rad3D
        '
        Me.rad3D.Checked = True
        Me.rad3D.Location = New System.Drawing.Point(424, 112)
        Me.rad3D.Name = "rad3D"
        Me.rad3D.Size = New System.Drawing.Size(40, 24)
        Me.rad3D.TabIndex = 26
        Me.rad3D.TabStop = True
        Me.rad3D.Text = "3D"
        '
        'radDropShadow
        '
        Me.radDropShadow.Location = New System.Drawing.Point(496, 112)
        Me.radDropShadow.Name = "radDropShadow"
        Me.radDropShadow.TabIndex = 27
        Me.radDropShadow.Text = "Drop Shadow"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.White
        Me.LinkLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(16, 112)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 16)
        Me.LinkLabel1.TabIndex = 28
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ZalreLin.com"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(632, 414)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(144, 15)
        Me.lblMessage.TabIndex = 29
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrOne
        '
        Me.tmrOne.Interval = 2000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(802, 433)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.radDropShadow)
        Me.Controls.Add(Me.rad3D)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblFont)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageXYZ v1.0.1 - ZalreLin Innovations"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.pnlOrignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlColorDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlImageRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
