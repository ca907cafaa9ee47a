''' <summary>
''' File, Preferences, Main Tree Color: the text colour, background colour and boldness of the
''' master file tree. OK keeps them in SettingsTreeForeColor/BackColor/Bold (saved with the other
''' settings on exit as MainTreeForeColor/BackColor/Bold) and repaints the tree.
''' </summary>
Public Class frmPreferences

    Private _ForeColor As Color
    Private _BackColor As Color

    ''' <summary>
    ''' Setting chkBold.Checked raises CheckedChanged only when the value actually changes, so
    ''' ShowSample is also called directly to make sure the sample always reflects the loaded
    ''' settings.
    ''' </summary>
    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _ForeColor = SettingsTreeForeColor
        _BackColor = SettingsTreeBackColor
        chkBold.Checked = SettingsTreeBold
        ShowSample()
    End Sub

    Private Sub btnForeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForeColor.Click
        ' The dialog opens on the current pick. If it is cancelled, the stored colour and the
        ' sample stay as they were.
        dlgColor.Color = _ForeColor
        If dlgColor.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            _ForeColor = dlgColor.Color
            ShowSample()
        End If
    End Sub

    Private Sub btnBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackColor.Click
        dlgColor.Color = _BackColor
        If dlgColor.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            _BackColor = dlgColor.Color
            ShowSample()
        End If
    End Sub

    Private Sub chkBold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBold.CheckedChanged
        ShowSample()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only OK copies the working colours and the checkbox into the settings, so closing the
        ' form any other way leaves the tree settings unchanged.
        SettingsTreeForeColor = _ForeColor
        SettingsTreeBackColor = _BackColor
        SettingsTreeBold = chkBold.Checked
        EntryPoint._mainForm.SetTreeColors()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ShowSample()
        lblSample.ForeColor = _ForeColor
        lblSample.BackColor = _BackColor
        ' The font is rebuilt with exactly one style, so toggling Bold replaces any other style
        ' the label's font had.
        lblSample.Font = New Font(lblSample.Font, If(chkBold.Checked, FontStyle.Bold, FontStyle.Regular))
    End Sub

End Class
