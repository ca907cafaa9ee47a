Imports TELTANORSystem.GUI.Controls

Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents cboSubject6 As TELTANORComboBox
    Friend WithEvents cboSubject5 As TELTANORComboBox
    Friend WithEvents cboSubject4 As TELTANORComboBox
    Friend WithEvents cboSubRequired6 As TELTANORComboBox
    Friend WithEvents cboSubRequired5 As TELTANORComboBox
    Friend WithEvents cboSubRequired4 As TELTANORComboBox
    Friend WithEvents cboSubject3 As TELTANORComboBox
    Friend WithEvents cboSubject2 As TELTANORComboBox
    Friend WithEvents cboSubject1 As TELTANORComboBox
    Friend WithEvents cboSubRequired3 As TELTANORComboBox
    Friend WithEvents cboSubRequired2 As TELTANORComboBox
    Friend WithEvents cboSubRequired1 As TELTANORComboBox
    Friend WithEvents tabReq2 As TabPage
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents cboSkills3 As TELTANORComboBox
    Friend WithEvents cboSkills2 As TELTANORComboBox
    Friend WithEvents cboSkills1 As TELTANORComboBox
    Friend WithEvents cboSkRequired3 As TELTANORComboBox
    Friend WithEvents cboSkRequired2 As TELTANORComboBox
    Friend WithEvents cboSkRequired1 As TELTANORComboBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents txtTest3 As TELTANORTextBox
    Friend WithEvents txtTest1 As TELTANORTextBox
    Friend WithEvents cboTest6 As TELTANORComboBox
    Friend WithEvents cboTest5 As TELTANORComboBox
    Friend WithEvents cboTest4 As TELTANORComboBox
    Friend WithEvents cboTestRequired6 As TELTANORComboBox
    Friend WithEvents cboTestRequired5 As TELTANORComboBox
    Friend WithEvents cboTestRequired4 As TELTANORComboBox
    Friend WithEvents cboTest3 As TELTANORComboBox
    Friend WithEvents cboTest2 As TELTANORComboBox
    Friend WithEvents cboTest1 As TELTANORComboBox
    Friend WithEvents cboTestRequired3 As TELTANORComboBox
    Friend WithEvents cboTestRequired2 As TELTANORComboBox
    Friend WithEvents cboTestRequired1 As TELTANORComboBox
    Friend WithEvents txtTest6 As TELTANORTextBox
    Friend WithEvents txtTest4 As TELTANORTextBox
End Class
