Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuGridOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInstaprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawComboTextBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmHighlightRequired As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents qlFY As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents UcD_PC_Position1 As VelriLia.ucD_PC_Position
    Friend WithEvents tsmClearAccountLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbClearAccountLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmLoadDummyPosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSortPositionList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabApproval As System.Windows.Forms.TabPage
    Friend WithEvents grdApproval As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents _ApprovalBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtFTEMultiplier As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents chkMultiplierEnabled As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents TeltanorLabel54 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents tsmSearchForEmployees As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsbSearchForEmployees As ToolStripButton
    Friend WithEvents Placement1 As uctlPlacement
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtOpenFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents txtTotalFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblEmpListMultiEnabled As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel56 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtEmpListFTEMult As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel57 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAssignedFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents btnRecalcFTE As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents dtpAsOfFTE As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel58 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtMaxOverlap As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents chkFTEF As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents TeltanorLabel59 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbMPayType As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel60 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel61 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Public WithEvents txtMPayRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Private WithEvents _frmDAPNAddAllocation As frmDAPNAddAllocation
    Private WithEvents _XDSCB As New MyXDSCallBack

End Class
