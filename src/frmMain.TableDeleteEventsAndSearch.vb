' Handles what the main window does after a table record is deleted or a delete fails, and also
' holds the start-up district check, tree styling, tree search and a grid row filter. On each
' deletion event, the selected node of tvMasterfiles is re-clicked through tvMasterfiles_NodeClick
' so its list reloads. The open editor form of a fixed name, if it is loaded in one of two modes,
' is then told through _IComplicatedMasterFile.RemoveARecord to drop the deleted key. Failed
' deletes only pass their message to DisplayStatus. The search handler recolors tree nodes two
' levels below each root and expands or collapses them, and ShowHideSearchResults hides grid rows
' by date for one node tag.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator

#Region "Variables"

#End Region

#Region "methods"
#Region "delete events"
    Private Sub frmDeleteCASTRSTable_TXCASTRSTable_Deleted(ByVal DeletedItem As String) Handles frmDeleteCASTRSTable.TXCASTRSTable_Deleted
        ' A left-button click on the currently selected node is built by hand so that
        ' tvMasterfiles_NodeClick reloads the same list that the deleted record came from.
        Dim e As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, MouseButtons.Left, 0, 0, 0)
        ' The shared flag DoNotCloseComplexMasterFiles is True only while the refresh call runs
        ' and is cleared right after, so code that reads it sees True only during that call.
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, e)
        DoNotCloseComplexMasterFiles = False

        'remove the record from the form

        Dim FormName As String
        Dim SomeForm As Form = Nothing
        FormName = "frmTT09MF"

        ' The editor is looked up in MODIFY_CALLER mode first and in VIEW_CALLER mode only if that
        ' one is not loaded, so when both are open only the modify one loses the record. Any
        ' exception from the lookup, the cast or the removal is swallowed, after the tree refresh
        ' has already run.
        Try
            If IsComplexFormLoaded(FormName, DATA_FORM_MODE.MODIFY_CALLER) = True Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.MODIFY_CALLER)
            ElseIf IsComplexFormLoaded(FormName, DATA_FORM_MODE.VIEW_CALLER) = True Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.VIEW_CALLER)
            End If

            If SomeForm IsNot Nothing Then
                ' If the form found does not implement _IComplicatedMasterFile, the cast throws
                ' InvalidCastException, which is caught below, and nothing is removed.
                CType(SomeForm, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' A failed delete only shows its message in the status area. The tree and any open editor are
    ''' left as they are.
    ''' </summary>
    Private Sub frmDeleteCARSTable_DeleteFailed(ByVal msg As String) Handles frmDeleteCARSTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same sequence as the CASTRS handler above, but it targets the frmTT10MF editor.
    ''' </summary>
    Private Sub frmDeleteCARSTable_TXCARSTable_Deleted(DeletedItem As String) Handles frmDeleteCARSTable.TXCARSTable_Deleted
        Dim e As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, MouseButtons.Left, 0, 0, 0)
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, e)
        DoNotCloseComplexMasterFiles = False

        'remove the record from the form

        Dim FormName As String
        Dim SomeForm As Form = Nothing

        FormName = "frmTT10MF"

        Try
            If IsComplexFormLoaded(FormName, DATA_FORM_MODE.MODIFY_CALLER) = True Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.MODIFY_CALLER)
            ElseIf IsComplexFormLoaded(FormName, DATA_FORM_MODE.VIEW_CALLER) = True Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.VIEW_CALLER)
            End If

            If SomeForm IsNot Nothing Then
                CType(SomeForm, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The failure handlers for the Arizona tax, Arizona retirement and CASTRH tables all follow
    ''' this pattern of routing the message to DisplayStatus.
    ''' </summary>
    Private Sub frmDeleteArizonaTaxTable_DeleteFailed(ByVal msg As String) Handles frmDeleteArizonaTaxTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    Private Sub frmDeleteArizonaRetirementTable_DeleteFailed(ByVal msg As String) Handles frmDeleteArizonaRetirementTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same steps as the TT01 handler, using the "frmTT04MF" editor.
    ''' </summary>
    Private Sub frmDeleteArizonaRetirementTable_ArizonaRetirementTable_Deleted(ByVal DeletedItem As String) Handles frmDeleteArizonaRetirementTable.ArizonaRetirementTable_Deleted
        RemoveDeletedRecord("frmTT04MF", DeletedItem)
    End Sub

    Private Sub frmDeleteCASTRHTable_DeleteFailed(ByVal msg As String) Handles frmDeleteCASTRHTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same steps as the TT01 handler, using the "frmTT23MF" editor.
    ''' </summary>
    Private Sub frmDeleteCASTRHTable_TXCASTRHTable_Deleted(ByVal DeletedItem As String) Handles frmDeleteCASTRHTable.TXCASTRHTable_Deleted
        RemoveDeletedRecord("frmTT23MF", DeletedItem)
    End Sub

    ''' <summary>
    ''' Refreshes the list of the selected node, then removes the deleted item from the editor of
    ''' that name when it is open in update (else add) mode.
    ''' </summary>
    Private Sub RemoveDeletedRecord(ByVal FormName As String, ByVal DeletedItem As String)
        ' Unlike the two handlers above, this refresh does not set DoNotCloseComplexMasterFiles.
        ' The editor is also sought in FORM_MODE_UPDATE and then FORM_MODE_ADD, not in the caller
        ' modes.
        Dim e As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, MouseButtons.Left, 0, 0, 0)
        tvMasterfiles_NodeClick(Nothing, e)
        Dim SomeForm As Form = Nothing
        Try
            If IsComplexFormLoaded(FormName, DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(FormName, DATA_FORM_MODE.FORM_MODE_ADD) Then
                SomeForm = GetComplexForm(FormName, DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If SomeForm IsNot Nothing Then
                CType(SomeForm, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "frmMain events"
    ''' <summary>
    ''' Blocks until EntryPoint._BackgroundMFReceived becomes True, calling Application.DoEvents on
    ''' each pass so the window keeps painting and other event handlers can run during the wait. If
    ''' the flag never becomes True, the loop does not end.
    ''' </summary>
    Private Sub WaitForDistrict()
        Do While EntryPoint._BackgroundMFReceived = False
            Application.DoEvents()
        Loop

        'Make sure that we found a district record
        If _booDistrictFound = False Then
            Try
                ' The message is built from the user's district number and year. It is shown in
                ' the status area and then in a modal warning box after the form takes focus, and
                ' any error while doing so is ignored.
                Dim errmsg As String = "A district record for district " & TELTANORClass.UserDiNo & " year " & TELTANORClass.UserYear & " was not found"
                DisplayStatus(errmsg)
                Me.Focus()
                MessageBox.Show(errmsg, "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shown fires after the form is first displayed, so the window is already visible while the
    ''' background data is awaited.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        WaitForDistrict()
    End Sub


    ''' <summary>Triggers Preference Directory if user desires to change tree colors</summary>
    Private Sub tsmMainTreeColor_Click(sender As System.Object, e As System.EventArgs) Handles tsmMainTreeColor.Click
        ' Modal, so the main form is blocked until the preferences dialog closes.
        frmPreferences.ShowDialog()

    End Sub

    Private Sub qgrdMasterFileData_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qgrdMasterFileData.Sorted
    End Sub


    ''' <summary>
    ''' Applies the stored back color, fore color and boldness settings to tvMasterfiles. Each new
    ''' Font is built from the current one, so only the style changes and the family and size stay
    ''' the same.
    ''' </summary>
    Public Sub SetTreeColors()
        Try
            With tvMasterfiles
                .BackColor = SettingsTreeBackColor
                .ForeColor = SettingsTreeForeColor
                If SettingsTreeBold Then
                    .Font = New Font(tvMasterfiles.Font, Drawing.FontStyle.Bold)
                Else
                    .Font = New Font(tvMasterfiles.Font, Drawing.FontStyle.Regular)
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuFocusResultsGrid_Click(sender As Object, e As EventArgs) Handles mnuFocusResultsGrid.Click
        Try
            ' Focus is moved only when the results grid is shown, because a hidden control cannot
            ' take focus.
            If qgrdMasterFileData.Visible Then
                qgrdMasterFileData.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub teltanorSearchBox_SearchInvolked(ByVal Search_Text As String) Handles TeltanorSearchBoxWF1.SearchInvolked
        Try
            ' The current tree colors are captured once. They serve as the reset colors for
            ' non-matching nodes and also choose the highlight: yellow, unless the tree back color
            ' is already yellow, in which case red.
            Dim bg As Color = tvMasterfiles.BackColor
            Dim fc As Color = tvMasterfiles.ForeColor
            ' Matching is a case-insensitive substring test. The search text is upper-cased and
            ' trimmed, so "ab " matches a node text "Xab1".
            Dim search As String = Search_Text.ToUpper.Trim

            ' OneNodeGood starts True for each root and turns False when any descendant matches,
            ' so True means the root collapses. ParentNodePassed is set once before the loops and
            ' is never reset, so after an empty or default search sets it, it stays True for the
            ' rest of the call and no node is expanded or collapsed.
            Dim OneNodeGood As Boolean = False 'check if either parent or child node passed, same search criteria
            Dim ParentNodePassed As Boolean = False

            For Each ParentNode As TreeNode In tvMasterfiles.Nodes 'main parent
                OneNodeGood = True
                For Each FirstLevelNode As TreeNode In ParentNode.Nodes 'level below parent
                    ' An empty, whitespace-only or DefaultText placeholder search resets every
                    ' node to the tree colors instead of filtering.
                    If Search_Text = TeltanorSearchBoxWF1.DefaultText OrElse String.IsNullOrWhiteSpace(Search_Text) Then
                        FirstLevelNode.BackColor = bg
                        FirstLevelNode.ForeColor = fc
                        ParentNodePassed = True 'when search is not used, node checks out good
                    Else
                        If FirstLevelNode.Text.ToUpper.Contains(search) Then
                            If fc = Color.White Then 'when background is black, font is white
                                FirstLevelNode.ForeColor = Color.Black 'set the results font to black to show contrast when the highlite is yellow
                            End If

                            If bg = Color.Yellow Then 'if highlight is yellow
                                FirstLevelNode.BackColor = Color.Red  'highlight result in red
                            Else
                                FirstLevelNode.BackColor = Color.Yellow 'other highlight result in yellow
                            End If
                            ' A match on a first-level node marks its root for expanding, but
                            ' whether that first-level node itself expands depends only on its
                            ' children.
                            OneNodeGood = False 'node is good has search value but don't set the node's parent good
                        Else
                            FirstLevelNode.BackColor = bg
                            FirstLevelNode.ForeColor = fc
                        End If
                    End If

                    ' Stays True when the node has no children, so a childless first-level node is
                    ' collapsed even if it matched.
                    Dim AllChildrenBad As Boolean = True

                    ' Only two levels below each root are searched; deeper nodes are neither
                    ' recolored nor considered.
                    For Each SecondLevelNode As TreeNode In FirstLevelNode.Nodes 'the next level node (the child)
                        If Search_Text = TeltanorSearchBoxWF1.DefaultText OrElse String.IsNullOrWhiteSpace(Search_Text) Then
                            SecondLevelNode.BackColor = bg
                            SecondLevelNode.ForeColor = fc
                            ParentNodePassed = True 'when search is not used, node checks out good
                        Else
                            If SecondLevelNode.Text.ToUpper.Contains(search) Then
                                If fc = Color.White Then 'when background is black, font is white
                                    SecondLevelNode.ForeColor = Color.Black 'set the results font to black to show contrast when the highlite is yellow
                                End If

                                If bg = Color.Yellow Then 'if highlight is yellow
                                    SecondLevelNode.BackColor = Color.Red  'highlight result in red
                                Else
                                    SecondLevelNode.BackColor = Color.Yellow 'other highlight result in yellow
                                End If

                                AllChildrenBad = False
                                OneNodeGood = False
                            Else
                                SecondLevelNode.BackColor = bg
                                SecondLevelNode.ForeColor = fc
                            End If
                        End If
                    Next

                    ' Example: searching "TAX" where root A has child B, and B has child "ARIZONA
                    ' TAX", expands B and A. A sibling C of B with no matching children collapses.
                    If (ParentNodePassed = False) Then
                        If AllChildrenBad Then 'when no child is good
                            FirstLevelNode.Collapse()
                        Else
                            FirstLevelNode.Expand()
                        End If
                    End If
                Next

                If ParentNodePassed = False Then
                    If OneNodeGood Then 'none of his nodes contained the search
                        ParentNode.Collapse()
                    Else
                        ParentNode.Expand() 'one of his children was good, now is parent
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Toggling the checkbox reapplies the row filter to the rows already in the grid.
    ''' </summary>
    Private Sub QchkHideInactive_CheckedChanged(sender As Object, e As EventArgs) Handles qchkHideInactive.CheckedChanged
        ShowHideSearchResults()
    End Sub

    Private Sub ShowHideSearchResults()
        If qchkHideInactive.Visible = True Then
            ' A selected node with a Tag is required here, because a missing one throws outside
            ' any Try. Only the tag "BMCA" is filtered; any other selection leaves the rows
            ' untouched.
            Dim Selection As String = tvMasterfiles.SelectedNode.Tag.ToString
            Select Case Selection
                Case "BMCA"
                    For i As Integer = 0 To (qgrdMasterFileData.RowCount - 1)
                        Try
                            ' Column 2 is read as a date, and when the box is checked, rows dated
                            ' before today are hidden. For example, a row dated yesterday is
                            ' hidden and one dated today stays visible. An empty or unparsable
                            ' value goes to the Catch, and that row is shown.
                            If qchkHideInactive.Checked = True AndAlso CDate(qgrdMasterFileData(2, i).Value.ToString) < Date.Today Then
                                qgrdMasterFileData.Rows(i).Visible = False
                            Else
                                qgrdMasterFileData.Rows(i).Visible = True
                            End If
                        Catch ex As Exception
                            qgrdMasterFileData.Rows(i).Visible = True
                        End Try
                    Next
            End Select
        End If
    End Sub

#End Region

#End Region

End Class
