Partial Class RuleForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RuleForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolbarNew = New System.Windows.Forms.ToolStripButton
        Me.ToolbarOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSave = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSaveAs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarSwitchControl = New System.Windows.Forms.ToolStripButton
        Me.ToolbarDownload = New System.Windows.Forms.ToolStripButton
        Me.ToolbarUpload = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarProjectContent = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarExit = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.Status1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panParent = New System.Windows.Forms.Panel
        Me.VScrollRule = New System.Windows.Forms.VScrollBar
        Me.panChild = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picRule127 = New System.Windows.Forms.PictureBox
        Me.picRule126 = New System.Windows.Forms.PictureBox
        Me.picRule125 = New System.Windows.Forms.PictureBox
        Me.picRule124 = New System.Windows.Forms.PictureBox
        Me.picRule123 = New System.Windows.Forms.PictureBox
        Me.picRule122 = New System.Windows.Forms.PictureBox
        Me.picRule121 = New System.Windows.Forms.PictureBox
        Me.picRule120 = New System.Windows.Forms.PictureBox
        Me.lblR127 = New System.Windows.Forms.Label
        Me.lblR126 = New System.Windows.Forms.Label
        Me.lblR125 = New System.Windows.Forms.Label
        Me.lblR124 = New System.Windows.Forms.Label
        Me.lblR123 = New System.Windows.Forms.Label
        Me.lblR122 = New System.Windows.Forms.Label
        Me.lblR121 = New System.Windows.Forms.Label
        Me.lblR120 = New System.Windows.Forms.Label
        Me.picRule119 = New System.Windows.Forms.PictureBox
        Me.picRule118 = New System.Windows.Forms.PictureBox
        Me.picRule117 = New System.Windows.Forms.PictureBox
        Me.picRule116 = New System.Windows.Forms.PictureBox
        Me.picRule115 = New System.Windows.Forms.PictureBox
        Me.picRule114 = New System.Windows.Forms.PictureBox
        Me.picRule113 = New System.Windows.Forms.PictureBox
        Me.picRule112 = New System.Windows.Forms.PictureBox
        Me.picRule111 = New System.Windows.Forms.PictureBox
        Me.picRule110 = New System.Windows.Forms.PictureBox
        Me.lblR119 = New System.Windows.Forms.Label
        Me.lblR118 = New System.Windows.Forms.Label
        Me.lblR117 = New System.Windows.Forms.Label
        Me.lblR116 = New System.Windows.Forms.Label
        Me.lblR115 = New System.Windows.Forms.Label
        Me.lblR114 = New System.Windows.Forms.Label
        Me.lblR113 = New System.Windows.Forms.Label
        Me.lblR112 = New System.Windows.Forms.Label
        Me.lblR111 = New System.Windows.Forms.Label
        Me.lblR110 = New System.Windows.Forms.Label
        Me.picRule109 = New System.Windows.Forms.PictureBox
        Me.picRule108 = New System.Windows.Forms.PictureBox
        Me.picRule107 = New System.Windows.Forms.PictureBox
        Me.picRule106 = New System.Windows.Forms.PictureBox
        Me.picRule105 = New System.Windows.Forms.PictureBox
        Me.picRule104 = New System.Windows.Forms.PictureBox
        Me.picRule103 = New System.Windows.Forms.PictureBox
        Me.picRule102 = New System.Windows.Forms.PictureBox
        Me.picRule101 = New System.Windows.Forms.PictureBox
        Me.picRule100 = New System.Windows.Forms.PictureBox
        Me.lblR109 = New System.Windows.Forms.Label
        Me.lblR108 = New System.Windows.Forms.Label
        Me.lblR107 = New System.Windows.Forms.Label
        Me.lblR106 = New System.Windows.Forms.Label
        Me.lblR105 = New System.Windows.Forms.Label
        Me.lblR104 = New System.Windows.Forms.Label
        Me.lblR103 = New System.Windows.Forms.Label
        Me.lblR102 = New System.Windows.Forms.Label
        Me.lblR101 = New System.Windows.Forms.Label
        Me.lblR100 = New System.Windows.Forms.Label
        Me.picRule99 = New System.Windows.Forms.PictureBox
        Me.picRule98 = New System.Windows.Forms.PictureBox
        Me.picRule97 = New System.Windows.Forms.PictureBox
        Me.picRule96 = New System.Windows.Forms.PictureBox
        Me.picRule95 = New System.Windows.Forms.PictureBox
        Me.picRule94 = New System.Windows.Forms.PictureBox
        Me.picRule93 = New System.Windows.Forms.PictureBox
        Me.picRule92 = New System.Windows.Forms.PictureBox
        Me.picRule91 = New System.Windows.Forms.PictureBox
        Me.picRule90 = New System.Windows.Forms.PictureBox
        Me.lblR99 = New System.Windows.Forms.Label
        Me.lblR98 = New System.Windows.Forms.Label
        Me.lblR97 = New System.Windows.Forms.Label
        Me.lblR96 = New System.Windows.Forms.Label
        Me.lblR95 = New System.Windows.Forms.Label
        Me.lblR94 = New System.Windows.Forms.Label
        Me.lblR93 = New System.Windows.Forms.Label
        Me.lblR92 = New System.Windows.Forms.Label
        Me.lblR91 = New System.Windows.Forms.Label
        Me.lblR90 = New System.Windows.Forms.Label
        Me.picRule89 = New System.Windows.Forms.PictureBox
        Me.picRule88 = New System.Windows.Forms.PictureBox
        Me.picRule87 = New System.Windows.Forms.PictureBox
        Me.picRule86 = New System.Windows.Forms.PictureBox
        Me.picRule85 = New System.Windows.Forms.PictureBox
        Me.picRule84 = New System.Windows.Forms.PictureBox
        Me.picRule83 = New System.Windows.Forms.PictureBox
        Me.picRule82 = New System.Windows.Forms.PictureBox
        Me.picRule81 = New System.Windows.Forms.PictureBox
        Me.picRule80 = New System.Windows.Forms.PictureBox
        Me.lblR89 = New System.Windows.Forms.Label
        Me.lblR88 = New System.Windows.Forms.Label
        Me.lblR87 = New System.Windows.Forms.Label
        Me.lblR86 = New System.Windows.Forms.Label
        Me.lblR85 = New System.Windows.Forms.Label
        Me.lblR84 = New System.Windows.Forms.Label
        Me.lblR83 = New System.Windows.Forms.Label
        Me.lblR82 = New System.Windows.Forms.Label
        Me.lblR81 = New System.Windows.Forms.Label
        Me.lblR80 = New System.Windows.Forms.Label
        Me.picRule79 = New System.Windows.Forms.PictureBox
        Me.picRule78 = New System.Windows.Forms.PictureBox
        Me.picRule77 = New System.Windows.Forms.PictureBox
        Me.picRule76 = New System.Windows.Forms.PictureBox
        Me.picRule75 = New System.Windows.Forms.PictureBox
        Me.picRule74 = New System.Windows.Forms.PictureBox
        Me.picRule73 = New System.Windows.Forms.PictureBox
        Me.picRule72 = New System.Windows.Forms.PictureBox
        Me.picRule71 = New System.Windows.Forms.PictureBox
        Me.picRule70 = New System.Windows.Forms.PictureBox
        Me.lblR79 = New System.Windows.Forms.Label
        Me.lblR78 = New System.Windows.Forms.Label
        Me.lblR77 = New System.Windows.Forms.Label
        Me.lblR76 = New System.Windows.Forms.Label
        Me.lblR75 = New System.Windows.Forms.Label
        Me.lblR74 = New System.Windows.Forms.Label
        Me.lblR73 = New System.Windows.Forms.Label
        Me.lblR72 = New System.Windows.Forms.Label
        Me.lblR71 = New System.Windows.Forms.Label
        Me.lblR70 = New System.Windows.Forms.Label
        Me.picRule69 = New System.Windows.Forms.PictureBox
        Me.picRule68 = New System.Windows.Forms.PictureBox
        Me.picRule67 = New System.Windows.Forms.PictureBox
        Me.picRule66 = New System.Windows.Forms.PictureBox
        Me.picRule65 = New System.Windows.Forms.PictureBox
        Me.picRule64 = New System.Windows.Forms.PictureBox
        Me.picRule63 = New System.Windows.Forms.PictureBox
        Me.picRule62 = New System.Windows.Forms.PictureBox
        Me.picRule61 = New System.Windows.Forms.PictureBox
        Me.picRule60 = New System.Windows.Forms.PictureBox
        Me.lblR69 = New System.Windows.Forms.Label
        Me.lblR68 = New System.Windows.Forms.Label
        Me.lblR67 = New System.Windows.Forms.Label
        Me.lblR66 = New System.Windows.Forms.Label
        Me.lblR65 = New System.Windows.Forms.Label
        Me.lblR64 = New System.Windows.Forms.Label
        Me.lblR63 = New System.Windows.Forms.Label
        Me.lblR62 = New System.Windows.Forms.Label
        Me.lblR61 = New System.Windows.Forms.Label
        Me.lblR60 = New System.Windows.Forms.Label
        Me.picRule59 = New System.Windows.Forms.PictureBox
        Me.picRule58 = New System.Windows.Forms.PictureBox
        Me.picRule57 = New System.Windows.Forms.PictureBox
        Me.picRule56 = New System.Windows.Forms.PictureBox
        Me.picRule55 = New System.Windows.Forms.PictureBox
        Me.picRule54 = New System.Windows.Forms.PictureBox
        Me.picRule53 = New System.Windows.Forms.PictureBox
        Me.picRule52 = New System.Windows.Forms.PictureBox
        Me.picRule51 = New System.Windows.Forms.PictureBox
        Me.picRule50 = New System.Windows.Forms.PictureBox
        Me.lblR59 = New System.Windows.Forms.Label
        Me.lblR58 = New System.Windows.Forms.Label
        Me.lblR57 = New System.Windows.Forms.Label
        Me.lblR56 = New System.Windows.Forms.Label
        Me.lblR55 = New System.Windows.Forms.Label
        Me.lblR54 = New System.Windows.Forms.Label
        Me.lblR53 = New System.Windows.Forms.Label
        Me.lblR52 = New System.Windows.Forms.Label
        Me.lblR51 = New System.Windows.Forms.Label
        Me.lblR50 = New System.Windows.Forms.Label
        Me.picRule49 = New System.Windows.Forms.PictureBox
        Me.picRule48 = New System.Windows.Forms.PictureBox
        Me.picRule47 = New System.Windows.Forms.PictureBox
        Me.picRule46 = New System.Windows.Forms.PictureBox
        Me.picRule45 = New System.Windows.Forms.PictureBox
        Me.picRule44 = New System.Windows.Forms.PictureBox
        Me.picRule43 = New System.Windows.Forms.PictureBox
        Me.picRule42 = New System.Windows.Forms.PictureBox
        Me.picRule41 = New System.Windows.Forms.PictureBox
        Me.picRule40 = New System.Windows.Forms.PictureBox
        Me.lblR49 = New System.Windows.Forms.Label
        Me.lblR48 = New System.Windows.Forms.Label
        Me.lblR47 = New System.Windows.Forms.Label
        Me.lblR46 = New System.Windows.Forms.Label
        Me.lblR45 = New System.Windows.Forms.Label
        Me.lblR44 = New System.Windows.Forms.Label
        Me.lblR43 = New System.Windows.Forms.Label
        Me.lblR42 = New System.Windows.Forms.Label
        Me.lblR41 = New System.Windows.Forms.Label
        Me.lblR40 = New System.Windows.Forms.Label
        Me.picRule39 = New System.Windows.Forms.PictureBox
        Me.picRule38 = New System.Windows.Forms.PictureBox
        Me.picRule37 = New System.Windows.Forms.PictureBox
        Me.picRule36 = New System.Windows.Forms.PictureBox
        Me.picRule35 = New System.Windows.Forms.PictureBox
        Me.picRule34 = New System.Windows.Forms.PictureBox
        Me.picRule33 = New System.Windows.Forms.PictureBox
        Me.picRule32 = New System.Windows.Forms.PictureBox
        Me.picRule31 = New System.Windows.Forms.PictureBox
        Me.picRule30 = New System.Windows.Forms.PictureBox
        Me.lblR39 = New System.Windows.Forms.Label
        Me.lblR38 = New System.Windows.Forms.Label
        Me.lblR37 = New System.Windows.Forms.Label
        Me.lblR36 = New System.Windows.Forms.Label
        Me.lblR35 = New System.Windows.Forms.Label
        Me.lblR34 = New System.Windows.Forms.Label
        Me.lblR33 = New System.Windows.Forms.Label
        Me.lblR32 = New System.Windows.Forms.Label
        Me.lblR31 = New System.Windows.Forms.Label
        Me.lblR30 = New System.Windows.Forms.Label
        Me.picRule29 = New System.Windows.Forms.PictureBox
        Me.picRule28 = New System.Windows.Forms.PictureBox
        Me.picRule27 = New System.Windows.Forms.PictureBox
        Me.picRule26 = New System.Windows.Forms.PictureBox
        Me.picRule25 = New System.Windows.Forms.PictureBox
        Me.picRule24 = New System.Windows.Forms.PictureBox
        Me.picRule23 = New System.Windows.Forms.PictureBox
        Me.picRule22 = New System.Windows.Forms.PictureBox
        Me.picRule21 = New System.Windows.Forms.PictureBox
        Me.picRule20 = New System.Windows.Forms.PictureBox
        Me.lblR29 = New System.Windows.Forms.Label
        Me.lblR28 = New System.Windows.Forms.Label
        Me.lblR27 = New System.Windows.Forms.Label
        Me.lblR26 = New System.Windows.Forms.Label
        Me.lblR25 = New System.Windows.Forms.Label
        Me.lblR24 = New System.Windows.Forms.Label
        Me.lblR23 = New System.Windows.Forms.Label
        Me.lblR22 = New System.Windows.Forms.Label
        Me.lblR21 = New System.Windows.Forms.Label
        Me.lblR20 = New System.Windows.Forms.Label
        Me.picRule19 = New System.Windows.Forms.PictureBox
        Me.picRule18 = New System.Windows.Forms.PictureBox
        Me.picRule17 = New System.Windows.Forms.PictureBox
        Me.picRule16 = New System.Windows.Forms.PictureBox
        Me.picRule15 = New System.Windows.Forms.PictureBox
        Me.picRule14 = New System.Windows.Forms.PictureBox
        Me.picRule13 = New System.Windows.Forms.PictureBox
        Me.picRule12 = New System.Windows.Forms.PictureBox
        Me.picRule11 = New System.Windows.Forms.PictureBox
        Me.picRule10 = New System.Windows.Forms.PictureBox
        Me.lblR19 = New System.Windows.Forms.Label
        Me.lblR18 = New System.Windows.Forms.Label
        Me.lblR17 = New System.Windows.Forms.Label
        Me.lblR16 = New System.Windows.Forms.Label
        Me.lblR15 = New System.Windows.Forms.Label
        Me.lblR14 = New System.Windows.Forms.Label
        Me.lblR13 = New System.Windows.Forms.Label
        Me.lblR12 = New System.Windows.Forms.Label
        Me.lblR11 = New System.Windows.Forms.Label
        Me.lblR10 = New System.Windows.Forms.Label
        Me.picRule9 = New System.Windows.Forms.PictureBox
        Me.picRule8 = New System.Windows.Forms.PictureBox
        Me.picRule7 = New System.Windows.Forms.PictureBox
        Me.picRule6 = New System.Windows.Forms.PictureBox
        Me.picRule5 = New System.Windows.Forms.PictureBox
        Me.picRule4 = New System.Windows.Forms.PictureBox
        Me.picRule3 = New System.Windows.Forms.PictureBox
        Me.picRule2 = New System.Windows.Forms.PictureBox
        Me.picRule1 = New System.Windows.Forms.PictureBox
        Me.picRule0 = New System.Windows.Forms.PictureBox
        Me.lblR9 = New System.Windows.Forms.Label
        Me.lblR8 = New System.Windows.Forms.Label
        Me.lblR7 = New System.Windows.Forms.Label
        Me.lblR6 = New System.Windows.Forms.Label
        Me.lblR5 = New System.Windows.Forms.Label
        Me.lblR4 = New System.Windows.Forms.Label
        Me.lblR3 = New System.Windows.Forms.Label
        Me.lblR2 = New System.Windows.Forms.Label
        Me.lblR1 = New System.Windows.Forms.Label
        Me.lblR0 = New System.Windows.Forms.Label
        Me.ILRule = New System.Windows.Forms.ImageList(Me.components)
        Me.grpRule = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblLogicGate = New System.Windows.Forms.Label
        Me.lblOutput = New System.Windows.Forms.Label
        Me.picLGRight = New System.Windows.Forms.PictureBox
        Me.lblInput0 = New System.Windows.Forms.Label
        Me.lblInput1 = New System.Windows.Forms.Label
        Me.lblInput2 = New System.Windows.Forms.Label
        Me.picLGLeft = New System.Windows.Forms.PictureBox
        Me.picLogicGate = New System.Windows.Forms.PictureBox
        Me.ILLogicGate = New System.Windows.Forms.ImageList(Me.components)
        Me.ILBothSide = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panParent.SuspendLayout()
        Me.panChild.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule127, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule126, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule124, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule121, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule119, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule109, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule98, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRule0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRule.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLGRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLGLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogicGate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarNew, Me.ToolbarOpen, Me.ToolbarSave, Me.ToolbarSaveAs, Me.ToolStripSeparator1, Me.ToolbarSwitchControl, Me.ToolbarDownload, Me.ToolbarUpload, Me.ToolStripSeparator2, Me.ToolbarProjectContent, Me.ToolStripSeparator3, Me.ToolbarExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(830, 39)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolbarNew
        '
        Me.ToolbarNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarNew.Image = CType(resources.GetObject("ToolbarNew.Image"), System.Drawing.Image)
        Me.ToolbarNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarNew.Name = "ToolbarNew"
        Me.ToolbarNew.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarNew.Text = "ToolStripButton1"
        Me.ToolbarNew.ToolTipText = "New"
        '
        'ToolbarOpen
        '
        Me.ToolbarOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarOpen.Image = CType(resources.GetObject("ToolbarOpen.Image"), System.Drawing.Image)
        Me.ToolbarOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarOpen.Name = "ToolbarOpen"
        Me.ToolbarOpen.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarOpen.ToolTipText = "Open"
        '
        'ToolbarSave
        '
        Me.ToolbarSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSave.Image = CType(resources.GetObject("ToolbarSave.Image"), System.Drawing.Image)
        Me.ToolbarSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSave.Name = "ToolbarSave"
        Me.ToolbarSave.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSave.ToolTipText = "Save"
        '
        'ToolbarSaveAs
        '
        Me.ToolbarSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSaveAs.Image = CType(resources.GetObject("ToolbarSaveAs.Image"), System.Drawing.Image)
        Me.ToolbarSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSaveAs.Name = "ToolbarSaveAs"
        Me.ToolbarSaveAs.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSaveAs.Text = "ToolStripButton1"
        Me.ToolbarSaveAs.ToolTipText = "Save As"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarSwitchControl
        '
        Me.ToolbarSwitchControl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarSwitchControl.Image = CType(resources.GetObject("ToolbarSwitchControl.Image"), System.Drawing.Image)
        Me.ToolbarSwitchControl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarSwitchControl.Name = "ToolbarSwitchControl"
        Me.ToolbarSwitchControl.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarSwitchControl.Text = "ToolStripButton1"
        Me.ToolbarSwitchControl.ToolTipText = "Switch Control"
        '
        'ToolbarDownload
        '
        Me.ToolbarDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarDownload.Image = CType(resources.GetObject("ToolbarDownload.Image"), System.Drawing.Image)
        Me.ToolbarDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarDownload.Name = "ToolbarDownload"
        Me.ToolbarDownload.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarDownload.Text = "ToolStripButton6"
        Me.ToolbarDownload.ToolTipText = "PC -> RF Module"
        '
        'ToolbarUpload
        '
        Me.ToolbarUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarUpload.Image = CType(resources.GetObject("ToolbarUpload.Image"), System.Drawing.Image)
        Me.ToolbarUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarUpload.Name = "ToolbarUpload"
        Me.ToolbarUpload.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarUpload.Text = "ToolStripButton6"
        Me.ToolbarUpload.ToolTipText = "RF Module -> PC"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarProjectContent
        '
        Me.ToolbarProjectContent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarProjectContent.Image = CType(resources.GetObject("ToolbarProjectContent.Image"), System.Drawing.Image)
        Me.ToolbarProjectContent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarProjectContent.Name = "ToolbarProjectContent"
        Me.ToolbarProjectContent.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarProjectContent.Text = "ToolStripButton1"
        Me.ToolbarProjectContent.ToolTipText = "Project Contents"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'ToolbarExit
        '
        Me.ToolbarExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolbarExit.Image = CType(resources.GetObject("ToolbarExit.Image"), System.Drawing.Image)
        Me.ToolbarExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolbarExit.Name = "ToolbarExit"
        Me.ToolbarExit.Size = New System.Drawing.Size(36, 36)
        Me.ToolbarExit.Text = "ToolStripButton6"
        Me.ToolbarExit.ToolTipText = "Exit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.Status1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 487)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(830, 24)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Maximum = 31
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 18)
        '
        'Status1
        '
        Me.Status1.AutoSize = False
        Me.Status1.BorderSides = CType( _
            (((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Status1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.Name = "Status1"
        Me.Status1.Size = New System.Drawing.Size(613, 19)
        Me.Status1.Spring = True
        Me.Status1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panParent
        '
        Me.panParent.BackColor = System.Drawing.Color.White
        Me.panParent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panParent.Controls.Add(Me.VScrollRule)
        Me.panParent.Controls.Add(Me.panChild)
        Me.panParent.Location = New System.Drawing.Point(14, 50)
        Me.panParent.Name = "panParent"
        Me.panParent.Size = New System.Drawing.Size(802, 215)
        Me.panParent.TabIndex = 10
        '
        'VScrollRule
        '
        Me.VScrollRule.LargeChange = 20
        Me.VScrollRule.Location = New System.Drawing.Point(781, 0)
        Me.VScrollRule.Maximum = 677
        Me.VScrollRule.Name = "VScrollRule"
        Me.VScrollRule.Size = New System.Drawing.Size(17, 211)
        Me.VScrollRule.SmallChange = 5
        Me.VScrollRule.TabIndex = 51
        '
        'panChild
        '
        Me.panChild.Controls.Add(Me.PictureBox1)
        Me.panChild.Controls.Add(Me.picRule127)
        Me.panChild.Controls.Add(Me.picRule126)
        Me.panChild.Controls.Add(Me.picRule125)
        Me.panChild.Controls.Add(Me.picRule124)
        Me.panChild.Controls.Add(Me.picRule123)
        Me.panChild.Controls.Add(Me.picRule122)
        Me.panChild.Controls.Add(Me.picRule121)
        Me.panChild.Controls.Add(Me.picRule120)
        Me.panChild.Controls.Add(Me.lblR127)
        Me.panChild.Controls.Add(Me.lblR126)
        Me.panChild.Controls.Add(Me.lblR125)
        Me.panChild.Controls.Add(Me.lblR124)
        Me.panChild.Controls.Add(Me.lblR123)
        Me.panChild.Controls.Add(Me.lblR122)
        Me.panChild.Controls.Add(Me.lblR121)
        Me.panChild.Controls.Add(Me.lblR120)
        Me.panChild.Controls.Add(Me.picRule119)
        Me.panChild.Controls.Add(Me.picRule118)
        Me.panChild.Controls.Add(Me.picRule117)
        Me.panChild.Controls.Add(Me.picRule116)
        Me.panChild.Controls.Add(Me.picRule115)
        Me.panChild.Controls.Add(Me.picRule114)
        Me.panChild.Controls.Add(Me.picRule113)
        Me.panChild.Controls.Add(Me.picRule112)
        Me.panChild.Controls.Add(Me.picRule111)
        Me.panChild.Controls.Add(Me.picRule110)
        Me.panChild.Controls.Add(Me.lblR119)
        Me.panChild.Controls.Add(Me.lblR118)
        Me.panChild.Controls.Add(Me.lblR117)
        Me.panChild.Controls.Add(Me.lblR116)
        Me.panChild.Controls.Add(Me.lblR115)
        Me.panChild.Controls.Add(Me.lblR114)
        Me.panChild.Controls.Add(Me.lblR113)
        Me.panChild.Controls.Add(Me.lblR112)
        Me.panChild.Controls.Add(Me.lblR111)
        Me.panChild.Controls.Add(Me.lblR110)
        Me.panChild.Controls.Add(Me.picRule109)
        Me.panChild.Controls.Add(Me.picRule108)
        Me.panChild.Controls.Add(Me.picRule107)
        Me.panChild.Controls.Add(Me.picRule106)
        Me.panChild.Controls.Add(Me.picRule105)
        Me.panChild.Controls.Add(Me.picRule104)
        Me.panChild.Controls.Add(Me.picRule103)
        Me.panChild.Controls.Add(Me.picRule102)
        Me.panChild.Controls.Add(Me.picRule101)
        Me.panChild.Controls.Add(Me.picRule100)
        Me.panChild.Controls.Add(Me.lblR109)
        Me.panChild.Controls.Add(Me.lblR108)
        Me.panChild.Controls.Add(Me.lblR107)
        Me.panChild.Controls.Add(Me.lblR106)
        Me.panChild.Controls.Add(Me.lblR105)
        Me.panChild.Controls.Add(Me.lblR104)
        Me.panChild.Controls.Add(Me.lblR103)
        Me.panChild.Controls.Add(Me.lblR102)
        Me.panChild.Controls.Add(Me.lblR101)
        Me.panChild.Controls.Add(Me.lblR100)
        Me.panChild.Controls.Add(Me.picRule99)
        Me.panChild.Controls.Add(Me.picRule98)
        Me.panChild.Controls.Add(Me.picRule97)
        Me.panChild.Controls.Add(Me.picRule96)
        Me.panChild.Controls.Add(Me.picRule95)
        Me.panChild.Controls.Add(Me.picRule94)
        Me.panChild.Controls.Add(Me.picRule93)
        Me.panChild.Controls.Add(Me.picRule92)
        Me.panChild.Controls.Add(Me.picRule91)
        Me.panChild.Controls.Add(Me.picRule90)
        Me.panChild.Controls.Add(Me.lblR99)
        Me.panChild.Controls.Add(Me.lblR98)
        Me.panChild.Controls.Add(Me.lblR97)
        Me.panChild.Controls.Add(Me.lblR96)
        Me.panChild.Controls.Add(Me.lblR95)
        Me.panChild.Controls.Add(Me.lblR94)
        Me.panChild.Controls.Add(Me.lblR93)
        Me.panChild.Controls.Add(Me.lblR92)
        Me.panChild.Controls.Add(Me.lblR91)
        Me.panChild.Controls.Add(Me.lblR90)
        Me.panChild.Controls.Add(Me.picRule89)
        Me.panChild.Controls.Add(Me.picRule88)
        Me.panChild.Controls.Add(Me.picRule87)
        Me.panChild.Controls.Add(Me.picRule86)
        Me.panChild.Controls.Add(Me.picRule85)
        Me.panChild.Controls.Add(Me.picRule84)
        Me.panChild.Controls.Add(Me.picRule83)
        Me.panChild.Controls.Add(Me.picRule82)
        Me.panChild.Controls.Add(Me.picRule81)
        Me.panChild.Controls.Add(Me.picRule80)
        Me.panChild.Controls.Add(Me.lblR89)
        Me.panChild.Controls.Add(Me.lblR88)
        Me.panChild.Controls.Add(Me.lblR87)
        Me.panChild.Controls.Add(Me.lblR86)
        Me.panChild.Controls.Add(Me.lblR85)
        Me.panChild.Controls.Add(Me.lblR84)
        Me.panChild.Controls.Add(Me.lblR83)
        Me.panChild.Controls.Add(Me.lblR82)
        Me.panChild.Controls.Add(Me.lblR81)
        Me.panChild.Controls.Add(Me.lblR80)
        Me.panChild.Controls.Add(Me.picRule79)
        Me.panChild.Controls.Add(Me.picRule78)
        Me.panChild.Controls.Add(Me.picRule77)
        Me.panChild.Controls.Add(Me.picRule76)
        Me.panChild.Controls.Add(Me.picRule75)
        Me.panChild.Controls.Add(Me.picRule74)
        Me.panChild.Controls.Add(Me.picRule73)
        Me.panChild.Controls.Add(Me.picRule72)
        Me.panChild.Controls.Add(Me.picRule71)
        Me.panChild.Controls.Add(Me.picRule70)
        Me.panChild.Controls.Add(Me.lblR79)
        Me.panChild.Controls.Add(Me.lblR78)
        Me.panChild.Controls.Add(Me.lblR77)
        Me.panChild.Controls.Add(Me.lblR76)
        Me.panChild.Controls.Add(Me.lblR75)
        Me.panChild.Controls.Add(Me.lblR74)
        Me.panChild.Controls.Add(Me.lblR73)
        Me.panChild.Controls.Add(Me.lblR72)
        Me.panChild.Controls.Add(Me.lblR71)
        Me.panChild.Controls.Add(Me.lblR70)
        Me.panChild.Controls.Add(Me.picRule69)
        Me.panChild.Controls.Add(Me.picRule68)
        Me.panChild.Controls.Add(Me.picRule67)
        Me.panChild.Controls.Add(Me.picRule66)
        Me.panChild.Controls.Add(Me.picRule65)
        Me.panChild.Controls.Add(Me.picRule64)
        Me.panChild.Controls.Add(Me.picRule63)
        Me.panChild.Controls.Add(Me.picRule62)
        Me.panChild.Controls.Add(Me.picRule61)
        Me.panChild.Controls.Add(Me.picRule60)
        Me.panChild.Controls.Add(Me.lblR69)
        Me.panChild.Controls.Add(Me.lblR68)
        Me.panChild.Controls.Add(Me.lblR67)
        Me.panChild.Controls.Add(Me.lblR66)
        Me.panChild.Controls.Add(Me.lblR65)
        Me.panChild.Controls.Add(Me.lblR64)
        Me.panChild.Controls.Add(Me.lblR63)
        Me.panChild.Controls.Add(Me.lblR62)
        Me.panChild.Controls.Add(Me.lblR61)
        Me.panChild.Controls.Add(Me.lblR60)
        Me.panChild.Controls.Add(Me.picRule59)
        Me.panChild.Controls.Add(Me.picRule58)
        Me.panChild.Controls.Add(Me.picRule57)
        Me.panChild.Controls.Add(Me.picRule56)
        Me.panChild.Controls.Add(Me.picRule55)
        Me.panChild.Controls.Add(Me.picRule54)
        Me.panChild.Controls.Add(Me.picRule53)
        Me.panChild.Controls.Add(Me.picRule52)
        Me.panChild.Controls.Add(Me.picRule51)
        Me.panChild.Controls.Add(Me.picRule50)
        Me.panChild.Controls.Add(Me.lblR59)
        Me.panChild.Controls.Add(Me.lblR58)
        Me.panChild.Controls.Add(Me.lblR57)
        Me.panChild.Controls.Add(Me.lblR56)
        Me.panChild.Controls.Add(Me.lblR55)
        Me.panChild.Controls.Add(Me.lblR54)
        Me.panChild.Controls.Add(Me.lblR53)
        Me.panChild.Controls.Add(Me.lblR52)
        Me.panChild.Controls.Add(Me.lblR51)
        Me.panChild.Controls.Add(Me.lblR50)
        Me.panChild.Controls.Add(Me.picRule49)
        Me.panChild.Controls.Add(Me.picRule48)
        Me.panChild.Controls.Add(Me.picRule47)
        Me.panChild.Controls.Add(Me.picRule46)
        Me.panChild.Controls.Add(Me.picRule45)
        Me.panChild.Controls.Add(Me.picRule44)
        Me.panChild.Controls.Add(Me.picRule43)
        Me.panChild.Controls.Add(Me.picRule42)
        Me.panChild.Controls.Add(Me.picRule41)
        Me.panChild.Controls.Add(Me.picRule40)
        Me.panChild.Controls.Add(Me.lblR49)
        Me.panChild.Controls.Add(Me.lblR48)
        Me.panChild.Controls.Add(Me.lblR47)
        Me.panChild.Controls.Add(Me.lblR46)
        Me.panChild.Controls.Add(Me.lblR45)
        Me.panChild.Controls.Add(Me.lblR44)
        Me.panChild.Controls.Add(Me.lblR43)
        Me.panChild.Controls.Add(Me.lblR42)
        Me.panChild.Controls.Add(Me.lblR41)
        Me.panChild.Controls.Add(Me.lblR40)
        Me.panChild.Controls.Add(Me.picRule39)
        Me.panChild.Controls.Add(Me.picRule38)
        Me.panChild.Controls.Add(Me.picRule37)
        Me.panChild.Controls.Add(Me.picRule36)
        Me.panChild.Controls.Add(Me.picRule35)
        Me.panChild.Controls.Add(Me.picRule34)
        Me.panChild.Controls.Add(Me.picRule33)
        Me.panChild.Controls.Add(Me.picRule32)
        Me.panChild.Controls.Add(Me.picRule31)
        Me.panChild.Controls.Add(Me.picRule30)
        Me.panChild.Controls.Add(Me.lblR39)
        Me.panChild.Controls.Add(Me.lblR38)
        Me.panChild.Controls.Add(Me.lblR37)
        Me.panChild.Controls.Add(Me.lblR36)
        Me.panChild.Controls.Add(Me.lblR35)
        Me.panChild.Controls.Add(Me.lblR34)
        Me.panChild.Controls.Add(Me.lblR33)
        Me.panChild.Controls.Add(Me.lblR32)
        Me.panChild.Controls.Add(Me.lblR31)
        Me.panChild.Controls.Add(Me.lblR30)
        Me.panChild.Controls.Add(Me.picRule29)
        Me.panChild.Controls.Add(Me.picRule28)
        Me.panChild.Controls.Add(Me.picRule27)
        Me.panChild.Controls.Add(Me.picRule26)
        Me.panChild.Controls.Add(Me.picRule25)
        Me.panChild.Controls.Add(Me.picRule24)
        Me.panChild.Controls.Add(Me.picRule23)
        Me.panChild.Controls.Add(Me.picRule22)
        Me.panChild.Controls.Add(Me.picRule21)
        Me.panChild.Controls.Add(Me.picRule20)
        Me.panChild.Controls.Add(Me.lblR29)
        Me.panChild.Controls.Add(Me.lblR28)
        Me.panChild.Controls.Add(Me.lblR27)
        Me.panChild.Controls.Add(Me.lblR26)
        Me.panChild.Controls.Add(Me.lblR25)
        Me.panChild.Controls.Add(Me.lblR24)
        Me.panChild.Controls.Add(Me.lblR23)
        Me.panChild.Controls.Add(Me.lblR22)
        Me.panChild.Controls.Add(Me.lblR21)
        Me.panChild.Controls.Add(Me.lblR20)
        Me.panChild.Controls.Add(Me.picRule19)
        Me.panChild.Controls.Add(Me.picRule18)
        Me.panChild.Controls.Add(Me.picRule17)
        Me.panChild.Controls.Add(Me.picRule16)
        Me.panChild.Controls.Add(Me.picRule15)
        Me.panChild.Controls.Add(Me.picRule14)
        Me.panChild.Controls.Add(Me.picRule13)
        Me.panChild.Controls.Add(Me.picRule12)
        Me.panChild.Controls.Add(Me.picRule11)
        Me.panChild.Controls.Add(Me.picRule10)
        Me.panChild.Controls.Add(Me.lblR19)
        Me.panChild.Controls.Add(Me.lblR18)
        Me.panChild.Controls.Add(Me.lblR17)
        Me.panChild.Controls.Add(Me.lblR16)
        Me.panChild.Controls.Add(Me.lblR15)
        Me.panChild.Controls.Add(Me.lblR14)
        Me.panChild.Controls.Add(Me.lblR13)
        Me.panChild.Controls.Add(Me.lblR12)
        Me.panChild.Controls.Add(Me.lblR11)
        Me.panChild.Controls.Add(Me.lblR10)
        Me.panChild.Controls.Add(Me.picRule9)
        Me.panChild.Controls.Add(Me.picRule8)
        Me.panChild.Controls.Add(Me.picRule7)
        Me.panChild.Controls.Add(Me.picRule6)
        Me.panChild.Controls.Add(Me.picRule5)
        Me.panChild.Controls.Add(Me.picRule4)
        Me.panChild.Controls.Add(Me.picRule3)
        Me.panChild.Controls.Add(Me.picRule2)
        Me.panChild.Controls.Add(Me.picRule1)
        Me.panChild.Controls.Add(Me.picRule0)
        Me.panChild.Controls.Add(Me.lblR9)
        Me.panChild.Controls.Add(Me.lblR8)
        Me.panChild.Controls.Add(Me.lblR7)
        Me.panChild.Controls.Add(Me.lblR6)
        Me.panChild.Controls.Add(Me.lblR5)
        Me.panChild.Controls.Add(Me.lblR4)
        Me.panChild.Controls.Add(Me.lblR3)
        Me.panChild.Controls.Add(Me.lblR2)
        Me.panChild.Controls.Add(Me.lblR1)
        Me.panChild.Controls.Add(Me.lblR0)
        Me.panChild.Location = New System.Drawing.Point(0, 0)
        Me.panChild.Name = "panChild"
        Me.panChild.Size = New System.Drawing.Size(773, 890)
        Me.panChild.TabIndex = 112
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 34)
        Me.PictureBox1.TabIndex = 360
        Me.PictureBox1.TabStop = False
        '
        'picRule127
        '
        Me.picRule127.BackColor = System.Drawing.Color.White
        Me.picRule127.ErrorImage = Nothing
        Me.picRule127.InitialImage = Nothing
        Me.picRule127.Location = New System.Drawing.Point(510, 800)
        Me.picRule127.Name = "picRule127"
        Me.picRule127.Size = New System.Drawing.Size(33, 35)
        Me.picRule127.TabIndex = 359
        Me.picRule127.TabStop = False
        '
        'picRule126
        '
        Me.picRule126.BackColor = System.Drawing.Color.White
        Me.picRule126.ErrorImage = Nothing
        Me.picRule126.InitialImage = Nothing
        Me.picRule126.Location = New System.Drawing.Point(441, 800)
        Me.picRule126.Name = "picRule126"
        Me.picRule126.Size = New System.Drawing.Size(33, 35)
        Me.picRule126.TabIndex = 358
        Me.picRule126.TabStop = False
        '
        'picRule125
        '
        Me.picRule125.BackColor = System.Drawing.Color.White
        Me.picRule125.ErrorImage = Nothing
        Me.picRule125.InitialImage = Nothing
        Me.picRule125.Location = New System.Drawing.Point(370, 800)
        Me.picRule125.Name = "picRule125"
        Me.picRule125.Size = New System.Drawing.Size(33, 35)
        Me.picRule125.TabIndex = 357
        Me.picRule125.TabStop = False
        '
        'picRule124
        '
        Me.picRule124.BackColor = System.Drawing.Color.White
        Me.picRule124.ErrorImage = Nothing
        Me.picRule124.InitialImage = Nothing
        Me.picRule124.Location = New System.Drawing.Point(303, 800)
        Me.picRule124.Name = "picRule124"
        Me.picRule124.Size = New System.Drawing.Size(33, 35)
        Me.picRule124.TabIndex = 356
        Me.picRule124.TabStop = False
        '
        'picRule123
        '
        Me.picRule123.BackColor = System.Drawing.Color.White
        Me.picRule123.ErrorImage = Nothing
        Me.picRule123.InitialImage = Nothing
        Me.picRule123.Location = New System.Drawing.Point(234, 800)
        Me.picRule123.Name = "picRule123"
        Me.picRule123.Size = New System.Drawing.Size(33, 35)
        Me.picRule123.TabIndex = 355
        Me.picRule123.TabStop = False
        '
        'picRule122
        '
        Me.picRule122.BackColor = System.Drawing.Color.White
        Me.picRule122.ErrorImage = Nothing
        Me.picRule122.InitialImage = Nothing
        Me.picRule122.Location = New System.Drawing.Point(165, 800)
        Me.picRule122.Name = "picRule122"
        Me.picRule122.Size = New System.Drawing.Size(33, 35)
        Me.picRule122.TabIndex = 354
        Me.picRule122.TabStop = False
        '
        'picRule121
        '
        Me.picRule121.BackColor = System.Drawing.Color.White
        Me.picRule121.ErrorImage = Nothing
        Me.picRule121.InitialImage = Nothing
        Me.picRule121.Location = New System.Drawing.Point(96, 800)
        Me.picRule121.Name = "picRule121"
        Me.picRule121.Size = New System.Drawing.Size(33, 35)
        Me.picRule121.TabIndex = 353
        Me.picRule121.TabStop = False
        '
        'picRule120
        '
        Me.picRule120.BackColor = System.Drawing.Color.White
        Me.picRule120.ErrorImage = Nothing
        Me.picRule120.InitialImage = Nothing
        Me.picRule120.Location = New System.Drawing.Point(24, 800)
        Me.picRule120.Name = "picRule120"
        Me.picRule120.Size = New System.Drawing.Size(33, 35)
        Me.picRule120.TabIndex = 352
        Me.picRule120.TabStop = False
        '
        'lblR127
        '
        Me.lblR127.AutoSize = True
        Me.lblR127.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR127.Location = New System.Drawing.Point(501, 837)
        Me.lblR127.Name = "lblR127"
        Me.lblR127.Size = New System.Drawing.Size(46, 14)
        Me.lblR127.TabIndex = 349
        Me.lblR127.Text = "Rule128"
        '
        'lblR126
        '
        Me.lblR126.AutoSize = True
        Me.lblR126.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR126.Location = New System.Drawing.Point(437, 837)
        Me.lblR126.Name = "lblR126"
        Me.lblR126.Size = New System.Drawing.Size(46, 14)
        Me.lblR126.TabIndex = 348
        Me.lblR126.Text = "Rule127"
        '
        'lblR125
        '
        Me.lblR125.AutoSize = True
        Me.lblR125.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR125.Location = New System.Drawing.Point(366, 837)
        Me.lblR125.Name = "lblR125"
        Me.lblR125.Size = New System.Drawing.Size(46, 14)
        Me.lblR125.TabIndex = 347
        Me.lblR125.Text = "Rule126"
        '
        'lblR124
        '
        Me.lblR124.AutoSize = True
        Me.lblR124.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR124.Location = New System.Drawing.Point(299, 837)
        Me.lblR124.Name = "lblR124"
        Me.lblR124.Size = New System.Drawing.Size(46, 14)
        Me.lblR124.TabIndex = 346
        Me.lblR124.Text = "Rule125"
        '
        'lblR123
        '
        Me.lblR123.AutoSize = True
        Me.lblR123.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR123.Location = New System.Drawing.Point(230, 837)
        Me.lblR123.Name = "lblR123"
        Me.lblR123.Size = New System.Drawing.Size(46, 14)
        Me.lblR123.TabIndex = 345
        Me.lblR123.Text = "Rule124"
        '
        'lblR122
        '
        Me.lblR122.AutoSize = True
        Me.lblR122.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR122.Location = New System.Drawing.Point(161, 837)
        Me.lblR122.Name = "lblR122"
        Me.lblR122.Size = New System.Drawing.Size(46, 14)
        Me.lblR122.TabIndex = 344
        Me.lblR122.Text = "Rule123"
        '
        'lblR121
        '
        Me.lblR121.AutoSize = True
        Me.lblR121.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR121.Location = New System.Drawing.Point(92, 837)
        Me.lblR121.Name = "lblR121"
        Me.lblR121.Size = New System.Drawing.Size(46, 14)
        Me.lblR121.TabIndex = 343
        Me.lblR121.Text = "Rule122"
        '
        'lblR120
        '
        Me.lblR120.AutoSize = True
        Me.lblR120.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR120.Location = New System.Drawing.Point(20, 837)
        Me.lblR120.Name = "lblR120"
        Me.lblR120.Size = New System.Drawing.Size(46, 14)
        Me.lblR120.TabIndex = 342
        Me.lblR120.Text = "Rule121"
        '
        'picRule119
        '
        Me.picRule119.BackColor = System.Drawing.Color.White
        Me.picRule119.ErrorImage = Nothing
        Me.picRule119.InitialImage = Nothing
        Me.picRule119.Location = New System.Drawing.Point(648, 735)
        Me.picRule119.Name = "picRule119"
        Me.picRule119.Size = New System.Drawing.Size(33, 35)
        Me.picRule119.TabIndex = 341
        Me.picRule119.TabStop = False
        '
        'picRule118
        '
        Me.picRule118.BackColor = System.Drawing.Color.White
        Me.picRule118.ErrorImage = Nothing
        Me.picRule118.InitialImage = Nothing
        Me.picRule118.Location = New System.Drawing.Point(579, 735)
        Me.picRule118.Name = "picRule118"
        Me.picRule118.Size = New System.Drawing.Size(33, 35)
        Me.picRule118.TabIndex = 340
        Me.picRule118.TabStop = False
        '
        'picRule117
        '
        Me.picRule117.BackColor = System.Drawing.Color.White
        Me.picRule117.ErrorImage = Nothing
        Me.picRule117.InitialImage = Nothing
        Me.picRule117.Location = New System.Drawing.Point(510, 735)
        Me.picRule117.Name = "picRule117"
        Me.picRule117.Size = New System.Drawing.Size(33, 35)
        Me.picRule117.TabIndex = 339
        Me.picRule117.TabStop = False
        '
        'picRule116
        '
        Me.picRule116.BackColor = System.Drawing.Color.White
        Me.picRule116.ErrorImage = Nothing
        Me.picRule116.InitialImage = Nothing
        Me.picRule116.Location = New System.Drawing.Point(441, 735)
        Me.picRule116.Name = "picRule116"
        Me.picRule116.Size = New System.Drawing.Size(33, 35)
        Me.picRule116.TabIndex = 338
        Me.picRule116.TabStop = False
        '
        'picRule115
        '
        Me.picRule115.BackColor = System.Drawing.Color.White
        Me.picRule115.ErrorImage = Nothing
        Me.picRule115.InitialImage = Nothing
        Me.picRule115.Location = New System.Drawing.Point(370, 735)
        Me.picRule115.Name = "picRule115"
        Me.picRule115.Size = New System.Drawing.Size(33, 35)
        Me.picRule115.TabIndex = 337
        Me.picRule115.TabStop = False
        '
        'picRule114
        '
        Me.picRule114.BackColor = System.Drawing.Color.White
        Me.picRule114.ErrorImage = Nothing
        Me.picRule114.InitialImage = Nothing
        Me.picRule114.Location = New System.Drawing.Point(303, 735)
        Me.picRule114.Name = "picRule114"
        Me.picRule114.Size = New System.Drawing.Size(33, 35)
        Me.picRule114.TabIndex = 336
        Me.picRule114.TabStop = False
        '
        'picRule113
        '
        Me.picRule113.BackColor = System.Drawing.Color.White
        Me.picRule113.ErrorImage = Nothing
        Me.picRule113.InitialImage = Nothing
        Me.picRule113.Location = New System.Drawing.Point(234, 735)
        Me.picRule113.Name = "picRule113"
        Me.picRule113.Size = New System.Drawing.Size(33, 35)
        Me.picRule113.TabIndex = 335
        Me.picRule113.TabStop = False
        '
        'picRule112
        '
        Me.picRule112.BackColor = System.Drawing.Color.White
        Me.picRule112.ErrorImage = Nothing
        Me.picRule112.InitialImage = Nothing
        Me.picRule112.Location = New System.Drawing.Point(165, 735)
        Me.picRule112.Name = "picRule112"
        Me.picRule112.Size = New System.Drawing.Size(33, 35)
        Me.picRule112.TabIndex = 334
        Me.picRule112.TabStop = False
        '
        'picRule111
        '
        Me.picRule111.BackColor = System.Drawing.Color.White
        Me.picRule111.ErrorImage = Nothing
        Me.picRule111.InitialImage = Nothing
        Me.picRule111.Location = New System.Drawing.Point(96, 735)
        Me.picRule111.Name = "picRule111"
        Me.picRule111.Size = New System.Drawing.Size(33, 35)
        Me.picRule111.TabIndex = 333
        Me.picRule111.TabStop = False
        '
        'picRule110
        '
        Me.picRule110.BackColor = System.Drawing.Color.White
        Me.picRule110.ErrorImage = Nothing
        Me.picRule110.InitialImage = Nothing
        Me.picRule110.Location = New System.Drawing.Point(25, 735)
        Me.picRule110.Name = "picRule110"
        Me.picRule110.Size = New System.Drawing.Size(33, 35)
        Me.picRule110.TabIndex = 332
        Me.picRule110.TabStop = False
        '
        'lblR119
        '
        Me.lblR119.AutoSize = True
        Me.lblR119.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR119.Location = New System.Drawing.Point(644, 772)
        Me.lblR119.Name = "lblR119"
        Me.lblR119.Size = New System.Drawing.Size(46, 14)
        Me.lblR119.TabIndex = 331
        Me.lblR119.Text = "Rule120"
        '
        'lblR118
        '
        Me.lblR118.AutoSize = True
        Me.lblR118.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR118.Location = New System.Drawing.Point(575, 772)
        Me.lblR118.Name = "lblR118"
        Me.lblR118.Size = New System.Drawing.Size(45, 14)
        Me.lblR118.TabIndex = 330
        Me.lblR118.Text = "Rule119"
        '
        'lblR117
        '
        Me.lblR117.AutoSize = True
        Me.lblR117.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR117.Location = New System.Drawing.Point(506, 772)
        Me.lblR117.Name = "lblR117"
        Me.lblR117.Size = New System.Drawing.Size(45, 14)
        Me.lblR117.TabIndex = 329
        Me.lblR117.Text = "Rule118"
        '
        'lblR116
        '
        Me.lblR116.AutoSize = True
        Me.lblR116.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR116.Location = New System.Drawing.Point(437, 772)
        Me.lblR116.Name = "lblR116"
        Me.lblR116.Size = New System.Drawing.Size(45, 14)
        Me.lblR116.TabIndex = 328
        Me.lblR116.Text = "Rule117"
        '
        'lblR115
        '
        Me.lblR115.AutoSize = True
        Me.lblR115.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR115.Location = New System.Drawing.Point(366, 772)
        Me.lblR115.Name = "lblR115"
        Me.lblR115.Size = New System.Drawing.Size(45, 14)
        Me.lblR115.TabIndex = 327
        Me.lblR115.Text = "Rule116"
        '
        'lblR114
        '
        Me.lblR114.AutoSize = True
        Me.lblR114.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR114.Location = New System.Drawing.Point(299, 772)
        Me.lblR114.Name = "lblR114"
        Me.lblR114.Size = New System.Drawing.Size(45, 14)
        Me.lblR114.TabIndex = 326
        Me.lblR114.Text = "Rule115"
        '
        'lblR113
        '
        Me.lblR113.AutoSize = True
        Me.lblR113.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR113.Location = New System.Drawing.Point(230, 772)
        Me.lblR113.Name = "lblR113"
        Me.lblR113.Size = New System.Drawing.Size(45, 14)
        Me.lblR113.TabIndex = 325
        Me.lblR113.Text = "Rule114"
        '
        'lblR112
        '
        Me.lblR112.AutoSize = True
        Me.lblR112.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR112.Location = New System.Drawing.Point(161, 772)
        Me.lblR112.Name = "lblR112"
        Me.lblR112.Size = New System.Drawing.Size(45, 14)
        Me.lblR112.TabIndex = 324
        Me.lblR112.Text = "Rule113"
        '
        'lblR111
        '
        Me.lblR111.AutoSize = True
        Me.lblR111.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR111.Location = New System.Drawing.Point(92, 772)
        Me.lblR111.Name = "lblR111"
        Me.lblR111.Size = New System.Drawing.Size(45, 14)
        Me.lblR111.TabIndex = 323
        Me.lblR111.Text = "Rule112"
        '
        'lblR110
        '
        Me.lblR110.AutoSize = True
        Me.lblR110.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR110.Location = New System.Drawing.Point(21, 772)
        Me.lblR110.Name = "lblR110"
        Me.lblR110.Size = New System.Drawing.Size(44, 14)
        Me.lblR110.TabIndex = 322
        Me.lblR110.Text = "Rule111"
        '
        'picRule109
        '
        Me.picRule109.BackColor = System.Drawing.Color.White
        Me.picRule109.ErrorImage = Nothing
        Me.picRule109.InitialImage = Nothing
        Me.picRule109.Location = New System.Drawing.Point(648, 670)
        Me.picRule109.Name = "picRule109"
        Me.picRule109.Size = New System.Drawing.Size(33, 35)
        Me.picRule109.TabIndex = 321
        Me.picRule109.TabStop = False
        '
        'picRule108
        '
        Me.picRule108.BackColor = System.Drawing.Color.White
        Me.picRule108.ErrorImage = Nothing
        Me.picRule108.InitialImage = Nothing
        Me.picRule108.Location = New System.Drawing.Point(579, 670)
        Me.picRule108.Name = "picRule108"
        Me.picRule108.Size = New System.Drawing.Size(33, 35)
        Me.picRule108.TabIndex = 320
        Me.picRule108.TabStop = False
        '
        'picRule107
        '
        Me.picRule107.BackColor = System.Drawing.Color.White
        Me.picRule107.ErrorImage = Nothing
        Me.picRule107.InitialImage = Nothing
        Me.picRule107.Location = New System.Drawing.Point(510, 670)
        Me.picRule107.Name = "picRule107"
        Me.picRule107.Size = New System.Drawing.Size(33, 35)
        Me.picRule107.TabIndex = 319
        Me.picRule107.TabStop = False
        '
        'picRule106
        '
        Me.picRule106.BackColor = System.Drawing.Color.White
        Me.picRule106.ErrorImage = Nothing
        Me.picRule106.InitialImage = Nothing
        Me.picRule106.Location = New System.Drawing.Point(441, 670)
        Me.picRule106.Name = "picRule106"
        Me.picRule106.Size = New System.Drawing.Size(33, 35)
        Me.picRule106.TabIndex = 318
        Me.picRule106.TabStop = False
        '
        'picRule105
        '
        Me.picRule105.BackColor = System.Drawing.Color.White
        Me.picRule105.ErrorImage = Nothing
        Me.picRule105.InitialImage = Nothing
        Me.picRule105.Location = New System.Drawing.Point(370, 670)
        Me.picRule105.Name = "picRule105"
        Me.picRule105.Size = New System.Drawing.Size(33, 35)
        Me.picRule105.TabIndex = 317
        Me.picRule105.TabStop = False
        '
        'picRule104
        '
        Me.picRule104.BackColor = System.Drawing.Color.White
        Me.picRule104.ErrorImage = Nothing
        Me.picRule104.InitialImage = Nothing
        Me.picRule104.Location = New System.Drawing.Point(303, 670)
        Me.picRule104.Name = "picRule104"
        Me.picRule104.Size = New System.Drawing.Size(33, 35)
        Me.picRule104.TabIndex = 316
        Me.picRule104.TabStop = False
        '
        'picRule103
        '
        Me.picRule103.BackColor = System.Drawing.Color.White
        Me.picRule103.ErrorImage = Nothing
        Me.picRule103.InitialImage = Nothing
        Me.picRule103.Location = New System.Drawing.Point(234, 670)
        Me.picRule103.Name = "picRule103"
        Me.picRule103.Size = New System.Drawing.Size(33, 35)
        Me.picRule103.TabIndex = 315
        Me.picRule103.TabStop = False
        '
        'picRule102
        '
        Me.picRule102.BackColor = System.Drawing.Color.White
        Me.picRule102.ErrorImage = Nothing
        Me.picRule102.InitialImage = Nothing
        Me.picRule102.Location = New System.Drawing.Point(165, 670)
        Me.picRule102.Name = "picRule102"
        Me.picRule102.Size = New System.Drawing.Size(33, 35)
        Me.picRule102.TabIndex = 314
        Me.picRule102.TabStop = False
        '
        'picRule101
        '
        Me.picRule101.BackColor = System.Drawing.Color.White
        Me.picRule101.ErrorImage = Nothing
        Me.picRule101.InitialImage = Nothing
        Me.picRule101.Location = New System.Drawing.Point(96, 670)
        Me.picRule101.Name = "picRule101"
        Me.picRule101.Size = New System.Drawing.Size(33, 35)
        Me.picRule101.TabIndex = 313
        Me.picRule101.TabStop = False
        '
        'picRule100
        '
        Me.picRule100.BackColor = System.Drawing.Color.White
        Me.picRule100.ErrorImage = Nothing
        Me.picRule100.InitialImage = Nothing
        Me.picRule100.Location = New System.Drawing.Point(25, 670)
        Me.picRule100.Name = "picRule100"
        Me.picRule100.Size = New System.Drawing.Size(33, 35)
        Me.picRule100.TabIndex = 312
        Me.picRule100.TabStop = False
        '
        'lblR109
        '
        Me.lblR109.AutoSize = True
        Me.lblR109.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR109.Location = New System.Drawing.Point(644, 707)
        Me.lblR109.Name = "lblR109"
        Me.lblR109.Size = New System.Drawing.Size(45, 14)
        Me.lblR109.TabIndex = 311
        Me.lblR109.Text = "Rule110"
        '
        'lblR108
        '
        Me.lblR108.AutoSize = True
        Me.lblR108.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR108.Location = New System.Drawing.Point(575, 707)
        Me.lblR108.Name = "lblR108"
        Me.lblR108.Size = New System.Drawing.Size(46, 14)
        Me.lblR108.TabIndex = 310
        Me.lblR108.Text = "Rule109"
        '
        'lblR107
        '
        Me.lblR107.AutoSize = True
        Me.lblR107.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR107.Location = New System.Drawing.Point(506, 707)
        Me.lblR107.Name = "lblR107"
        Me.lblR107.Size = New System.Drawing.Size(46, 14)
        Me.lblR107.TabIndex = 309
        Me.lblR107.Text = "Rule108"
        '
        'lblR106
        '
        Me.lblR106.AutoSize = True
        Me.lblR106.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR106.Location = New System.Drawing.Point(437, 707)
        Me.lblR106.Name = "lblR106"
        Me.lblR106.Size = New System.Drawing.Size(46, 14)
        Me.lblR106.TabIndex = 308
        Me.lblR106.Text = "Rule107"
        '
        'lblR105
        '
        Me.lblR105.AutoSize = True
        Me.lblR105.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR105.Location = New System.Drawing.Point(366, 707)
        Me.lblR105.Name = "lblR105"
        Me.lblR105.Size = New System.Drawing.Size(46, 14)
        Me.lblR105.TabIndex = 307
        Me.lblR105.Text = "Rule106"
        '
        'lblR104
        '
        Me.lblR104.AutoSize = True
        Me.lblR104.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR104.Location = New System.Drawing.Point(299, 707)
        Me.lblR104.Name = "lblR104"
        Me.lblR104.Size = New System.Drawing.Size(46, 14)
        Me.lblR104.TabIndex = 306
        Me.lblR104.Text = "Rule105"
        '
        'lblR103
        '
        Me.lblR103.AutoSize = True
        Me.lblR103.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR103.Location = New System.Drawing.Point(230, 707)
        Me.lblR103.Name = "lblR103"
        Me.lblR103.Size = New System.Drawing.Size(46, 14)
        Me.lblR103.TabIndex = 305
        Me.lblR103.Text = "Rule104"
        '
        'lblR102
        '
        Me.lblR102.AutoSize = True
        Me.lblR102.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR102.Location = New System.Drawing.Point(161, 707)
        Me.lblR102.Name = "lblR102"
        Me.lblR102.Size = New System.Drawing.Size(46, 14)
        Me.lblR102.TabIndex = 304
        Me.lblR102.Text = "Rule103"
        '
        'lblR101
        '
        Me.lblR101.AutoSize = True
        Me.lblR101.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR101.Location = New System.Drawing.Point(92, 707)
        Me.lblR101.Name = "lblR101"
        Me.lblR101.Size = New System.Drawing.Size(46, 14)
        Me.lblR101.TabIndex = 303
        Me.lblR101.Text = "Rule102"
        '
        'lblR100
        '
        Me.lblR100.AutoSize = True
        Me.lblR100.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR100.Location = New System.Drawing.Point(21, 707)
        Me.lblR100.Name = "lblR100"
        Me.lblR100.Size = New System.Drawing.Size(46, 14)
        Me.lblR100.TabIndex = 302
        Me.lblR100.Text = "Rule101"
        '
        'picRule99
        '
        Me.picRule99.BackColor = System.Drawing.Color.White
        Me.picRule99.ErrorImage = Nothing
        Me.picRule99.InitialImage = Nothing
        Me.picRule99.Location = New System.Drawing.Point(648, 605)
        Me.picRule99.Name = "picRule99"
        Me.picRule99.Size = New System.Drawing.Size(33, 35)
        Me.picRule99.TabIndex = 301
        Me.picRule99.TabStop = False
        '
        'picRule98
        '
        Me.picRule98.BackColor = System.Drawing.Color.White
        Me.picRule98.ErrorImage = Nothing
        Me.picRule98.InitialImage = Nothing
        Me.picRule98.Location = New System.Drawing.Point(579, 605)
        Me.picRule98.Name = "picRule98"
        Me.picRule98.Size = New System.Drawing.Size(33, 35)
        Me.picRule98.TabIndex = 300
        Me.picRule98.TabStop = False
        '
        'picRule97
        '
        Me.picRule97.BackColor = System.Drawing.Color.White
        Me.picRule97.ErrorImage = Nothing
        Me.picRule97.InitialImage = Nothing
        Me.picRule97.Location = New System.Drawing.Point(510, 605)
        Me.picRule97.Name = "picRule97"
        Me.picRule97.Size = New System.Drawing.Size(33, 35)
        Me.picRule97.TabIndex = 299
        Me.picRule97.TabStop = False
        '
        'picRule96
        '
        Me.picRule96.BackColor = System.Drawing.Color.White
        Me.picRule96.ErrorImage = Nothing
        Me.picRule96.InitialImage = Nothing
        Me.picRule96.Location = New System.Drawing.Point(441, 605)
        Me.picRule96.Name = "picRule96"
        Me.picRule96.Size = New System.Drawing.Size(33, 35)
        Me.picRule96.TabIndex = 298
        Me.picRule96.TabStop = False
        '
        'picRule95
        '
        Me.picRule95.BackColor = System.Drawing.Color.White
        Me.picRule95.ErrorImage = Nothing
        Me.picRule95.InitialImage = Nothing
        Me.picRule95.Location = New System.Drawing.Point(370, 605)
        Me.picRule95.Name = "picRule95"
        Me.picRule95.Size = New System.Drawing.Size(33, 35)
        Me.picRule95.TabIndex = 297
        Me.picRule95.TabStop = False
        '
        'picRule94
        '
        Me.picRule94.BackColor = System.Drawing.Color.White
        Me.picRule94.ErrorImage = Nothing
        Me.picRule94.InitialImage = Nothing
        Me.picRule94.Location = New System.Drawing.Point(303, 605)
        Me.picRule94.Name = "picRule94"
        Me.picRule94.Size = New System.Drawing.Size(33, 35)
        Me.picRule94.TabIndex = 296
        Me.picRule94.TabStop = False
        '
        'picRule93
        '
        Me.picRule93.BackColor = System.Drawing.Color.White
        Me.picRule93.ErrorImage = Nothing
        Me.picRule93.InitialImage = Nothing
        Me.picRule93.Location = New System.Drawing.Point(234, 605)
        Me.picRule93.Name = "picRule93"
        Me.picRule93.Size = New System.Drawing.Size(33, 35)
        Me.picRule93.TabIndex = 295
        Me.picRule93.TabStop = False
        '
        'picRule92
        '
        Me.picRule92.BackColor = System.Drawing.Color.White
        Me.picRule92.ErrorImage = Nothing
        Me.picRule92.InitialImage = Nothing
        Me.picRule92.Location = New System.Drawing.Point(165, 605)
        Me.picRule92.Name = "picRule92"
        Me.picRule92.Size = New System.Drawing.Size(33, 35)
        Me.picRule92.TabIndex = 294
        Me.picRule92.TabStop = False
        '
        'picRule91
        '
        Me.picRule91.BackColor = System.Drawing.Color.White
        Me.picRule91.ErrorImage = Nothing
        Me.picRule91.InitialImage = Nothing
        Me.picRule91.Location = New System.Drawing.Point(96, 605)
        Me.picRule91.Name = "picRule91"
        Me.picRule91.Size = New System.Drawing.Size(33, 35)
        Me.picRule91.TabIndex = 293
        Me.picRule91.TabStop = False
        '
        'picRule90
        '
        Me.picRule90.BackColor = System.Drawing.Color.White
        Me.picRule90.ErrorImage = Nothing
        Me.picRule90.InitialImage = Nothing
        Me.picRule90.Location = New System.Drawing.Point(26, 605)
        Me.picRule90.Name = "picRule90"
        Me.picRule90.Size = New System.Drawing.Size(33, 35)
        Me.picRule90.TabIndex = 292
        Me.picRule90.TabStop = False
        '
        'lblR99
        '
        Me.lblR99.AutoSize = True
        Me.lblR99.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR99.Location = New System.Drawing.Point(644, 642)
        Me.lblR99.Name = "lblR99"
        Me.lblR99.Size = New System.Drawing.Size(46, 14)
        Me.lblR99.TabIndex = 291
        Me.lblR99.Text = "Rule100"
        '
        'lblR98
        '
        Me.lblR98.AutoSize = True
        Me.lblR98.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR98.Location = New System.Drawing.Point(575, 642)
        Me.lblR98.Name = "lblR98"
        Me.lblR98.Size = New System.Drawing.Size(40, 14)
        Me.lblR98.TabIndex = 290
        Me.lblR98.Text = "Rule99"
        '
        'lblR97
        '
        Me.lblR97.AutoSize = True
        Me.lblR97.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR97.Location = New System.Drawing.Point(506, 642)
        Me.lblR97.Name = "lblR97"
        Me.lblR97.Size = New System.Drawing.Size(40, 14)
        Me.lblR97.TabIndex = 289
        Me.lblR97.Text = "Rule98"
        '
        'lblR96
        '
        Me.lblR96.AutoSize = True
        Me.lblR96.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR96.Location = New System.Drawing.Point(437, 642)
        Me.lblR96.Name = "lblR96"
        Me.lblR96.Size = New System.Drawing.Size(40, 14)
        Me.lblR96.TabIndex = 288
        Me.lblR96.Text = "Rule97"
        '
        'lblR95
        '
        Me.lblR95.AutoSize = True
        Me.lblR95.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR95.Location = New System.Drawing.Point(366, 642)
        Me.lblR95.Name = "lblR95"
        Me.lblR95.Size = New System.Drawing.Size(40, 14)
        Me.lblR95.TabIndex = 287
        Me.lblR95.Text = "Rule96"
        '
        'lblR94
        '
        Me.lblR94.AutoSize = True
        Me.lblR94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR94.Location = New System.Drawing.Point(299, 642)
        Me.lblR94.Name = "lblR94"
        Me.lblR94.Size = New System.Drawing.Size(40, 14)
        Me.lblR94.TabIndex = 286
        Me.lblR94.Text = "Rule95"
        '
        'lblR93
        '
        Me.lblR93.AutoSize = True
        Me.lblR93.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR93.Location = New System.Drawing.Point(230, 642)
        Me.lblR93.Name = "lblR93"
        Me.lblR93.Size = New System.Drawing.Size(40, 14)
        Me.lblR93.TabIndex = 285
        Me.lblR93.Text = "Rule94"
        '
        'lblR92
        '
        Me.lblR92.AutoSize = True
        Me.lblR92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR92.Location = New System.Drawing.Point(161, 642)
        Me.lblR92.Name = "lblR92"
        Me.lblR92.Size = New System.Drawing.Size(40, 14)
        Me.lblR92.TabIndex = 284
        Me.lblR92.Text = "Rule93"
        '
        'lblR91
        '
        Me.lblR91.AutoSize = True
        Me.lblR91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR91.Location = New System.Drawing.Point(92, 642)
        Me.lblR91.Name = "lblR91"
        Me.lblR91.Size = New System.Drawing.Size(40, 14)
        Me.lblR91.TabIndex = 283
        Me.lblR91.Text = "Rule92"
        '
        'lblR90
        '
        Me.lblR90.AutoSize = True
        Me.lblR90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR90.Location = New System.Drawing.Point(22, 642)
        Me.lblR90.Name = "lblR90"
        Me.lblR90.Size = New System.Drawing.Size(40, 14)
        Me.lblR90.TabIndex = 282
        Me.lblR90.Text = "Rule91"
        '
        'picRule89
        '
        Me.picRule89.BackColor = System.Drawing.Color.White
        Me.picRule89.ErrorImage = Nothing
        Me.picRule89.InitialImage = Nothing
        Me.picRule89.Location = New System.Drawing.Point(648, 540)
        Me.picRule89.Name = "picRule89"
        Me.picRule89.Size = New System.Drawing.Size(33, 35)
        Me.picRule89.TabIndex = 281
        Me.picRule89.TabStop = False
        '
        'picRule88
        '
        Me.picRule88.BackColor = System.Drawing.Color.White
        Me.picRule88.ErrorImage = Nothing
        Me.picRule88.InitialImage = Nothing
        Me.picRule88.Location = New System.Drawing.Point(579, 540)
        Me.picRule88.Name = "picRule88"
        Me.picRule88.Size = New System.Drawing.Size(33, 35)
        Me.picRule88.TabIndex = 280
        Me.picRule88.TabStop = False
        '
        'picRule87
        '
        Me.picRule87.BackColor = System.Drawing.Color.White
        Me.picRule87.ErrorImage = Nothing
        Me.picRule87.InitialImage = Nothing
        Me.picRule87.Location = New System.Drawing.Point(510, 540)
        Me.picRule87.Name = "picRule87"
        Me.picRule87.Size = New System.Drawing.Size(33, 35)
        Me.picRule87.TabIndex = 279
        Me.picRule87.TabStop = False
        '
        'picRule86
        '
        Me.picRule86.BackColor = System.Drawing.Color.White
        Me.picRule86.ErrorImage = Nothing
        Me.picRule86.InitialImage = Nothing
        Me.picRule86.Location = New System.Drawing.Point(441, 540)
        Me.picRule86.Name = "picRule86"
        Me.picRule86.Size = New System.Drawing.Size(33, 35)
        Me.picRule86.TabIndex = 278
        Me.picRule86.TabStop = False
        '
        'picRule85
        '
        Me.picRule85.BackColor = System.Drawing.Color.White
        Me.picRule85.ErrorImage = Nothing
        Me.picRule85.InitialImage = Nothing
        Me.picRule85.Location = New System.Drawing.Point(372, 540)
        Me.picRule85.Name = "picRule85"
        Me.picRule85.Size = New System.Drawing.Size(33, 35)
        Me.picRule85.TabIndex = 277
        Me.picRule85.TabStop = False
        '
        'picRule84
        '
        Me.picRule84.BackColor = System.Drawing.Color.White
        Me.picRule84.ErrorImage = Nothing
        Me.picRule84.InitialImage = Nothing
        Me.picRule84.Location = New System.Drawing.Point(303, 540)
        Me.picRule84.Name = "picRule84"
        Me.picRule84.Size = New System.Drawing.Size(33, 35)
        Me.picRule84.TabIndex = 276
        Me.picRule84.TabStop = False
        '
        'picRule83
        '
        Me.picRule83.BackColor = System.Drawing.Color.White
        Me.picRule83.ErrorImage = Nothing
        Me.picRule83.InitialImage = Nothing
        Me.picRule83.Location = New System.Drawing.Point(234, 540)
        Me.picRule83.Name = "picRule83"
        Me.picRule83.Size = New System.Drawing.Size(33, 35)
        Me.picRule83.TabIndex = 275
        Me.picRule83.TabStop = False
        '
        'picRule82
        '
        Me.picRule82.BackColor = System.Drawing.Color.White
        Me.picRule82.ErrorImage = Nothing
        Me.picRule82.InitialImage = Nothing
        Me.picRule82.Location = New System.Drawing.Point(165, 540)
        Me.picRule82.Name = "picRule82"
        Me.picRule82.Size = New System.Drawing.Size(33, 35)
        Me.picRule82.TabIndex = 274
        Me.picRule82.TabStop = False
        '
        'picRule81
        '
        Me.picRule81.BackColor = System.Drawing.Color.White
        Me.picRule81.ErrorImage = Nothing
        Me.picRule81.InitialImage = Nothing
        Me.picRule81.Location = New System.Drawing.Point(96, 540)
        Me.picRule81.Name = "picRule81"
        Me.picRule81.Size = New System.Drawing.Size(33, 35)
        Me.picRule81.TabIndex = 273
        Me.picRule81.TabStop = False
        '
        'picRule80
        '
        Me.picRule80.BackColor = System.Drawing.Color.White
        Me.picRule80.ErrorImage = Nothing
        Me.picRule80.InitialImage = Nothing
        Me.picRule80.Location = New System.Drawing.Point(26, 540)
        Me.picRule80.Name = "picRule80"
        Me.picRule80.Size = New System.Drawing.Size(33, 35)
        Me.picRule80.TabIndex = 272
        Me.picRule80.TabStop = False
        '
        'lblR89
        '
        Me.lblR89.AutoSize = True
        Me.lblR89.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR89.Location = New System.Drawing.Point(644, 577)
        Me.lblR89.Name = "lblR89"
        Me.lblR89.Size = New System.Drawing.Size(40, 14)
        Me.lblR89.TabIndex = 271
        Me.lblR89.Text = "Rule90"
        '
        'lblR88
        '
        Me.lblR88.AutoSize = True
        Me.lblR88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR88.Location = New System.Drawing.Point(575, 577)
        Me.lblR88.Name = "lblR88"
        Me.lblR88.Size = New System.Drawing.Size(40, 14)
        Me.lblR88.TabIndex = 270
        Me.lblR88.Text = "Rule89"
        '
        'lblR87
        '
        Me.lblR87.AutoSize = True
        Me.lblR87.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR87.Location = New System.Drawing.Point(506, 577)
        Me.lblR87.Name = "lblR87"
        Me.lblR87.Size = New System.Drawing.Size(40, 14)
        Me.lblR87.TabIndex = 269
        Me.lblR87.Text = "Rule88"
        '
        'lblR86
        '
        Me.lblR86.AutoSize = True
        Me.lblR86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR86.Location = New System.Drawing.Point(437, 577)
        Me.lblR86.Name = "lblR86"
        Me.lblR86.Size = New System.Drawing.Size(40, 14)
        Me.lblR86.TabIndex = 268
        Me.lblR86.Text = "Rule87"
        '
        'lblR85
        '
        Me.lblR85.AutoSize = True
        Me.lblR85.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR85.Location = New System.Drawing.Point(368, 577)
        Me.lblR85.Name = "lblR85"
        Me.lblR85.Size = New System.Drawing.Size(40, 14)
        Me.lblR85.TabIndex = 267
        Me.lblR85.Text = "Rule86"
        '
        'lblR84
        '
        Me.lblR84.AutoSize = True
        Me.lblR84.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR84.Location = New System.Drawing.Point(299, 577)
        Me.lblR84.Name = "lblR84"
        Me.lblR84.Size = New System.Drawing.Size(40, 14)
        Me.lblR84.TabIndex = 266
        Me.lblR84.Text = "Rule85"
        '
        'lblR83
        '
        Me.lblR83.AutoSize = True
        Me.lblR83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR83.Location = New System.Drawing.Point(230, 577)
        Me.lblR83.Name = "lblR83"
        Me.lblR83.Size = New System.Drawing.Size(40, 14)
        Me.lblR83.TabIndex = 265
        Me.lblR83.Text = "Rule84"
        '
        'lblR82
        '
        Me.lblR82.AutoSize = True
        Me.lblR82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR82.Location = New System.Drawing.Point(161, 577)
        Me.lblR82.Name = "lblR82"
        Me.lblR82.Size = New System.Drawing.Size(40, 14)
        Me.lblR82.TabIndex = 264
        Me.lblR82.Text = "Rule83"
        '
        'lblR81
        '
        Me.lblR81.AutoSize = True
        Me.lblR81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR81.Location = New System.Drawing.Point(92, 577)
        Me.lblR81.Name = "lblR81"
        Me.lblR81.Size = New System.Drawing.Size(40, 14)
        Me.lblR81.TabIndex = 263
        Me.lblR81.Text = "Rule82"
        '
        'lblR80
        '
        Me.lblR80.AutoSize = True
        Me.lblR80.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR80.Location = New System.Drawing.Point(22, 577)
        Me.lblR80.Name = "lblR80"
        Me.lblR80.Size = New System.Drawing.Size(40, 14)
        Me.lblR80.TabIndex = 262
        Me.lblR80.Text = "Rule81"
        '
        'picRule79
        '
        Me.picRule79.BackColor = System.Drawing.Color.White
        Me.picRule79.ErrorImage = Nothing
        Me.picRule79.InitialImage = Nothing
        Me.picRule79.Location = New System.Drawing.Point(648, 475)
        Me.picRule79.Name = "picRule79"
        Me.picRule79.Size = New System.Drawing.Size(33, 35)
        Me.picRule79.TabIndex = 261
        Me.picRule79.TabStop = False
        '
        'picRule78
        '
        Me.picRule78.BackColor = System.Drawing.Color.White
        Me.picRule78.ErrorImage = Nothing
        Me.picRule78.InitialImage = Nothing
        Me.picRule78.Location = New System.Drawing.Point(579, 475)
        Me.picRule78.Name = "picRule78"
        Me.picRule78.Size = New System.Drawing.Size(33, 35)
        Me.picRule78.TabIndex = 260
        Me.picRule78.TabStop = False
        '
        'picRule77
        '
        Me.picRule77.BackColor = System.Drawing.Color.White
        Me.picRule77.ErrorImage = Nothing
        Me.picRule77.InitialImage = Nothing
        Me.picRule77.Location = New System.Drawing.Point(510, 475)
        Me.picRule77.Name = "picRule77"
        Me.picRule77.Size = New System.Drawing.Size(33, 35)
        Me.picRule77.TabIndex = 259
        Me.picRule77.TabStop = False
        '
        'picRule76
        '
        Me.picRule76.BackColor = System.Drawing.Color.White
        Me.picRule76.ErrorImage = Nothing
        Me.picRule76.InitialImage = Nothing
        Me.picRule76.Location = New System.Drawing.Point(441, 475)
        Me.picRule76.Name = "picRule76"
        Me.picRule76.Size = New System.Drawing.Size(33, 35)
        Me.picRule76.TabIndex = 258
        Me.picRule76.TabStop = False
        '
        'picRule75
        '
        Me.picRule75.BackColor = System.Drawing.Color.White
        Me.picRule75.ErrorImage = Nothing
        Me.picRule75.InitialImage = Nothing
        Me.picRule75.Location = New System.Drawing.Point(372, 475)
        Me.picRule75.Name = "picRule75"
        Me.picRule75.Size = New System.Drawing.Size(33, 35)
        Me.picRule75.TabIndex = 257
        Me.picRule75.TabStop = False
        '
        'picRule74
        '
        Me.picRule74.BackColor = System.Drawing.Color.White
        Me.picRule74.ErrorImage = Nothing
        Me.picRule74.InitialImage = Nothing
        Me.picRule74.Location = New System.Drawing.Point(303, 475)
        Me.picRule74.Name = "picRule74"
        Me.picRule74.Size = New System.Drawing.Size(33, 35)
        Me.picRule74.TabIndex = 256
        Me.picRule74.TabStop = False
        '
        'picRule73
        '
        Me.picRule73.BackColor = System.Drawing.Color.White
        Me.picRule73.ErrorImage = Nothing
        Me.picRule73.InitialImage = Nothing
        Me.picRule73.Location = New System.Drawing.Point(234, 475)
        Me.picRule73.Name = "picRule73"
        Me.picRule73.Size = New System.Drawing.Size(33, 35)
        Me.picRule73.TabIndex = 255
        Me.picRule73.TabStop = False
        '
        'picRule72
        '
        Me.picRule72.BackColor = System.Drawing.Color.White
        Me.picRule72.ErrorImage = Nothing
        Me.picRule72.InitialImage = Nothing
        Me.picRule72.Location = New System.Drawing.Point(165, 475)
        Me.picRule72.Name = "picRule72"
        Me.picRule72.Size = New System.Drawing.Size(33, 35)
        Me.picRule72.TabIndex = 254
        Me.picRule72.TabStop = False
        '
        'picRule71
        '
        Me.picRule71.BackColor = System.Drawing.Color.White
        Me.picRule71.ErrorImage = Nothing
        Me.picRule71.InitialImage = Nothing
        Me.picRule71.Location = New System.Drawing.Point(96, 475)
        Me.picRule71.Name = "picRule71"
        Me.picRule71.Size = New System.Drawing.Size(33, 35)
        Me.picRule71.TabIndex = 253
        Me.picRule71.TabStop = False
        '
        'picRule70
        '
        Me.picRule70.BackColor = System.Drawing.Color.White
        Me.picRule70.ErrorImage = Nothing
        Me.picRule70.InitialImage = Nothing
        Me.picRule70.Location = New System.Drawing.Point(26, 475)
        Me.picRule70.Name = "picRule70"
        Me.picRule70.Size = New System.Drawing.Size(33, 35)
        Me.picRule70.TabIndex = 252
        Me.picRule70.TabStop = False
        '
        'lblR79
        '
        Me.lblR79.AutoSize = True
        Me.lblR79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR79.Location = New System.Drawing.Point(644, 512)
        Me.lblR79.Name = "lblR79"
        Me.lblR79.Size = New System.Drawing.Size(40, 14)
        Me.lblR79.TabIndex = 251
        Me.lblR79.Text = "Rule80"
        '
        'lblR78
        '
        Me.lblR78.AutoSize = True
        Me.lblR78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR78.Location = New System.Drawing.Point(575, 512)
        Me.lblR78.Name = "lblR78"
        Me.lblR78.Size = New System.Drawing.Size(40, 14)
        Me.lblR78.TabIndex = 250
        Me.lblR78.Text = "Rule79"
        '
        'lblR77
        '
        Me.lblR77.AutoSize = True
        Me.lblR77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR77.Location = New System.Drawing.Point(506, 512)
        Me.lblR77.Name = "lblR77"
        Me.lblR77.Size = New System.Drawing.Size(40, 14)
        Me.lblR77.TabIndex = 249
        Me.lblR77.Text = "Rule78"
        '
        'lblR76
        '
        Me.lblR76.AutoSize = True
        Me.lblR76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR76.Location = New System.Drawing.Point(437, 512)
        Me.lblR76.Name = "lblR76"
        Me.lblR76.Size = New System.Drawing.Size(40, 14)
        Me.lblR76.TabIndex = 248
        Me.lblR76.Text = "Rule77"
        '
        'lblR75
        '
        Me.lblR75.AutoSize = True
        Me.lblR75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR75.Location = New System.Drawing.Point(368, 512)
        Me.lblR75.Name = "lblR75"
        Me.lblR75.Size = New System.Drawing.Size(40, 14)
        Me.lblR75.TabIndex = 247
        Me.lblR75.Text = "Rule76"
        '
        'lblR74
        '
        Me.lblR74.AutoSize = True
        Me.lblR74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR74.Location = New System.Drawing.Point(299, 512)
        Me.lblR74.Name = "lblR74"
        Me.lblR74.Size = New System.Drawing.Size(40, 14)
        Me.lblR74.TabIndex = 246
        Me.lblR74.Text = "Rule75"
        '
        'lblR73
        '
        Me.lblR73.AutoSize = True
        Me.lblR73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR73.Location = New System.Drawing.Point(230, 512)
        Me.lblR73.Name = "lblR73"
        Me.lblR73.Size = New System.Drawing.Size(40, 14)
        Me.lblR73.TabIndex = 245
        Me.lblR73.Text = "Rule74"
        '
        'lblR72
        '
        Me.lblR72.AutoSize = True
        Me.lblR72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR72.Location = New System.Drawing.Point(161, 512)
        Me.lblR72.Name = "lblR72"
        Me.lblR72.Size = New System.Drawing.Size(40, 14)
        Me.lblR72.TabIndex = 244
        Me.lblR72.Text = "Rule73"
        '
        'lblR71
        '
        Me.lblR71.AutoSize = True
        Me.lblR71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR71.Location = New System.Drawing.Point(92, 512)
        Me.lblR71.Name = "lblR71"
        Me.lblR71.Size = New System.Drawing.Size(40, 14)
        Me.lblR71.TabIndex = 243
        Me.lblR71.Text = "Rule72"
        '
        'lblR70
        '
        Me.lblR70.AutoSize = True
        Me.lblR70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR70.Location = New System.Drawing.Point(22, 512)
        Me.lblR70.Name = "lblR70"
        Me.lblR70.Size = New System.Drawing.Size(40, 14)
        Me.lblR70.TabIndex = 242
        Me.lblR70.Text = "Rule71"
        '
        'picRule69
        '
        Me.picRule69.BackColor = System.Drawing.Color.White
        Me.picRule69.ErrorImage = Nothing
        Me.picRule69.InitialImage = Nothing
        Me.picRule69.Location = New System.Drawing.Point(648, 410)
        Me.picRule69.Name = "picRule69"
        Me.picRule69.Size = New System.Drawing.Size(33, 35)
        Me.picRule69.TabIndex = 241
        Me.picRule69.TabStop = False
        '
        'picRule68
        '
        Me.picRule68.BackColor = System.Drawing.Color.White
        Me.picRule68.ErrorImage = Nothing
        Me.picRule68.InitialImage = Nothing
        Me.picRule68.Location = New System.Drawing.Point(579, 410)
        Me.picRule68.Name = "picRule68"
        Me.picRule68.Size = New System.Drawing.Size(33, 35)
        Me.picRule68.TabIndex = 240
        Me.picRule68.TabStop = False
        '
        'picRule67
        '
        Me.picRule67.BackColor = System.Drawing.Color.White
        Me.picRule67.ErrorImage = Nothing
        Me.picRule67.InitialImage = Nothing
        Me.picRule67.Location = New System.Drawing.Point(510, 410)
        Me.picRule67.Name = "picRule67"
        Me.picRule67.Size = New System.Drawing.Size(33, 35)
        Me.picRule67.TabIndex = 239
        Me.picRule67.TabStop = False
        '
        'picRule66
        '
        Me.picRule66.BackColor = System.Drawing.Color.White
        Me.picRule66.ErrorImage = Nothing
        Me.picRule66.InitialImage = Nothing
        Me.picRule66.Location = New System.Drawing.Point(441, 410)
        Me.picRule66.Name = "picRule66"
        Me.picRule66.Size = New System.Drawing.Size(33, 35)
        Me.picRule66.TabIndex = 238
        Me.picRule66.TabStop = False
        '
        'picRule65
        '
        Me.picRule65.BackColor = System.Drawing.Color.White
        Me.picRule65.ErrorImage = Nothing
        Me.picRule65.InitialImage = Nothing
        Me.picRule65.Location = New System.Drawing.Point(372, 410)
        Me.picRule65.Name = "picRule65"
        Me.picRule65.Size = New System.Drawing.Size(33, 35)
        Me.picRule65.TabIndex = 237
        Me.picRule65.TabStop = False
        '
        'picRule64
        '
        Me.picRule64.BackColor = System.Drawing.Color.White
        Me.picRule64.ErrorImage = Nothing
        Me.picRule64.InitialImage = Nothing
        Me.picRule64.Location = New System.Drawing.Point(303, 410)
        Me.picRule64.Name = "picRule64"
        Me.picRule64.Size = New System.Drawing.Size(33, 35)
        Me.picRule64.TabIndex = 236
        Me.picRule64.TabStop = False
        '
        'picRule63
        '
        Me.picRule63.BackColor = System.Drawing.Color.White
        Me.picRule63.ErrorImage = Nothing
        Me.picRule63.InitialImage = Nothing
        Me.picRule63.Location = New System.Drawing.Point(234, 410)
        Me.picRule63.Name = "picRule63"
        Me.picRule63.Size = New System.Drawing.Size(33, 35)
        Me.picRule63.TabIndex = 235
        Me.picRule63.TabStop = False
        '
        'picRule62
        '
        Me.picRule62.BackColor = System.Drawing.Color.White
        Me.picRule62.ErrorImage = Nothing
        Me.picRule62.InitialImage = Nothing
        Me.picRule62.Location = New System.Drawing.Point(165, 410)
        Me.picRule62.Name = "picRule62"
        Me.picRule62.Size = New System.Drawing.Size(33, 35)
        Me.picRule62.TabIndex = 234
        Me.picRule62.TabStop = False
        '
        'picRule61
        '
        Me.picRule61.BackColor = System.Drawing.Color.White
        Me.picRule61.ErrorImage = Nothing
        Me.picRule61.InitialImage = Nothing
        Me.picRule61.Location = New System.Drawing.Point(96, 410)
        Me.picRule61.Name = "picRule61"
        Me.picRule61.Size = New System.Drawing.Size(33, 35)
        Me.picRule61.TabIndex = 233
        Me.picRule61.TabStop = False
        '
        'picRule60
        '
        Me.picRule60.BackColor = System.Drawing.Color.White
        Me.picRule60.ErrorImage = Nothing
        Me.picRule60.InitialImage = Nothing
        Me.picRule60.Location = New System.Drawing.Point(27, 410)
        Me.picRule60.Name = "picRule60"
        Me.picRule60.Size = New System.Drawing.Size(33, 35)
        Me.picRule60.TabIndex = 232
        Me.picRule60.TabStop = False
        '
        'lblR69
        '
        Me.lblR69.AutoSize = True
        Me.lblR69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR69.Location = New System.Drawing.Point(644, 447)
        Me.lblR69.Name = "lblR69"
        Me.lblR69.Size = New System.Drawing.Size(40, 14)
        Me.lblR69.TabIndex = 231
        Me.lblR69.Text = "Rule70"
        '
        'lblR68
        '
        Me.lblR68.AutoSize = True
        Me.lblR68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR68.Location = New System.Drawing.Point(575, 447)
        Me.lblR68.Name = "lblR68"
        Me.lblR68.Size = New System.Drawing.Size(40, 14)
        Me.lblR68.TabIndex = 230
        Me.lblR68.Text = "Rule69"
        '
        'lblR67
        '
        Me.lblR67.AutoSize = True
        Me.lblR67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR67.Location = New System.Drawing.Point(506, 447)
        Me.lblR67.Name = "lblR67"
        Me.lblR67.Size = New System.Drawing.Size(40, 14)
        Me.lblR67.TabIndex = 229
        Me.lblR67.Text = "Rule68"
        '
        'lblR66
        '
        Me.lblR66.AutoSize = True
        Me.lblR66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR66.Location = New System.Drawing.Point(437, 447)
        Me.lblR66.Name = "lblR66"
        Me.lblR66.Size = New System.Drawing.Size(40, 14)
        Me.lblR66.TabIndex = 228
        Me.lblR66.Text = "Rule67"
        '
        'lblR65
        '
        Me.lblR65.AutoSize = True
        Me.lblR65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR65.Location = New System.Drawing.Point(368, 447)
        Me.lblR65.Name = "lblR65"
        Me.lblR65.Size = New System.Drawing.Size(40, 14)
        Me.lblR65.TabIndex = 227
        Me.lblR65.Text = "Rule66"
        '
        'lblR64
        '
        Me.lblR64.AutoSize = True
        Me.lblR64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR64.Location = New System.Drawing.Point(299, 447)
        Me.lblR64.Name = "lblR64"
        Me.lblR64.Size = New System.Drawing.Size(40, 14)
        Me.lblR64.TabIndex = 226
        Me.lblR64.Text = "Rule65"
        '
        'lblR63
        '
        Me.lblR63.AutoSize = True
        Me.lblR63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR63.Location = New System.Drawing.Point(230, 447)
        Me.lblR63.Name = "lblR63"
        Me.lblR63.Size = New System.Drawing.Size(40, 14)
        Me.lblR63.TabIndex = 225
        Me.lblR63.Text = "Rule64"
        '
        'lblR62
        '
        Me.lblR62.AutoSize = True
        Me.lblR62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR62.Location = New System.Drawing.Point(161, 447)
        Me.lblR62.Name = "lblR62"
        Me.lblR62.Size = New System.Drawing.Size(40, 14)
        Me.lblR62.TabIndex = 224
        Me.lblR62.Text = "Rule63"
        '
        'lblR61
        '
        Me.lblR61.AutoSize = True
        Me.lblR61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR61.Location = New System.Drawing.Point(92, 447)
        Me.lblR61.Name = "lblR61"
        Me.lblR61.Size = New System.Drawing.Size(40, 14)
        Me.lblR61.TabIndex = 223
        Me.lblR61.Text = "Rule62"
        '
        'lblR60
        '
        Me.lblR60.AutoSize = True
        Me.lblR60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR60.Location = New System.Drawing.Point(23, 447)
        Me.lblR60.Name = "lblR60"
        Me.lblR60.Size = New System.Drawing.Size(40, 14)
        Me.lblR60.TabIndex = 222
        Me.lblR60.Text = "Rule61"
        '
        'picRule59
        '
        Me.picRule59.BackColor = System.Drawing.Color.White
        Me.picRule59.ErrorImage = Nothing
        Me.picRule59.InitialImage = Nothing
        Me.picRule59.Location = New System.Drawing.Point(648, 345)
        Me.picRule59.Name = "picRule59"
        Me.picRule59.Size = New System.Drawing.Size(33, 35)
        Me.picRule59.TabIndex = 221
        Me.picRule59.TabStop = False
        '
        'picRule58
        '
        Me.picRule58.BackColor = System.Drawing.Color.White
        Me.picRule58.ErrorImage = Nothing
        Me.picRule58.InitialImage = Nothing
        Me.picRule58.Location = New System.Drawing.Point(579, 345)
        Me.picRule58.Name = "picRule58"
        Me.picRule58.Size = New System.Drawing.Size(33, 35)
        Me.picRule58.TabIndex = 220
        Me.picRule58.TabStop = False
        '
        'picRule57
        '
        Me.picRule57.BackColor = System.Drawing.Color.White
        Me.picRule57.ErrorImage = Nothing
        Me.picRule57.InitialImage = Nothing
        Me.picRule57.Location = New System.Drawing.Point(510, 345)
        Me.picRule57.Name = "picRule57"
        Me.picRule57.Size = New System.Drawing.Size(33, 35)
        Me.picRule57.TabIndex = 219
        Me.picRule57.TabStop = False
        '
        'picRule56
        '
        Me.picRule56.BackColor = System.Drawing.Color.White
        Me.picRule56.ErrorImage = Nothing
        Me.picRule56.InitialImage = Nothing
        Me.picRule56.Location = New System.Drawing.Point(441, 345)
        Me.picRule56.Name = "picRule56"
        Me.picRule56.Size = New System.Drawing.Size(33, 35)
        Me.picRule56.TabIndex = 218
        Me.picRule56.TabStop = False
        '
        'picRule55
        '
        Me.picRule55.BackColor = System.Drawing.Color.White
        Me.picRule55.ErrorImage = Nothing
        Me.picRule55.InitialImage = Nothing
        Me.picRule55.Location = New System.Drawing.Point(372, 345)
        Me.picRule55.Name = "picRule55"
        Me.picRule55.Size = New System.Drawing.Size(33, 35)
        Me.picRule55.TabIndex = 217
        Me.picRule55.TabStop = False
        '
        'picRule54
        '
        Me.picRule54.BackColor = System.Drawing.Color.White
        Me.picRule54.ErrorImage = Nothing
        Me.picRule54.InitialImage = Nothing
        Me.picRule54.Location = New System.Drawing.Point(303, 345)
        Me.picRule54.Name = "picRule54"
        Me.picRule54.Size = New System.Drawing.Size(33, 35)
        Me.picRule54.TabIndex = 216
        Me.picRule54.TabStop = False
        '
        'picRule53
        '
        Me.picRule53.BackColor = System.Drawing.Color.White
        Me.picRule53.ErrorImage = Nothing
        Me.picRule53.InitialImage = Nothing
        Me.picRule53.Location = New System.Drawing.Point(234, 345)
        Me.picRule53.Name = "picRule53"
        Me.picRule53.Size = New System.Drawing.Size(33, 35)
        Me.picRule53.TabIndex = 215
        Me.picRule53.TabStop = False
        '
        'picRule52
        '
        Me.picRule52.BackColor = System.Drawing.Color.White
        Me.picRule52.ErrorImage = Nothing
        Me.picRule52.InitialImage = Nothing
        Me.picRule52.Location = New System.Drawing.Point(165, 345)
        Me.picRule52.Name = "picRule52"
        Me.picRule52.Size = New System.Drawing.Size(33, 35)
        Me.picRule52.TabIndex = 214
        Me.picRule52.TabStop = False
        '
        'picRule51
        '
        Me.picRule51.BackColor = System.Drawing.Color.White
        Me.picRule51.ErrorImage = Nothing
        Me.picRule51.InitialImage = Nothing
        Me.picRule51.Location = New System.Drawing.Point(96, 345)
        Me.picRule51.Name = "picRule51"
        Me.picRule51.Size = New System.Drawing.Size(33, 35)
        Me.picRule51.TabIndex = 213
        Me.picRule51.TabStop = False
        '
        'picRule50
        '
        Me.picRule50.BackColor = System.Drawing.Color.White
        Me.picRule50.ErrorImage = Nothing
        Me.picRule50.InitialImage = Nothing
        Me.picRule50.Location = New System.Drawing.Point(27, 345)
        Me.picRule50.Name = "picRule50"
        Me.picRule50.Size = New System.Drawing.Size(33, 35)
        Me.picRule50.TabIndex = 212
        Me.picRule50.TabStop = False
        '
        'lblR59
        '
        Me.lblR59.AutoSize = True
        Me.lblR59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR59.Location = New System.Drawing.Point(644, 382)
        Me.lblR59.Name = "lblR59"
        Me.lblR59.Size = New System.Drawing.Size(40, 14)
        Me.lblR59.TabIndex = 211
        Me.lblR59.Text = "Rule60"
        '
        'lblR58
        '
        Me.lblR58.AutoSize = True
        Me.lblR58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR58.Location = New System.Drawing.Point(575, 382)
        Me.lblR58.Name = "lblR58"
        Me.lblR58.Size = New System.Drawing.Size(40, 14)
        Me.lblR58.TabIndex = 210
        Me.lblR58.Text = "Rule59"
        '
        'lblR57
        '
        Me.lblR57.AutoSize = True
        Me.lblR57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR57.Location = New System.Drawing.Point(506, 382)
        Me.lblR57.Name = "lblR57"
        Me.lblR57.Size = New System.Drawing.Size(40, 14)
        Me.lblR57.TabIndex = 209
        Me.lblR57.Text = "Rule58"
        '
        'lblR56
        '
        Me.lblR56.AutoSize = True
        Me.lblR56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR56.Location = New System.Drawing.Point(437, 382)
        Me.lblR56.Name = "lblR56"
        Me.lblR56.Size = New System.Drawing.Size(40, 14)
        Me.lblR56.TabIndex = 208
        Me.lblR56.Text = "Rule57"
        '
        'lblR55
        '
        Me.lblR55.AutoSize = True
        Me.lblR55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR55.Location = New System.Drawing.Point(368, 382)
        Me.lblR55.Name = "lblR55"
        Me.lblR55.Size = New System.Drawing.Size(40, 14)
        Me.lblR55.TabIndex = 207
        Me.lblR55.Text = "Rule56"
        '
        'lblR54
        '
        Me.lblR54.AutoSize = True
        Me.lblR54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR54.Location = New System.Drawing.Point(299, 382)
        Me.lblR54.Name = "lblR54"
        Me.lblR54.Size = New System.Drawing.Size(40, 14)
        Me.lblR54.TabIndex = 206
        Me.lblR54.Text = "Rule55"
        '
        'lblR53
        '
        Me.lblR53.AutoSize = True
        Me.lblR53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR53.Location = New System.Drawing.Point(230, 382)
        Me.lblR53.Name = "lblR53"
        Me.lblR53.Size = New System.Drawing.Size(40, 14)
        Me.lblR53.TabIndex = 205
        Me.lblR53.Text = "Rule54"
        '
        'lblR52
        '
        Me.lblR52.AutoSize = True
        Me.lblR52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR52.Location = New System.Drawing.Point(161, 382)
        Me.lblR52.Name = "lblR52"
        Me.lblR52.Size = New System.Drawing.Size(40, 14)
        Me.lblR52.TabIndex = 204
        Me.lblR52.Text = "Rule53"
        '
        'lblR51
        '
        Me.lblR51.AutoSize = True
        Me.lblR51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR51.Location = New System.Drawing.Point(92, 382)
        Me.lblR51.Name = "lblR51"
        Me.lblR51.Size = New System.Drawing.Size(40, 14)
        Me.lblR51.TabIndex = 203
        Me.lblR51.Text = "Rule52"
        '
        'lblR50
        '
        Me.lblR50.AutoSize = True
        Me.lblR50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR50.Location = New System.Drawing.Point(23, 382)
        Me.lblR50.Name = "lblR50"
        Me.lblR50.Size = New System.Drawing.Size(40, 14)
        Me.lblR50.TabIndex = 202
        Me.lblR50.Text = "Rule51"
        '
        'picRule49
        '
        Me.picRule49.BackColor = System.Drawing.Color.White
        Me.picRule49.ErrorImage = Nothing
        Me.picRule49.InitialImage = Nothing
        Me.picRule49.Location = New System.Drawing.Point(648, 280)
        Me.picRule49.Name = "picRule49"
        Me.picRule49.Size = New System.Drawing.Size(33, 35)
        Me.picRule49.TabIndex = 201
        Me.picRule49.TabStop = False
        '
        'picRule48
        '
        Me.picRule48.BackColor = System.Drawing.Color.White
        Me.picRule48.ErrorImage = Nothing
        Me.picRule48.InitialImage = Nothing
        Me.picRule48.Location = New System.Drawing.Point(579, 280)
        Me.picRule48.Name = "picRule48"
        Me.picRule48.Size = New System.Drawing.Size(33, 35)
        Me.picRule48.TabIndex = 200
        Me.picRule48.TabStop = False
        '
        'picRule47
        '
        Me.picRule47.BackColor = System.Drawing.Color.White
        Me.picRule47.ErrorImage = Nothing
        Me.picRule47.InitialImage = Nothing
        Me.picRule47.Location = New System.Drawing.Point(510, 280)
        Me.picRule47.Name = "picRule47"
        Me.picRule47.Size = New System.Drawing.Size(33, 35)
        Me.picRule47.TabIndex = 199
        Me.picRule47.TabStop = False
        '
        'picRule46
        '
        Me.picRule46.BackColor = System.Drawing.Color.White
        Me.picRule46.ErrorImage = Nothing
        Me.picRule46.InitialImage = Nothing
        Me.picRule46.Location = New System.Drawing.Point(441, 280)
        Me.picRule46.Name = "picRule46"
        Me.picRule46.Size = New System.Drawing.Size(33, 35)
        Me.picRule46.TabIndex = 198
        Me.picRule46.TabStop = False
        '
        'picRule45
        '
        Me.picRule45.BackColor = System.Drawing.Color.White
        Me.picRule45.ErrorImage = Nothing
        Me.picRule45.InitialImage = Nothing
        Me.picRule45.Location = New System.Drawing.Point(372, 280)
        Me.picRule45.Name = "picRule45"
        Me.picRule45.Size = New System.Drawing.Size(33, 35)
        Me.picRule45.TabIndex = 197
        Me.picRule45.TabStop = False
        '
        'picRule44
        '
        Me.picRule44.BackColor = System.Drawing.Color.White
        Me.picRule44.ErrorImage = Nothing
        Me.picRule44.InitialImage = Nothing
        Me.picRule44.Location = New System.Drawing.Point(303, 280)
        Me.picRule44.Name = "picRule44"
        Me.picRule44.Size = New System.Drawing.Size(33, 35)
        Me.picRule44.TabIndex = 196
        Me.picRule44.TabStop = False
        '
        'picRule43
        '
        Me.picRule43.BackColor = System.Drawing.Color.White
        Me.picRule43.ErrorImage = Nothing
        Me.picRule43.InitialImage = Nothing
        Me.picRule43.Location = New System.Drawing.Point(234, 280)
        Me.picRule43.Name = "picRule43"
        Me.picRule43.Size = New System.Drawing.Size(33, 35)
        Me.picRule43.TabIndex = 195
        Me.picRule43.TabStop = False
        '
        'picRule42
        '
        Me.picRule42.BackColor = System.Drawing.Color.White
        Me.picRule42.ErrorImage = Nothing
        Me.picRule42.InitialImage = Nothing
        Me.picRule42.Location = New System.Drawing.Point(165, 280)
        Me.picRule42.Name = "picRule42"
        Me.picRule42.Size = New System.Drawing.Size(33, 35)
        Me.picRule42.TabIndex = 194
        Me.picRule42.TabStop = False
        '
        'picRule41
        '
        Me.picRule41.BackColor = System.Drawing.Color.White
        Me.picRule41.ErrorImage = Nothing
        Me.picRule41.InitialImage = Nothing
        Me.picRule41.Location = New System.Drawing.Point(96, 280)
        Me.picRule41.Name = "picRule41"
        Me.picRule41.Size = New System.Drawing.Size(33, 35)
        Me.picRule41.TabIndex = 193
        Me.picRule41.TabStop = False
        '
        'picRule40
        '
        Me.picRule40.BackColor = System.Drawing.Color.White
        Me.picRule40.ErrorImage = Nothing
        Me.picRule40.InitialImage = Nothing
        Me.picRule40.Location = New System.Drawing.Point(27, 280)
        Me.picRule40.Name = "picRule40"
        Me.picRule40.Size = New System.Drawing.Size(33, 35)
        Me.picRule40.TabIndex = 192
        Me.picRule40.TabStop = False
        '
        'lblR49
        '
        Me.lblR49.AutoSize = True
        Me.lblR49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR49.Location = New System.Drawing.Point(644, 317)
        Me.lblR49.Name = "lblR49"
        Me.lblR49.Size = New System.Drawing.Size(40, 14)
        Me.lblR49.TabIndex = 49
        Me.lblR49.Text = "Rule50"
        '
        'lblR48
        '
        Me.lblR48.AutoSize = True
        Me.lblR48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR48.Location = New System.Drawing.Point(575, 317)
        Me.lblR48.Name = "lblR48"
        Me.lblR48.Size = New System.Drawing.Size(40, 14)
        Me.lblR48.TabIndex = 48
        Me.lblR48.Text = "Rule49"
        '
        'lblR47
        '
        Me.lblR47.AutoSize = True
        Me.lblR47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR47.Location = New System.Drawing.Point(506, 317)
        Me.lblR47.Name = "lblR47"
        Me.lblR47.Size = New System.Drawing.Size(40, 14)
        Me.lblR47.TabIndex = 47
        Me.lblR47.Text = "Rule48"
        '
        'lblR46
        '
        Me.lblR46.AutoSize = True
        Me.lblR46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR46.Location = New System.Drawing.Point(437, 317)
        Me.lblR46.Name = "lblR46"
        Me.lblR46.Size = New System.Drawing.Size(40, 14)
        Me.lblR46.TabIndex = 46
        Me.lblR46.Text = "Rule47"
        '
        'lblR45
        '
        Me.lblR45.AutoSize = True
        Me.lblR45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR45.Location = New System.Drawing.Point(368, 317)
        Me.lblR45.Name = "lblR45"
        Me.lblR45.Size = New System.Drawing.Size(40, 14)
        Me.lblR45.TabIndex = 45
        Me.lblR45.Text = "Rule46"
        '
        'lblR44
        '
        Me.lblR44.AutoSize = True
        Me.lblR44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR44.Location = New System.Drawing.Point(299, 317)
        Me.lblR44.Name = "lblR44"
        Me.lblR44.Size = New System.Drawing.Size(40, 14)
        Me.lblR44.TabIndex = 44
        Me.lblR44.Text = "Rule45"
        '
        'lblR43
        '
        Me.lblR43.AutoSize = True
        Me.lblR43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR43.Location = New System.Drawing.Point(230, 317)
        Me.lblR43.Name = "lblR43"
        Me.lblR43.Size = New System.Drawing.Size(40, 14)
        Me.lblR43.TabIndex = 43
        Me.lblR43.Text = "Rule44"
        '
        'lblR42
        '
        Me.lblR42.AutoSize = True
        Me.lblR42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR42.Location = New System.Drawing.Point(161, 317)
        Me.lblR42.Name = "lblR42"
        Me.lblR42.Size = New System.Drawing.Size(40, 14)
        Me.lblR42.TabIndex = 42
        Me.lblR42.Text = "Rule43"
        '
        'lblR41
        '
        Me.lblR41.AutoSize = True
        Me.lblR41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR41.Location = New System.Drawing.Point(92, 317)
        Me.lblR41.Name = "lblR41"
        Me.lblR41.Size = New System.Drawing.Size(40, 14)
        Me.lblR41.TabIndex = 41
        Me.lblR41.Text = "Rule42"
        '
        'lblR40
        '
        Me.lblR40.AutoSize = True
        Me.lblR40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR40.Location = New System.Drawing.Point(23, 317)
        Me.lblR40.Name = "lblR40"
        Me.lblR40.Size = New System.Drawing.Size(40, 14)
        Me.lblR40.TabIndex = 40
        Me.lblR40.Text = "Rule41"
        '
        'picRule39
        '
        Me.picRule39.BackColor = System.Drawing.Color.White
        Me.picRule39.ErrorImage = Nothing
        Me.picRule39.InitialImage = Nothing
        Me.picRule39.Location = New System.Drawing.Point(648, 215)
        Me.picRule39.Name = "picRule39"
        Me.picRule39.Size = New System.Drawing.Size(33, 35)
        Me.picRule39.TabIndex = 181
        Me.picRule39.TabStop = False
        '
        'picRule38
        '
        Me.picRule38.BackColor = System.Drawing.Color.White
        Me.picRule38.ErrorImage = Nothing
        Me.picRule38.InitialImage = Nothing
        Me.picRule38.Location = New System.Drawing.Point(579, 215)
        Me.picRule38.Name = "picRule38"
        Me.picRule38.Size = New System.Drawing.Size(33, 35)
        Me.picRule38.TabIndex = 180
        Me.picRule38.TabStop = False
        '
        'picRule37
        '
        Me.picRule37.BackColor = System.Drawing.Color.White
        Me.picRule37.ErrorImage = Nothing
        Me.picRule37.InitialImage = Nothing
        Me.picRule37.Location = New System.Drawing.Point(510, 215)
        Me.picRule37.Name = "picRule37"
        Me.picRule37.Size = New System.Drawing.Size(33, 35)
        Me.picRule37.TabIndex = 179
        Me.picRule37.TabStop = False
        '
        'picRule36
        '
        Me.picRule36.BackColor = System.Drawing.Color.White
        Me.picRule36.ErrorImage = Nothing
        Me.picRule36.InitialImage = Nothing
        Me.picRule36.Location = New System.Drawing.Point(441, 215)
        Me.picRule36.Name = "picRule36"
        Me.picRule36.Size = New System.Drawing.Size(33, 35)
        Me.picRule36.TabIndex = 178
        Me.picRule36.TabStop = False
        '
        'picRule35
        '
        Me.picRule35.BackColor = System.Drawing.Color.White
        Me.picRule35.ErrorImage = Nothing
        Me.picRule35.InitialImage = Nothing
        Me.picRule35.Location = New System.Drawing.Point(372, 215)
        Me.picRule35.Name = "picRule35"
        Me.picRule35.Size = New System.Drawing.Size(33, 35)
        Me.picRule35.TabIndex = 177
        Me.picRule35.TabStop = False
        '
        'picRule34
        '
        Me.picRule34.BackColor = System.Drawing.Color.White
        Me.picRule34.ErrorImage = Nothing
        Me.picRule34.InitialImage = Nothing
        Me.picRule34.Location = New System.Drawing.Point(303, 215)
        Me.picRule34.Name = "picRule34"
        Me.picRule34.Size = New System.Drawing.Size(33, 35)
        Me.picRule34.TabIndex = 176
        Me.picRule34.TabStop = False
        '
        'picRule33
        '
        Me.picRule33.BackColor = System.Drawing.Color.White
        Me.picRule33.ErrorImage = Nothing
        Me.picRule33.InitialImage = Nothing
        Me.picRule33.Location = New System.Drawing.Point(234, 215)
        Me.picRule33.Name = "picRule33"
        Me.picRule33.Size = New System.Drawing.Size(33, 35)
        Me.picRule33.TabIndex = 175
        Me.picRule33.TabStop = False
        '
        'picRule32
        '
        Me.picRule32.BackColor = System.Drawing.Color.White
        Me.picRule32.ErrorImage = Nothing
        Me.picRule32.InitialImage = Nothing
        Me.picRule32.Location = New System.Drawing.Point(165, 215)
        Me.picRule32.Name = "picRule32"
        Me.picRule32.Size = New System.Drawing.Size(33, 35)
        Me.picRule32.TabIndex = 174
        Me.picRule32.TabStop = False
        '
        'picRule31
        '
        Me.picRule31.BackColor = System.Drawing.Color.White
        Me.picRule31.ErrorImage = Nothing
        Me.picRule31.InitialImage = Nothing
        Me.picRule31.Location = New System.Drawing.Point(96, 215)
        Me.picRule31.Name = "picRule31"
        Me.picRule31.Size = New System.Drawing.Size(33, 35)
        Me.picRule31.TabIndex = 173
        Me.picRule31.TabStop = False
        '
        'picRule30
        '
        Me.picRule30.BackColor = System.Drawing.Color.White
        Me.picRule30.ErrorImage = Nothing
        Me.picRule30.InitialImage = Nothing
        Me.picRule30.Location = New System.Drawing.Point(27, 215)
        Me.picRule30.Name = "picRule30"
        Me.picRule30.Size = New System.Drawing.Size(33, 35)
        Me.picRule30.TabIndex = 172
        Me.picRule30.TabStop = False
        '
        'lblR39
        '
        Me.lblR39.AutoSize = True
        Me.lblR39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR39.Location = New System.Drawing.Point(644, 252)
        Me.lblR39.Name = "lblR39"
        Me.lblR39.Size = New System.Drawing.Size(40, 14)
        Me.lblR39.TabIndex = 39
        Me.lblR39.Text = "Rule40"
        '
        'lblR38
        '
        Me.lblR38.AutoSize = True
        Me.lblR38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR38.Location = New System.Drawing.Point(575, 252)
        Me.lblR38.Name = "lblR38"
        Me.lblR38.Size = New System.Drawing.Size(40, 14)
        Me.lblR38.TabIndex = 38
        Me.lblR38.Text = "Rule39"
        '
        'lblR37
        '
        Me.lblR37.AutoSize = True
        Me.lblR37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR37.Location = New System.Drawing.Point(506, 252)
        Me.lblR37.Name = "lblR37"
        Me.lblR37.Size = New System.Drawing.Size(40, 14)
        Me.lblR37.TabIndex = 37
        Me.lblR37.Text = "Rule38"
        '
        'lblR36
        '
        Me.lblR36.AutoSize = True
        Me.lblR36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR36.Location = New System.Drawing.Point(437, 252)
        Me.lblR36.Name = "lblR36"
        Me.lblR36.Size = New System.Drawing.Size(40, 14)
        Me.lblR36.TabIndex = 36
        Me.lblR36.Text = "Rule37"
        '
        'lblR35
        '
        Me.lblR35.AutoSize = True
        Me.lblR35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR35.Location = New System.Drawing.Point(368, 252)
        Me.lblR35.Name = "lblR35"
        Me.lblR35.Size = New System.Drawing.Size(40, 14)
        Me.lblR35.TabIndex = 35
        Me.lblR35.Text = "Rule36"
        '
        'lblR34
        '
        Me.lblR34.AutoSize = True
        Me.lblR34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR34.Location = New System.Drawing.Point(299, 252)
        Me.lblR34.Name = "lblR34"
        Me.lblR34.Size = New System.Drawing.Size(40, 14)
        Me.lblR34.TabIndex = 34
        Me.lblR34.Text = "Rule35"
        '
        'lblR33
        '
        Me.lblR33.AutoSize = True
        Me.lblR33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR33.Location = New System.Drawing.Point(230, 252)
        Me.lblR33.Name = "lblR33"
        Me.lblR33.Size = New System.Drawing.Size(40, 14)
        Me.lblR33.TabIndex = 33
        Me.lblR33.Text = "Rule34"
        '
        'lblR32
        '
        Me.lblR32.AutoSize = True
        Me.lblR32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR32.Location = New System.Drawing.Point(161, 252)
        Me.lblR32.Name = "lblR32"
        Me.lblR32.Size = New System.Drawing.Size(40, 14)
        Me.lblR32.TabIndex = 32
        Me.lblR32.Text = "Rule33"
        '
        'lblR31
        '
        Me.lblR31.AutoSize = True
        Me.lblR31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR31.Location = New System.Drawing.Point(92, 252)
        Me.lblR31.Name = "lblR31"
        Me.lblR31.Size = New System.Drawing.Size(40, 14)
        Me.lblR31.TabIndex = 31
        Me.lblR31.Text = "Rule32"
        '
        'lblR30
        '
        Me.lblR30.AutoSize = True
        Me.lblR30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR30.Location = New System.Drawing.Point(23, 252)
        Me.lblR30.Name = "lblR30"
        Me.lblR30.Size = New System.Drawing.Size(40, 14)
        Me.lblR30.TabIndex = 30
        Me.lblR30.Text = "Rule31"
        '
        'picRule29
        '
        Me.picRule29.BackColor = System.Drawing.Color.White
        Me.picRule29.ErrorImage = Nothing
        Me.picRule29.InitialImage = Nothing
        Me.picRule29.Location = New System.Drawing.Point(702, 150)
        Me.picRule29.Name = "picRule29"
        Me.picRule29.Size = New System.Drawing.Size(33, 35)
        Me.picRule29.TabIndex = 161
        Me.picRule29.TabStop = False
        '
        'picRule28
        '
        Me.picRule28.BackColor = System.Drawing.Color.White
        Me.picRule28.ErrorImage = Nothing
        Me.picRule28.InitialImage = Nothing
        Me.picRule28.Location = New System.Drawing.Point(627, 150)
        Me.picRule28.Name = "picRule28"
        Me.picRule28.Size = New System.Drawing.Size(33, 35)
        Me.picRule28.TabIndex = 160
        Me.picRule28.TabStop = False
        '
        'picRule27
        '
        Me.picRule27.BackColor = System.Drawing.Color.White
        Me.picRule27.ErrorImage = Nothing
        Me.picRule27.InitialImage = Nothing
        Me.picRule27.Location = New System.Drawing.Point(552, 150)
        Me.picRule27.Name = "picRule27"
        Me.picRule27.Size = New System.Drawing.Size(33, 35)
        Me.picRule27.TabIndex = 159
        Me.picRule27.TabStop = False
        '
        'picRule26
        '
        Me.picRule26.BackColor = System.Drawing.Color.White
        Me.picRule26.ErrorImage = Nothing
        Me.picRule26.InitialImage = Nothing
        Me.picRule26.Location = New System.Drawing.Point(477, 150)
        Me.picRule26.Name = "picRule26"
        Me.picRule26.Size = New System.Drawing.Size(33, 35)
        Me.picRule26.TabIndex = 158
        Me.picRule26.TabStop = False
        '
        'picRule25
        '
        Me.picRule25.BackColor = System.Drawing.Color.White
        Me.picRule25.ErrorImage = Nothing
        Me.picRule25.InitialImage = Nothing
        Me.picRule25.Location = New System.Drawing.Point(402, 150)
        Me.picRule25.Name = "picRule25"
        Me.picRule25.Size = New System.Drawing.Size(33, 35)
        Me.picRule25.TabIndex = 157
        Me.picRule25.TabStop = False
        '
        'picRule24
        '
        Me.picRule24.BackColor = System.Drawing.Color.White
        Me.picRule24.ErrorImage = Nothing
        Me.picRule24.InitialImage = Nothing
        Me.picRule24.Location = New System.Drawing.Point(327, 150)
        Me.picRule24.Name = "picRule24"
        Me.picRule24.Size = New System.Drawing.Size(33, 35)
        Me.picRule24.TabIndex = 156
        Me.picRule24.TabStop = False
        '
        'picRule23
        '
        Me.picRule23.BackColor = System.Drawing.Color.White
        Me.picRule23.ErrorImage = Nothing
        Me.picRule23.InitialImage = Nothing
        Me.picRule23.Location = New System.Drawing.Point(252, 150)
        Me.picRule23.Name = "picRule23"
        Me.picRule23.Size = New System.Drawing.Size(33, 35)
        Me.picRule23.TabIndex = 155
        Me.picRule23.TabStop = False
        '
        'picRule22
        '
        Me.picRule22.BackColor = System.Drawing.Color.White
        Me.picRule22.ErrorImage = Nothing
        Me.picRule22.InitialImage = Nothing
        Me.picRule22.Location = New System.Drawing.Point(177, 150)
        Me.picRule22.Name = "picRule22"
        Me.picRule22.Size = New System.Drawing.Size(33, 35)
        Me.picRule22.TabIndex = 154
        Me.picRule22.TabStop = False
        '
        'picRule21
        '
        Me.picRule21.BackColor = System.Drawing.Color.White
        Me.picRule21.ErrorImage = Nothing
        Me.picRule21.InitialImage = Nothing
        Me.picRule21.Location = New System.Drawing.Point(102, 150)
        Me.picRule21.Name = "picRule21"
        Me.picRule21.Size = New System.Drawing.Size(33, 35)
        Me.picRule21.TabIndex = 153
        Me.picRule21.TabStop = False
        '
        'picRule20
        '
        Me.picRule20.BackColor = System.Drawing.Color.White
        Me.picRule20.ErrorImage = Nothing
        Me.picRule20.InitialImage = Nothing
        Me.picRule20.Location = New System.Drawing.Point(27, 150)
        Me.picRule20.Name = "picRule20"
        Me.picRule20.Size = New System.Drawing.Size(33, 35)
        Me.picRule20.TabIndex = 152
        Me.picRule20.TabStop = False
        '
        'lblR29
        '
        Me.lblR29.AutoSize = True
        Me.lblR29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR29.Location = New System.Drawing.Point(698, 187)
        Me.lblR29.Name = "lblR29"
        Me.lblR29.Size = New System.Drawing.Size(40, 14)
        Me.lblR29.TabIndex = 29
        Me.lblR29.Text = "Rule30"
        '
        'lblR28
        '
        Me.lblR28.AutoSize = True
        Me.lblR28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR28.Location = New System.Drawing.Point(623, 187)
        Me.lblR28.Name = "lblR28"
        Me.lblR28.Size = New System.Drawing.Size(40, 14)
        Me.lblR28.TabIndex = 28
        Me.lblR28.Text = "Rule29"
        '
        'lblR27
        '
        Me.lblR27.AutoSize = True
        Me.lblR27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR27.Location = New System.Drawing.Point(548, 187)
        Me.lblR27.Name = "lblR27"
        Me.lblR27.Size = New System.Drawing.Size(40, 14)
        Me.lblR27.TabIndex = 27
        Me.lblR27.Text = "Rule28"
        '
        'lblR26
        '
        Me.lblR26.AutoSize = True
        Me.lblR26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR26.Location = New System.Drawing.Point(473, 187)
        Me.lblR26.Name = "lblR26"
        Me.lblR26.Size = New System.Drawing.Size(40, 14)
        Me.lblR26.TabIndex = 26
        Me.lblR26.Text = "Rule27"
        '
        'lblR25
        '
        Me.lblR25.AutoSize = True
        Me.lblR25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR25.Location = New System.Drawing.Point(398, 187)
        Me.lblR25.Name = "lblR25"
        Me.lblR25.Size = New System.Drawing.Size(40, 14)
        Me.lblR25.TabIndex = 25
        Me.lblR25.Text = "Rule26"
        '
        'lblR24
        '
        Me.lblR24.AutoSize = True
        Me.lblR24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR24.Location = New System.Drawing.Point(323, 187)
        Me.lblR24.Name = "lblR24"
        Me.lblR24.Size = New System.Drawing.Size(40, 14)
        Me.lblR24.TabIndex = 24
        Me.lblR24.Text = "Rule25"
        '
        'lblR23
        '
        Me.lblR23.AutoSize = True
        Me.lblR23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR23.Location = New System.Drawing.Point(248, 187)
        Me.lblR23.Name = "lblR23"
        Me.lblR23.Size = New System.Drawing.Size(40, 14)
        Me.lblR23.TabIndex = 23
        Me.lblR23.Text = "Rule24"
        '
        'lblR22
        '
        Me.lblR22.AutoSize = True
        Me.lblR22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR22.Location = New System.Drawing.Point(173, 187)
        Me.lblR22.Name = "lblR22"
        Me.lblR22.Size = New System.Drawing.Size(40, 14)
        Me.lblR22.TabIndex = 22
        Me.lblR22.Text = "Rule23"
        '
        'lblR21
        '
        Me.lblR21.AutoSize = True
        Me.lblR21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR21.Location = New System.Drawing.Point(98, 187)
        Me.lblR21.Name = "lblR21"
        Me.lblR21.Size = New System.Drawing.Size(40, 14)
        Me.lblR21.TabIndex = 21
        Me.lblR21.Text = "Rule22"
        '
        'lblR20
        '
        Me.lblR20.AutoSize = True
        Me.lblR20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR20.Location = New System.Drawing.Point(23, 187)
        Me.lblR20.Name = "lblR20"
        Me.lblR20.Size = New System.Drawing.Size(40, 14)
        Me.lblR20.TabIndex = 20
        Me.lblR20.Text = "Rule21"
        '
        'picRule19
        '
        Me.picRule19.BackColor = System.Drawing.Color.White
        Me.picRule19.ErrorImage = Nothing
        Me.picRule19.InitialImage = Nothing
        Me.picRule19.Location = New System.Drawing.Point(702, 85)
        Me.picRule19.Name = "picRule19"
        Me.picRule19.Size = New System.Drawing.Size(33, 35)
        Me.picRule19.TabIndex = 141
        Me.picRule19.TabStop = False
        '
        'picRule18
        '
        Me.picRule18.BackColor = System.Drawing.Color.White
        Me.picRule18.ErrorImage = Nothing
        Me.picRule18.InitialImage = Nothing
        Me.picRule18.Location = New System.Drawing.Point(627, 85)
        Me.picRule18.Name = "picRule18"
        Me.picRule18.Size = New System.Drawing.Size(33, 35)
        Me.picRule18.TabIndex = 140
        Me.picRule18.TabStop = False
        '
        'picRule17
        '
        Me.picRule17.BackColor = System.Drawing.Color.White
        Me.picRule17.ErrorImage = Nothing
        Me.picRule17.InitialImage = Nothing
        Me.picRule17.Location = New System.Drawing.Point(552, 85)
        Me.picRule17.Name = "picRule17"
        Me.picRule17.Size = New System.Drawing.Size(33, 35)
        Me.picRule17.TabIndex = 139
        Me.picRule17.TabStop = False
        '
        'picRule16
        '
        Me.picRule16.BackColor = System.Drawing.Color.White
        Me.picRule16.ErrorImage = Nothing
        Me.picRule16.InitialImage = Nothing
        Me.picRule16.Location = New System.Drawing.Point(477, 85)
        Me.picRule16.Name = "picRule16"
        Me.picRule16.Size = New System.Drawing.Size(33, 35)
        Me.picRule16.TabIndex = 138
        Me.picRule16.TabStop = False
        '
        'picRule15
        '
        Me.picRule15.BackColor = System.Drawing.Color.White
        Me.picRule15.ErrorImage = Nothing
        Me.picRule15.InitialImage = Nothing
        Me.picRule15.Location = New System.Drawing.Point(402, 85)
        Me.picRule15.Name = "picRule15"
        Me.picRule15.Size = New System.Drawing.Size(33, 35)
        Me.picRule15.TabIndex = 137
        Me.picRule15.TabStop = False
        '
        'picRule14
        '
        Me.picRule14.BackColor = System.Drawing.Color.White
        Me.picRule14.ErrorImage = Nothing
        Me.picRule14.InitialImage = Nothing
        Me.picRule14.Location = New System.Drawing.Point(327, 85)
        Me.picRule14.Name = "picRule14"
        Me.picRule14.Size = New System.Drawing.Size(33, 35)
        Me.picRule14.TabIndex = 136
        Me.picRule14.TabStop = False
        '
        'picRule13
        '
        Me.picRule13.BackColor = System.Drawing.Color.White
        Me.picRule13.ErrorImage = Nothing
        Me.picRule13.InitialImage = Nothing
        Me.picRule13.Location = New System.Drawing.Point(252, 85)
        Me.picRule13.Name = "picRule13"
        Me.picRule13.Size = New System.Drawing.Size(33, 35)
        Me.picRule13.TabIndex = 135
        Me.picRule13.TabStop = False
        '
        'picRule12
        '
        Me.picRule12.BackColor = System.Drawing.Color.White
        Me.picRule12.ErrorImage = Nothing
        Me.picRule12.InitialImage = Nothing
        Me.picRule12.Location = New System.Drawing.Point(177, 85)
        Me.picRule12.Name = "picRule12"
        Me.picRule12.Size = New System.Drawing.Size(33, 35)
        Me.picRule12.TabIndex = 134
        Me.picRule12.TabStop = False
        '
        'picRule11
        '
        Me.picRule11.BackColor = System.Drawing.Color.White
        Me.picRule11.ErrorImage = Nothing
        Me.picRule11.InitialImage = Nothing
        Me.picRule11.Location = New System.Drawing.Point(102, 85)
        Me.picRule11.Name = "picRule11"
        Me.picRule11.Size = New System.Drawing.Size(33, 35)
        Me.picRule11.TabIndex = 133
        Me.picRule11.TabStop = False
        '
        'picRule10
        '
        Me.picRule10.BackColor = System.Drawing.Color.White
        Me.picRule10.ErrorImage = Nothing
        Me.picRule10.InitialImage = Nothing
        Me.picRule10.Location = New System.Drawing.Point(27, 85)
        Me.picRule10.Name = "picRule10"
        Me.picRule10.Size = New System.Drawing.Size(33, 35)
        Me.picRule10.TabIndex = 132
        Me.picRule10.TabStop = False
        '
        'lblR19
        '
        Me.lblR19.AutoSize = True
        Me.lblR19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR19.Location = New System.Drawing.Point(698, 122)
        Me.lblR19.Name = "lblR19"
        Me.lblR19.Size = New System.Drawing.Size(40, 14)
        Me.lblR19.TabIndex = 19
        Me.lblR19.Text = "Rule20"
        '
        'lblR18
        '
        Me.lblR18.AutoSize = True
        Me.lblR18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR18.Location = New System.Drawing.Point(623, 122)
        Me.lblR18.Name = "lblR18"
        Me.lblR18.Size = New System.Drawing.Size(40, 14)
        Me.lblR18.TabIndex = 18
        Me.lblR18.Text = "Rule19"
        '
        'lblR17
        '
        Me.lblR17.AutoSize = True
        Me.lblR17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR17.Location = New System.Drawing.Point(548, 122)
        Me.lblR17.Name = "lblR17"
        Me.lblR17.Size = New System.Drawing.Size(40, 14)
        Me.lblR17.TabIndex = 17
        Me.lblR17.Text = "Rule18"
        '
        'lblR16
        '
        Me.lblR16.AutoSize = True
        Me.lblR16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR16.Location = New System.Drawing.Point(473, 122)
        Me.lblR16.Name = "lblR16"
        Me.lblR16.Size = New System.Drawing.Size(40, 14)
        Me.lblR16.TabIndex = 16
        Me.lblR16.Text = "Rule17"
        '
        'lblR15
        '
        Me.lblR15.AutoSize = True
        Me.lblR15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR15.Location = New System.Drawing.Point(398, 122)
        Me.lblR15.Name = "lblR15"
        Me.lblR15.Size = New System.Drawing.Size(40, 14)
        Me.lblR15.TabIndex = 15
        Me.lblR15.Text = "Rule16"
        '
        'lblR14
        '
        Me.lblR14.AutoSize = True
        Me.lblR14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR14.Location = New System.Drawing.Point(323, 122)
        Me.lblR14.Name = "lblR14"
        Me.lblR14.Size = New System.Drawing.Size(40, 14)
        Me.lblR14.TabIndex = 14
        Me.lblR14.Text = "Rule15"
        '
        'lblR13
        '
        Me.lblR13.AutoSize = True
        Me.lblR13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR13.Location = New System.Drawing.Point(248, 122)
        Me.lblR13.Name = "lblR13"
        Me.lblR13.Size = New System.Drawing.Size(40, 14)
        Me.lblR13.TabIndex = 13
        Me.lblR13.Text = "Rule14"
        '
        'lblR12
        '
        Me.lblR12.AutoSize = True
        Me.lblR12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR12.Location = New System.Drawing.Point(173, 122)
        Me.lblR12.Name = "lblR12"
        Me.lblR12.Size = New System.Drawing.Size(40, 14)
        Me.lblR12.TabIndex = 12
        Me.lblR12.Text = "Rule13"
        '
        'lblR11
        '
        Me.lblR11.AutoSize = True
        Me.lblR11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR11.Location = New System.Drawing.Point(98, 122)
        Me.lblR11.Name = "lblR11"
        Me.lblR11.Size = New System.Drawing.Size(40, 14)
        Me.lblR11.TabIndex = 11
        Me.lblR11.Text = "Rule12"
        '
        'lblR10
        '
        Me.lblR10.AutoSize = True
        Me.lblR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR10.Location = New System.Drawing.Point(23, 122)
        Me.lblR10.Name = "lblR10"
        Me.lblR10.Size = New System.Drawing.Size(39, 14)
        Me.lblR10.TabIndex = 10
        Me.lblR10.Text = "Rule11"
        '
        'picRule9
        '
        Me.picRule9.BackColor = System.Drawing.Color.White
        Me.picRule9.ErrorImage = Nothing
        Me.picRule9.InitialImage = Nothing
        Me.picRule9.Location = New System.Drawing.Point(702, 20)
        Me.picRule9.Name = "picRule9"
        Me.picRule9.Size = New System.Drawing.Size(33, 35)
        Me.picRule9.TabIndex = 121
        Me.picRule9.TabStop = False
        '
        'picRule8
        '
        Me.picRule8.BackColor = System.Drawing.Color.White
        Me.picRule8.ErrorImage = Nothing
        Me.picRule8.InitialImage = Nothing
        Me.picRule8.Location = New System.Drawing.Point(627, 20)
        Me.picRule8.Name = "picRule8"
        Me.picRule8.Size = New System.Drawing.Size(33, 35)
        Me.picRule8.TabIndex = 120
        Me.picRule8.TabStop = False
        '
        'picRule7
        '
        Me.picRule7.BackColor = System.Drawing.Color.White
        Me.picRule7.ErrorImage = Nothing
        Me.picRule7.InitialImage = Nothing
        Me.picRule7.Location = New System.Drawing.Point(552, 20)
        Me.picRule7.Name = "picRule7"
        Me.picRule7.Size = New System.Drawing.Size(33, 35)
        Me.picRule7.TabIndex = 119
        Me.picRule7.TabStop = False
        '
        'picRule6
        '
        Me.picRule6.BackColor = System.Drawing.Color.White
        Me.picRule6.ErrorImage = Nothing
        Me.picRule6.InitialImage = Nothing
        Me.picRule6.Location = New System.Drawing.Point(477, 20)
        Me.picRule6.Name = "picRule6"
        Me.picRule6.Size = New System.Drawing.Size(33, 35)
        Me.picRule6.TabIndex = 118
        Me.picRule6.TabStop = False
        '
        'picRule5
        '
        Me.picRule5.BackColor = System.Drawing.Color.White
        Me.picRule5.ErrorImage = Nothing
        Me.picRule5.InitialImage = Nothing
        Me.picRule5.Location = New System.Drawing.Point(402, 20)
        Me.picRule5.Name = "picRule5"
        Me.picRule5.Size = New System.Drawing.Size(33, 35)
        Me.picRule5.TabIndex = 117
        Me.picRule5.TabStop = False
        '
        'picRule4
        '
        Me.picRule4.BackColor = System.Drawing.Color.White
        Me.picRule4.ErrorImage = Nothing
        Me.picRule4.InitialImage = Nothing
        Me.picRule4.Location = New System.Drawing.Point(327, 20)
        Me.picRule4.Name = "picRule4"
        Me.picRule4.Size = New System.Drawing.Size(33, 35)
        Me.picRule4.TabIndex = 116
        Me.picRule4.TabStop = False
        '
        'picRule3
        '
        Me.picRule3.BackColor = System.Drawing.Color.White
        Me.picRule3.ErrorImage = Nothing
        Me.picRule3.InitialImage = Nothing
        Me.picRule3.Location = New System.Drawing.Point(252, 20)
        Me.picRule3.Name = "picRule3"
        Me.picRule3.Size = New System.Drawing.Size(33, 35)
        Me.picRule3.TabIndex = 115
        Me.picRule3.TabStop = False
        '
        'picRule2
        '
        Me.picRule2.BackColor = System.Drawing.Color.White
        Me.picRule2.ErrorImage = Nothing
        Me.picRule2.InitialImage = Nothing
        Me.picRule2.Location = New System.Drawing.Point(177, 20)
        Me.picRule2.Name = "picRule2"
        Me.picRule2.Size = New System.Drawing.Size(33, 35)
        Me.picRule2.TabIndex = 114
        Me.picRule2.TabStop = False
        '
        'picRule1
        '
        Me.picRule1.BackColor = System.Drawing.Color.White
        Me.picRule1.ErrorImage = Nothing
        Me.picRule1.InitialImage = Nothing
        Me.picRule1.Location = New System.Drawing.Point(102, 20)
        Me.picRule1.Name = "picRule1"
        Me.picRule1.Size = New System.Drawing.Size(33, 35)
        Me.picRule1.TabIndex = 113
        Me.picRule1.TabStop = False
        '
        'picRule0
        '
        Me.picRule0.BackColor = System.Drawing.Color.White
        Me.picRule0.ErrorImage = Nothing
        Me.picRule0.InitialImage = Nothing
        Me.picRule0.Location = New System.Drawing.Point(27, 20)
        Me.picRule0.Name = "picRule0"
        Me.picRule0.Size = New System.Drawing.Size(33, 35)
        Me.picRule0.TabIndex = 112
        Me.picRule0.TabStop = False
        '
        'lblR9
        '
        Me.lblR9.AutoSize = True
        Me.lblR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR9.Location = New System.Drawing.Point(698, 57)
        Me.lblR9.Name = "lblR9"
        Me.lblR9.Size = New System.Drawing.Size(40, 14)
        Me.lblR9.TabIndex = 9
        Me.lblR9.Text = "Rule10"
        '
        'lblR8
        '
        Me.lblR8.AutoSize = True
        Me.lblR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR8.Location = New System.Drawing.Point(623, 57)
        Me.lblR8.Name = "lblR8"
        Me.lblR8.Size = New System.Drawing.Size(34, 14)
        Me.lblR8.TabIndex = 8
        Me.lblR8.Text = "Rule9"
        '
        'lblR7
        '
        Me.lblR7.AutoSize = True
        Me.lblR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR7.Location = New System.Drawing.Point(548, 57)
        Me.lblR7.Name = "lblR7"
        Me.lblR7.Size = New System.Drawing.Size(34, 14)
        Me.lblR7.TabIndex = 7
        Me.lblR7.Text = "Rule8"
        '
        'lblR6
        '
        Me.lblR6.AutoSize = True
        Me.lblR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR6.Location = New System.Drawing.Point(473, 57)
        Me.lblR6.Name = "lblR6"
        Me.lblR6.Size = New System.Drawing.Size(34, 14)
        Me.lblR6.TabIndex = 6
        Me.lblR6.Text = "Rule7"
        '
        'lblR5
        '
        Me.lblR5.AutoSize = True
        Me.lblR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR5.Location = New System.Drawing.Point(398, 57)
        Me.lblR5.Name = "lblR5"
        Me.lblR5.Size = New System.Drawing.Size(34, 14)
        Me.lblR5.TabIndex = 5
        Me.lblR5.Text = "Rule6"
        '
        'lblR4
        '
        Me.lblR4.AutoSize = True
        Me.lblR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR4.Location = New System.Drawing.Point(323, 57)
        Me.lblR4.Name = "lblR4"
        Me.lblR4.Size = New System.Drawing.Size(34, 14)
        Me.lblR4.TabIndex = 4
        Me.lblR4.Text = "Rule5"
        '
        'lblR3
        '
        Me.lblR3.AutoSize = True
        Me.lblR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR3.Location = New System.Drawing.Point(248, 57)
        Me.lblR3.Name = "lblR3"
        Me.lblR3.Size = New System.Drawing.Size(34, 14)
        Me.lblR3.TabIndex = 3
        Me.lblR3.Text = "Rule4"
        '
        'lblR2
        '
        Me.lblR2.AutoSize = True
        Me.lblR2.BackColor = System.Drawing.Color.White
        Me.lblR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR2.Location = New System.Drawing.Point(173, 57)
        Me.lblR2.Name = "lblR2"
        Me.lblR2.Size = New System.Drawing.Size(34, 14)
        Me.lblR2.TabIndex = 2
        Me.lblR2.Text = "Rule3"
        '
        'lblR1
        '
        Me.lblR1.AutoSize = True
        Me.lblR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1.Location = New System.Drawing.Point(98, 57)
        Me.lblR1.Name = "lblR1"
        Me.lblR1.Size = New System.Drawing.Size(34, 14)
        Me.lblR1.TabIndex = 1
        Me.lblR1.Text = "Rule2"
        '
        'lblR0
        '
        Me.lblR0.AutoSize = True
        Me.lblR0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR0.Location = New System.Drawing.Point(23, 57)
        Me.lblR0.Name = "lblR0"
        Me.lblR0.Size = New System.Drawing.Size(34, 14)
        Me.lblR0.TabIndex = 0
        Me.lblR0.Text = "Rule1"
        '
        'ILRule
        '
        Me.ILRule.ImageStream = CType(resources.GetObject("ILRule.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILRule.TransparentColor = System.Drawing.Color.Transparent
        Me.ILRule.Images.SetKeyName(0, "Not.ico")
        Me.ILRule.Images.SetKeyName(1, "Not_io.ico")
        Me.ILRule.Images.SetKeyName(2, "AND.ico")
        Me.ILRule.Images.SetKeyName(3, "AND_IO.ico")
        Me.ILRule.Images.SetKeyName(4, "NAND.ico")
        Me.ILRule.Images.SetKeyName(5, "NAND_IO.ico")
        Me.ILRule.Images.SetKeyName(6, "OR.ico")
        Me.ILRule.Images.SetKeyName(7, "OR_IO.ico")
        Me.ILRule.Images.SetKeyName(8, "NOR.ico")
        Me.ILRule.Images.SetKeyName(9, "NOR_IO.ico")
        Me.ILRule.Images.SetKeyName(10, "XOr.ico")
        Me.ILRule.Images.SetKeyName(11, "XOr_io.ico")
        Me.ILRule.Images.SetKeyName(12, "NXor.ico")
        Me.ILRule.Images.SetKeyName(13, "NXor_io.ico")
        Me.ILRule.Images.SetKeyName(14, "Timer.ico")
        Me.ILRule.Images.SetKeyName(15, "Timer_io.ico")
        Me.ILRule.Images.SetKeyName(16, "Counter.ico")
        Me.ILRule.Images.SetKeyName(17, "Counter_io.ico")
        Me.ILRule.Images.SetKeyName(18, "Entity.ico")
        Me.ILRule.Images.SetKeyName(19, "Entity_io.ico")
        Me.ILRule.Images.SetKeyName(20, "MFlag.ico")
        Me.ILRule.Images.SetKeyName(21, "MFlag_io.ico")
        '
        'grpRule
        '
        Me.grpRule.Controls.Add(Me.Panel2)
        Me.grpRule.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRule.Location = New System.Drawing.Point(15, 273)
        Me.grpRule.Name = "grpRule"
        Me.grpRule.Size = New System.Drawing.Size(801, 206)
        Me.grpRule.TabIndex = 12
        Me.grpRule.TabStop = False
        Me.grpRule.Text = " Rule1 "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.lblLogicGate)
        Me.Panel2.Controls.Add(Me.lblOutput)
        Me.Panel2.Controls.Add(Me.picLGRight)
        Me.Panel2.Controls.Add(Me.lblInput0)
        Me.Panel2.Controls.Add(Me.lblInput1)
        Me.Panel2.Controls.Add(Me.lblInput2)
        Me.Panel2.Controls.Add(Me.picLGLeft)
        Me.Panel2.Controls.Add(Me.picLogicGate)
        Me.Panel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(16, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(769, 168)
        Me.Panel2.TabIndex = 12
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(195, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 34)
        Me.PictureBox2.TabIndex = 361
        Me.PictureBox2.TabStop = False
        '
        'lblLogicGate
        '
        Me.lblLogicGate.AutoSize = True
        Me.lblLogicGate.Location = New System.Drawing.Point(343, 117)
        Me.lblLogicGate.Name = "lblLogicGate"
        Me.lblLogicGate.Size = New System.Drawing.Size(32, 15)
        Me.lblLogicGate.TabIndex = 11
        Me.lblLogicGate.Text = "AND"
        '
        'lblOutput
        '
        Me.lblOutput.Location = New System.Drawing.Point(481, 72)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(140, 19)
        Me.lblOutput.TabIndex = 18
        Me.lblOutput.Text = "NOP"
        Me.lblOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picLGRight
        '
        Me.picLGRight.BackColor = System.Drawing.Color.White
        Me.picLGRight.ErrorImage = Nothing
        Me.picLGRight.InitialImage = Nothing
        Me.picLGRight.Location = New System.Drawing.Point(413, 31)
        Me.picLGRight.Name = "picLGRight"
        Me.picLGRight.Size = New System.Drawing.Size(65, 101)
        Me.picLGRight.TabIndex = 17
        Me.picLGRight.TabStop = False
        '
        'lblInput0
        '
        Me.lblInput0.Location = New System.Drawing.Point(121, 21)
        Me.lblInput0.Name = "lblInput0"
        Me.lblInput0.Size = New System.Drawing.Size(140, 19)
        Me.lblInput0.TabIndex = 16
        Me.lblInput0.Text = "NOP"
        Me.lblInput0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInput1
        '
        Me.lblInput1.Location = New System.Drawing.Point(121, 72)
        Me.lblInput1.Name = "lblInput1"
        Me.lblInput1.Size = New System.Drawing.Size(140, 19)
        Me.lblInput1.TabIndex = 15
        Me.lblInput1.Text = "NOP"
        Me.lblInput1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInput2
        '
        Me.lblInput2.Location = New System.Drawing.Point(121, 124)
        Me.lblInput2.Name = "lblInput2"
        Me.lblInput2.Size = New System.Drawing.Size(140, 19)
        Me.lblInput2.TabIndex = 14
        Me.lblInput2.Text = "NOP"
        Me.lblInput2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picLGLeft
        '
        Me.picLGLeft.BackColor = System.Drawing.Color.White
        Me.picLGLeft.ErrorImage = Nothing
        Me.picLGLeft.InitialImage = Nothing
        Me.picLGLeft.Location = New System.Drawing.Point(263, 31)
        Me.picLGLeft.Name = "picLGLeft"
        Me.picLGLeft.Size = New System.Drawing.Size(65, 101)
        Me.picLGLeft.TabIndex = 12
        Me.picLGLeft.TabStop = False
        '
        'picLogicGate
        '
        Me.picLogicGate.BackColor = System.Drawing.Color.White
        Me.picLogicGate.ErrorImage = Nothing
        Me.picLogicGate.InitialImage = Nothing
        Me.picLogicGate.Location = New System.Drawing.Point(328, 52)
        Me.picLogicGate.Name = "picLogicGate"
        Me.picLogicGate.Size = New System.Drawing.Size(85, 59)
        Me.picLogicGate.TabIndex = 10
        Me.picLogicGate.TabStop = False
        '
        'ILLogicGate
        '
        Me.ILLogicGate.ImageStream = CType(resources.GetObject("ILLogicGate.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILLogicGate.TransparentColor = System.Drawing.Color.Transparent
        Me.ILLogicGate.Images.SetKeyName(0, "Not.ico")
        Me.ILLogicGate.Images.SetKeyName(1, "Not_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(2, "And.ico")
        Me.ILLogicGate.Images.SetKeyName(3, "And_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(4, "NAnd.ico")
        Me.ILLogicGate.Images.SetKeyName(5, "NAnd_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(6, "orelse.ico")
        Me.ILLogicGate.Images.SetKeyName(7, "Or_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(8, "NOr.ico")
        Me.ILLogicGate.Images.SetKeyName(9, "NOr_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(10, "XOr.ico")
        Me.ILLogicGate.Images.SetKeyName(11, "XOr_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(12, "NXOr.ico")
        Me.ILLogicGate.Images.SetKeyName(13, "NXOr_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(14, "Timer.ico")
        Me.ILLogicGate.Images.SetKeyName(15, "Timer_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(16, "Counter.ico")
        Me.ILLogicGate.Images.SetKeyName(17, "Counter_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(18, "Entity.ico")
        Me.ILLogicGate.Images.SetKeyName(19, "Entity_Selected.ico")
        Me.ILLogicGate.Images.SetKeyName(20, "MFlag.ico")
        Me.ILLogicGate.Images.SetKeyName(21, "MFlag_Selected.ico")
        '
        'ILBothSide
        '
        Me.ILBothSide.ImageStream = CType(resources.GetObject("ILBothSide.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILBothSide.TransparentColor = System.Drawing.Color.Transparent
        Me.ILBothSide.Images.SetKeyName(0, "Line1.ico")
        Me.ILBothSide.Images.SetKeyName(1, "Line2.ico")
        Me.ILBothSide.Images.SetKeyName(2, "Line3.ico")
        Me.ILBothSide.Images.SetKeyName(3, "LineNone.ico")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'RuleForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.panParent)
        Me.Controls.Add(Me.grpRule)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RuleForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panParent.ResumeLayout(False)
        Me.panChild.ResumeLayout(False)
        Me.panChild.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule127, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule126, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule125, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule124, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule123, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule122, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule121, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule119, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule117, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule109, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule105, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule98, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRule0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRule.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLGRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLGLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogicGate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
