Imports TELTANORSystem.FileMod
Imports TELTANORControls
Imports TELTANORSystem
Imports TELTANORSystem.GUI.Controls
Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile
    '**************-- Controls --*****************

#Region "Controls"

#End Region

End Class
