Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDAPMF))
        ToolTip1 = New ToolTip(components)
        btnRecalcFTE = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        tsSeparator1 = New ToolStripSeparator()
        mnuSaveAndStay = New ToolStripMenuItem()
        mnuAdd = New ToolStripMenuItem()
        mnuSaveAndReturn = New ToolStripMenuItem()
        mnuDelete = New ToolStripMenuItem()
        ToolStripSeparator6 = New ToolStripSeparator()
        mnuChange = New ToolStripMenuItem()
        mnuOptions = New ToolStripMenuItem()
        mnuAddNoPreload = New ToolStripMenuItem()
        mnuInspect = New ToolStripMenuItem()
        tsmClearAccountLine = New ToolStripMenuItem()
        mnuClearForm = New ToolStripMenuItem()
        mnuDefaultRequirements = New ToolStripMenuItem()
        mnuRefreshMasterfiles = New ToolStripMenuItem()
        mnuRefreshBonusCodes = New ToolStripMenuItem()
        mnuRefreshContractType = New ToolStripMenuItem()
        mneRefreshCredentials = New ToolStripMenuItem()
        mnuRefreshDegreeTypes = New ToolStripMenuItem()
        mnuRefreshExperience = New ToolStripMenuItem()
        mnuRefreshJobCat = New ToolStripMenuItem()
        mnuRefreshJobCodes = New ToolStripMenuItem()
        mnuRefreshLocation = New ToolStripMenuItem()
        mnuRefreshPosition = New ToolStripMenuItem()
        mnuRefreshProgram = New ToolStripMenuItem()
        mnuRefreshSeniorityClass = New ToolStripMenuItem()
        mnuRefreshSkillCodes = New ToolStripMenuItem()
        mnuRefreshSubjectCodes = New ToolStripMenuItem()
        mnuRefreshTestMasterCodes = New ToolStripMenuItem()
        mnuRefreshWorkCalendar = New ToolStripMenuItem()
        mnuSortPositionList = New ToolStripMenuItem()
        ToolStripSeparator8 = New ToolStripSeparator()
        tsmSearchForEmployees = New ToolStripMenuItem()
        ToolStripSeparator2 = New ToolStripSeparator()
        mnuPrintScreen = New ToolStripMenuItem()
        mnuGridOutput = New ToolStripMenuItem()
        mnuInstaprint = New ToolStripMenuItem()
        ToolStripSeparator4 = New ToolStripSeparator()
        tsmHighlightRequired = New ToolStripMenuItem()
        mnuExit = New ToolStripMenuItem()
        MenuStrip1 = New MenuStrip()
        mnuFile = New ToolStripMenuItem()
        tsmOverrideOdometer = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        DebugToolStripMenuItem = New ToolStripMenuItem()
        FlatToolStripMenuItem = New ToolStripMenuItem()
        PopupToolStripMenuItem = New ToolStripMenuItem()
        StandardToolStripMenuItem = New ToolStripMenuItem()
        SystemToolStripMenuItem = New ToolStripMenuItem()
        DrawComboTextBoxToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator5 = New ToolStripSeparator()
        ToolStripSeparator3 = New ToolStripSeparator()
        tsInfo = New ToolStrip()
        tsbSaveandReturn = New ToolStripButton()
        tsbSaveandStay = New ToolStripButton()
        tsbInspect = New ToolStripButton()
        tsbChange = New ToolStripButton()
        tsbAdd = New ToolStripButton()
        tsbAddNoPreload = New ToolStripButton()
        tsbOverrideOdometer = New ToolStripButton()
        tsbDelete = New ToolStripButton()
        tsbClearAccountLine = New ToolStripButton()
        tsbClearForm = New ToolStripButton()
        ToolStripSeparator7 = New ToolStripSeparator()
        tsbSearchForEmployees = New ToolStripButton()
        tsbPrintScreen = New ToolStripButton()
        tsbGridOutput = New ToolStripButton()
        tsbInstaprint = New ToolStripButton()
        TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtPosition = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        cboSelectPosition = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboJobCode = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboCategory = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox1 = New GroupBox()
        dtpPosStart = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        dtpAppClose = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        dtpPosEnd = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        dtpBoardApprDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        dtpAppOpen = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TabAddresses = New TabControl()
        tabDesc = New TabPage()
        grpBonusCodes = New GroupBox()
        TeltanorLabel36 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel38 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboBonus5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboBonus4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel37 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboBonus3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel35 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboBonus2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboBonus1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox2 = New GroupBox()
        TeltanorLabel57 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboAbsenceLoc = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        txtMaxOverlap = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtOrgLevel = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        qlSeniorityNotOnFile = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboSeniority = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboExperience = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboContractType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel30 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboJobSharing = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel29 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboProjOpen = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel28 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboPosBenefits = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtProjectionAmt = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        cboCalculateFlag = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        txtWorkShift = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtDaysWeek = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtHoursDay = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtDaysYear = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtMonthYear = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboWorkCalendar = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboLocation = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboRollover = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboStatus = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        chkMultiplierEnabled = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        TeltanorLabel54 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtFTEMultiplier = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        tabReq1 = New TabPage()
        GroupBox6 = New GroupBox()
        cboSubject6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubject5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubject4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubject3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubject2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubject1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSubRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox5 = New GroupBox()
        cboEdProgram3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdProgram2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdProgram1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        TeltanorLabel48 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel49 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel50 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboEdDegree3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdDegree2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdDegree1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboEdRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox4 = New GroupBox()
        txtCredLevel3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtCredLevel2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtCredLevel1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel42 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel43 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel44 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtCredType3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtCredType2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtCredType1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel40 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel39 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboCredentials3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboCredentials2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboCredentials1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboCredReq3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboCredReq2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboCredReq1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        tabReq2 = New TabPage()
        GroupBox9 = New GroupBox()
        TeltanorLabel47 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel46 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel45 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtYears3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtYears2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtYears1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        cboExperience3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboExperience2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboExperience1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboExpRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboExpRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboExpRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox8 = New GroupBox()
        txtTest6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtTest4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtTest2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtTest5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtTest3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        txtTest1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        cboTest6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTest5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTest4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTest3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTest2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTest1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboTestRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        GroupBox7 = New GroupBox()
        cboSkills3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSkills2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSkills1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSkRequired3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSkRequired2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        cboSkRequired1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        tabAccounts = New TabPage()
        Label1 = New Label()
        TeltanorLabel53 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel52 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        qmbAcctFTETotal = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        qmbAcctPctTotal = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        grdMain = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        tabApproval = New TabPage()
        grdApproval = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        tabList = New TabPage()
        dtpAsOfFTE = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        TeltanorLabel58 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel56 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtAssignedFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtOpenFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        txtTotalFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        TeltanorLabel55 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        lblEmpListMultiEnabled = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        txtEmpListFTEMult = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        qmbJobFTE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        qlJobFTE = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        btnSearch = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        TeltanorLabel51 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        cboFY = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        grdList = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        grdBenefits = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        colSelectFlag = New DataGridViewCheckBoxColumn()
        bgrScreenLoad = New System.ComponentModel.BackgroundWorker()
        BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        qlNoPermissions = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        lblDevNote = New Label()
        BindingSource1 = New BindingSource(components)
        _ApprovalBindingSource = New BindingSource(components)
        qlFY = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn()
        colBenefitIndex = New DataGridViewTextBoxColumn()
        colName = New DataGridViewTextBoxColumn()
        colBenefitType = New DataGridViewTextBoxColumn()
        colBaseAmount = New DataGridViewTextBoxColumn()
        colLimitAmount = New DataGridViewTextBoxColumn()
        colProjectionType = New DataGridViewTextBoxColumn()
        colProjectAmount = New DataGridViewTextBoxColumn()
        colBenefits_No = New DataGridViewTextBoxColumn()
        colBenefits_Name = New DataGridViewTextBoxColumn()
        colVol_Ded_No = New DataGridViewTextBoxColumn()
        colVol_Ded_Name = New DataGridViewTextBoxColumn()
        UcD_Dist_Position1 = New ucD_Dist_Position()
        Placement1 = New uctlPlacement()
        MenuStrip1.SuspendLayout()
        tsInfo.SuspendLayout()
        GroupBox1.SuspendLayout()
        TabAddresses.SuspendLayout()
        tabDesc.SuspendLayout()
        grpBonusCodes.SuspendLayout()
        GroupBox2.SuspendLayout()
        tabReq1.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox4.SuspendLayout()
        tabReq2.SuspendLayout()
        GroupBox9.SuspendLayout()
        GroupBox8.SuspendLayout()
        GroupBox7.SuspendLayout()
        tabAccounts.SuspendLayout()
        CType(grdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        tabApproval.SuspendLayout()
        CType(grdApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        tabList.SuspendLayout()
        CType(grdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grdBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(_ApprovalBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' btnRecalcFTE
        btnRecalcFTE.DisabledImage = Nothing
        btnRecalcFTE.DisabledImageFileName = Nothing
        btnRecalcFTE.EnabledImage = Nothing
        btnRecalcFTE.EnabledImageFileName = Nothing
        btnRecalcFTE.HighlightColor = Color.Blue
        btnRecalcFTE.HighlightOnMouseHover = True
        btnRecalcFTE.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        btnRecalcFTE.HighlightRectOffset = 5
        btnRecalcFTE.HighlightWidth = 1.0F
        btnRecalcFTE.Location = New Point(221, 35)
        btnRecalcFTE.Name = "btnRecalcFTE"
        btnRecalcFTE.Size = New Size(25, 25)
        btnRecalcFTE.TabIndex = 6
        btnRecalcFTE.TextAlign = ContentAlignment.MiddleRight
        ToolTip1.SetToolTip(btnRecalcFTE, "Recalc FTE")
        btnRecalcFTE.UseVisualStyleBackColor = True
        ' tsSeparator1
        tsSeparator1.Name = "tsSeparator1"
        tsSeparator1.Size = New Size(6, 31)
        ' mnuSaveAndStay
        mnuSaveAndStay.Name = "mnuSaveAndStay"
        mnuSaveAndStay.ShortcutKeys = Keys.F9
        mnuSaveAndStay.Size = New Size(273, 22)
        mnuSaveAndStay.Text = "Save and Stay"
        ' mnuAdd
        mnuAdd.Name = "mnuAdd"
        mnuAdd.ShortcutKeys = CType((Keys.Control Or Keys.F6), Keys)
        mnuAdd.Size = New Size(273, 22)
        mnuAdd.Text = "Add"
        ' mnuSaveAndReturn
        mnuSaveAndReturn.Name = "mnuSaveAndReturn"
        mnuSaveAndReturn.ShortcutKeys = Keys.F2
        mnuSaveAndReturn.Size = New Size(273, 22)
        mnuSaveAndReturn.Text = "Save and Return"
        ' mnuDelete
        mnuDelete.Name = "mnuDelete"
        mnuDelete.ShortcutKeys = CType((Keys.Control Or Keys.F8), Keys)
        mnuDelete.Size = New Size(273, 22)
        mnuDelete.Text = "Delete Posistion"
        ' ToolStripSeparator6
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New Size(270, 6)
        ' mnuChange
        mnuChange.Name = "mnuChange"
        mnuChange.ShortcutKeys = CType((Keys.Control Or Keys.F9), Keys)
        mnuChange.Size = New Size(273, 22)
        mnuChange.Text = "Change"
        ' mnuOptions
        mnuOptions.DropDownItems.AddRange(New ToolStripItem() {mnuSaveAndReturn, mnuSaveAndStay, mnuAdd, mnuAddNoPreload, mnuDelete, mnuChange, mnuInspect, ToolStripSeparator6, tsmClearAccountLine, mnuClearForm, mnuDefaultRequirements, mnuRefreshMasterfiles, mnuSortPositionList, ToolStripSeparator8, tsmSearchForEmployees, ToolStripSeparator2, mnuPrintScreen, mnuGridOutput, mnuInstaprint, ToolStripSeparator4, tsmHighlightRequired})
        mnuOptions.Name = "mnuOptions"
        mnuOptions.Size = New Size(61, 20)
        mnuOptions.Text = "&Options"
        ' mnuAddNoPreload
        mnuAddNoPreload.Name = "mnuAddNoPreload"
        mnuAddNoPreload.ShortcutKeys = CType((Keys.Shift Or Keys.F6), Keys)
        mnuAddNoPreload.Size = New Size(273, 22)
        mnuAddNoPreload.Text = "Add New No Preload"
        ' mnuInspect
        mnuInspect.Name = "mnuInspect"
        mnuInspect.ShortcutKeys = CType((Keys.Control Or Keys.F5), Keys)
        mnuInspect.Size = New Size(273, 22)
        mnuInspect.Text = "Inspect"
        ' tsmClearAccountLine
        tsmClearAccountLine.Name = "tsmClearAccountLine"
        tsmClearAccountLine.ShortcutKeyDisplayString = "Shift+F8"
        tsmClearAccountLine.ShortcutKeys = CType((Keys.Shift Or Keys.F8), Keys)
        tsmClearAccountLine.Size = New Size(273, 22)
        tsmClearAccountLine.Text = "Clear Account Line"
        ' mnuClearForm
        mnuClearForm.Name = "mnuClearForm"
        mnuClearForm.ShortcutKeys = CType((Keys.Control Or Keys.F1), Keys)
        mnuClearForm.Size = New Size(273, 22)
        mnuClearForm.Text = "Clear Tab"
        mnuClearForm.ToolTipText = "Clear Form"
        ' mnuDefaultRequirements
        mnuDefaultRequirements.Name = "mnuDefaultRequirements"
        mnuDefaultRequirements.Size = New Size(273, 22)
        mnuDefaultRequirements.Text = "Default Requirements"
        ' mnuRefreshMasterfiles
        mnuRefreshMasterfiles.DropDownItems.AddRange(New ToolStripItem() {mnuRefreshBonusCodes, mnuRefreshContractType, mneRefreshCredentials, mnuRefreshDegreeTypes, mnuRefreshExperience, mnuRefreshJobCat, mnuRefreshJobCodes, mnuRefreshLocation, mnuRefreshPosition, mnuRefreshProgram, mnuRefreshSeniorityClass, mnuRefreshSkillCodes, mnuRefreshSubjectCodes, mnuRefreshTestMasterCodes, mnuRefreshWorkCalendar})
        mnuRefreshMasterfiles.Name = "mnuRefreshMasterfiles"
        mnuRefreshMasterfiles.Size = New Size(273, 22)
        mnuRefreshMasterfiles.Text = "Refresh Masterfiles"
        mnuRefreshMasterfiles.ToolTipText = "Clear Form"
        ' mnuRefreshBonusCodes
        mnuRefreshBonusCodes.Name = "mnuRefreshBonusCodes"
        mnuRefreshBonusCodes.Size = New Size(196, 22)
        mnuRefreshBonusCodes.Text = "Bonus Codes"
        mnuRefreshBonusCodes.Visible = False
        ' mnuRefreshContractType
        mnuRefreshContractType.Name = "mnuRefreshContractType"
        mnuRefreshContractType.Size = New Size(196, 22)
        mnuRefreshContractType.Text = "Contract Types"
        ' mneRefreshCredentials
        mneRefreshCredentials.Name = "mneRefreshCredentials"
        mneRefreshCredentials.Size = New Size(196, 22)
        mneRefreshCredentials.Text = "Credentials"
        ' mnuRefreshDegreeTypes
        mnuRefreshDegreeTypes.Name = "mnuRefreshDegreeTypes"
        mnuRefreshDegreeTypes.Size = New Size(196, 22)
        mnuRefreshDegreeTypes.Text = "Degree Types"
        ' mnuRefreshExperience
        mnuRefreshExperience.Name = "mnuRefreshExperience"
        mnuRefreshExperience.Size = New Size(196, 22)
        mnuRefreshExperience.Text = "Experience Types"
        ' mnuRefreshJobCat
        mnuRefreshJobCat.Name = "mnuRefreshJobCat"
        mnuRefreshJobCat.Size = New Size(196, 22)
        mnuRefreshJobCat.Text = "Job Categories"
        ' mnuRefreshJobCodes
        mnuRefreshJobCodes.Name = "mnuRefreshJobCodes"
        mnuRefreshJobCodes.Size = New Size(196, 22)
        mnuRefreshJobCodes.Text = "Job Codes"
        ' mnuRefreshLocation
        mnuRefreshLocation.Name = "mnuRefreshLocation"
        mnuRefreshLocation.Size = New Size(196, 22)
        mnuRefreshLocation.Text = "Locations"
        ' mnuRefreshPosition
        mnuRefreshPosition.Name = "mnuRefreshPosition"
        mnuRefreshPosition.Size = New Size(196, 22)
        mnuRefreshPosition.Text = "Positions"
        ' mnuRefreshProgram
        mnuRefreshProgram.Name = "mnuRefreshProgram"
        mnuRefreshProgram.Size = New Size(196, 22)
        mnuRefreshProgram.Text = "Program of Graduation"
        ' mnuRefreshSeniorityClass
        mnuRefreshSeniorityClass.Name = "mnuRefreshSeniorityClass"
        mnuRefreshSeniorityClass.Size = New Size(196, 22)
        mnuRefreshSeniorityClass.Text = "Seniority Class"
        ' mnuRefreshSkillCodes
        mnuRefreshSkillCodes.Name = "mnuRefreshSkillCodes"
        mnuRefreshSkillCodes.Size = New Size(196, 22)
        mnuRefreshSkillCodes.Text = "Skill Codes"
        ' mnuRefreshSubjectCodes
        mnuRefreshSubjectCodes.Name = "mnuRefreshSubjectCodes"
        mnuRefreshSubjectCodes.Size = New Size(196, 22)
        mnuRefreshSubjectCodes.Text = "Subject Codes"
        ' mnuRefreshTestMasterCodes
        mnuRefreshTestMasterCodes.Name = "mnuRefreshTestMasterCodes"
        mnuRefreshTestMasterCodes.Size = New Size(196, 22)
        mnuRefreshTestMasterCodes.Text = "Test Master Codes"
        ' mnuRefreshWorkCalendar
        mnuRefreshWorkCalendar.Name = "mnuRefreshWorkCalendar"
        mnuRefreshWorkCalendar.Size = New Size(196, 22)
        mnuRefreshWorkCalendar.Text = "Work Calendars"
        ' mnuSortPositionList
        mnuSortPositionList.Name = "mnuSortPositionList"
        mnuSortPositionList.ShortcutKeyDisplayString = "F5"
        mnuSortPositionList.ShortcutKeys = Keys.F5
        mnuSortPositionList.Size = New Size(273, 22)
        mnuSortPositionList.Text = "Sort Position list like search results"
        ' ToolStripSeparator8
        ToolStripSeparator8.Name = "ToolStripSeparator8"
        ToolStripSeparator8.Size = New Size(270, 6)
        ' tsmSearchForEmployees
        tsmSearchForEmployees.Name = "tsmSearchForEmployees"
        tsmSearchForEmployees.ShortcutKeyDisplayString = "F3"
        tsmSearchForEmployees.ShortcutKeys = Keys.F3
        tsmSearchForEmployees.Size = New Size(273, 22)
        tsmSearchForEmployees.Text = "Search for Employees"
        ' ToolStripSeparator2
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(270, 6)
        ' mnuPrintScreen
        mnuPrintScreen.Name = "mnuPrintScreen"
        mnuPrintScreen.ShortcutKeys = Keys.F11
        mnuPrintScreen.Size = New Size(273, 22)
        mnuPrintScreen.Text = "Print Screen"
        ' mnuGridOutput
        mnuGridOutput.Name = "mnuGridOutput"
        mnuGridOutput.ShortcutKeys = CType((Keys.Shift Or Keys.F11), Keys)
        mnuGridOutput.Size = New Size(273, 22)
        mnuGridOutput.Text = "Grid Output"
        ' mnuInstaprint
        mnuInstaprint.Name = "mnuInstaprint"
        mnuInstaprint.ShortcutKeys = CType((Keys.Control Or Keys.F11), Keys)
        mnuInstaprint.Size = New Size(273, 22)
        mnuInstaprint.Text = "Instaprint"
        ' ToolStripSeparator4
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New Size(270, 6)
        ' tsmHighlightRequired
        tsmHighlightRequired.Name = "tsmHighlightRequired"
        tsmHighlightRequired.ShortcutKeyDisplayString = "Ctrl+H"
        tsmHighlightRequired.ShortcutKeys = CType((Keys.Control Or Keys.H), Keys)
        tsmHighlightRequired.Size = New Size(273, 22)
        tsmHighlightRequired.Text = "Highlight Required Fields"
        ' mnuExit
        mnuExit.Name = "mnuExit"
        mnuExit.ShortcutKeys = Keys.F12
        mnuExit.Size = New Size(251, 22)
        mnuExit.Text = "Exit"
        ' MenuStrip1
        MenuStrip1.Items.AddRange(New ToolStripItem() {mnuFile, mnuOptions, DebugToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(824, 24)
        MenuStrip1.TabIndex = 15
        MenuStrip1.Text = "MenuStrip1"
        ' mnuFile
        mnuFile.DropDownItems.AddRange(New ToolStripItem() {tsmOverrideOdometer, ToolStripSeparator1, mnuExit})
        mnuFile.Name = "mnuFile"
        mnuFile.Size = New Size(37, 20)
        mnuFile.Text = "&File"
        ' tsmOverrideOdometer
        tsmOverrideOdometer.CheckOnClick = True
        tsmOverrideOdometer.Name = "tsmOverrideOdometer"
        tsmOverrideOdometer.ShortcutKeyDisplayString = "Ctrl+Shift+O"
        tsmOverrideOdometer.ShortcutKeys = CType(((Keys.Control Or Keys.Shift) _
                    Or Keys.O), Keys)
        tsmOverrideOdometer.Size = New Size(251, 22)
        tsmOverrideOdometer.Text = "Override Odometer"
        ' ToolStripSeparator1
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(248, 6)
        ' DebugToolStripMenuItem
        DebugToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {FlatToolStripMenuItem, PopupToolStripMenuItem, StandardToolStripMenuItem, SystemToolStripMenuItem, DrawComboTextBoxToolStripMenuItem})
        DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        DebugToolStripMenuItem.Size = New Size(54, 20)
        DebugToolStripMenuItem.Text = "Debug"
        ' FlatToolStripMenuItem
        FlatToolStripMenuItem.Name = "FlatToolStripMenuItem"
        FlatToolStripMenuItem.Size = New Size(182, 22)
        FlatToolStripMenuItem.Text = "Flat"
        ' PopupToolStripMenuItem
        PopupToolStripMenuItem.Name = "PopupToolStripMenuItem"
        PopupToolStripMenuItem.Size = New Size(182, 22)
        PopupToolStripMenuItem.Text = "Popup"
        ' StandardToolStripMenuItem
        StandardToolStripMenuItem.Name = "StandardToolStripMenuItem"
        StandardToolStripMenuItem.Size = New Size(182, 22)
        StandardToolStripMenuItem.Text = "Standard"
        ' SystemToolStripMenuItem
        SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        SystemToolStripMenuItem.Size = New Size(182, 22)
        SystemToolStripMenuItem.Text = "System"
        ' DrawComboTextBoxToolStripMenuItem
        DrawComboTextBoxToolStripMenuItem.Name = "DrawComboTextBoxToolStripMenuItem"
        DrawComboTextBoxToolStripMenuItem.Size = New Size(182, 22)
        DrawComboTextBoxToolStripMenuItem.Text = "DrawComboTextBox"
        ' ToolStripSeparator5
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New Size(6, 31)
        ' ToolStripSeparator3
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(6, 31)
        ' tsInfo
        tsInfo.ImageScalingSize = New Size(24, 24)
        tsInfo.Items.AddRange(New ToolStripItem() {tsbSaveandReturn, tsbSaveandStay, tsbInspect, tsbChange, tsbAdd, tsbAddNoPreload, tsbOverrideOdometer, tsbDelete, ToolStripSeparator5, tsbClearAccountLine, tsbClearForm, ToolStripSeparator7, tsbSearchForEmployees, ToolStripSeparator3, tsbPrintScreen, tsbGridOutput, tsbInstaprint, tsSeparator1})
        tsInfo.Location = New Point(0, 24)
        tsInfo.Name = "tsInfo"
        tsInfo.Size = New Size(824, 31)
        tsInfo.TabIndex = 16
        tsInfo.Text = "ToolStrip1"
        ' tsbSaveandReturn
        tsbSaveandReturn.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), Image)
        tsbSaveandReturn.ImageTransparentColor = Color.Magenta
        tsbSaveandReturn.Name = "tsbSaveandReturn"
        tsbSaveandReturn.Size = New Size(28, 28)
        tsbSaveandReturn.Text = "SaveandReturn"
        tsbSaveandReturn.ToolTipText = "Save and Return"
        ' tsbSaveandStay
        tsbSaveandStay.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), Image)
        tsbSaveandStay.ImageTransparentColor = Color.Magenta
        tsbSaveandStay.Name = "tsbSaveandStay"
        tsbSaveandStay.Size = New Size(28, 28)
        tsbSaveandStay.Text = "SaveandStay"
        tsbSaveandStay.ToolTipText = "Save and Stay"
        ' tsbInspect
        tsbInspect.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), Image)
        tsbInspect.ImageTransparentColor = Color.Magenta
        tsbInspect.Name = "tsbInspect"
        tsbInspect.Size = New Size(28, 28)
        tsbInspect.Text = "Inspect"
        tsbInspect.ToolTipText = "Inspect Mode"
        ' tsbChange
        tsbChange.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), Image)
        tsbChange.ImageTransparentColor = Color.Magenta
        tsbChange.Name = "tsbChange"
        tsbChange.Size = New Size(28, 28)
        tsbChange.Text = "Change"
        tsbChange.ToolTipText = "Change Mode"
        ' tsbAdd
        tsbAdd.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), Image)
        tsbAdd.ImageTransparentColor = Color.Magenta
        tsbAdd.Name = "tsbAdd"
        tsbAdd.Size = New Size(28, 28)
        tsbAdd.Text = "Add New RC (Ctrl-F6)"
        ' tsbAddNoPreload
        tsbAddNoPreload.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbAddNoPreload.Image = CType(resources.GetObject("tsbAddNoPreload.Image"), Image)
        tsbAddNoPreload.ImageTransparentColor = Color.Magenta
        tsbAddNoPreload.Name = "tsbAddNoPreload"
        tsbAddNoPreload.Size = New Size(28, 28)
        tsbAddNoPreload.Text = "ToolStripButton1"
        tsbAddNoPreload.ToolTipText = "Add New (No Preload) [Shift+F6]"
        ' tsbOverrideOdometer
        tsbOverrideOdometer.CheckOnClick = True
        tsbOverrideOdometer.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbOverrideOdometer.Image = CType(resources.GetObject("tsbOverrideOdometer.Image"), Image)
        tsbOverrideOdometer.ImageTransparentColor = Color.Magenta
        tsbOverrideOdometer.Name = "tsbOverrideOdometer"
        tsbOverrideOdometer.Size = New Size(28, 28)
        tsbOverrideOdometer.Text = "ToolStripButton1"
        ' tsbDelete
        tsbDelete.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), Image)
        tsbDelete.ImageTransparentColor = Color.Magenta
        tsbDelete.Name = "tsbDelete"
        tsbDelete.RightToLeftAutoMirrorImage = True
        tsbDelete.Size = New Size(28, 28)
        tsbDelete.Text = "Delete"
        ' tsbClearAccountLine
        tsbClearAccountLine.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbClearAccountLine.Image = CType(resources.GetObject("tsbClearAccountLine.Image"), Image)
        tsbClearAccountLine.ImageTransparentColor = Color.Magenta
        tsbClearAccountLine.Name = "tsbClearAccountLine"
        tsbClearAccountLine.Size = New Size(28, 28)
        tsbClearAccountLine.Text = "ToolStripButton1"
        ' tsbClearForm
        tsbClearForm.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), Image)
        tsbClearForm.ImageTransparentColor = Color.Magenta
        tsbClearForm.Name = "tsbClearForm"
        tsbClearForm.Size = New Size(28, 28)
        tsbClearForm.Text = "ToolStripButton1"
        tsbClearForm.ToolTipText = "Clear Form"
        ' ToolStripSeparator7
        ToolStripSeparator7.Name = "ToolStripSeparator7"
        ToolStripSeparator7.Size = New Size(6, 31)
        ' tsbSearchForEmployees
        tsbSearchForEmployees.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbSearchForEmployees.Image = CType(resources.GetObject("tsbSearchForEmployees.Image"), Image)
        tsbSearchForEmployees.ImageTransparentColor = Color.Magenta
        tsbSearchForEmployees.Name = "tsbSearchForEmployees"
        tsbSearchForEmployees.Size = New Size(28, 28)
        tsbSearchForEmployees.Text = "ToolStripButton1"
        ' tsbPrintScreen
        tsbPrintScreen.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), Image)
        tsbPrintScreen.ImageTransparentColor = Color.Magenta
        tsbPrintScreen.Name = "tsbPrintScreen"
        tsbPrintScreen.Size = New Size(28, 28)
        tsbPrintScreen.Text = "Printscreen"
        tsbPrintScreen.ToolTipText = "Print screen"
        ' tsbGridOutput
        tsbGridOutput.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), Image)
        tsbGridOutput.ImageTransparentColor = Color.Magenta
        tsbGridOutput.Name = "tsbGridOutput"
        tsbGridOutput.Size = New Size(28, 28)
        tsbGridOutput.Text = "GridOutput"
        ' tsbInstaprint
        tsbInstaprint.DisplayStyle = ToolStripItemDisplayStyle.Image
        tsbInstaprint.Image = CType(resources.GetObject("tsbInstaprint.Image"), Image)
        tsbInstaprint.ImageTransparentColor = Color.Magenta
        tsbInstaprint.Name = "tsbInstaprint"
        tsbInstaprint.Size = New Size(28, 28)
        tsbInstaprint.Text = "Instaprint"
        ' TeltanorLabel1
        TeltanorLabel1.AutoSize = True
        TeltanorLabel1.BorderColor = Color.Blue
        TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel1.BorderWidth = 1.3F
        TeltanorLabel1.Location = New Point(155, 112)
        TeltanorLabel1.Name = "TeltanorLabel1"
        TeltanorLabel1.OnFocusForeColor = Color.Blue
        TeltanorLabel1.Size = New Size(87, 13)
        TeltanorLabel1.TabIndex = 3
        TeltanorLabel1.Text = "Position Number:"
        TeltanorLabel1.WillDrawBorder = True
        ' txtPosition
        txtPosition.AllowNegativeNumbers = False
        txtPosition.AssociateLabel = Nothing
        txtPosition.AssociateLabelAutoSize = False
        txtPosition.AssociateLabelHighlightOnFocus = False
        txtPosition.AssociateLabelPadding = 0
        txtPosition.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        txtPosition.AssociateLabelText = Nothing
        txtPosition.BackColor = Color.FromArgb(CByte(240), CByte(248), CByte(255))
        txtPosition.BackColorOnFocus = Color.FromArgb(CByte(240), CByte(248), CByte(255))
        txtPosition.BackColorOnUnEditable = Color.FromArgb(CByte(255), CByte(250), CByte(205))
        txtPosition.ChangeBackColorOnFocus = True
        txtPosition.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NormalText
        txtPosition.Editable = True
        txtPosition.EnforceLowerCase = False
        txtPosition.EnforceNormalCase = False
        txtPosition.EnforceUpperCase = False
        txtPosition.HasAssociateLabel = False
        txtPosition.Location = New Point(248, 109)
        txtPosition.MaxLength = 6
        txtPosition.MoneyPrecision = 2
        txtPosition.Name = "txtPosition"
        txtPosition.Size = New Size(52, 20)
        txtPosition.StripTabsAndNewlinesFromClipboardText = False
        txtPosition.StripTabsFromClipboardText = True
        txtPosition.TabIndex = 4
        ' cboSelectPosition
        cboSelectPosition.AssociateLabel = Nothing
        cboSelectPosition.AssociateLabelAutoSize = False
        cboSelectPosition.AssociateLabelHighlightOnFocus = False
        cboSelectPosition.AssociateLabelPadding = 0
        cboSelectPosition.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        cboSelectPosition.AssociateLabelText = Nothing
        cboSelectPosition.BackColor = Color.White
        cboSelectPosition.BackColorOnUnEditable = Color.LemonChiffon
        cboSelectPosition.DropDownStyle = ComboBoxStyle.DropDownList
        cboSelectPosition.Editable = True
        cboSelectPosition.FormattingEnabled = True
        cboSelectPosition.GrowOnGotFocus = False
        cboSelectPosition.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANORControlGrowsToLeftOrRight
        cboSelectPosition.HasAssociateLabel = False
        cboSelectPosition.IsMasterFile = False
        cboSelectPosition.Location = New Point(248, 82)
        cboSelectPosition.Name = "cboSelectPosition"
        cboSelectPosition.Size = New Size(297, 21)
        cboSelectPosition.TabIndex = 2
        ' TeltanorLabel2
        TeltanorLabel2.AutoSize = True
        TeltanorLabel2.BorderColor = Color.Blue
        TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel2.BorderWidth = 1.3F
        TeltanorLabel2.Location = New Point(162, 85)
        TeltanorLabel2.Name = "TeltanorLabel2"
        TeltanorLabel2.OnFocusForeColor = Color.Blue
        TeltanorLabel2.Size = New Size(80, 13)
        TeltanorLabel2.TabIndex = 1
        TeltanorLabel2.Text = "Select Position:"
        TeltanorLabel2.WillDrawBorder = True
        ' txtName
        txtName.AllowNegativeNumbers = False
        txtName.AssociateLabel = Nothing
        txtName.AssociateLabelAutoSize = False
        txtName.AssociateLabelHighlightOnFocus = False
        txtName.AssociateLabelPadding = 0
        txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        txtName.AssociateLabelText = Nothing
        txtName.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(255))
        txtName.BackColorOnFocus = Color.FromArgb(CByte(240), CByte(248), CByte(255))
        txtName.BackColorOnUnEditable = Color.FromArgb(CByte(255), CByte(250), CByte(205))
        txtName.ChangeBackColorOnFocus = True
        txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Name
        txtName.Editable = True
        txtName.EnforceLowerCase = False
        txtName.EnforceNormalCase = False
        txtName.EnforceUpperCase = False
        txtName.HasAssociateLabel = False
        txtName.Location = New Point(350, 109)
        txtName.MaxLength = 30
        txtName.MoneyPrecision = 2
        txtName.Name = "txtName"
        txtName.Size = New Size(233, 20)
        txtName.StripTabsAndNewlinesFromClipboardText = False
        txtName.StripTabsFromClipboardText = True
        txtName.TabIndex = 6
        ' TeltanorLabel3
        TeltanorLabel3.AutoSize = True
        TeltanorLabel3.BorderColor = Color.Blue
        TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel3.BorderWidth = 1.3F
        TeltanorLabel3.Location = New Point(306, 112)
        TeltanorLabel3.Name = "TeltanorLabel3"
        TeltanorLabel3.OnFocusForeColor = Color.Blue
        TeltanorLabel3.Size = New Size(38, 13)
        TeltanorLabel3.TabIndex = 5
        TeltanorLabel3.Text = "Name:"
        TeltanorLabel3.WillDrawBorder = True
        ' txtAbbr
        txtAbbr.AllowNegativeNumbers = False
        txtAbbr.AssociateLabel = Nothing
        txtAbbr.AssociateLabelAutoSize = False
        txtAbbr.AssociateLabelHighlightOnFocus = False
        txtAbbr.AssociateLabelPadding = 0
        txtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        txtAbbr.AssociateLabelText = Nothing
        txtAbbr.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(255))
        txtAbbr.BackColorOnFocus = Color.FromArgb(CByte(240), CByte(248), CByte(255))
        txtAbbr.BackColorOnUnEditable = Color.FromArgb(CByte(255), CByte(250), CByte(205))
        txtAbbr.ChangeBackColorOnFocus = True
        txtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Name
        txtAbbr.Editable = True
        txtAbbr.EnforceLowerCase = False
        txtAbbr.EnforceNormalCase = False
        txtAbbr.EnforceUpperCase = False
        txtAbbr.HasAssociateLabel = False
        txtAbbr.Location = New Point(627, 109)
        txtAbbr.MaxLength = 8
        txtAbbr.MoneyPrecision = 2
        txtAbbr.Name = "txtAbbr"
        txtAbbr.Size = New Size(70, 20)
        txtAbbr.StripTabsAndNewlinesFromClipboardText = False
        txtAbbr.StripTabsFromClipboardText = True
        txtAbbr.TabIndex = 8
        txtAbbr.Tag = "R"
        ' TeltanorLabel4
        TeltanorLabel4.AutoSize = True
        TeltanorLabel4.BorderColor = Color.Blue
        TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel4.BorderWidth = 1.3F
        TeltanorLabel4.Location = New Point(589, 112)
        TeltanorLabel4.Name = "TeltanorLabel4"
        TeltanorLabel4.OnFocusForeColor = Color.Blue
        TeltanorLabel4.Size = New Size(32, 13)
        TeltanorLabel4.TabIndex = 7
        TeltanorLabel4.Text = "Abbr:"
        TeltanorLabel4.WillDrawBorder = True
        ' TeltanorLabel5
        TeltanorLabel5.AutoSize = True
        TeltanorLabel5.BorderColor = Color.Blue
        TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel5.BorderWidth = 1.3F
        TeltanorLabel5.Location = New Point(187, 138)
        TeltanorLabel5.Name = "TeltanorLabel5"
        TeltanorLabel5.OnFocusForeColor = Color.Blue
        TeltanorLabel5.Size = New Size(55, 13)
        TeltanorLabel5.TabIndex = 9
        TeltanorLabel5.Text = "Job Code:"
        TeltanorLabel5.WillDrawBorder = True
        ' cboJobCode
        cboJobCode.AssociateLabel = Nothing
        cboJobCode.AssociateLabelAutoSize = False
        cboJobCode.AssociateLabelHighlightOnFocus = False
        cboJobCode.AssociateLabelPadding = 0
        cboJobCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        cboJobCode.AssociateLabelText = Nothing
        cboJobCode.BackColor = Color.White
        cboJobCode.BackColorOnUnEditable = Color.LemonChiffon
        cboJobCode.DropDownStyle = ComboBoxStyle.DropDownList
        cboJobCode.Editable = True
        cboJobCode.FormattingEnabled = True
        cboJobCode.GrowOnGotFocus = False
        cboJobCode.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANORControlGrowsToLeftOrRight
        cboJobCode.HasAssociateLabel = False
        cboJobCode.IsMasterFile = False
        cboJobCode.Location = New Point(248, 135)
        cboJobCode.Name = "cboJobCode"
        cboJobCode.Size = New Size(297, 21)
        cboJobCode.TabIndex = 10
        cboJobCode.Tag = "R"
        ' TeltanorLabel6
        TeltanorLabel6.AutoSize = True
        TeltanorLabel6.BorderColor = Color.Blue
        TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel6.BorderWidth = 1.3F
        TeltanorLabel6.Location = New Point(170, 165)
        TeltanorLabel6.Name = "TeltanorLabel6"
        TeltanorLabel6.OnFocusForeColor = Color.Blue
        TeltanorLabel6.Size = New Size(72, 13)
        TeltanorLabel6.TabIndex = 11
        TeltanorLabel6.Text = "Job Category:"
        TeltanorLabel6.WillDrawBorder = True
        ' cboCategory
        cboCategory.AssociateLabel = Nothing
        cboCategory.AssociateLabelAutoSize = False
        cboCategory.AssociateLabelHighlightOnFocus = False
        cboCategory.AssociateLabelPadding = 0
        cboCategory.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        cboCategory.AssociateLabelText = Nothing
        cboCategory.BackColor = Color.White
        cboCategory.BackColorOnUnEditable = Color.LemonChiffon
        cboCategory.DropDownStyle = ComboBoxStyle.DropDownList
        cboCategory.Editable = True
        cboCategory.FormattingEnabled = True
        cboCategory.GrowOnGotFocus = False
        cboCategory.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANORControlGrowsToLeftOrRight
        cboCategory.HasAssociateLabel = False
        cboCategory.IsMasterFile = False
        cboCategory.Location = New Point(248, 162)
        cboCategory.Name = "cboCategory"
        cboCategory.Size = New Size(297, 21)
        cboCategory.TabIndex = 12
        ' GroupBox1
        GroupBox1.Controls.Add(dtpPosStart)
        GroupBox1.Controls.Add(TeltanorLabel10)
        GroupBox1.Controls.Add(txtComment)
        GroupBox1.Controls.Add(TeltanorLabel8)
        GroupBox1.Controls.Add(dtpAppClose)
        GroupBox1.Controls.Add(TeltanorLabel13)
        GroupBox1.Controls.Add(dtpPosEnd)
        GroupBox1.Controls.Add(dtpBoardApprDate)
        GroupBox1.Controls.Add(dtpAppOpen)
        GroupBox1.Controls.Add(TeltanorLabel9)
        GroupBox1.Controls.Add(TeltanorLabel12)
        GroupBox1.Controls.Add(TeltanorLabel11)
        GroupBox1.Location = New Point(6, 6)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(779, 75)
        GroupBox1.TabIndex = 39
        GroupBox1.TabStop = False
        ' dtpPosStart
        dtpPosStart.AssociateLabel = Nothing
        dtpPosStart.AssociateLabelAutoSize = False
        dtpPosStart.AssociateLabelHighlightOnFocus = False
        dtpPosStart.AssociateLabelPadding = 0
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
