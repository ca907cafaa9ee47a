''' <summary>
''' Hosts the cursor markup, with no behaviour beyond loading its layout.
''' </summary>
Public Class uctlCursor

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
