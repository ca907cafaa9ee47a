Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboSubRequired4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubject3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubject2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubject1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubRequired3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubRequired2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSubRequired1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents tabReq2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cboSkills3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSkills2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSkills1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSkRequired3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSkRequired2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSkRequired1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTest3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtTest1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cboTest6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTest5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTest4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTest3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTest2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTest1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboTestRequired1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents txtTest6 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtTest4 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtTest2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtTest5 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtYears3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtYears2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtYears1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
End Class
