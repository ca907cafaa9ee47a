Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT06MF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbChange = New System.Windows.Forms.ToolStripButton()
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton()
        Me.tsbImport = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_OverridePW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Change = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Inspect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_PrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Instaprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxCredit = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05StdDedH = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05StdDedM2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05StdDedM1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05StdDedS = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05EstDed = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05LowIncH = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05LowIncM2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05LowIncM1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05LowIncS = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.qlTxsit05Over9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over0 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel28 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct9 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct8 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct7 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct6 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel49 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel48 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel47 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel46 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel45 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TELTANORLabel143 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel44 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel43 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel139 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel59 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel42 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel40 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel39 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel38 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel37 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel36 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel35 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel138 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxBase9 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver9 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over9 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase8 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver8 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over8 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase7 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver7 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over7 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase6 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver6 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over6 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.qlTxsit05Over19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel58 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct19 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct18 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct17 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct16 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct15 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel141 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel61 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct14 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel62 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct13 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel63 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct12 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel64 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxPct10 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct11 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel65 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel66 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel67 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel68 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel69 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel70 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel71 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel72 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel73 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel140 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel74 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel75 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel76 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel77 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel78 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel79 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel80 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel81 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel82 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel83 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxBase19 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase18 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver19 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver18 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over19 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over18 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase17 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver17 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over17 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase16 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver16 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over16 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase15 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver15 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over15 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase14 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver14 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over14 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase13 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver13 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over13 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase12 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver12 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over12 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase10 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase11 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver11 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over11 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver10 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over10 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel130 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel84 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.qmbTxsit05Over20 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over21 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over22 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over23 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over24 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over25 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over26 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over27 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over28 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05Over29 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver20 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver21 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver22 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver23 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver24 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver25 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver26 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver27 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver28 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05NotOver29 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct20 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct21 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct22 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct23 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct24 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct25 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct26 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct27 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct28 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxPct29 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qlTxsit05Over20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over27 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over28 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxsit05Over29 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05TaxBase20 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase21 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase22 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase23 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase24 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase25 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase26 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase27 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase28 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxsit05TaxBase29 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel111 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel112 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel113 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel114 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel115 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel116 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel117 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel118 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel119 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel120 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel121 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel122 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel123 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel124 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel125 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel126 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel127 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel128 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel129 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel131 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel132 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel133 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel134 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel135 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel136 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel137 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qlTxsit05EffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxsit05SupRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtbTxsit05Comment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel54 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.grpHideEffectiveDate = New System.Windows.Forms.GroupBox()
        Me.qdpTxsit05EffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel108 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel107 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel106 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel105 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel104 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel103 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel102 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel101 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel100 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel99 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel98 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel97 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel96 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel95 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel94 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel93 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel92 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel91 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel90 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel89 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel88 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel87 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel86 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel85 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel60 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.fsdSave = New System.Windows.Forms.SaveFileDialog()
        Me.fsdLoad = New System.Windows.Forms.OpenFileDialog()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpHideEffectiveDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.tsbImport, Me.tsbExport, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(628, 31)
        Me.tsInfo.TabIndex = 8
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSaveandReturn
        '
        Me.tsbSaveandReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), System.Drawing.Image)
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "SaveandReturn"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "Save All and Stay"
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add New RC (Ctrl-F6)"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.RightToLeftAutoMirrorImage = True
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), System.Drawing.Image)
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change Mode"
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), System.Drawing.Image)
        Me.tsbInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Size = New System.Drawing.Size(28, 28)
        Me.tsbInspect.Text = "Inspect"
        Me.tsbInspect.ToolTipText = "Inspect Mode"
        '
        'tsbImport
        '
        Me.tsbImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(23, 28)
        Me.tsbImport.Text = "Delete"
        Me.tsbImport.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbExport
        '
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(23, 28)
        Me.tsbExport.Text = "Delete"
        Me.tsbExport.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tsbClearForm
        '
        Me.tsbClearForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), System.Drawing.Image)
        Me.tsbClearForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearForm.Name = "tsbClearForm"
        Me.tsbClearForm.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearForm.Text = "ToolStripButton1"
        Me.tsbClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Printscreen"
        Me.tsbPrintScreen.ToolTipText = "Print screen"
        '
        'tsbInstaprint
        '
        Me.tsbInstaprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInstaprint.Image = CType(resources.GetObject("tsbInstaprint.Image"), System.Drawing.Image)
        Me.tsbInstaprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInstaprint.Name = "tsbInstaprint"
        Me.tsbInstaprint.Size = New System.Drawing.Size(28, 28)
        Me.tsbInstaprint.Text = "Instaprint"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(628, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OverridePW, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_OverridePW
        '
        Me.mnuFile_OverridePW.Enabled = False
        Me.mnuFile_OverridePW.Name = "mnuFile_OverridePW"
        Me.mnuFile_OverridePW.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_OverridePW.Text = "Set Override Password..."
        Me.mnuFile_OverridePW.Visible = False
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_Exit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator4, Me.mnuOptions_Add, Me.mnuOptions_Delete, Me.mnuOptions_Change, Me.mnuOptions_Inspect, Me.mnuImport, Me.mnuExport, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(300, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_Add.Text = "Add New California State Tax Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(303, 22)
        Me.mnuImport.Text = "Import State Tax Table Data"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(303, 22)
        Me.mnuExport.Text = "Export State Tax Table Data"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(300, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(300, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(303, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(300, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(507, 117)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(108, 37)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "Txsit05Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(30, 234)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(578, 432)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(570, 406)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tables 1/2, 3/4"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox6.Controls.Add(Me.qmbTxsit05TaxCredit)
        Me.GroupBox6.Controls.Add(Me.qmbTxsit05StdDedH)
        Me.GroupBox6.Controls.Add(Me.qmbTxsit05StdDedM2)
        Me.GroupBox6.Controls.Add(Me.qmbTxsit05StdDedM1)
        Me.GroupBox6.Controls.Add(Me.qmbTxsit05StdDedS)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 206)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(562, 189)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Tables 3/4 - Standard Deduction Table / Personal Exemption Credit  (Annual)"
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(1, 141)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel21.TabIndex = 8
        Me.TeltanorLabel21.Text = "Amount of credit for '1' allowance:"
        Me.TeltanorLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(1, 115)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel17.TabIndex = 6
        Me.TeltanorLabel17.Text = "Unmarried head of household:"
        Me.TeltanorLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(1, 89)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel16.TabIndex = 4
        Me.TeltanorLabel16.Text = "Married with '2' or more allowances:"
        Me.TeltanorLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(1, 63)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel15.TabIndex = 2
        Me.TeltanorLabel15.Text = "Married with '0' or '1' allowance:"
        Me.TeltanorLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(1, 37)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel14.TabIndex = 0
        Me.TeltanorLabel14.Text = "Single:"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'qmbTxsit05TaxCredit
        '
        Me.qmbTxsit05TaxCredit.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxCredit.AutoCompleteMode = False
        Me.qmbTxsit05TaxCredit.AutoCompleteSource = False
        Me.qmbTxsit05TaxCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxCredit.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxCredit.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxCredit.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxCredit.CharacterCasing = False
        Me.qmbTxsit05TaxCredit.DisplayCommas = True
        Me.qmbTxsit05TaxCredit.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxCredit.Editable = True
        Me.qmbTxsit05TaxCredit.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxCredit.FormattedValue = "0.00"
        Me.qmbTxsit05TaxCredit.GridReturnUnformatted = False
        Me.qmbTxsit05TaxCredit.HideSelection = False
        Me.qmbTxsit05TaxCredit.Lines = False
        Me.qmbTxsit05TaxCredit.Location = New System.Drawing.Point(228, 138)
        Me.qmbTxsit05TaxCredit.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxCredit.MaxLength = 9
        Me.qmbTxsit05TaxCredit.MinAmount = 0.0R
        Me.qmbTxsit05TaxCredit.Name = "qmbTxsit05TaxCredit"
        Me.qmbTxsit05TaxCredit.ScrollBars = False
        Me.qmbTxsit05TaxCredit.Size = New System.Drawing.Size(75, 20)
        Me.qmbTxsit05TaxCredit.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxCredit.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxCredit.TabIndex = 9
        Me.qmbTxsit05TaxCredit.Text = "0.00"
        Me.qmbTxsit05TaxCredit.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxCredit.WordWrap = False
        '
        'qmbTxsit05StdDedH
        '
        Me.qmbTxsit05StdDedH.AutoCompleteCustomSource = False
        Me.qmbTxsit05StdDedH.AutoCompleteMode = False
        Me.qmbTxsit05StdDedH.AutoCompleteSource = False
        Me.qmbTxsit05StdDedH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedH.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedH.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05StdDedH.ChangeBackColorOnFocus = True
        Me.qmbTxsit05StdDedH.CharacterCasing = False
        Me.qmbTxsit05StdDedH.DisplayCommas = True
        Me.qmbTxsit05StdDedH.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05StdDedH.Editable = True
        Me.qmbTxsit05StdDedH.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05StdDedH.FormattedValue = "0.00"
        Me.qmbTxsit05StdDedH.GridReturnUnformatted = False
        Me.qmbTxsit05StdDedH.HideSelection = False
        Me.qmbTxsit05StdDedH.Lines = False
        Me.qmbTxsit05StdDedH.Location = New System.Drawing.Point(228, 112)
        Me.qmbTxsit05StdDedH.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05StdDedH.MaxLength = 9
        Me.qmbTxsit05StdDedH.MinAmount = 0.0R
        Me.qmbTxsit05StdDedH.Name = "qmbTxsit05StdDedH"
        Me.qmbTxsit05StdDedH.ScrollBars = False
        Me.qmbTxsit05StdDedH.Size = New System.Drawing.Size(75, 20)
        Me.qmbTxsit05StdDedH.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05StdDedH.StripTabsFromClipboardText = True
        Me.qmbTxsit05StdDedH.TabIndex = 7
        Me.qmbTxsit05StdDedH.Text = "0.00"
        Me.qmbTxsit05StdDedH.UnformattedValue = "0000000000"
        Me.qmbTxsit05StdDedH.WordWrap = False
        '
        'qmbTxsit05StdDedM2
        '
        Me.qmbTxsit05StdDedM2.AutoCompleteCustomSource = False
        Me.qmbTxsit05StdDedM2.AutoCompleteMode = False
        Me.qmbTxsit05StdDedM2.AutoCompleteSource = False
        Me.qmbTxsit05StdDedM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedM2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedM2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05StdDedM2.ChangeBackColorOnFocus = True
        Me.qmbTxsit05StdDedM2.CharacterCasing = False
        Me.qmbTxsit05StdDedM2.DisplayCommas = True
        Me.qmbTxsit05StdDedM2.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05StdDedM2.Editable = True
        Me.qmbTxsit05StdDedM2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05StdDedM2.FormattedValue = "0.00"
        Me.qmbTxsit05StdDedM2.GridReturnUnformatted = False
        Me.qmbTxsit05StdDedM2.HideSelection = False
        Me.qmbTxsit05StdDedM2.Lines = False
        Me.qmbTxsit05StdDedM2.Location = New System.Drawing.Point(228, 86)
        Me.qmbTxsit05StdDedM2.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05StdDedM2.MaxLength = 9
        Me.qmbTxsit05StdDedM2.MinAmount = 0.0R
        Me.qmbTxsit05StdDedM2.Name = "qmbTxsit05StdDedM2"
        Me.qmbTxsit05StdDedM2.ScrollBars = False
        Me.qmbTxsit05StdDedM2.Size = New System.Drawing.Size(75, 20)
        Me.qmbTxsit05StdDedM2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05StdDedM2.StripTabsFromClipboardText = True
        Me.qmbTxsit05StdDedM2.TabIndex = 5
        Me.qmbTxsit05StdDedM2.Text = "0.00"
        Me.qmbTxsit05StdDedM2.UnformattedValue = "0000000000"
        Me.qmbTxsit05StdDedM2.WordWrap = False
        '
        'qmbTxsit05StdDedM1
        '
        Me.qmbTxsit05StdDedM1.AutoCompleteCustomSource = False
        Me.qmbTxsit05StdDedM1.AutoCompleteMode = False
        Me.qmbTxsit05StdDedM1.AutoCompleteSource = False
        Me.qmbTxsit05StdDedM1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedM1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedM1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05StdDedM1.ChangeBackColorOnFocus = True
        Me.qmbTxsit05StdDedM1.CharacterCasing = False
        Me.qmbTxsit05StdDedM1.DisplayCommas = True
        Me.qmbTxsit05StdDedM1.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05StdDedM1.Editable = True
        Me.qmbTxsit05StdDedM1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05StdDedM1.FormattedValue = "0.00"
        Me.qmbTxsit05StdDedM1.GridReturnUnformatted = False
        Me.qmbTxsit05StdDedM1.HideSelection = False
        Me.qmbTxsit05StdDedM1.Lines = False
        Me.qmbTxsit05StdDedM1.Location = New System.Drawing.Point(228, 60)
        Me.qmbTxsit05StdDedM1.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05StdDedM1.MaxLength = 9
        Me.qmbTxsit05StdDedM1.MinAmount = 0.0R
        Me.qmbTxsit05StdDedM1.Name = "qmbTxsit05StdDedM1"
        Me.qmbTxsit05StdDedM1.ScrollBars = False
        Me.qmbTxsit05StdDedM1.Size = New System.Drawing.Size(75, 20)
        Me.qmbTxsit05StdDedM1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05StdDedM1.StripTabsFromClipboardText = True
        Me.qmbTxsit05StdDedM1.TabIndex = 3
        Me.qmbTxsit05StdDedM1.Text = "0.00"
        Me.qmbTxsit05StdDedM1.UnformattedValue = "0000000000"
        Me.qmbTxsit05StdDedM1.WordWrap = False
        '
        'qmbTxsit05StdDedS
        '
        Me.qmbTxsit05StdDedS.AutoCompleteCustomSource = False
        Me.qmbTxsit05StdDedS.AutoCompleteMode = False
        Me.qmbTxsit05StdDedS.AutoCompleteSource = False
        Me.qmbTxsit05StdDedS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedS.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05StdDedS.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05StdDedS.ChangeBackColorOnFocus = True
        Me.qmbTxsit05StdDedS.CharacterCasing = False
        Me.qmbTxsit05StdDedS.DisplayCommas = True
        Me.qmbTxsit05StdDedS.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05StdDedS.Editable = True
        Me.qmbTxsit05StdDedS.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05StdDedS.FormattedValue = "0.00"
        Me.qmbTxsit05StdDedS.GridReturnUnformatted = False
        Me.qmbTxsit05StdDedS.HideSelection = False
        Me.qmbTxsit05StdDedS.Lines = False
        Me.qmbTxsit05StdDedS.Location = New System.Drawing.Point(228, 34)
        Me.qmbTxsit05StdDedS.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05StdDedS.MaxLength = 9
        Me.qmbTxsit05StdDedS.MinAmount = 0.0R
        Me.qmbTxsit05StdDedS.Name = "qmbTxsit05StdDedS"
        Me.qmbTxsit05StdDedS.ScrollBars = False
        Me.qmbTxsit05StdDedS.Size = New System.Drawing.Size(75, 20)
        Me.qmbTxsit05StdDedS.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05StdDedS.StripTabsFromClipboardText = True
        Me.qmbTxsit05StdDedS.TabIndex = 1
        Me.qmbTxsit05StdDedS.Text = "0.00"
        Me.qmbTxsit05StdDedS.UnformattedValue = "0000000000"
        Me.qmbTxsit05StdDedS.WordWrap = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox2.Controls.Add(Me.qmbTxsit05EstDed)
        Me.GroupBox2.Controls.Add(Me.qmbTxsit05LowIncH)
        Me.GroupBox2.Controls.Add(Me.qmbTxsit05LowIncM2)
        Me.GroupBox2.Controls.Add(Me.qmbTxsit05LowIncM1)
        Me.GroupBox2.Controls.Add(Me.qmbTxsit05LowIncS)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(562, 189)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tables 1/2 - Low Income Exemption Table / Estimated Deduction Table (Annual)"
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub
End Class
