Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    Friend WithEvents qmb20WSNotOver25 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSOver25 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSTaxBase24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSNotOver24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSOver24 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSTaxBase23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSNotOver23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSOver23 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSTaxBase22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSNotOver22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSOver22 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSNotOver21 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSOver21 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WSNotOver20 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel107 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel108 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLine5b As System.Windows.Forms.Button
    Friend WithEvents qmbTxfit00NeicCMinPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NeicBMinPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel50 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicCMaxPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NeicBMaxPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NeicCMin_Over As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel51 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel52 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel53 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicCMin As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxfit00NeicBMax_Over As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel55 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel56 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicCMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel57 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxfit00NeicCMax_Over As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel109 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicCMaxAmt As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel110 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel111 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel112 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicCMaxAmt_Also As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel113 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel114 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel115 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
