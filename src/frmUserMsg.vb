' Shows itself modally and returns the trimmed text entered before OK, or an empty string if
' closed otherwise.
Partial Public Class frmUserMsg
    Private _Msg As String = ""

    Public Function GetUserMsg() As String
        ' Blocks until the form closes, so _Msg is read only after OK may have set it.
        Me.ShowDialog()
        Return _Msg
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        _Msg = Me.txtMsg.Text.Trim
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Prompt As String)
        InitializeComponent()
        Me.lblPrompt.Text = Prompt
    End Sub
End Class
