Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel6.WillDrawBorder = True
        Me.TeltanorLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(17, 44)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(203, 13)
        Me.TeltanorLabel3.TabIndex = 4
        Me.TeltanorLabel3.Text = "Supplemental tax rate"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel3.WillDrawBorder = True
        Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel54.BorderWidth = 1.3!
        Me.TeltanorLabel54.Location = New System.Drawing.Point(3, 16)
        Me.TeltanorLabel54.Name = "TeltanorLabel54"
        Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.Size = New System.Drawing.Size(75, 17)
        Me.TeltanorLabel54.TabIndex = 0
        Me.TeltanorLabel54.Text = "Effective Date"
        Me.TeltanorLabel54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel54.WillDrawBorder = True
        Me.grpHideEffectiveDate.Controls.Add(Me.qdpTxsit05EffDate)
        Me.grpHideEffectiveDate.Location = New System.Drawing.Point(23, 116)
        Me.grpHideEffectiveDate.Name = "grpHideEffectiveDate"
        Me.grpHideEffectiveDate.Size = New System.Drawing.Size(105, 44)
        Me.grpHideEffectiveDate.TabIndex = 1
        Me.grpHideEffectiveDate.TabStop = False
        Me.grpHideEffectiveDate.Text = "GroupBox7"
        Me.grpHideEffectiveDate.Visible = False
        Me.qdpTxsit05EffDate.AssociateLabel = Nothing
        Me.qdpTxsit05EffDate.AssociateLabelAutoSize = False
        Me.qdpTxsit05EffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxsit05EffDate.AssociateLabelPadding = 0
        Me.qdpTxsit05EffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qblpLeft
        Me.qdpTxsit05EffDate.AssociateLabelText = Nothing
        Me.qdpTxsit05EffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxsit05EffDate.ChangeBackColorOnFocus = True
        Me.qdpTxsit05EffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxsit05EffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qdpCurrentDate
        Me.qdpTxsit05EffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxsit05EffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.teltanorMMDDYYYY
        Me.qdpTxsit05EffDate.Editable = True
        Me.qdpTxsit05EffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxsit05EffDate.HasAssociateLabel = False
        Me.qdpTxsit05EffDate.Location = New System.Drawing.Point(6, 15)
        Me.qdpTxsit05EffDate.Name = "qdpTxsit05EffDate"
        Me.qdpTxsit05EffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxsit05EffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.qdpDateTimePicker
        Me.qdpTxsit05EffDate.TabIndex = 0
        Me.qdpTxsit05EffDate.TabStop = False
        Me.qdpTxsit05EffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(235, 80)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(167, 28)
        Me.TeltanorLabel5.TabIndex = 0
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "California State Income Tax"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(134, 116)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(60, 13)
        Me.qlSiblings.TabIndex = 2
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qblpLeft
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.teltanorNoGrow
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(134, 133)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 3
        Me.TeltanorLabel108.AutoSize = True
        Me.TeltanorLabel108.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel108.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel108.BorderWidth = 1.3!
        Me.TeltanorLabel108.Location = New System.Drawing.Point(9, 26)
        Me.TeltanorLabel108.Name = "TeltanorLabel108"
        Me.TeltanorLabel108.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel108.Size = New System.Drawing.Size(264, 13)
        Me.TeltanorLabel108.TabIndex = 0
        Me.TeltanorLabel108.WillDrawBorder = True
        Me.TeltanorLabel107.AutoSize = True
        Me.TeltanorLabel107.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel107.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel107.BorderWidth = 1.3!
        Me.TeltanorLabel107.Location = New System.Drawing.Point(9, 55)
        Me.TeltanorLabel107.Name = "TeltanorLabel107"
        Me.TeltanorLabel107.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel107.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel107.TabIndex = 1
        Me.TeltanorLabel107.WillDrawBorder = True
        Me.TeltanorLabel106.AutoSize = True
        Me.TeltanorLabel106.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel106.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel106.BorderWidth = 1.3!
        Me.TeltanorLabel106.Location = New System.Drawing.Point(9, 81)
        Me.TeltanorLabel106.Name = "TeltanorLabel106"
        Me.TeltanorLabel106.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel106.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel106.TabIndex = 3
        Me.TeltanorLabel106.WillDrawBorder = True
        Me.TeltanorLabel105.AutoSize = True
        Me.TeltanorLabel105.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel105.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel105.BorderWidth = 1.3!
        Me.TeltanorLabel105.Location = New System.Drawing.Point(293, 157)
        Me.TeltanorLabel105.Name = "TeltanorLabel105"
        Me.TeltanorLabel105.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel105.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel105.TabIndex = 17
        Me.TeltanorLabel105.WillDrawBorder = True
        Me.TeltanorLabel104.AutoSize = True
        Me.TeltanorLabel104.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel104.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel104.BorderWidth = 1.3!
        Me.TeltanorLabel104.Location = New System.Drawing.Point(293, 183)
        Me.TeltanorLabel104.Name = "TeltanorLabel104"
        Me.TeltanorLabel104.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel104.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel104.TabIndex = 24
        Me.TeltanorLabel104.WillDrawBorder = True
        Me.TeltanorLabel103.AutoSize = True
        Me.TeltanorLabel103.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel103.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel103.BorderWidth = 1.3!
        Me.TeltanorLabel103.Location = New System.Drawing.Point(293, 209)
        Me.TeltanorLabel103.Name = "TeltanorLabel103"
        Me.TeltanorLabel103.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel103.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel103.TabIndex = 31
        Me.TeltanorLabel103.WillDrawBorder = True
        Me.TeltanorLabel102.AutoSize = True
        Me.TeltanorLabel102.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel102.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel102.BorderWidth = 1.3!
        Me.TeltanorLabel102.Location = New System.Drawing.Point(293, 235)
        Me.TeltanorLabel102.Name = "TeltanorLabel102"
        Me.TeltanorLabel102.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel102.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel102.TabIndex = 38
        Me.TeltanorLabel102.WillDrawBorder = True
        Me.TeltanorLabel101.AutoSize = True
        Me.TeltanorLabel101.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel101.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel101.BorderWidth = 1.3!
        Me.TeltanorLabel101.Location = New System.Drawing.Point(293, 261)
        Me.TeltanorLabel101.Name = "TeltanorLabel101"
        Me.TeltanorLabel101.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel101.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel101.TabIndex = 45
        Me.TeltanorLabel101.WillDrawBorder = True
        Me.TeltanorLabel100.AutoSize = True
        Me.TeltanorLabel100.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel100.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel100.BorderWidth = 1.3!
        Me.TeltanorLabel100.Location = New System.Drawing.Point(293, 287)
        Me.TeltanorLabel100.Name = "TeltanorLabel100"
        Me.TeltanorLabel100.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel100.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel100.TabIndex = 52
        Me.TeltanorLabel100.WillDrawBorder = True
        Me.TeltanorLabel99.AutoSize = True
        Me.TeltanorLabel99.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel99.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel99.BorderWidth = 1.3!
        Me.TeltanorLabel99.Location = New System.Drawing.Point(293, 313)
        Me.TeltanorLabel99.Name = "TeltanorLabel99"
        Me.TeltanorLabel99.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel99.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel99.TabIndex = 59
        Me.TeltanorLabel99.WillDrawBorder = True
        Me.TeltanorLabel98.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel98.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel98.BorderWidth = 1.3!
        Me.TeltanorLabel98.Location = New System.Drawing.Point(379, 157)
        Me.TeltanorLabel98.Name = "TeltanorLabel98"
        Me.TeltanorLabel98.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel98.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel98.TabIndex = 19
        Me.TeltanorLabel98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel98.WillDrawBorder = True
        Me.TeltanorLabel97.AutoSize = True
        Me.TeltanorLabel97.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel97.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel97.BorderWidth = 1.3!
        Me.TeltanorLabel97.Location = New System.Drawing.Point(293, 339)
        Me.TeltanorLabel97.Name = "TeltanorLabel97"
        Me.TeltanorLabel97.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel97.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel97.TabIndex = 66
        Me.TeltanorLabel97.WillDrawBorder = True
        Me.TeltanorLabel96.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel96.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel96.BorderWidth = 1.3!
        Me.TeltanorLabel96.Location = New System.Drawing.Point(380, 131)
        Me.TeltanorLabel96.Name = "TeltanorLabel96"
        Me.TeltanorLabel96.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel96.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel96.TabIndex = 12
        Me.TeltanorLabel96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel96.WillDrawBorder = True
        Me.TeltanorLabel95.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel95.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel95.BorderWidth = 1.3!
        Me.TeltanorLabel95.Location = New System.Drawing.Point(379, 183)
        Me.TeltanorLabel95.Name = "TeltanorLabel95"
        Me.TeltanorLabel95.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel95.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel95.TabIndex = 26
        Me.TeltanorLabel95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel95.WillDrawBorder = True
        Me.TeltanorLabel94.AutoSize = True
        Me.TeltanorLabel94.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel94.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel94.BorderWidth = 1.3!
        Me.TeltanorLabel94.Location = New System.Drawing.Point(9, 111)
        Me.TeltanorLabel94.Name = "TeltanorLabel94"
        Me.TeltanorLabel94.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel94.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel94.TabIndex = 6
        Me.TeltanorLabel94.WillDrawBorder = True
        Me.TeltanorLabel93.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel93.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel93.BorderWidth = 1.3!
        Me.TeltanorLabel93.Location = New System.Drawing.Point(380, 209)
        Me.TeltanorLabel93.Name = "TeltanorLabel93"
        Me.TeltanorLabel93.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel93.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel93.TabIndex = 33
        Me.TeltanorLabel93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel93.WillDrawBorder = True
        Me.TeltanorLabel92.AutoSize = True
        Me.TeltanorLabel92.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel92.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel92.BorderWidth = 1.3!
        Me.TeltanorLabel92.Location = New System.Drawing.Point(97, 111)
        Me.TeltanorLabel92.Name = "TeltanorLabel92"
        Me.TeltanorLabel92.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel92.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel92.TabIndex = 7
        Me.TeltanorLabel92.WillDrawBorder = True
        Me.TeltanorLabel91.AutoSize = True
        Me.TeltanorLabel91.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel91.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel91.BorderWidth = 1.3!
        Me.TeltanorLabel91.Location = New System.Drawing.Point(402, 111)
        Me.TeltanorLabel91.Name = "TeltanorLabel91"
        Me.TeltanorLabel91.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel91.Size = New System.Drawing.Size(79, 13)
        Me.TeltanorLabel91.TabIndex = 8
        Me.TeltanorLabel91.WillDrawBorder = True
        Me.TeltanorLabel90.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel90.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel90.BorderWidth = 1.3!
        Me.TeltanorLabel90.Location = New System.Drawing.Point(379, 235)
        Me.TeltanorLabel90.Name = "TeltanorLabel90"
        Me.TeltanorLabel90.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel90.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel90.TabIndex = 40
        Me.TeltanorLabel90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel90.WillDrawBorder = True
        Me.TeltanorLabel89.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel89.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel89.BorderWidth = 1.3!
        Me.TeltanorLabel89.Location = New System.Drawing.Point(379, 261)
        Me.TeltanorLabel89.Name = "TeltanorLabel89"
        Me.TeltanorLabel89.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel89.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel89.TabIndex = 47
        Me.TeltanorLabel89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel89.WillDrawBorder = True
        Me.TeltanorLabel88.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel88.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel88.BorderWidth = 1.3!
        Me.TeltanorLabel88.Location = New System.Drawing.Point(379, 287)
        Me.TeltanorLabel88.Name = "TeltanorLabel88"
        Me.TeltanorLabel88.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel88.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel88.TabIndex = 54
        Me.TeltanorLabel88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel88.WillDrawBorder = True
        Me.TeltanorLabel87.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel87.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel87.BorderWidth = 1.3!
        Me.TeltanorLabel87.Location = New System.Drawing.Point(379, 313)
        Me.TeltanorLabel87.Name = "TeltanorLabel87"
        Me.TeltanorLabel87.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel87.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel87.TabIndex = 61
        Me.TeltanorLabel87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel87.WillDrawBorder = True
        Me.TeltanorLabel86.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel86.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel86.BorderWidth = 1.3!
        Me.TeltanorLabel86.Location = New System.Drawing.Point(379, 339)
        Me.TeltanorLabel86.Name = "TeltanorLabel86"
        Me.TeltanorLabel86.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel86.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel86.TabIndex = 68
        Me.TeltanorLabel86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel86.WillDrawBorder = True
        Me.TeltanorLabel85.AutoSize = True
        Me.TeltanorLabel85.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel85.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel85.BorderWidth = 1.3!
        Me.TeltanorLabel85.Location = New System.Drawing.Point(197, 55)
        Me.TeltanorLabel85.Name = "TeltanorLabel85"
        Me.TeltanorLabel85.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel85.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel85.TabIndex = 2
        Me.TeltanorLabel85.WillDrawBorder = True
        Me.TeltanorLabel60.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel60.BorderWidth = 1.3!
        Me.TeltanorLabel60.Location = New System.Drawing.Point(210, 81)
        Me.TeltanorLabel60.Name = "TeltanorLabel60"
        Me.TeltanorLabel60.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel60.TabIndex = 5
        Me.TeltanorLabel60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel60.WillDrawBorder = True
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(529, 67)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 10
        Me.ccInstaPrintLines.Visible = False
        Me.inpMain.Caption = ""
        Me.inpMain.FileSaveLocation = Nothing
        Me.inpMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inpMain.FormHeight = 0
        Me.inpMain.FormLeft = 0
        Me.inpMain.FormTop = 0
        Me.inpMain.FormWidth = 0
        Me.inpMain.Location = New System.Drawing.Point(508, 78)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 9
        Me.inpMain.Visible = False
        '
        'frmTT06MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 721)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.grpHideEffectiveDate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(644, 760)
        Me.MinimumSize = New System.Drawing.Size(644, 760)
        Me.Name = "frmTT06MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Payroll Tax Rate Maintenance - Federal Income Tax"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpHideEffectiveDate.ResumeLayout(False)
        Me.grpHideEffectiveDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
