Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEmpListMultiEnabled As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtEmpListFTEMult As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbJobFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlJobFTE As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents btnSearch As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents TeltanorLabel51 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboFY As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents grdList As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtOpenFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents txtTotalFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel55 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel56 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAssignedFTE As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents dtpAsOfFTE As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents btnRecalcFTE As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents TeltanorLabel58 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtMaxOverlap As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel

    Friend WithEvents TeltanorLabel57 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboAbsenceLoc As TELTANORSystem.GUI.Controls.TELTANORComboBox
End Class
