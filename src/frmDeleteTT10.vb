' Deletes the one California retirement tax table record for the current user's division and year.
' LoadSiblings puts a single entry in the dropdown, and closes the form if there is nothing to
' delete. The Load handler sets up the status strip, icons and caption. The toolbar button and the
' menu item both call Delete, which checks that the record exists, asks for confirmation, calls
' the server and then raises either TXCARSTable_Deleted or DeleteFailed. The _CallingServer flag
' stops a second delete from starting while a server call is running.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses


Partial Public Class frmDeleteTT10

    ''' <summary>
    ''' Raised with the dropdown text after the server returns "03".
    ''' </summary>
    Public Event TXCARSTable_Deleted(DeletedItem As String)
    ''' <summary>
    ''' Raised with either the server's last error info or an exception message.
    ''' </summary>
    Public Event DeleteFailed(msg As String)

    Private _SSManager As TELTANORStatusStripManager

    Public Di As String = ""        'pic.Di contains Division and Bank and Year
    Public FY As String = ""        'pic.FY contains fiscal year separated by -
    ''' <summary>
    ''' Delete declares a local variable with this same name, so Delete never reads this field.
    ''' </summary>
    Public MFID As String = ""
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE

    ''' <summary>
    ''' True only while the delete call to the server is running; Delete exits at once while it is
    ''' set.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "Payroll Tax Rate Maintenance - California Retirement Setup (TT10/C)"

    ''' <summary>
    ''' The first element of Siblings overrides the SelectedItem argument, so Siblings {"A","B"}
    ''' with SelectedItem "C" gives "A". SelectedItem is used only when Siblings is empty.
    ''' </summary>
    Friend Overloads Sub LoadSiblings(Siblings() As String, SelectedItem As String)
        If Siblings.Length > 0 Then
            SelectedItem = Siblings(0)
        End If
        SelectedItem = SelectedItem.Trim
        If SelectedItem = "" Then
            If Not DoesTT10Exist() Then
                System.Windows.Forms.MessageBox.Show("There is no existing Tax Table to delete")
                Me.Close()
                Exit Sub
            Else
                ' Placeholder text, so a record with a blank description can still be shown and
                ' selected.
                SelectedItem = "(no description)"
            End If
        End If
        Dim pItem As New TELTANORListItem(SelectedItem.Trim)
        With Me.qddSiblings
            .Items.Clear()
            .Items.Add(pItem)  'only add Me. That is the only thing that we want to delete
        End With
        If Me.qddSiblings.Items.Count > 0 Then
            Dim NewWidth As Integer = GetLongestItem(Me.qddSiblings) + 20
            ' Example: if the longest item is 200, NewWidth is 220 and 220+44 gives 264, so the
            ' 350 floor wins.
            Dim MinWidth As Integer = Math.Max(350, NewWidth + 44) ' 44 = 2*8 for form borders + 2*14 = 28 for maxmin boxes
            Me.Width = MinWidth
        End If
        If SelectedItem.Trim <> "" Then
            SelectItemByString(Me.qddSiblings, SelectedItem.Trim, True, True, -1)
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.TELTANORDisplay, TELTANOREnumerations.DATA_FORM_MODE.DeleteMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.TELTANORDisplay, TELTANOREnumerations.DATA_FORM_MODE.DeleteMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub

    Private Sub frmDeleteTT10_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetUpStatusStrips()
        SetupIcons()
        Me.Label1.Text = "Delete this " & _Title
    End Sub


    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Delete()
        Catch ex As Exception
            ' Clears the flag so that an exception does not block later delete attempts.
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            System.Windows.Forms.MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub mnuFile_Exit_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        Me.mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    Private Sub Delete()
        If _CallingServer Then Exit Sub
        If Not DoesTT10Exist() Then
            System.Windows.Forms.MessageBox.Show("There is no existing Tax Table to delete", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim MFID As String = Me.qddSiblings.Text
        Dim Result As DialogResult = System.Windows.Forms.MessageBox.Show("Delete " & MFID & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' This is a Yes/No box, so any answer other than No means Yes.
        If Result <> DialogResult.No Then
            _CallingServer = True
            ' The server deletes by the user's division and year, not by the dropdown text, and
            ' "03" is the only code treated as success.
            If GlobalServerCalls.CallForTXCARSTable_Delete(TELTANORClass.UserDiNo, TELTANORClass.UserYear) = "03" Then
                System.Windows.Forms.MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                RaiseEvent TXCARSTable_Deleted(MFID)
                RemoveListitem(Me.qddSiblings, MFID, "") 'avoid the dreaded red triangle
            Else
                RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
                System.Windows.Forms.MessageBox.Show(GlobalServerCalls._LastErrorInfo)
            End If
            _CallingServer = False
        End If
    End Sub

    Private Function DoesTT10Exist() As Boolean
        ' The record counts as existing when the fetched table's TxcarsComment is not Nothing.
        ' Both LoadSiblings and Delete use this check.
        Return (GlobalServerCalls.CallForTXCARSTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear).TxcarsComment IsNot Nothing)
    End Function
End Class
