Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDAPNMF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSearch = New TELTANORSystem.GUI.Controls.TELTANORCommandButton
        Me.btnRecalcFTE = New TELTANORSystem.GUI.Controls.TELTANORCommandButton
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSepAddAllocation = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsInfo = New System.Windows.Forms.ToolStrip
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton
        Me.tsbChange = New System.Windows.Forms.ToolStripButton
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton
        Me.tsbAddNoPreload = New System.Windows.Forms.ToolStripButton
        Me.tsbOverrideOdometer = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbAddAllocation = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClearAccountLine = New System.Windows.Forms.ToolStripButton
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSearchForEmployees = New System.Windows.Forms.ToolStripButton
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton
        Me.tsbGridOutput = New System.Windows.Forms.ToolStripButton
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtPosition = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.cboSelectPosition = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboJobCode = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboCategory = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dtpPosStart = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.dtpAppClose = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.dtpPosEnd = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpBoardApprDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpAppOpen = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TabAddresses = New System.Windows.Forms.TabControl
        Me.tabDesc = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TeltanorLabel38 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboBonus5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel36 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboBonus4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel37 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboBonus3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel35 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboBonus2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboBonus1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtMPayRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.chkFTEF = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.TeltanorLabel59 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cmbMPayType = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel60 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel61 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtMaxOverlap = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.chkMultiplierEnabled = New TELTANORSystem.GUI.Controls.TELTANORCheckBox
        Me.Placement1 = New VelriLia.uctlPlacement
        Me.TeltanorLabel54 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtFTEMultiplier = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.txtOrgLevel = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboSeniority = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboExperience = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboContractType = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel30 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboJobSharing = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel29 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboProjOpen = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel28 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboPosBenefits = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtProjectionAmt = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.cboCalculateFlag = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.txtWorkShift = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtDaysWeek = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtHoursDay = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtDaysYear = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtMonthYear = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboWorkCalendar = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboLocation = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboRollover = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboStatus = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.tabReq1 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cboSubject6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubject5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubject4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubject3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubject2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubject1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSubRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cboEdProgram3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdProgram2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdProgram1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel48 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel49 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel50 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboEdDegree3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdDegree2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdDegree1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboEdRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtCredLevel3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtCredLevel2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtCredLevel1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel42 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel43 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel44 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtCredType3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtCredType2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtCredType1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel40 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel39 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboCredentials3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboCredentials2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboCredentials1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboCredReq3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboCredReq2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboCredReq1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.tabReq2 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TeltanorLabel47 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel46 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel45 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtYears3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtYears2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtYears1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.cboExperience3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboExperience2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboExperience1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboExpRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboExpRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboExpRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtTest6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtTest4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtTest2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtTest5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtTest3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtTest1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.cboTest6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTest5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTest4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTest3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTest2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTest1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboTestRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cboSkills3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSkills2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSkills1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSkRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSkRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSkRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.tabAccounts = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.TeltanorLabel53 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel52 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbAcctFTETotal = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbAcctPctTotal = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.grdMain = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.tabBenefits = New System.Windows.Forms.TabPage
        Me.grdBenefits = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.colBenefitIndex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelectFlag = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colBenefitType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBaseAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLimitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProjectionType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProjectAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBenefits_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBenefits_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVol_Ded_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colVol_Ded_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tabApproval = New System.Windows.Forms.TabPage
        Me.grdApproval = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.tabList = New System.Windows.Forms.TabPage
        Me.dtpAsOfFTE = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel58 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel57 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtAssignedFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtOpenFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.txtTotalFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.lblEmpListMultiEnabled = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel56 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtEmpListFTEMult = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbJobFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlJobFTE = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel51 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboFY = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.grdList = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.tabFunctions = New System.Windows.Forms.TabPage
        Me.grdFunctions = New TELTANORSystem.GUI.Controls.TELTANORGridNET
        Me.colPcpaDiNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaFunction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaYrNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaPosition = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaDateStart = New TELTANORSystem.GUI.Controls.TELTANORNullableCalendarColumn
        Me.colPcpaDateEnd = New TELTANORSystem.GUI.Controls.TELTANORNullableCalendarColumn
        Me.colPcpaLocation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaPercentage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaFundingClass = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaComment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day6 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_day7 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colPcpaWork_startTime7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaWork_endTime7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaAuditId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaAuditDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPcpaAuditTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmCalculateAllocationDurations = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddAllocation = New System.Windows.Forms.ToolStripMenuItem
        Me.qmbAllocationPercentageTotal = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel55 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.bgrScreenLoad = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOverrideOdometer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmReloadAfterUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAndReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAndStay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddNoPreload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInspect = New System.Windows.Forms.ToolStripMenuItem
        Me.tsSepAddAllocation1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmAddAllocation1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmClearAccountLine = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClearForm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDefaultRequirements = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshMasterfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshBonusCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshContractType = New System.Windows.Forms.ToolStripMenuItem
        Me.mneRefreshCredentials = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshDegreeTypes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshExperience = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshJobCat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshJobCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshLocation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshPosition = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshProgram = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshSeniorityClass = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshSkillCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshSubjectCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshTestMasterCodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRefreshWorkCalendar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSortPositionList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmSearchForEmployees = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGridOutput = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInstaprint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmHighlightRequired = New System.Windows.Forms.ToolStripMenuItem
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PopupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StandardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawComboTextBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLoadDummyPosition = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.qlFY = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me._ApprovalBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UcD_PC_Position1 = New VelriLia.ucD_PC_Position
        Me.tsInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabAddresses.SuspendLayout()
        Me.tabDesc.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabReq1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabReq2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.tabAccounts.SuspendLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBenefits.SuspendLayout()
        CType(Me.grdBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabApproval.SuspendLayout()
        CType(Me.grdApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabList.SuspendLayout()
        CType(Me.grdList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFunctions.SuspendLayout()
        CType(Me.grdFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._ApprovalBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.DisabledImage = Nothing
        Me.btnSearch.DisabledImageFileName = Nothing
        Me.btnSearch.EnabledImage = Nothing
        Me.btnSearch.EnabledImageFileName = Nothing
        Me.btnSearch.HighlightColor = System.Drawing.Color.Blue
        Me.btnSearch.HighlightOnMouseHover = True
        Me.btnSearch.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnSearch.HighlightRectOffset = 5
        Me.btnSearch.HighlightWidth = 1.0!
        Me.btnSearch.Location = New System.Drawing.Point(261, 11)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(25, 25)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSearch, "Search for Employees [F3]")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnRecalcFTE
        '
        Me.btnRecalcFTE.DisabledImage = Nothing
        Me.btnRecalcFTE.DisabledImageFileName = Nothing
        Me.btnRecalcFTE.EnabledImage = Nothing
        Me.btnRecalcFTE.EnabledImageFileName = Nothing
        Me.btnRecalcFTE.HighlightColor = System.Drawing.Color.Blue
        Me.btnRecalcFTE.HighlightOnMouseHover = True
        Me.btnRecalcFTE.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnRecalcFTE.HighlightRectOffset = 5
        Me.btnRecalcFTE.HighlightWidth = 1.0!
        Me.btnRecalcFTE.Location = New System.Drawing.Point(261, 38)
        Me.btnRecalcFTE.Name = "btnRecalcFTE"
        Me.btnRecalcFTE.Size = New System.Drawing.Size(25, 25)
        Me.btnRecalcFTE.TabIndex = 6
        Me.btnRecalcFTE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRecalcFTE, "Recalc FTE")
        Me.btnRecalcFTE.UseVisualStyleBackColor = True
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsSepAddAllocation
        '
        Me.tsSepAddAllocation.Name = "tsSepAddAllocation"
        Me.tsSepAddAllocation.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsInfo
        '
        Me.tsInfo.AutoSize = False
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbInspect, Me.tsbChange, Me.tsbAdd, Me.tsbAddNoPreload, Me.tsbOverrideOdometer, Me.tsbDelete, Me.tsSepAddAllocation, Me.tsbAddAllocation, Me.ToolStripSeparator4, Me.tsbClearAccountLine, Me.tsbClearForm, Me.ToolStripSeparator7, Me.tsbSearchForEmployees, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbGridOutput, Me.tsbInstaprint, Me.tsSeparator1})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(940, 31)
        Me.tsInfo.TabIndex = 16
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
        Me.tsbSaveandStay.Text = "SaveandStay"
        Me.tsbSaveandStay.ToolTipText = "Save and Stay"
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
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add New RC (Ctrl-F6)"
        '
        'tsbAddNoPreload
        '
        Me.tsbAddNoPreload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNoPreload.Image = CType(resources.GetObject("tsbAddNoPreload.Image"), System.Drawing.Image)
        Me.tsbAddNoPreload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNoPreload.Name = "tsbAddNoPreload"
        Me.tsbAddNoPreload.Size = New System.Drawing.Size(28, 28)
        Me.tsbAddNoPreload.Text = "ToolStripButton1"
        Me.tsbAddNoPreload.ToolTipText = "Add New (No Preload) [Shift+F6]"
        '
        'tsbOverrideOdometer
        '
        Me.tsbOverrideOdometer.CheckOnClick = True
        Me.tsbOverrideOdometer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOverrideOdometer.Image = CType(resources.GetObject("tsbOverrideOdometer.Image"), System.Drawing.Image)
        Me.tsbOverrideOdometer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOverrideOdometer.Name = "tsbOverrideOdometer"
        Me.tsbOverrideOdometer.Size = New System.Drawing.Size(28, 28)
        Me.tsbOverrideOdometer.Text = "ToolStripButton1"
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
        'tsbAddAllocation
        '
        Me.tsbAddAllocation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddAllocation.Image = CType(resources.GetObject("tsbAddAllocation.Image"), System.Drawing.Image)
        Me.tsbAddAllocation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddAllocation.Name = "tsbAddAllocation"
        Me.tsbAddAllocation.Size = New System.Drawing.Size(28, 28)
        Me.tsbAddAllocation.Text = "ToolStripButton1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'tsbClearAccountLine
        '
        Me.tsbClearAccountLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearAccountLine.Image = CType(resources.GetObject("tsbClearAccountLine.Image"), System.Drawing.Image)
        Me.tsbClearAccountLine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearAccountLine.Name = "tsbClearAccountLine"
        Me.tsbClearAccountLine.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearAccountLine.Text = "ToolStripButton1"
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSearchForEmployees
        '
        Me.tsbSearchForEmployees.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSearchForEmployees.Image = CType(resources.GetObject("tsbSearchForEmployees.Image"), System.Drawing.Image)
        Me.tsbSearchForEmployees.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearchForEmployees.Name = "tsbSearchForEmployees"
        Me.tsbSearchForEmployees.Size = New System.Drawing.Size(28, 28)
        Me.tsbSearchForEmployees.Text = "ToolStripButton1"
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
        'tsbGridOutput
        '
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), System.Drawing.Image)
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(28, 28)
        Me.tsbGridOutput.Text = "GridOutput"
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
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(155, 112)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(87, 13)
        Me.TeltanorLabel1.TabIndex = 3
        Me.TeltanorLabel1.Text = "Position Number:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtPosition
        '
        Me.txtPosition.AllowNegativeNumbers = False
        Me.txtPosition.AssociateLabel = Nothing
        Me.txtPosition.AssociateLabelAutoSize = False
        Me.txtPosition.AssociateLabelHighlightOnFocus = False
        Me.txtPosition.AssociateLabelPadding = 0
        Me.txtPosition.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.txtPosition.AssociateLabelText = Nothing
        Me.txtPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPosition.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPosition.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPosition.ChangeBackColorOnFocus = True
        Me.txtPosition.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.txtPosition.Editable = True
        Me.txtPosition.EnforceLowerCase = False
        Me.txtPosition.EnforceNormalCase = False
        Me.txtPosition.EnforceUpperCase = False
        Me.txtPosition.HasAssociateLabel = False
        Me.txtPosition.Location = New System.Drawing.Point(248, 109)
        Me.txtPosition.MaxLength = 6
        Me.txtPosition.MoneyPrecision = 2
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(52, 20)
        Me.txtPosition.StripTabsAndNewlinesFromClipboardText = False
        Me.txtPosition.StripTabsFromClipboardText = True
        Me.txtPosition.TabIndex = 4
        '
        'cboSelectPosition
        '
        Me.cboSelectPosition.AssociateLabel = Nothing
        Me.cboSelectPosition.AssociateLabelAutoSize = False
        Me.cboSelectPosition.AssociateLabelHighlightOnFocus = False
        Me.cboSelectPosition.AssociateLabelPadding = 0
        Me.cboSelectPosition.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.cboSelectPosition.AssociateLabelText = Nothing
        Me.cboSelectPosition.BackColor = System.Drawing.Color.White
        Me.cboSelectPosition.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSelectPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectPosition.Editable = True
        Me.cboSelectPosition.FormattingEnabled = True
        Me.cboSelectPosition.GrowOnGotFocus = False
        Me.cboSelectPosition.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSelectPosition.HasAssociateLabel = False
        Me.cboSelectPosition.IsMasterFile = False
        Me.cboSelectPosition.Location = New System.Drawing.Point(248, 82)
        Me.cboSelectPosition.Name = "cboSelectPosition"
        Me.cboSelectPosition.Size = New System.Drawing.Size(297, 21)
        Me.cboSelectPosition.TabIndex = 2
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(162, 85)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(80, 13)
        Me.TeltanorLabel2.TabIndex = 1
        Me.TeltanorLabel2.Text = "Select Position:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Text
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(350, 109)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(233, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 6
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(306, 112)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 5
        Me.TeltanorLabel3.Text = "Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtAbbr
        '
        Me.txtAbbr.AllowNegativeNumbers = False
        Me.txtAbbr.AssociateLabel = Nothing
        Me.txtAbbr.AssociateLabelAutoSize = False
        Me.txtAbbr.AssociateLabelHighlightOnFocus = False
        Me.txtAbbr.AssociateLabelPadding = 0
        Me.txtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.txtAbbr.AssociateLabelText = Nothing
        Me.txtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAbbr.ChangeBackColorOnFocus = True
        Me.txtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Text
        Me.txtAbbr.Editable = True
        Me.txtAbbr.EnforceLowerCase = False
        Me.txtAbbr.EnforceNormalCase = False
        Me.txtAbbr.EnforceUpperCase = False
        Me.txtAbbr.HasAssociateLabel = False
        Me.txtAbbr.Location = New System.Drawing.Point(627, 109)
        Me.txtAbbr.MaxLength = 8
        Me.txtAbbr.MoneyPrecision = 2
        Me.txtAbbr.Name = "txtAbbr"
        Me.txtAbbr.Size = New System.Drawing.Size(70, 20)
        Me.txtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.txtAbbr.StripTabsFromClipboardText = True
        Me.txtAbbr.TabIndex = 8
        Me.txtAbbr.Tag = "R"
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(589, 112)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel4.TabIndex = 7
        Me.TeltanorLabel4.Text = "Abbr:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(187, 138)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(55, 13)
        Me.TeltanorLabel5.TabIndex = 9
        Me.TeltanorLabel5.Text = "Job Code:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'cboJobCode
        '
        Me.cboJobCode.AssociateLabel = Nothing
        Me.cboJobCode.AssociateLabelAutoSize = False
        Me.cboJobCode.AssociateLabelHighlightOnFocus = False
        Me.cboJobCode.AssociateLabelPadding = 0
        Me.cboJobCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.cboJobCode.AssociateLabelText = Nothing
        Me.cboJobCode.BackColor = System.Drawing.Color.White
        Me.cboJobCode.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboJobCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobCode.Editable = True
        Me.cboJobCode.FormattingEnabled = True
        Me.cboJobCode.GrowOnGotFocus = False
        Me.cboJobCode.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboJobCode.HasAssociateLabel = False
        Me.cboJobCode.IsMasterFile = False
        Me.cboJobCode.Location = New System.Drawing.Point(248, 135)
        Me.cboJobCode.Name = "cboJobCode"
        Me.cboJobCode.Size = New System.Drawing.Size(297, 21)
        Me.cboJobCode.TabIndex = 10
        Me.cboJobCode.Tag = "R"
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(170, 165)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel6.TabIndex = 11
        Me.TeltanorLabel6.Text = "Job Category:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'cboCategory
        '
        Me.cboCategory.AssociateLabel = Nothing
        Me.cboCategory.AssociateLabelAutoSize = False
        Me.cboCategory.AssociateLabelHighlightOnFocus = False
        Me.cboCategory.AssociateLabelPadding = 0
        Me.cboCategory.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.cboCategory.AssociateLabelText = Nothing
        Me.cboCategory.BackColor = System.Drawing.Color.White
        Me.cboCategory.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Editable = True
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.GrowOnGotFocus = False
        Me.cboCategory.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboCategory.HasAssociateLabel = False
        Me.cboCategory.IsMasterFile = False
        Me.cboCategory.Location = New System.Drawing.Point(248, 162)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(297, 21)
        Me.cboCategory.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpPosStart)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox1.Controls.Add(Me.txtComment)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox1.Controls.Add(Me.dtpAppClose)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox1.Controls.Add(Me.dtpPosEnd)
        Me.GroupBox1.Controls.Add(Me.dtpBoardApprDate)
        Me.GroupBox1.Controls.Add(Me.dtpAppOpen)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(779, 75)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'dtpPosStart
        '
        Me.dtpPosStart.AssociateLabel = Nothing
        Me.dtpPosStart.AssociateLabelAutoSize = False
        Me.dtpPosStart.AssociateLabelHighlightOnFocus = False
        Me.dtpPosStart.AssociateLabelPadding = 0
        Me.dtpPosStart.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.dtpPosStart.AssociateLabelText = Nothing
        Me.dtpPosStart.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPosStart.ChangeBackColorOnFocus = True
        Me.dtpPosStart.CustomFormat = "MM/dd/yyyy"
        Me.dtpPosStart.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.CurrentDate
        Me.dtpPosStart.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpPosStart.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.ShortDate
        Me.dtpPosStart.Editable = True
        Me.dtpPosStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPosStart.HasAssociateLabel = False
        Me.dtpPosStart.Location = New System.Drawing.Point(91, 45)
        Me.dtpPosStart.Name = "dtpPosStart"
        Me.dtpPosStart.Size = New System.Drawing.Size(84, 20)
        Me.dtpPosStart.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Default
        Me.dtpPosStart.TabIndex = 5
        Me.dtpPosStart.TabStop = False
        Me.dtpPosStart.Tag = "R"
        Me.dtpPosStart.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(13, 49)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel10.TabIndex = 4
        Me.TeltanorLabel10.Text = "Position Start:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'txtComment
        '
        Me.txtComment.AllowNegativeNumbers = False
        Me.txtComment.AssociateLabel = Nothing
        Me.txtComment.AssociateLabelAutoSize = False
        Me.txtComment.AssociateLabelHighlightOnFocus = False
        Me.txtComment.AssociateLabelPadding = 0
        Me.txtComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TopLeft
        Me.txtComment.AssociateLabelText = Nothing
        Me.txtComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtComment.ChangeBackColorOnFocus = True
        Me.txtComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Text
        Me.txtComment.Editable = True
        Me.txtComment.EnforceLowerCase = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
