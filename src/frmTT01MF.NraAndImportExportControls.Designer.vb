Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnLine5a As System.Windows.Forms.Button
    Friend WithEvents qmbTxfit00NeicAMinPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxfit00NeicAMaxPct As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel132 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel131 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxfit00NeicAMax_Over As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel129 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel128 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel127 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel126 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel125 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel124 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel123 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qckTxfit00NeicFlag As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents grpHideEffectiveDate As System.Windows.Forms.GroupBox
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents TabPageNRA As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents qmbTxfit00NraWageAdj As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel164 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel162 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents tsbImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fsdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents fsdLoad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents WitholdSingleOld As System.Windows.Forms.GroupBox
    Friend WithEvents ql20WSOver9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ql20WSOver7 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
