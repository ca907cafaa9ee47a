Imports QSSSystem.GUI.Controls
Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    Friend WithEvents qmbTxfit00TaxPct9 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxPct8 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxPct7 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxPct6 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents QssLabel49 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qmbTxfit00TaxPct5 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents QssLabel48 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qmbTxfit00TaxPct4 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents QssLabel47 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qmbTxfit00TaxPct3 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents QssLabel46 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qmbTxfit00TaxPct1 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxPct2 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents QssLabel45 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qlTxfit00Over10 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel33 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel44 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel32 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel43 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel59 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel41 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel42 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel40 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel39 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel38 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel37 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel36 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel35 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel34 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel20 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qmbTxfit00TaxBase9 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver9 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over9 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase8 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver8 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over8 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase7 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver7 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over7 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase6 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver6 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over6 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase5 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver5 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over5 As QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
End Class
