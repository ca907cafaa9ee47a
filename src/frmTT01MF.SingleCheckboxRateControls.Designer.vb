Partial Class frmTT01MF
	Inherits System.Windows.Forms.Form

    Friend WithEvents qmb20WCNotOver26 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver26 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase25 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver25 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver25 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver21 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver21 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver20 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel259 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel260 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents WitholdSingleNew As System.Windows.Forms.GroupBox
    Friend WithEvents ql20WCOver9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WCOver2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel304 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel305 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmb20WCTaxPct9 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxPct8 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxPct7 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxPct6 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel306 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmb20WCTaxPct5 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel307 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmb20WCTaxPct4 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel308 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmb20WCTaxPct3 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel309 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmb20WCTaxPct1 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxPct2 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
End Class
