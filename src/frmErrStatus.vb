Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' Summary of a bulk import from frmSimpleQuery: rows read, rows saved and errors found. Error
''' Details opens frmErrReport on the same caller, which reads the caller's error arrays.
''' </summary>
Partial Public Class frmErrStatus
    Private _CallingProgram As frmSimpleQuery

    Public Sub New(ByRef caller As frmSimpleQuery, ByVal rowsRead As Integer, ByVal rowsSaved As Integer, ByVal errorCount As Integer)
        MyBase.New()
        InitializeComponent()
        _CallingProgram = caller
        qlRowsRead.Text = "Rows read: " & rowsRead.ToString
        qlRowsSaved.Text = "Rows saved: " & rowsSaved.ToString
        qlErrors.Text = "Errors: " & errorCount.ToString
        ' frmErrReport needs at least one error entry to fill its grid.
        btnDetails.Enabled = errorCount > 0
    End Sub

    Private Sub frmErrStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Dim objErrReport As New frmErrReport(_CallingProgram)
        objErrReport.ShowDialog(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
