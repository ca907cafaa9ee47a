Imports System.Data.SqlClient
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.HRMaint

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

#End Region
End Class
