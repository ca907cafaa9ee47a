' Dialog that passes a name in and out through its Tag: Load shows the incoming Tag text and then
' clears Tag, so only OK leaves a name there.
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Partial Public Class txtSettingsName
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Tag = txtName.Text
        Me.Close()
    End Sub

    Private Sub txtSettingsName_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")

        Try
            ' A Tag of Nothing throws on ToString and is caught, which leaves the box empty.
            If Not Me.Tag.ToString.Trim = "" Then
                txtName.Text = (Me.Tag.ToString)

            End If
        Catch ex As Exception

        End Try

        Me.Tag = ""

    End Sub
End Class
