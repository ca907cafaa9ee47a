Option Explicit On

''' <summary>
''' Controls, menus and layout for this form are declared in its designer partial.
''' </summary>
Partial Public Class frmBMPCMF

End Class
