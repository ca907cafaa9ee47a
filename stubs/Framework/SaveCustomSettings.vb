' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.SaveCustomSettings: a form's size, place
' and state and a grid's column widths, order and visibility, kept in the user's settings (section "FORMS").
Imports System.Windows.Forms

Namespace TELTANORSystem.TELTANORNetBase

    Public Class SaveCustomSettings

        Private Const Section As String = "FORMS"

        Private Shared Function Prefix(ByVal frm As Form, ByVal name As String) As String
            Return frm.Name & If(String.IsNullOrEmpty(name), "", "." & name)
        End Function

        Private Shared Function ReadInt(ByVal key As String, ByVal defaultValue As Integer) As Integer
            Dim value As Integer
            If Integer.TryParse(QSSXDSProxy.SettingValue(Section, key, Nothing), value) Then Return value
            Return defaultValue
        End Function

        ''' <summary>Gives the form its stored size, place and state, or the default size.</summary>
        Public Shared Sub LoadFormSettings(ByVal frm As Form, ByVal defaultWidth As Integer, ByVal defaultHeight As Integer, Optional ByVal name As String = "")
            Dim p As String = Prefix(frm, name)
            frm.Size = New Drawing.Size(ReadInt(p & ".WIDTH", defaultWidth), ReadInt(p & ".HEIGHT", defaultHeight))
            Dim left As Integer = ReadInt(p & ".LEFT", Integer.MinValue)
            Dim top As Integer = ReadInt(p & ".TOP", Integer.MinValue)
            If left <> Integer.MinValue AndAlso top <> Integer.MinValue Then
                frm.StartPosition = FormStartPosition.Manual
                frm.Location = New Drawing.Point(left, top)
            End If
            If ReadInt(p & ".STATE", FormWindowState.Normal) = FormWindowState.Maximized Then frm.WindowState = FormWindowState.Maximized
        End Sub

        ''' <summary>Stores the form's size, place and state.</summary>
        Public Shared Sub SaveFormSettings(ByVal frm As Form, Optional ByVal name As String = "")
            Dim p As String = Prefix(frm, name)
            Dim bounds As Drawing.Rectangle = If(frm.WindowState = FormWindowState.Normal, frm.Bounds, frm.RestoreBounds)
            Dim batch As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
                {QSSXDSProxy.SettingKey(Section, p & ".LEFT"), bounds.Left.ToString},
                {QSSXDSProxy.SettingKey(Section, p & ".TOP"), bounds.Top.ToString},
                {QSSXDSProxy.SettingKey(Section, p & ".WIDTH"), bounds.Width.ToString},
                {QSSXDSProxy.SettingKey(Section, p & ".HEIGHT"), bounds.Height.ToString},
                {QSSXDSProxy.SettingKey(Section, p & ".STATE"), CInt(If(frm.WindowState = FormWindowState.Maximized, FormWindowState.Maximized, FormWindowState.Normal)).ToString}}
            QSSXDSProxy.SaveSettings(batch, False)
        End Sub

        ''' <summary>Gives the grid's columns their stored widths, order and visibility.</summary>
        Public Shared Sub LoadGridSettings(ByVal grid As DataGridView, ByVal widths As Boolean, ByVal order As Boolean, ByVal visibility As Boolean, ByVal name As String)
            Dim frm As Form = grid.FindForm()
            Dim p As String = If(frm Is Nothing, "", frm.Name & ".") & If(String.IsNullOrEmpty(name), grid.Name, name)
            For Each col As DataGridViewColumn In grid.Columns
                Dim stored As String = QSSXDSProxy.SettingValue(Section, p & "." & col.Name, Nothing)
                If stored Is Nothing Then Continue For
                Dim parts() As String = stored.Split("|"c)
                Dim n As Integer
                If widths AndAlso parts.Length > 0 AndAlso Integer.TryParse(parts(0), n) AndAlso n > 0 Then col.Width = n
                If order AndAlso parts.Length > 1 AndAlso Integer.TryParse(parts(1), n) AndAlso n >= 0 AndAlso n < grid.Columns.Count Then col.DisplayIndex = n
                If visibility AndAlso parts.Length > 2 Then col.Visible = (parts(2) = "1")
            Next
        End Sub

        ''' <summary>Stores width|display index|visible of every column of the grid.</summary>
        Public Shared Sub SaveGridSettings(ByVal grid As DataGridView, ByVal widths As Boolean, ByVal order As Boolean, ByVal visibility As Boolean, ByVal name As String)
            Dim frm As Form = grid.FindForm()
            Dim p As String = If(frm Is Nothing, "", frm.Name & ".") & If(String.IsNullOrEmpty(name), grid.Name, name)
            Dim batch As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each col As DataGridViewColumn In grid.Columns
                batch(QSSXDSProxy.SettingKey(Section, p & "." & col.Name)) = col.Width.ToString & "|" & col.DisplayIndex.ToString & "|" & If(col.Visible, "1", "0")
            Next
            QSSXDSProxy.SaveSettings(batch, False)
        End Sub

    End Class

End Namespace
