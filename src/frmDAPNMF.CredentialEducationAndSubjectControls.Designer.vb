Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdMain As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents txtOrgLevel As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCredReq1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboCredReq3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboCredReq2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboCredentials3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboCredentials2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboCredentials1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents bgrScreenLoad As System.ComponentModel.BackgroundWorker
    Friend WithEvents TeltanorLabel41 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel40 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel39 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCredType3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtCredType2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtCredType1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtCredLevel3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtCredLevel2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtCredLevel1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel42 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel43 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel44 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cboEdProgram3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdProgram2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdProgram1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel48 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel49 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel50 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboEdDegree3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdDegree2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdDegree1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdRequired3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdRequired2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboEdRequired1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cboSubject6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubject5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubject4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubRequired6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubRequired5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
End Class
