<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWCPrintForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWCPrintForm))
        Dim DaysDefinition1 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition2 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition3 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition4 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition5 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition6 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition7 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition8 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition9 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition10 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition11 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition12 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition13 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition14 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition15 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition16 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition17 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition18 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition19 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition20 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition21 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition22 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition23 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition24 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition25 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition26 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition27 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition28 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition29 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition30 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition31 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition32 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition33 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition34 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition35 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition36 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition37 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition38 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition39 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition40 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition41 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition42 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition43 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition44 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition45 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition46 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition47 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition48 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition49 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition50 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition51 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition52 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition53 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition54 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition55 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition56 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition57 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition58 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition59 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition60 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition61 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition62 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition63 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition64 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition65 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition66 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition67 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition68 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition69 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition70 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition71 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition72 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition73 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition74 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition75 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition76 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition77 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition78 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition79 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition80 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition81 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition82 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition83 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition84 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition85 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition86 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition87 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition88 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition89 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition90 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition91 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition92 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition93 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition94 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition95 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition96 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition97 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition98 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition99 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition100 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition101 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition102 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition103 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition104 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition105 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition106 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition107 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition108 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition109 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition110 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition111 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition112 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition113 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition114 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition115 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition116 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition117 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition118 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition119 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition120 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition121 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition122 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition123 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition124 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition125 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition126 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition127 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition128 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition129 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition130 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition131 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition132 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition133 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition134 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition135 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition136 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition137 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition138 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition139 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition140 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition141 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition142 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition143 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition144 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition145 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition146 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition147 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition148 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition149 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition150 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition151 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition152 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition153 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition154 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition155 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition156 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition157 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition158 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition159 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition160 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition161 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition162 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition163 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition164 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition165 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition166 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition167 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Dim DaysDefinition168 As uctlMonthView.DaysDefinition = New uctlMonthView.DaysDefinition()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.tsbMonthlyTotals = New System.Windows.Forms.ToolStripButton()
        Me.tsbYearlyTotals = New System.Windows.Forms.ToolStripButton()
        Me.msMain = New System.Windows.Forms.MenuStrip()
        Me.FlowLayoutPanelForPrinting = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelYearTotals = New System.Windows.Forms.Panel()
        Me.lblPayrollDays = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblMoYr = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHrsDay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblName = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblCode = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblFY = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblVacation = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblTotal = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHoliday = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblWork = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.FlowLayoutPanelForDisplay = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelYearTotalsForDisplay = New System.Windows.Forms.Panel()
        Me.lblPayrollDaysForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblMoYrForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHrsDayForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblNameForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblCodeForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblFYForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblVacationForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblTotalForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHolidayForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblWorkForDisplay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.uctlJulyForDisplay = New uctlNewCalendar()
        Me.uctlAugForDisplay = New uctlNewCalendar()
        Me.uctlSepForDisplay = New uctlNewCalendar()
        Me.uctlOctForDisplay = New uctlNewCalendar()
        Me.uctlNovForDisplay = New uctlNewCalendar()
        Me.uctlDecForDisplay = New uctlNewCalendar()
        Me.uctlJanForDisplay = New uctlNewCalendar()
        Me.uctlFebForDisplay = New uctlNewCalendar()
        Me.uctlMarForDisplay = New uctlNewCalendar()
        Me.uctlAprForDisplay = New uctlNewCalendar()
        Me.uctlMayForDisplay = New uctlNewCalendar()
        Me.uctlJuneForDisplay = New uctlNewCalendar()
        Me.uctlJuly = New uctlNewCalendar()
        Me.uctlAug = New uctlNewCalendar()
        Me.uctlSep = New uctlNewCalendar()
        Me.uctlOct = New uctlNewCalendar()
        Me.uctlNov = New uctlNewCalendar()
        Me.uctlDec = New uctlNewCalendar()
        Me.uctlJan = New uctlNewCalendar()
        Me.uctlFeb = New uctlNewCalendar()
        Me.uctlMar = New uctlNewCalendar()
        Me.uctlApr = New uctlNewCalendar()
        Me.uctlMay = New uctlNewCalendar()
        Me.uctlJune = New uctlNewCalendar()
        Me.ToolStrip1.SuspendLayout()
        Me.msMain.SuspendLayout()
        Me.FlowLayoutPanelForPrinting.SuspendLayout()
        Me.panelYearTotals.SuspendLayout()
        Me.FlowLayoutPanelForDisplay.SuspendLayout()
        Me.panelYearTotalsForDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(168, 22)
        Me.tsmPrintScreen.Text = "Print"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmClose})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(37, 20)
        Me.tsmFile.Text = "&File"
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmClose.Size = New System.Drawing.Size(128, 22)
        Me.tsmClose.Text = "&Close"
        '
        'tsmOptions
        '
        Me.tsmOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmPrintScreen, Me.tsmPrintPreview})
        Me.tsmOptions.Name = "tsmOptions"
        Me.tsmOptions.Size = New System.Drawing.Size(61, 20)
        Me.tsmOptions.Text = "&Options"
        '
        'tsmPrintPreview
        '
        Me.tsmPrintPreview.Name = "tsmPrintPreview"
        Me.tsmPrintPreview.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.tsmPrintPreview.Size = New System.Drawing.Size(168, 22)
        Me.tsmPrintPreview.Text = "Print Preview"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose, Me.ToolStripSeparator1, Me.tsbPrintScreen, Me.tsbPrintPreview, Me.tsbMonthlyTotals, Me.tsbYearlyTotals})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1426, 31)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(64, 28)
        Me.tsbClose.Text = "Close"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(60, 28)
        Me.tsbPrintScreen.Text = "Print"
        '
        'tsbPrintPreview
        '
        Me.tsbPrintPreview.Image = CType(resources.GetObject("tsbPrintPreview.Image"), System.Drawing.Image)
        Me.tsbPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintPreview.Name = "tsbPrintPreview"
        Me.tsbPrintPreview.Size = New System.Drawing.Size(104, 28)
        Me.tsbPrintPreview.Text = "Print Preview"
        '
        'tsbMonthlyTotals
        '
        Me.tsbMonthlyTotals.CheckOnClick = True
        Me.tsbMonthlyTotals.Image = CType(resources.GetObject("tsbMonthlyTotals.Image"), System.Drawing.Image)
        Me.tsbMonthlyTotals.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonthlyTotals.Name = "tsbMonthlyTotals"
        Me.tsbMonthlyTotals.Size = New System.Drawing.Size(145, 28)
        Me.tsbMonthlyTotals.Text = "Show Monthly Totals"
        '
        'tsbYearlyTotals
        '
        Me.tsbYearlyTotals.CheckOnClick = True
        Me.tsbYearlyTotals.Image = CType(resources.GetObject("tsbYearlyTotals.Image"), System.Drawing.Image)
        Me.tsbYearlyTotals.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbYearlyTotals.Name = "tsbYearlyTotals"
        Me.tsbYearlyTotals.Size = New System.Drawing.Size(131, 28)
        Me.tsbYearlyTotals.Text = "Show Yearly Totals"
        '
        'msMain
        '
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmOptions})
        Me.msMain.Location = New System.Drawing.Point(0, 0)
        Me.msMain.Name = "msMain"
        Me.msMain.Size = New System.Drawing.Size(1426, 24)
        Me.msMain.TabIndex = 6
        Me.msMain.Text = "MenuStrip1"
        '
        'FlowLayoutPanelForPrinting
        '
        Me.FlowLayoutPanelForPrinting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanelForPrinting.AutoSize = True
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.panelYearTotals)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlJuly)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlAug)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlSep)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlOct)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlNov)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlDec)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlJan)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlFeb)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlMar)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlApr)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlMay)
        Me.FlowLayoutPanelForPrinting.Controls.Add(Me.uctlJune)
        Me.FlowLayoutPanelForPrinting.Location = New System.Drawing.Point(0, 55)
        Me.FlowLayoutPanelForPrinting.Name = "FlowLayoutPanelForPrinting"
        Me.FlowLayoutPanelForPrinting.Size = New System.Drawing.Size(1426, 1076)
        Me.FlowLayoutPanelForPrinting.TabIndex = 80
        '
        'panelYearTotals
        '
        Me.panelYearTotals.Controls.Add(Me.lblPayrollDays)
        Me.panelYearTotals.Controls.Add(Me.lblMoYr)
        Me.panelYearTotals.Controls.Add(Me.lblHrsDay)
        Me.panelYearTotals.Controls.Add(Me.lblName)
        Me.panelYearTotals.Controls.Add(Me.lblCode)
        Me.panelYearTotals.Controls.Add(Me.lblFY)
        Me.panelYearTotals.Controls.Add(Me.lblVacation)
        Me.panelYearTotals.Controls.Add(Me.lblTotal)
        Me.panelYearTotals.Controls.Add(Me.lblHoliday)
        Me.panelYearTotals.Controls.Add(Me.lblWork)
        Me.panelYearTotals.Location = New System.Drawing.Point(3, 3)
        Me.panelYearTotals.Name = "panelYearTotals"
        Me.panelYearTotals.Size = New System.Drawing.Size(1352, 56)
        Me.panelYearTotals.TabIndex = 291
        '
        'lblPayrollDays
        '
        Me.lblPayrollDays.AutoSize = True
        Me.lblPayrollDays.BorderColor = System.Drawing.Color.Blue
        Me.lblPayrollDays.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblPayrollDays.BorderWidth = 1.3!
        Me.lblPayrollDays.Location = New System.Drawing.Point(887, 13)
        Me.lblPayrollDays.Name = "lblPayrollDays"
        Me.lblPayrollDays.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblPayrollDays.Size = New System.Drawing.Size(104, 13)
        Me.lblPayrollDays.TabIndex = 300
        Me.lblPayrollDays.Text = "Payroll Days: 000.00"
        Me.lblPayrollDays.WillDrawBorder = True
        '
        'lblMoYr
        '
        Me.lblMoYr.AutoSize = True
        Me.lblMoYr.BorderColor = System.Drawing.Color.Blue
        Me.lblMoYr.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblMoYr.BorderWidth = 1.3!
        Me.lblMoYr.Location = New System.Drawing.Point(811, 13)
        Me.lblMoYr.Name = "lblMoYr"
        Me.lblMoYr.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblMoYr.Size = New System.Drawing.Size(70, 13)
        Me.lblMoYr.TabIndex = 299
        Me.lblMoYr.Text = "Mo/Yr: 00.00"
        Me.lblMoYr.WillDrawBorder = True
        '
        'lblHrsDay
        '
        Me.lblHrsDay.AutoSize = True
        Me.lblHrsDay.BorderColor = System.Drawing.Color.Blue
        Me.lblHrsDay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHrsDay.BorderWidth = 1.3!
        Me.lblHrsDay.Location = New System.Drawing.Point(731, 13)
        Me.lblHrsDay.Name = "lblHrsDay"
        Me.lblHrsDay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHrsDay.Size = New System.Drawing.Size(74, 13)
        Me.lblHrsDay.TabIndex = 298
        Me.lblHrsDay.Text = "Hrs/Day: 0.00"
        Me.lblHrsDay.WillDrawBorder = True
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BorderColor = System.Drawing.Color.Blue
        Me.lblName.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblName.BorderWidth = 1.3!
        Me.lblName.Location = New System.Drawing.Point(474, 13)
        Me.lblName.Name = "lblName"
        Me.lblName.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblName.Size = New System.Drawing.Size(251, 13)
        Me.lblName.TabIndex = 297
        Me.lblName.Text = "Name: XXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblName.WillDrawBorder = True
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.BorderColor = System.Drawing.Color.Blue
        Me.lblCode.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCode.BorderWidth = 1.3!
        Me.lblCode.Location = New System.Drawing.Point(406, 13)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCode.Size = New System.Drawing.Size(62, 13)
        Me.lblCode.TabIndex = 296
        Me.lblCode.Text = "Code: 0000"
        Me.lblCode.WillDrawBorder = True
        '
        'lblFY
        '
        Me.lblFY.AutoSize = True
        Me.lblFY.BorderColor = System.Drawing.Color.Blue
        Me.lblFY.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblFY.BorderWidth = 1.3!
        Me.lblFY.Location = New System.Drawing.Point(362, 13)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblFY.Size = New System.Drawing.Size(38, 13)
        Me.lblFY.TabIndex = 295
        Me.lblFY.Text = "FY: 00"
        Me.lblFY.WillDrawBorder = True
        '
        'lblVacation
        '
        Me.lblVacation.AutoSize = True
        Me.lblVacation.BorderColor = System.Drawing.Color.Blue
        Me.lblVacation.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblVacation.BorderWidth = 1.3!
        Me.lblVacation.Location = New System.Drawing.Point(683, 30)
        Me.lblVacation.Name = "lblVacation"
        Me.lblVacation.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblVacation.Size = New System.Drawing.Size(82, 13)
        Me.lblVacation.TabIndex = 294
        Me.lblVacation.Text = "Vacation: 00.00"
        Me.lblVacation.WillDrawBorder = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BorderColor = System.Drawing.Color.Blue
        Me.lblTotal.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblTotal.BorderWidth = 1.3!
        Me.lblTotal.Location = New System.Drawing.Point(783, 30)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Size = New System.Drawing.Size(70, 13)
        Me.lblTotal.TabIndex = 293
        Me.lblTotal.Text = "Total: 000.00"
        Me.lblTotal.WillDrawBorder = True
        '
        'lblHoliday
        '
        Me.lblHoliday.AutoSize = True
        Me.lblHoliday.BorderColor = System.Drawing.Color.Blue
        Me.lblHoliday.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHoliday.BorderWidth = 1.3!
        Me.lblHoliday.Location = New System.Drawing.Point(590, 30)
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHoliday.Size = New System.Drawing.Size(75, 13)
        Me.lblHoliday.TabIndex = 292
        Me.lblHoliday.Text = "Holiday: 00.00"
        Me.lblHoliday.WillDrawBorder = True
        '
        'lblWork
        '
        Me.lblWork.AutoSize = True
        Me.lblWork.BorderColor = System.Drawing.Color.Blue
        Me.lblWork.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblWork.BorderWidth = 1.3!
        Me.lblWork.Location = New System.Drawing.Point(500, 30)
        Me.lblWork.Name = "lblWork"
        Me.lblWork.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblWork.Size = New System.Drawing.Size(72, 13)
        Me.lblWork.TabIndex = 291
        Me.lblWork.Text = "Work: 000.00"
        Me.lblWork.WillDrawBorder = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 295)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument2
        '
        '
        'FlowLayoutPanelForDisplay
        '
        Me.FlowLayoutPanelForDisplay.AutoScroll = True
        Me.FlowLayoutPanelForDisplay.AutoSize = True
        Me.FlowLayoutPanelForDisplay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.panelYearTotalsForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlJulyForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlAugForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlSepForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlOctForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlNovForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlDecForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlJanForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlFebForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlMarForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlAprForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlMayForDisplay)
        Me.FlowLayoutPanelForDisplay.Controls.Add(Me.uctlJuneForDisplay)
        Me.FlowLayoutPanelForDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelForDisplay.Location = New System.Drawing.Point(0, 55)
        Me.FlowLayoutPanelForDisplay.Name = "FlowLayoutPanelForDisplay"
        Me.FlowLayoutPanelForDisplay.Size = New System.Drawing.Size(1426, 1076)
        Me.FlowLayoutPanelForDisplay.TabIndex = 82
        '
        'panelYearTotalsForDisplay
        '
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblPayrollDaysForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblMoYrForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblHrsDayForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblNameForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblCodeForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblFYForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblVacationForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblTotalForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblHolidayForDisplay)
        Me.panelYearTotalsForDisplay.Controls.Add(Me.lblWorkForDisplay)
        Me.panelYearTotalsForDisplay.Location = New System.Drawing.Point(3, 3)
        Me.panelYearTotalsForDisplay.Name = "panelYearTotalsForDisplay"
        Me.panelYearTotalsForDisplay.Size = New System.Drawing.Size(1352, 56)
        Me.panelYearTotalsForDisplay.TabIndex = 291
        '
        'lblPayrollDaysForDisplay
        '
        Me.lblPayrollDaysForDisplay.AutoSize = True
        Me.lblPayrollDaysForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblPayrollDaysForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblPayrollDaysForDisplay.BorderWidth = 1.3!
        Me.lblPayrollDaysForDisplay.Location = New System.Drawing.Point(887, 13)
        Me.lblPayrollDaysForDisplay.Name = "lblPayrollDaysForDisplay"
        Me.lblPayrollDaysForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblPayrollDaysForDisplay.Size = New System.Drawing.Size(104, 13)
        Me.lblPayrollDaysForDisplay.TabIndex = 300
        Me.lblPayrollDaysForDisplay.Text = "Payroll Days: 000.00"
        Me.lblPayrollDaysForDisplay.WillDrawBorder = True
        '
        'lblMoYrForDisplay
        '
        Me.lblMoYrForDisplay.AutoSize = True
        Me.lblMoYrForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblMoYrForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblMoYrForDisplay.BorderWidth = 1.3!
        Me.lblMoYrForDisplay.Location = New System.Drawing.Point(811, 13)
        Me.lblMoYrForDisplay.Name = "lblMoYrForDisplay"
        Me.lblMoYrForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblMoYrForDisplay.Size = New System.Drawing.Size(70, 13)
        Me.lblMoYrForDisplay.TabIndex = 299
        Me.lblMoYrForDisplay.Text = "Mo/Yr: 00.00"
        Me.lblMoYrForDisplay.WillDrawBorder = True
        '
        'lblHrsDayForDisplay
        '
        Me.lblHrsDayForDisplay.AutoSize = True
        Me.lblHrsDayForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblHrsDayForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHrsDayForDisplay.BorderWidth = 1.3!
        Me.lblHrsDayForDisplay.Location = New System.Drawing.Point(731, 13)
        Me.lblHrsDayForDisplay.Name = "lblHrsDayForDisplay"
        Me.lblHrsDayForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHrsDayForDisplay.Size = New System.Drawing.Size(74, 13)
        Me.lblHrsDayForDisplay.TabIndex = 298
        Me.lblHrsDayForDisplay.Text = "Hrs/Day: 0.00"
        Me.lblHrsDayForDisplay.WillDrawBorder = True
        '
        'lblNameForDisplay
        '
        Me.lblNameForDisplay.AutoSize = True
        Me.lblNameForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblNameForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblNameForDisplay.BorderWidth = 1.3!
        Me.lblNameForDisplay.Location = New System.Drawing.Point(474, 13)
        Me.lblNameForDisplay.Name = "lblNameForDisplay"
        Me.lblNameForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblNameForDisplay.Size = New System.Drawing.Size(251, 13)
        Me.lblNameForDisplay.TabIndex = 297
        Me.lblNameForDisplay.Text = "Name: XXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameForDisplay.WillDrawBorder = True
        '
        'lblCodeForDisplay
        '
        Me.lblCodeForDisplay.AutoSize = True
        Me.lblCodeForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblCodeForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCodeForDisplay.BorderWidth = 1.3!
        Me.lblCodeForDisplay.Location = New System.Drawing.Point(406, 13)
        Me.lblCodeForDisplay.Name = "lblCodeForDisplay"
        Me.lblCodeForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCodeForDisplay.Size = New System.Drawing.Size(62, 13)
        Me.lblCodeForDisplay.TabIndex = 296
        Me.lblCodeForDisplay.Text = "Code: 0000"
        Me.lblCodeForDisplay.WillDrawBorder = True
        '
        'lblFYForDisplay
        '
        Me.lblFYForDisplay.AutoSize = True
        Me.lblFYForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblFYForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblFYForDisplay.BorderWidth = 1.3!
        Me.lblFYForDisplay.Location = New System.Drawing.Point(362, 13)
        Me.lblFYForDisplay.Name = "lblFYForDisplay"
        Me.lblFYForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblFYForDisplay.Size = New System.Drawing.Size(38, 13)
        Me.lblFYForDisplay.TabIndex = 295
        Me.lblFYForDisplay.Text = "FY: 00"
        Me.lblFYForDisplay.WillDrawBorder = True
        '
        'lblVacationForDisplay
        '
        Me.lblVacationForDisplay.AutoSize = True
        Me.lblVacationForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblVacationForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblVacationForDisplay.BorderWidth = 1.3!
        Me.lblVacationForDisplay.Location = New System.Drawing.Point(683, 30)
        Me.lblVacationForDisplay.Name = "lblVacationForDisplay"
        Me.lblVacationForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblVacationForDisplay.Size = New System.Drawing.Size(82, 13)
        Me.lblVacationForDisplay.TabIndex = 294
        Me.lblVacationForDisplay.Text = "Vacation: 00.00"
        Me.lblVacationForDisplay.WillDrawBorder = True
        '
        'lblTotalForDisplay
        '
        Me.lblTotalForDisplay.AutoSize = True
        Me.lblTotalForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblTotalForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblTotalForDisplay.BorderWidth = 1.3!
        Me.lblTotalForDisplay.Location = New System.Drawing.Point(783, 30)
        Me.lblTotalForDisplay.Name = "lblTotalForDisplay"
        Me.lblTotalForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblTotalForDisplay.Size = New System.Drawing.Size(70, 13)
        Me.lblTotalForDisplay.TabIndex = 293
        Me.lblTotalForDisplay.Text = "Total: 000.00"
        Me.lblTotalForDisplay.WillDrawBorder = True
        '
        'lblHolidayForDisplay
        '
        Me.lblHolidayForDisplay.AutoSize = True
        Me.lblHolidayForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblHolidayForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHolidayForDisplay.BorderWidth = 1.3!
        Me.lblHolidayForDisplay.Location = New System.Drawing.Point(590, 30)
        Me.lblHolidayForDisplay.Name = "lblHolidayForDisplay"
        Me.lblHolidayForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHolidayForDisplay.Size = New System.Drawing.Size(75, 13)
        Me.lblHolidayForDisplay.TabIndex = 292
        Me.lblHolidayForDisplay.Text = "Holiday: 00.00"
        Me.lblHolidayForDisplay.WillDrawBorder = True
        '
        'lblWorkForDisplay
        '
        Me.lblWorkForDisplay.AutoSize = True
        Me.lblWorkForDisplay.BorderColor = System.Drawing.Color.Blue
        Me.lblWorkForDisplay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblWorkForDisplay.BorderWidth = 1.3!
        Me.lblWorkForDisplay.Location = New System.Drawing.Point(500, 30)
        Me.lblWorkForDisplay.Name = "lblWorkForDisplay"
        Me.lblWorkForDisplay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblWorkForDisplay.Size = New System.Drawing.Size(72, 13)
        Me.lblWorkForDisplay.TabIndex = 291
        Me.lblWorkForDisplay.Text = "Work: 000.00"
        Me.lblWorkForDisplay.WillDrawBorder = True
        '
        'uctlJulyForDisplay
        '
        Me.uctlJulyForDisplay.CalendarDataTable = Nothing
        Me.uctlJulyForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition1, DaysDefinition2, DaysDefinition3, DaysDefinition4, DaysDefinition5, DaysDefinition6, DaysDefinition7}
        Me.uctlJulyForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJulyForDisplay.DisplayVCRButtons = True
        Me.uctlJulyForDisplay.FirstMonth = 0
        Me.uctlJulyForDisplay.InputCursor = Nothing
        Me.uctlJulyForDisplay.LastMonth = 0
        Me.uctlJulyForDisplay.Location = New System.Drawing.Point(3, 65)
        Me.uctlJulyForDisplay.Name = "uctlJulyForDisplay"
        Me.uctlJulyForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJulyForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlJulyForDisplay.TabIndex = 68
        '
        'uctlAugForDisplay
        '
        Me.uctlAugForDisplay.CalendarDataTable = Nothing
        Me.uctlAugForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition8, DaysDefinition9, DaysDefinition10, DaysDefinition11, DaysDefinition12, DaysDefinition13, DaysDefinition14}
        Me.uctlAugForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlAugForDisplay.DisplayVCRButtons = True
        Me.uctlAugForDisplay.FirstMonth = 0
        Me.uctlAugForDisplay.InputCursor = Nothing
        Me.uctlAugForDisplay.LastMonth = 0
        Me.uctlAugForDisplay.Location = New System.Drawing.Point(340, 65)
        Me.uctlAugForDisplay.Name = "uctlAugForDisplay"
        Me.uctlAugForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlAugForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlAugForDisplay.TabIndex = 69
        '
        'uctlSepForDisplay
        '
        Me.uctlSepForDisplay.CalendarDataTable = Nothing
        Me.uctlSepForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition15, DaysDefinition16, DaysDefinition17, DaysDefinition18, DaysDefinition19, DaysDefinition20, DaysDefinition21}
        Me.uctlSepForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlSepForDisplay.DisplayVCRButtons = True
        Me.uctlSepForDisplay.FirstMonth = 0
        Me.uctlSepForDisplay.InputCursor = Nothing
        Me.uctlSepForDisplay.LastMonth = 0
        Me.uctlSepForDisplay.Location = New System.Drawing.Point(677, 65)
        Me.uctlSepForDisplay.Name = "uctlSepForDisplay"
        Me.uctlSepForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlSepForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlSepForDisplay.TabIndex = 70
        '
        'uctlOctForDisplay
        '
        Me.uctlOctForDisplay.CalendarDataTable = Nothing
        Me.uctlOctForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition22, DaysDefinition23, DaysDefinition24, DaysDefinition25, DaysDefinition26, DaysDefinition27, DaysDefinition28}
        Me.uctlOctForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlOctForDisplay.DisplayVCRButtons = True
        Me.uctlOctForDisplay.FirstMonth = 0
        Me.uctlOctForDisplay.InputCursor = Nothing
        Me.uctlOctForDisplay.LastMonth = 0
        Me.uctlOctForDisplay.Location = New System.Drawing.Point(1014, 65)
        Me.uctlOctForDisplay.Name = "uctlOctForDisplay"
        Me.uctlOctForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlOctForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlOctForDisplay.TabIndex = 71
        '
        'uctlNovForDisplay
        '
        Me.uctlNovForDisplay.CalendarDataTable = Nothing
        Me.uctlNovForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition29, DaysDefinition30, DaysDefinition31, DaysDefinition32, DaysDefinition33, DaysDefinition34, DaysDefinition35}
        Me.uctlNovForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlNovForDisplay.DisplayVCRButtons = True
        Me.uctlNovForDisplay.FirstMonth = 0
        Me.uctlNovForDisplay.InputCursor = Nothing
        Me.uctlNovForDisplay.LastMonth = 0
        Me.uctlNovForDisplay.Location = New System.Drawing.Point(3, 391)
        Me.uctlNovForDisplay.Name = "uctlNovForDisplay"
        Me.uctlNovForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlNovForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlNovForDisplay.TabIndex = 72
        '
        'uctlDecForDisplay
        '
        Me.uctlDecForDisplay.CalendarDataTable = Nothing
        Me.uctlDecForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition36, DaysDefinition37, DaysDefinition38, DaysDefinition39, DaysDefinition40, DaysDefinition41, DaysDefinition42}
        Me.uctlDecForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlDecForDisplay.DisplayVCRButtons = True
        Me.uctlDecForDisplay.FirstMonth = 0
        Me.uctlDecForDisplay.InputCursor = Nothing
        Me.uctlDecForDisplay.LastMonth = 0
        Me.uctlDecForDisplay.Location = New System.Drawing.Point(340, 391)
        Me.uctlDecForDisplay.Name = "uctlDecForDisplay"
        Me.uctlDecForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlDecForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlDecForDisplay.TabIndex = 73
        '
        'uctlJanForDisplay
        '
        Me.uctlJanForDisplay.CalendarDataTable = Nothing
        Me.uctlJanForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition43, DaysDefinition44, DaysDefinition45, DaysDefinition46, DaysDefinition47, DaysDefinition48, DaysDefinition49}
        Me.uctlJanForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJanForDisplay.DisplayVCRButtons = True
        Me.uctlJanForDisplay.FirstMonth = 0
        Me.uctlJanForDisplay.InputCursor = Nothing
        Me.uctlJanForDisplay.LastMonth = 0
        Me.uctlJanForDisplay.Location = New System.Drawing.Point(677, 391)
        Me.uctlJanForDisplay.Name = "uctlJanForDisplay"
        Me.uctlJanForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJanForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlJanForDisplay.TabIndex = 76
        '
        'uctlFebForDisplay
        '
        Me.uctlFebForDisplay.CalendarDataTable = Nothing
        Me.uctlFebForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition50, DaysDefinition51, DaysDefinition52, DaysDefinition53, DaysDefinition54, DaysDefinition55, DaysDefinition56}
        Me.uctlFebForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlFebForDisplay.DisplayVCRButtons = True
        Me.uctlFebForDisplay.FirstMonth = 0
        Me.uctlFebForDisplay.InputCursor = Nothing
        Me.uctlFebForDisplay.LastMonth = 0
        Me.uctlFebForDisplay.Location = New System.Drawing.Point(1014, 391)
        Me.uctlFebForDisplay.Name = "uctlFebForDisplay"
        Me.uctlFebForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlFebForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlFebForDisplay.TabIndex = 80
        '
        'uctlMarForDisplay
        '
        Me.uctlMarForDisplay.CalendarDataTable = Nothing
        Me.uctlMarForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition57, DaysDefinition58, DaysDefinition59, DaysDefinition60, DaysDefinition61, DaysDefinition62, DaysDefinition63}
        Me.uctlMarForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlMarForDisplay.DisplayVCRButtons = True
        Me.uctlMarForDisplay.FirstMonth = 0
        Me.uctlMarForDisplay.InputCursor = Nothing
        Me.uctlMarForDisplay.LastMonth = 0
        Me.uctlMarForDisplay.Location = New System.Drawing.Point(3, 717)
        Me.uctlMarForDisplay.Name = "uctlMarForDisplay"
        Me.uctlMarForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlMarForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlMarForDisplay.TabIndex = 81
        '
        'uctlAprForDisplay
        '
        Me.uctlAprForDisplay.CalendarDataTable = Nothing
        Me.uctlAprForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition64, DaysDefinition65, DaysDefinition66, DaysDefinition67, DaysDefinition68, DaysDefinition69, DaysDefinition70}
        Me.uctlAprForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlAprForDisplay.DisplayVCRButtons = True
        Me.uctlAprForDisplay.FirstMonth = 0
        Me.uctlAprForDisplay.InputCursor = Nothing
        Me.uctlAprForDisplay.LastMonth = 0
        Me.uctlAprForDisplay.Location = New System.Drawing.Point(340, 717)
        Me.uctlAprForDisplay.Name = "uctlAprForDisplay"
        Me.uctlAprForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlAprForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlAprForDisplay.TabIndex = 82
        '
        'uctlMayForDisplay
        '
        Me.uctlMayForDisplay.CalendarDataTable = Nothing
        Me.uctlMayForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition71, DaysDefinition72, DaysDefinition73, DaysDefinition74, DaysDefinition75, DaysDefinition76, DaysDefinition77}
        Me.uctlMayForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlMayForDisplay.DisplayVCRButtons = True
        Me.uctlMayForDisplay.FirstMonth = 0
        Me.uctlMayForDisplay.InputCursor = Nothing
        Me.uctlMayForDisplay.LastMonth = 0
        Me.uctlMayForDisplay.Location = New System.Drawing.Point(677, 717)
        Me.uctlMayForDisplay.Name = "uctlMayForDisplay"
        Me.uctlMayForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlMayForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlMayForDisplay.TabIndex = 84
        '
        'uctlJuneForDisplay
        '
        Me.uctlJuneForDisplay.CalendarDataTable = Nothing
        Me.uctlJuneForDisplay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition78, DaysDefinition79, DaysDefinition80, DaysDefinition81, DaysDefinition82, DaysDefinition83, DaysDefinition84}
        Me.uctlJuneForDisplay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJuneForDisplay.DisplayVCRButtons = True
        Me.uctlJuneForDisplay.FirstMonth = 0
        Me.uctlJuneForDisplay.InputCursor = Nothing
        Me.uctlJuneForDisplay.LastMonth = 0
        Me.uctlJuneForDisplay.Location = New System.Drawing.Point(1014, 717)
        Me.uctlJuneForDisplay.Name = "uctlJuneForDisplay"
        Me.uctlJuneForDisplay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJuneForDisplay.Size = New System.Drawing.Size(331, 320)
        Me.uctlJuneForDisplay.TabIndex = 85
        '
        'uctlJuly
        '
        Me.uctlJuly.CalendarDataTable = Nothing
        Me.uctlJuly.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition85, DaysDefinition86, DaysDefinition87, DaysDefinition88, DaysDefinition89, DaysDefinition90, DaysDefinition91}
        Me.uctlJuly.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJuly.DisplayVCRButtons = True
        Me.uctlJuly.FirstMonth = 0
        Me.uctlJuly.InputCursor = Nothing
        Me.uctlJuly.LastMonth = 0
        Me.uctlJuly.Location = New System.Drawing.Point(3, 65)
        Me.uctlJuly.Name = "uctlJuly"
        Me.uctlJuly.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJuly.Size = New System.Drawing.Size(331, 320)
        Me.uctlJuly.TabIndex = 68
        '
        'uctlAug
        '
        Me.uctlAug.CalendarDataTable = Nothing
        Me.uctlAug.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition92, DaysDefinition93, DaysDefinition94, DaysDefinition95, DaysDefinition96, DaysDefinition97, DaysDefinition98}
        Me.uctlAug.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlAug.DisplayVCRButtons = True
        Me.uctlAug.FirstMonth = 0
        Me.uctlAug.InputCursor = Nothing
        Me.uctlAug.LastMonth = 0
        Me.uctlAug.Location = New System.Drawing.Point(340, 65)
        Me.uctlAug.Name = "uctlAug"
        Me.uctlAug.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlAug.Size = New System.Drawing.Size(331, 320)
        Me.uctlAug.TabIndex = 69
        '
        'uctlSep
        '
        Me.uctlSep.CalendarDataTable = Nothing
        Me.uctlSep.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition99, DaysDefinition100, DaysDefinition101, DaysDefinition102, DaysDefinition103, DaysDefinition104, DaysDefinition105}
        Me.uctlSep.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlSep.DisplayVCRButtons = True
        Me.uctlSep.FirstMonth = 0
        Me.uctlSep.InputCursor = Nothing
        Me.uctlSep.LastMonth = 0
        Me.uctlSep.Location = New System.Drawing.Point(677, 65)
        Me.uctlSep.Name = "uctlSep"
        Me.uctlSep.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlSep.Size = New System.Drawing.Size(331, 320)
        Me.uctlSep.TabIndex = 70
        '
        'uctlOct
        '
        Me.uctlOct.CalendarDataTable = Nothing
        Me.uctlOct.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition106, DaysDefinition107, DaysDefinition108, DaysDefinition109, DaysDefinition110, DaysDefinition111, DaysDefinition112}
        Me.uctlOct.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlOct.DisplayVCRButtons = True
        Me.uctlOct.FirstMonth = 0
        Me.uctlOct.InputCursor = Nothing
        Me.uctlOct.LastMonth = 0
        Me.uctlOct.Location = New System.Drawing.Point(1014, 65)
        Me.uctlOct.Name = "uctlOct"
        Me.uctlOct.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlOct.Size = New System.Drawing.Size(331, 320)
        Me.uctlOct.TabIndex = 71
        '
        'uctlNov
        '
        Me.uctlNov.CalendarDataTable = Nothing
        Me.uctlNov.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition113, DaysDefinition114, DaysDefinition115, DaysDefinition116, DaysDefinition117, DaysDefinition118, DaysDefinition119}
        Me.uctlNov.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlNov.DisplayVCRButtons = True
        Me.uctlNov.FirstMonth = 0
        Me.uctlNov.InputCursor = Nothing
        Me.uctlNov.LastMonth = 0
        Me.uctlNov.Location = New System.Drawing.Point(3, 391)
        Me.uctlNov.Name = "uctlNov"
        Me.uctlNov.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlNov.Size = New System.Drawing.Size(331, 320)
        Me.uctlNov.TabIndex = 72
        '
        'uctlDec
        '
        Me.uctlDec.CalendarDataTable = Nothing
        Me.uctlDec.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition120, DaysDefinition121, DaysDefinition122, DaysDefinition123, DaysDefinition124, DaysDefinition125, DaysDefinition126}
        Me.uctlDec.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlDec.DisplayVCRButtons = True
        Me.uctlDec.FirstMonth = 0
        Me.uctlDec.InputCursor = Nothing
        Me.uctlDec.LastMonth = 0
        Me.uctlDec.Location = New System.Drawing.Point(340, 391)
        Me.uctlDec.Name = "uctlDec"
        Me.uctlDec.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlDec.Size = New System.Drawing.Size(331, 320)
        Me.uctlDec.TabIndex = 73
        '
        'uctlJan
        '
        Me.uctlJan.CalendarDataTable = Nothing
        Me.uctlJan.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition127, DaysDefinition128, DaysDefinition129, DaysDefinition130, DaysDefinition131, DaysDefinition132, DaysDefinition133}
        Me.uctlJan.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJan.DisplayVCRButtons = True
        Me.uctlJan.FirstMonth = 0
        Me.uctlJan.InputCursor = Nothing
        Me.uctlJan.LastMonth = 0
        Me.uctlJan.Location = New System.Drawing.Point(677, 391)
        Me.uctlJan.Name = "uctlJan"
        Me.uctlJan.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJan.Size = New System.Drawing.Size(331, 320)
        Me.uctlJan.TabIndex = 76
        '
        'uctlFeb
        '
        Me.uctlFeb.CalendarDataTable = Nothing
        Me.uctlFeb.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition134, DaysDefinition135, DaysDefinition136, DaysDefinition137, DaysDefinition138, DaysDefinition139, DaysDefinition140}
        Me.uctlFeb.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlFeb.DisplayVCRButtons = True
        Me.uctlFeb.FirstMonth = 0
        Me.uctlFeb.InputCursor = Nothing
        Me.uctlFeb.LastMonth = 0
        Me.uctlFeb.Location = New System.Drawing.Point(1014, 391)
        Me.uctlFeb.Name = "uctlFeb"
        Me.uctlFeb.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlFeb.Size = New System.Drawing.Size(331, 320)
        Me.uctlFeb.TabIndex = 80
        '
        'uctlMar
        '
        Me.uctlMar.CalendarDataTable = Nothing
        Me.uctlMar.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition141, DaysDefinition142, DaysDefinition143, DaysDefinition144, DaysDefinition145, DaysDefinition146, DaysDefinition147}
        Me.uctlMar.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlMar.DisplayVCRButtons = True
        Me.uctlMar.FirstMonth = 0
        Me.uctlMar.InputCursor = Nothing
        Me.uctlMar.LastMonth = 0
        Me.uctlMar.Location = New System.Drawing.Point(3, 717)
        Me.uctlMar.Name = "uctlMar"
        Me.uctlMar.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlMar.Size = New System.Drawing.Size(331, 320)
        Me.uctlMar.TabIndex = 81
        '
        'uctlApr
        '
        Me.uctlApr.CalendarDataTable = Nothing
        Me.uctlApr.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition148, DaysDefinition149, DaysDefinition150, DaysDefinition151, DaysDefinition152, DaysDefinition153, DaysDefinition154}
        Me.uctlApr.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlApr.DisplayVCRButtons = True
        Me.uctlApr.FirstMonth = 0
        Me.uctlApr.InputCursor = Nothing
        Me.uctlApr.LastMonth = 0
        Me.uctlApr.Location = New System.Drawing.Point(340, 717)
        Me.uctlApr.Name = "uctlApr"
        Me.uctlApr.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlApr.Size = New System.Drawing.Size(331, 320)
        Me.uctlApr.TabIndex = 82
        '
        'uctlMay
        '
        Me.uctlMay.CalendarDataTable = Nothing
        Me.uctlMay.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition155, DaysDefinition156, DaysDefinition157, DaysDefinition158, DaysDefinition159, DaysDefinition160, DaysDefinition161}
        Me.uctlMay.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlMay.DisplayVCRButtons = True
        Me.uctlMay.FirstMonth = 0
        Me.uctlMay.InputCursor = Nothing
        Me.uctlMay.LastMonth = 0
        Me.uctlMay.Location = New System.Drawing.Point(677, 717)
        Me.uctlMay.Name = "uctlMay"
        Me.uctlMay.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlMay.Size = New System.Drawing.Size(331, 320)
        Me.uctlMay.TabIndex = 84
        '
        'uctlJune
        '
        Me.uctlJune.CalendarDataTable = Nothing
        Me.uctlJune.DaysDefinitions = New uctlMonthView.DaysDefinition() {DaysDefinition162, DaysDefinition163, DaysDefinition164, DaysDefinition165, DaysDefinition166, DaysDefinition167, DaysDefinition168}
        Me.uctlJune.DisplayOption = uctlMonthView.DisplayOptions.Code
        Me.uctlJune.DisplayVCRButtons = True
        Me.uctlJune.FirstMonth = 0
        Me.uctlJune.InputCursor = Nothing
        Me.uctlJune.LastMonth = 0
        Me.uctlJune.Location = New System.Drawing.Point(1014, 717)
        Me.uctlJune.Name = "uctlJune"
        Me.uctlJune.SelectCodeType = uctlMonthView.CodeTypes.None
        Me.uctlJune.Size = New System.Drawing.Size(331, 320)
        Me.uctlJune.TabIndex = 85
        '
        'frmWCPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1426, 1131)
        Me.Controls.Add(Me.FlowLayoutPanelForDisplay)
        Me.Controls.Add(Me.FlowLayoutPanelForPrinting)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.msMain)
        Me.Name = "frmWCPrintForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Work Calendar"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.FlowLayoutPanelForPrinting.ResumeLayout(False)
        Me.panelYearTotals.ResumeLayout(False)
        Me.panelYearTotals.PerformLayout()
        Me.FlowLayoutPanelForDisplay.ResumeLayout(False)
        Me.panelYearTotalsForDisplay.ResumeLayout(False)
        Me.panelYearTotalsForDisplay.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsmPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents msMain As System.Windows.Forms.MenuStrip
    Friend WithEvents uctlNov As uctlNewCalendar
    Friend WithEvents uctlOct As uctlNewCalendar
    Friend WithEvents uctlSep As uctlNewCalendar
    Friend WithEvents uctlAug As uctlNewCalendar
    Friend WithEvents uctlJuly As uctlNewCalendar
    Friend WithEvents uctlJan As uctlNewCalendar
    Friend WithEvents FlowLayoutPanelForPrinting As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uctlDec As uctlNewCalendar
    Friend WithEvents uctlFeb As uctlNewCalendar
    Friend WithEvents uctlMar As uctlNewCalendar
    Friend WithEvents uctlApr As uctlNewCalendar
    Friend WithEvents uctlMay As uctlNewCalendar
    Friend WithEvents uctlJune As uctlNewCalendar
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tsbPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents panelYearTotals As System.Windows.Forms.Panel
    Friend WithEvents lblPayrollDays As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblMoYr As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblHrsDay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblName As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblCode As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblFY As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblVacation As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblTotal As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblHoliday As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblWork As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents tsbMonthlyTotals As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbYearlyTotals As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlowLayoutPanelForDisplay As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents panelYearTotalsForDisplay As System.Windows.Forms.Panel
    Friend WithEvents lblPayrollDaysForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblMoYrForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblHrsDayForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblNameForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblCodeForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblFYForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblVacationForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblTotalForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblHolidayForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblWorkForDisplay As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents uctlJulyForDisplay As uctlNewCalendar
    Friend WithEvents uctlAugForDisplay As uctlNewCalendar
    Friend WithEvents uctlSepForDisplay As uctlNewCalendar
    Friend WithEvents uctlOctForDisplay As uctlNewCalendar
    Friend WithEvents uctlNovForDisplay As uctlNewCalendar
    Friend WithEvents uctlDecForDisplay As uctlNewCalendar
    Friend WithEvents uctlJanForDisplay As uctlNewCalendar
    Friend WithEvents uctlFebForDisplay As uctlNewCalendar
    Friend WithEvents uctlMarForDisplay As uctlNewCalendar
    Friend WithEvents uctlAprForDisplay As uctlNewCalendar
    Friend WithEvents uctlMayForDisplay As uctlNewCalendar
    Friend WithEvents uctlJuneForDisplay As uctlNewCalendar
End Class
