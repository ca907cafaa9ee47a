Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI

Partial Public Class frmVDMF
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    
#End Region

End Class
