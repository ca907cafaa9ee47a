Partial Class frmJCMF
    Inherits System.Windows.Forms.Form

    Friend WithEvents qcmbCodeSkill2 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel25 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmbCodeSkill1 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel26 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkSKillRequired2 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkSKillRequired3 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkSKillRequired1 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbCodeSub6 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel19 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkSubRequired6 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qcmbCodeSub5 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel20 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkSubRequired5 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qcmbCodeSub4 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel18 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkSubRequired4 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qcmbCodeSub3 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel15 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmbCodeSub2 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel16 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmbCodeSub1 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel17 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkSubRequired2 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkSubRequired3 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkSubRequired1 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbCodeExp3 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel30 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmbCodeExp2 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel31 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmbCodeExp1 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel32 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkExpRequired2 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkExpRequired3 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qchkExpRequired1 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbCodeTI6 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel21 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkTIRequired6 As QSSSystem.GUI.Controls.QSSCheckBox
    Friend WithEvents qcmbCodeTI5 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel22 As QSSSystem.GUI.Controls.QSSLabel
End Class
