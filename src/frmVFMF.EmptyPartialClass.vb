Imports TELTANORSystem.GUI.Controls
Partial Public Class frmVFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

End Class
