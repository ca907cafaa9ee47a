Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    Friend WithEvents TeltanorLabel74 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel75 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel76 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel77 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel78 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel79 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel80 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel81 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel82 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00TaxBase19 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver19 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over19 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase18 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver18 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over18 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase17 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver17 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over17 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00TaxBase12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver11 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00Over11 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NotOver10 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel83 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel84 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents WitholdHOHOld As System.Windows.Forms.GroupBox
    Friend WithEvents ql20WSOver29 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver28 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver27 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver25 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
