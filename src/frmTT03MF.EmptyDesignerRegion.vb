Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile
#Region " Windows Form Designer generated code "

#End Region

End Class
