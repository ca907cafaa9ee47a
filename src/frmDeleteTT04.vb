' A delete dialog for dated tax table entries. LoadSiblings fills the qddSiblings dropdown, either
' by appending existing list items or by parsing strings that start with a date and sorting them
' by that date. When the user picks Delete from the toolbar or the menu, the chosen entry is
' confirmed, its date part is parsed and formatted by getCCYYMMDDStringFromDate, and the result is
' sent to the server delete call. A "03" reply raises ArizonaRetirementTable_Deleted and removes
' the entry; any other reply, or an exception, raises DeleteFailed. The _CallingServer flag blocks
' a second delete while one is in progress.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmDeleteTT04
    ''' <summary>
    ''' Raised with the entry's display text after the server replies "03", before the entry is
    ''' removed from the dropdown.
    ''' </summary>
    Public Event ArizonaRetirementTable_Deleted(ByVal DeletedItem As String)
    ''' <summary>
    ''' Carries either the exception message or the server's last error info.
    ''' </summary>
    Public Event DeleteFailed(ByVal msg As String)

    Private _SSManager As TELTANORStatusStripManager
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""
    ''' <summary>
    ''' This overload does not clear existing items. It skips blank entries and expects every entry
    ''' to be a TELTANORListItem.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String)
        ' The blank first entry gives the dropdown an empty choice, which Delete treats as nothing
        ' selected.
        Dim Obj As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        Me.qddSiblings.Items.Add(Obj)
        Dim LBO As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem
        For Each LBO In Siblings
            If Not CoreRoutines.BlankStringValue(LBO.ToString) Then
                Me.qddSiblings.Items.Add(LBO)
            End If
        Next
        ' Unlike the string overload, SelectedItem is passed here without trimming.
        If SelectedItem.Trim() <> "" Then SelectItemByString(Me.qddSiblings, SelectedItem, True, True, -1)
    End Sub
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        Dim Obj As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        With qddSiblings
            ' This overload replaces the list, so it clears first and then re-adds the blank
            ' entry.
            .Items.Clear()
            .Items.Add(Obj)
            Dim sd As System.Collections.Generic.SortedDictionary(Of Date, String)
            sd = New System.Collections.Generic.SortedDictionary(Of Date, String)
            Dim mdt As Date
            Dim mds As String
            Dim idx As Integer
            For idx = 0 To UBound(Siblings)
                ' Characters 1 to 30 hold the date and the rest, from 31 on, is the description;
                ' entries whose first 30 characters are not a date are dropped.
                If IsDate(Trim(Mid(Siblings(idx), 1, 30))) Then
                    ' SortedDictionary.Add throws on a duplicate key, so two siblings with the
                    ' same date stop the load with an exception.
                    sd.Add(CDate(Trim(Mid(Siblings(idx), 1, 30))), Trim(Mid(Siblings(idx), 31)))
                End If
            Next
            For Each mdt In sd.Keys
                mds = sd(mdt)
                ' Entries are shown as "date : description", and ParseDate later splits this text
                ' at the first colon.
                Obj = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(mdt) & " : " & mds.ToString)
                .Items.Add(Obj)
            Next
            ' Items always holds at least the blank entry, so the form is always resized.
            If .Items.Count > 0 Then
                Dim longest As Integer
                longest = GetLongestItem(Me.qddSiblings)
                longest = longest + 20
                Dim newWidth As Integer
                ' The width is padded from the longest item and never drops below 350. For
                ' example, a longest item of 200 becomes 220 and then 264, so the width is 350; a
                ' longest item of 400 gives 464.
                newWidth = Math.Max(350, longest + 44)
                Me.Width = newWidth
            End If
            If SelectedItem.Trim() <> "" Then
                SelectItemByString(Me.qddSiblings, SelectedItem.Trim(), True, True, -1)
            End If

        End With
    End Sub

    Private Sub SetUpStatusStrips()
        Me._SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.Exclusive, TELTANOREnumerations.DATA_FORM_MODE.DEL_MODE)
        Me._SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.Exclusive, TELTANOREnumerations.DATA_FORM_MODE.DEL_MODE)
        Me._SSManager.DataAccessModePanel.Visible = True
        Me._SSManager.DataAccessModePanel.Text = "Delete"
    End Sub
    Private Sub frmDeleteTT04_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetUpStatusStrips()
        SetupIcons()
        Me.Label1.Text = "Delete this " & _Title
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Me.Delete()
        Catch ex As System.Exception
            ' Clears the guard flag, because an exception thrown after Delete sets it would
            ' otherwise block every later delete.
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()

    End Sub
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        Me.mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    Dim zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Private _CallingServer As Boolean

    Private Sub Delete()
        ' Ignores a repeat click while a server call is still running.
        If _CallingServer Then Exit Sub
        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        Else
            Dim Delitem As String
            Delitem = qddSiblings.Text
            Dim YN As Windows.Forms.DialogResult
            YN = MessageBox.Show("Delete " & Delitem & "?", "Confirm Delete " & _Title, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If YN = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                _CallingServer = True
                ' ParseDate takes the date before the colon. If no date can be parsed, zerodate is
                ' sent instead.
                Dim ts As String = GlobalServerCalls.CallForTXAZRETTaxTable_Delete(getCCYYMMDDStringFromDate(ParseDate(Delitem)))
                ' Only "03" counts as success here.
                If ts = "03" Then
                    MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    RaiseEvent ArizonaRetirementTable_Deleted(Delitem)
                    ' The entry is removed by matching its display text.
                    RemoveListitem(Me.qddSiblings, Delitem, "")
                Else
                    RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
                    MessageBox.Show(GlobalServerCalls._LastErrorInfo)
                End If
                ' Not reached if the server call throws; the click handler clears the flag in that
                ' case.
                _CallingServer = False
            End If
        End If


    End Sub
    Private _Title As String = "Arizona Retirement Table (TT04/C)"

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim qdate As String = SelectedItem
        ' Only the text before the first colon is parsed, so "A : B" is parsed as "A". Text
        ' without a colon is parsed whole.
        Dim pos As Integer = InStr(qdate, ":")
        If pos > 0 Then
            qdate = Strings.Left(qdate, pos - 1).Trim()
        End If
        If IsDate(qdate) Then
            Return CDate(qdate)
        Else
            ' The fallback when the text is not a date.
            Return zerodate
        End If

    End Function

End Class
