' Event handlers for the main form's master-file tree, menus and toolbar, plus the filter text
' boxes and result-grid sorting. Clicking a tree leaf picks which copy actions are visible, may
' load that master file's data, and then decides from security flags and user-security records
' whether the district box can be edited. Most menu items, toolbar buttons and hidden buttons call
' RespondToToolBar with an action code. The filter boxes record their last accepted values in
' _Prevvalues, and both Process paths use that record to restore the district box when district 00
' is refused. _ClickDisabled and the Process items' enabled state are set before long work and
' cleared afterwards.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures.QSSDBStringLengths
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORProcedure

Imports Scripting
Imports VelriLia.UserSecurityManager

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
	Implements TELTANORSystem.TELTANORNetBase.ITerminator

	' Component to manage the status strip toolstrip
	
	' AutoSelect member
	
	Private Sub qtxtFilter_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles qtbCode.Validating, qtbCodeFrom.Validating, qtbCodeTo.Validating, qtbDiNo.Validating, qtbName.Validating
		' Runs for each filter box: the code, code range, district and name boxes. Cancel is
		' copied here and written back unchanged at the end, so this validation never keeps focus
		' in the box.
		Dim Cancel As Boolean = eventArgs.Cancel
		
		'make sure text box content is predictable - ie. upper case, trimmed
		Dim txtbox As TELTANORTextBox
		' The sender is assigned straight to a TELTANORTextBox, so this handler assumes it is
		' wired only to boxes of that type.
		txtbox = eventSender
		With txtbox
			.Text = Trim(UCase(.Text))

            ' Only the district box gets the padding and district-zero test; the other filter
            ' boxes go straight to change tracking.
            If TypeOf txtbox Is TELTANORTextBox AndAlso CType(txtbox, TELTANORTextBox).Name = "qtbDiNo" Then
                ' Brings the district number to a fixed length of two with '0' as filler, so the
                ' "00" test below compares against one form of the text.
                qtbDiNo.Text = GetFixedLengthString(qtbDiNo.Text, 2, "0"c, False)
                ' MFID is set to the current master file's security ID before the user-security
                ' flags below are read, so the flags are read for that file.
                UserSecurityManager.USERSEC_HRMSXXXX.MFID = mcmCurrentMasterFile.SecurityID.Trim
                If qtbDiNo.Text = "00" AndAlso _
                    (Not UserSecurityManager.USERSEC_HRMSXXXX.usersecfound OrElse _
                    Not UserSecurityManager.USERSEC_HRMSXXXX.AllowDistrictZero) AndAlso _
                    (Not UserSecurityManager.USERSEC_HRMSXXXX.usersecfound OrElse _
                    Not UserSecurityManager.USERSEC_HRMSXXXX.AllowDistrictZero) Then
                    ' A refused 00 leaves the With block early and is never stored in _Prevvalues.
                    ' The Process handlers can then restore the last accepted district from there.
                    Exit Sub
                End If
            End If


            Try
                With txtbox
                    If .Editable Then
                        ' The list is created on first use and keyed by control name, so each box
                        ' has one stored value.
                        If _Prevvalues Is Nothing Then _Prevvalues = New Generic.SortedList(Of String, String)
                        If _Prevvalues.ContainsKey(txtbox.Name) Then
                            ' For example, a code box first validated as " abc" is stored as "ABC"
                            ' with no change flag. A later "ABD" sets mFilterChanged and replaces
                            ' the stored value. A box's first value never sets the flag.
                            If _Prevvalues(txtbox.Name) <> txtbox.Text Then
                                'some changes
                                mFilterChanged = True
                                _Prevvalues(txtbox.Name) = txtbox.Text
                            End If

                        Else
                            _Prevvalues.Add(txtbox.Name, txtbox.Text)
                        End If
                    End If
                End With
            Catch ex As Exception

            End Try
        End With
        eventArgs.Cancel = Cancel

    End Sub
	
	''' <summary>
	''' The enum's name is looked up by the action value, whose values are not consecutive
	''' (Collapse is 4, Expand is 8).
	''' </summary>
	Private Function GetActionName(ByVal Action As System.Windows.Forms.TreeViewAction) As String
		' [Enum].GetName returns Nothing when the action is not a defined TreeViewAction member.
		Return [Enum].GetName(GetType(System.Windows.Forms.TreeViewAction), Action)
	End Function
	
	Private Sub tvMasterfiles_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMasterfiles.AfterSelect

	End Sub
	
	Private Sub tvMasterfiles_BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvMasterfiles.BeforeSelect
		
	End Sub
	
	
	Private Sub tvMasterfiles_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvMasterfiles.KeyUp

		' Enter on a branch node only expands it. Enter on a leaf goes through the double-click
		' path, so the leaf's data is fetched even when AutoSelect is off.
		If e.KeyValue = System.Windows.Forms.Keys.Enter Then
            If tvMasterfiles.SelectedNode Is Nothing Then Exit Sub
			If tvMasterfiles.SelectedNode.Nodes.Count <> 0 Then
				tvMasterfiles.SelectedNode.Expand()
			Else
				' A synthetic event with no mouse button and zero clicks and position carries the
				' selected node; the handlers downstream read only its Node.
				tvMasterfiles_NodeMouseDoubleClick(sender, New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, System.Windows.Forms.MouseButtons.None, 0, 0, 0))
			End If
		End If
	End Sub
    ''' <summary>
    ''' Handles single clicks, and is also called by the double-click and Enter paths. The order is:
    ''' guard against re-entry, ignore branch nodes, set copy-menu visibility from the node Tag,
    ''' optionally fetch data, set copy-menu enabling from the current master file's security flags,
    ''' and decide whether the district box is editable. The Finally block runs on every exit from
    ''' the Try, including each Exit Sub below.
    ''' </summary>
    Private Sub tvMasterfiles_NodeClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMasterfiles.NodeMouseClick

        Try

            ' _ClickDisabled blocks a second click while one is still being handled.
            If _ClickDisabled Then Exit Sub
            _ClickDisabled = True
            tsbProcess.Enabled = False
            tsmProcess.Enabled = False

            Dim selectedNode As System.Windows.Forms.TreeNode = eventArgs.Node
            If Not selectedNode Is Nothing Then tvMasterfiles.SelectedNode = selectedNode
            ' Only leaf nodes load data. For a null node or a branch node, any open wait form is
            ' closed so it does not stay on screen.
            If selectedNode Is Nothing OrElse selectedNode.GetNodeCount(False) > 0 Then
                Try
                    If Not My.Forms.m_frmWait Is Nothing AndAlso Not frmWait.IsDisposed Then
                        frmWait.Close()
                    End If
                Catch ex As Exception
                End Try
                Exit Sub
            End If
            '--deal with hide inactive check box visibility
            qchkHideInactive.Visible = selectedNode.Tag.ToString = "BMCA"

            'don't display menu options that are not applicable depending on which node is clicked
            If selectedNode.Tag.ToString = "SSN " OrElse selectedNode.Tag.ToString = "SS  " Then
                tsmCopyDAPN.Visible = False
                tsbCopyDAPN.Visible = False
                tsmCopySalarySchedules.Visible = True
                tsbCopySalarySchedules.Visible = True
            ElseIf selectedNode.Tag.ToString = "DAP " Then
                tsmCopySalarySchedules.Visible = False
                tsbCopySalarySchedules.Visible = False
                tsmCopyDAPN.Text = "Copy District Authorized Positions"
                ' The tooltip is rebuilt from the menu text and shortcut, so the toolbar button
                ' describes the same variant as the renamed menu item.
                tsbCopyDAPN.ToolTipText = tsmCopyDAPN.Text & " [" & tsmCopyDAPN.ShortcutKeyDisplayString & "]"
                tsmCopyDAPN.Visible = True
                tsbCopyDAPN.Visible = True

            ElseIf selectedNode.Tag.ToString = "DAPN" Then
                tsmCopySalarySchedules.Visible = False
                tsbCopySalarySchedules.Visible = False
                tsmCopyDAPN.Text = "Copy New District Authorized Positions"
                tsbCopyDAPN.ToolTipText = tsmCopyDAPN.Text & " [" & tsmCopyDAPN.ShortcutKeyDisplayString & "]"
                tsmCopyDAPN.Visible = True
                tsbCopyDAPN.Visible = True
            ElseIf selectedNode.Tag.ToString = "BMCA" Then
                'do nothing. we want the copy menu options to be visible for districts
            Else
                tsmCopySalarySchedules.Visible = False
                tsbCopySalarySchedules.Visible = False
                tsmCopyDAPN.Visible = False
                tsbCopyDAPN.Visible = False

            End If

            ' GetNodeCount(0) passes 0 as False, so only direct children are counted.
            If selectedNode.GetNodeCount(0) <> 0 Then
                tsmProcess.Enabled = False
                tsmCreateReport.Enabled = False
            ElseIf Not (mblnAutoSelect) And Not (_NodeMouseDoubleClicked) Then
                tsmProcess.Enabled = True
                tsmProcess.Enabled = True
                tsmCreateReport.Enabled = True
                tsmCreateReport.Enabled = True
            End If

            DisplayStatus("")

            'clear any filter.  resets text box and sets filter to nothing
            ClearFilter()

            'fetch the data if AutoSelect is checked
            If mblnAutoSelect Or _NodeMouseDoubleClicked Then

                ' close all complex query forms before we drop the data
                ' the take so long to unload that the user thinks the app is locked
                If Not mcmCurrentMasterFile Is Nothing AndAlso mcmCurrentMasterFile.FileComplexity <> "S" AndAlso Not DoNotCloseComplexMasterFiles Then
                    CloseAllComplexQueryForms()
                End If

                'Insert desired text into grid.
                ReDim mstrEditedCodes(0)
                GetMasterFileData(selectedNode)
            End If

            ' With no current master file there are no security flags to check. The Finally block
            ' still resets the guard and the Process items.
            If mcmCurrentMasterFile Is Nothing Then Exit Sub
            ' looks at the current master file and * IF the District number relationship is valid
            ' *** allow, don't allow the editing of the DINO.
            Select Case mcmCurrentMasterFile.SecurityID
                Case "SSN ", "SS  " 'if global security flag is R for read only then disable menu options.  
                    ' A "R" or "L" in either the global or the file-level flag disables copying.
                    ' Only when both flags are something else is copying enabled.
                    If mcmCurrentMasterFile.GlobalSecurityFlag = "R" OrElse _
                        mcmCurrentMasterFile.SecurityFlag = "R" OrElse _
                        mcmCurrentMasterFile.GlobalSecurityFlag = "L" OrElse _
                        mcmCurrentMasterFile.SecurityFlag = "L" Then
                        tsmCopySalarySchedules.Enabled = False
                        tsbCopySalarySchedules.Enabled = False

                    Else
                        tsmCopySalarySchedules.Enabled = True
                        tsbCopySalarySchedules.Enabled = True

                    End If

                Case "DAP ", "DAPN"
                    If mcmCurrentMasterFile.GlobalSecurityFlag = "R" OrElse _
                    mcmCurrentMasterFile.SecurityFlag = "R" OrElse _
                        mcmCurrentMasterFile.GlobalSecurityFlag = "L" OrElse _
                    mcmCurrentMasterFile.SecurityFlag = "L" Then
                        tsmCopyDAPN.Enabled = False
                        tsbCopyDAPN.Enabled = False
                    Else
                        tsmCopyDAPN.Enabled = True
                        tsbCopyDAPN.Enabled = True
                    End If
            End Select
            'this next code segment deals with where it is ok to edit the di number or disable it...

            If mblnGlobalRetSysUser AndAlso Mid(mcmCurrentMasterFile.Cat1, 1, 3) = "RET" AndAlso ExcludeFromGlobal() = False Then
                qtbDiNo.Editable = True
                qtbDiNo.Enabled = qtbDiNo.Editable
            ElseIf mcmCurrentMasterFile.SecurityID = "TT05" Then
                qtbDiNo.Enabled = True
                qtbDiNo.Editable = True
            Else
                qtbDiNo.Editable = False
                qtbDiNo.Enabled = qtbDiNo.Editable
                qtbDiNo.Text = UserDiNo
            End If
            ' User-security records can only widen the base rule, never narrow it. A found
            ' USERSEC_HRMSXXXX record with ChangeDistrict unlocks the box. The HRMFSV record is
            ' consulted only when no USERSEC_HRMSXXXX record exists for this file.
            USERSEC_HRMSXXXX.MFID = mcmCurrentMasterFile.SecurityID.Trim
            If USERSEC_HRMSXXXX.usersecfound Then
                If USERSEC_HRMSXXXX.ChangeDistrict Then
                    qtbDiNo.Editable = True
                    qtbDiNo.Enabled = qtbDiNo.Editable
                End If
            Else
                If USERSEC_HRMFSV.usersecfound AndAlso USERSEC_HRMFSV.ChangeDistrict Then
                    qtbDiNo.Editable = True
                    qtbDiNo.Enabled = qtbDiNo.Editable
                End If
            End If

        Catch exc As Exception
            ' Any failure in the steps above is only shown in the status strip. The grid and menus
            ' stay in whatever state they had reached.
            DisplayStatus(exc.Message)
        Finally
            'View: Display user status.
            ShowHideSearchResults()
            ' Clearing the guard here is what allows the next node click.
            _ClickDisabled = False
            tsbProcess.Enabled = True
            tsmProcess.Enabled = True

        End Try

    End Sub

	Private Sub tvMasterfiles_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMasterfiles.NodeMouseDoubleClick
		
		' The flag makes NodeClick fetch data and keep Process and Create Report as they were. It
		' is cleared once the call returns.
		_NodeMouseDoubleClicked = True
		tvMasterfiles_NodeClick(sender, e)
		_NodeMouseDoubleClicked = False
		
	End Sub
    Private Sub Toolbar1_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked

        ' Each toolbar click first clears the status message. Process clicks also get validation
        ' and the district-zero check before dispatch.
        Dim Item As ToolStripItem = e.ClickedItem

        DisplayStatus("")

        If Item.Equals(tsbProcess) Then

            ' validate any data entry
            ValidateChildren()

            'make sure user is allowed to use district 00
            If Not mcmCurrentMasterFile Is Nothing Then USERSEC_HRMSXXXX.MFID = mcmCurrentMasterFile.SecurityID.Trim
            If qtbDiNo.Text = "00" Then
                ' District 00 passes only when a USERSEC_HRMSXXXX record exists for this file and
                ' that record allows district zero. Otherwise the district box goes back to its
                ' last accepted value, gets focus, and nothing is dispatched.
                If Not USERSEC_HRMSXXXX.usersecfound OrElse _
                    Not USERSEC_HRMSXXXX.AllowDistrictZero AndAlso _
                    Not USERSEC_HRMSXXXX.usersecfound OrElse _
                    Not USERSEC_HRMSXXXX.AllowDistrictZero Then
                    'reset to previous value .
                    DisplayStatus("District zero is not allowed")
                    If Not _Prevvalues Is Nothing AndAlso _Prevvalues.ContainsKey(qtbDiNo.Name) Then
                        qtbDiNo.Text = _Prevvalues.Item(qtbDiNo.Name)
                    End If
                    qtbDiNo.Focus()
                    Exit Sub
                End If
            End If


            ' Process is disabled, and the node-click guard set, for as long as RespondToToolBar
            ' runs.
            _ClickDisabled = True
            tsmProcess.Enabled = False
            tsbProcess.Enabled = False

        End If

        ' The action code is the button's position in its toolbar's Items collection. Adding,
        ' removing or reordering toolbar items changes which action each button triggers.
        RespondToToolBar(Item.Owner.Items.IndexOf(Item))


        If Item.Equals(tsbProcess) Then

            _ClickDisabled = False
            tsmProcess.Enabled = True
            tsbProcess.Enabled = True

        End If
    End Sub
    Private Sub tsmProcess_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsmProcess.EnabledChanged
        ' The Process button always follows the Process menu item's enabled state. That is why
        ' code elsewhere can set tsmProcess alone.
        tsbProcess.Enabled = tsmProcess.Enabled
    End Sub

	Private Sub tsmCreateReport_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCreateReport.EnabledChanged
		' Keeps the report button in step with the report menu item in the same way.
		tsbCreateReport.Enabled = tsmCreateReport.Enabled
	End Sub
	
	'copies salary schedule records to "empty schedules" months from a previous tracts year
	Private Sub mnuOptions_CopySalarySchedules_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCopySalarySchedules.Click
		' Menu items pass named action constants to the same dispatcher the toolbar reaches by
		' index.
		RespondToToolBar(COOL_COPY_SAL_SCHED)
	End Sub
	'copies district authorized positions to the new year DAPN master file
	Private Sub mnuOptions_CopyDAPNs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmCopyDAPN.Click
		RespondToToolBar(COOL_COPY_DAPN)
	End Sub
	''' <summary>
	''' Sorts the grid by one column. It builds a SortedList keyed by each row's normalized cell
	''' text, then rewrites the grid in key order, or in reverse order for Descending. _SortColumn
	''' records the column for later use.
	''' </summary>
	Private Sub SortResultsGrid(ByVal SortColumn As Integer, ByVal direction As Windows.Forms.SortOrder)
		Dim myDictionary As Generic.SortedList(Of String, Windows.Forms.DataGridViewRow)
		Dim myKey As String
		Dim currentDate As String
		Dim ListRowIndex As Integer
		' An empty grid is left untouched, and _SortColumn is not updated.
		If qgrdMasterFileData.RowCount = 0 Then Exit Sub
		
		myDictionary = New Generic.SortedList(Of String, Windows.Forms.DataGridViewRow)
		
		myKey = ""
		currentDate = ""
		_SortColumn = SortColumn
		
		'add number of columns that need to be sorted to the dictionary
		
       
		Try
            For Each aRowFromGrid As DataGridViewRow In qgrdMasterFileData.Rows
                If aRowFromGrid.Cells(SortColumn).Value Is Nothing OrElse _
                    aRowFromGrid.Cells(SortColumn).Value Is DBNull.Value Then
                    ' Null and DBNull cells get an empty key, so they come first when sorting
                    ' ascending and last when sorting descending.
                    myKey = ""

                Else
                    currentDate = aRowFromGrid.Cells(SortColumn).Value.ToString()

                    ' Date text without a "-" is turned into a CCYYMMDD string, so dates compare
                    ' by year, then month, then day, rather than as the text shown.
                    If IsDate(currentDate) And Not currentDate.Contains("-") Then
                        currentDate = getCCYYMMDDStringFromDate(CDate(currentDate))
                    Else

                        'check and format if numeric
                        If IsNumeric(currentDate) Then
                            ' Numeric text is brought to a fixed width of 15 with '0' filler, so
                            ' numeric keys have one length before they are compared as text.
                            currentDate = GetFixedLengthString(currentDate, 15, "0"c, False)
                        End If

                    End If
                    myKey = currentDate
                End If

                ' Duplicate keys get "|" appended until unique. For example, three rows keyed "B"
                ' become "B", "B|" and "B||", which keeps their original relative order in an
                ' ascending sort.
                While myDictionary.ContainsKey(myKey)
                    myKey = myKey & "|"
                End While

                myDictionary.Add(myKey, aRowFromGrid)
            Next
		Catch ex As Exception
		End Try
		
		' now set the the sort order of the data and add it back into the grid
		Try
            Dim enumSortedList As Generic.IEnumerator(Of Generic.KeyValuePair(Of String, Windows.Forms.DataGridViewRow))
            enumSortedList = myDictionary.GetEnumerator

            Select Case direction
                Case System.Windows.Forms.SortOrder.None, System.Windows.Forms.SortOrder.Ascending

                    ' The grid is cleared and refilled with as many new rows as there are keys.
                    ' Only cell values are copied from the saved rows, so any row-level settings
                    ' do not carry over.
                    qgrdMasterFileData.Rows.Clear()
                    qgrdMasterFileData.Rows.Add(myDictionary.Count)

                    ListRowIndex = 0
                    While enumSortedList.MoveNext
                        Dim inData As DataGridViewRow
                        inData = enumSortedList.Current.Value

                        For iCtr As Integer = 0 To qgrdMasterFileData.Columns.Count - 1

                            qgrdMasterFileData.Rows(ListRowIndex).Cells(iCtr).Value = inData.Cells(iCtr).Value
                        Next
                        ListRowIndex = ListRowIndex + 1
                    End While

                Case System.Windows.Forms.SortOrder.Descending

                    qgrdMasterFileData.Rows.Clear()
                    qgrdMasterFileData.Rows.Add(myDictionary.Count)

                    ' For Descending, the same ascending enumeration fills rows from the bottom
                    ' up. This fully reverses the order, including the order of tied rows.
                    ListRowIndex = myDictionary.Count - 1

                    While enumSortedList.MoveNext
                        Dim inData As DataGridViewRow
                        inData = enumSortedList.Current.Value
                        For iCtr As Integer = 0 To qgrdMasterFileData.Columns.Count - 1

                            qgrdMasterFileData.Rows(ListRowIndex).Cells(iCtr).Value = inData.Cells(iCtr).Value
                        Next
                        ListRowIndex = ListRowIndex - 1
                    End While

            End Select


		Catch ex As Exception
		End Try
	End Sub
	
	Private Sub cmdHidden0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidden0.Click
		
		' The hidden buttons send the same action codes as the matching menu items, which gives
		' those actions another way to be triggered, such as through a button's click or accept
		' behaviour.
		RespondToToolBar(COOL_INSPECT)
		
	End Sub
	
	Private Sub cmdHidden1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidden1.Click
		
		RespondToToolBar(COOL_UPDATE)
		
	End Sub
	
	Private Sub cmdHidden2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidden2.Click
		
		RespondToToolBar(COOL_ADD)
		
	End Sub
	
	Private Sub cmdHidden3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidden3.Click
		
        RespondToToolBar(COOL_ADD_NO_PRELOAD)
		
	End Sub
	
	Private Sub cmdHidden4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidden4.Click
		' Delete from this hidden button calls DeleteMF directly, while the Delete menu item goes
		' through RespondToToolBar with COOL_DELETE.
		DeleteMF()
		
	End Sub



    Public Sub tsmAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmAbout.Click
        EntryPoint.ShowAbout()
    End Sub

    Public Sub tsmClearSettingsOnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmClearSettingsOnExit.Click
        ' The checked state is only copied to gbooClearSettings here. The setting is acted on
        ' elsewhere.
        gbooClearSettings = tsmClearSettingsOnExit.Checked
    End Sub
    Public Sub tsmExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmExit.Click
        ' The closing flag is set before TELTANORCloseQCC and Close run, so that code running
        ' during the close can see it.
        _MainFormClosing = True
        TELTANORCloseQCC()
        Me.Close()
    End Sub
    Public Sub tsmProcess_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmProcess.Click
        ' validate any data entry
        ValidateChildren()

        If Not mcmCurrentMasterFile Is Nothing Then USERSEC_HRMSXXXX.MFID = mcmCurrentMasterFile.SecurityID.Trim
        If qtbDiNo.Text = "00" Then
            If Not USERSEC_HRMSXXXX.usersecfound OrElse
                Not USERSEC_HRMSXXXX.AllowDistrictZero AndAlso
                Not USERSEC_HRMSXXXX.usersecfound OrElse
                Not USERSEC_HRMSXXXX.AllowDistrictZero Then
                'reset to previous value .
                DisplayStatus("District zero is not allowed")
                If Not _Prevvalues Is Nothing AndAlso _Prevvalues.ContainsKey(qtbDiNo.Name) Then
                    qtbDiNo.Text = _Prevvalues.Item(qtbDiNo.Name)
                End If
                qtbDiNo.Focus()
                Exit Sub
            End If
        End If


        ' Setting tsmProcess.Enabled also drives tsbProcess through its EnabledChanged handler, so
        ' the explicit button assignments repeat that same state.
        _ClickDisabled = True
        tsmProcess.Enabled = False
        tsbProcess.Enabled = False
        RespondToToolBar(COOL_PROCESS)
        _ClickDisabled = False
        tsmProcess.Enabled = True
        tsbProcess.Enabled = True


    End Sub
    'toggles the search/autoselect feature for returns masterfile and other big lists that take forever to display
    Public Sub mnuOptionsAutoSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmAutoSelect.Click
        ' mblnAutoSelect is what NodeClick reads to decide whether a single click fetches data.
        ' The toolbar button copies the menu image so both show the same state.
        If tsmAutoSelect.Checked = True Then
            mblnAutoSelect = True
            tsmAutoSelect.Image = imgEnabled.Images.Item("AutoSelect")
        Else
            mblnAutoSelect = False
            tsmAutoSelect.Image = imgEnabled.Images.Item("uncheck")
        End If
        tsbAutoSelect.Image = tsmAutoSelect.Image
    End Sub
    Public Sub tsmClearFilter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmClearFilter.Click
        RespondToToolBar(COOL_CLEAR_FILTER)
    End Sub
    Public Sub tsmInspect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmInspect.Click
        RespondToToolBar(COOL_INSPECT)
    End Sub
    Public Sub mnuOptionsNewDownloadDefinition_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmAddNewDownloadDefinition.Click
        RespondToToolBar(COOL_ADD)
    End Sub
    Public Sub tsmAddNewDownloadDefinitionNoPreload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmAddNewDownloadDefinitionNoPreload.Click
        RespondToToolBar(COOL_ADD_NO_PRELOAD)
    End Sub
    Public Sub tsmPrintGrid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmPrintGrid.Click
        RespondToToolBar(COOL_PRINT_GRID)
    End Sub
    Public Sub tsmPrintScreen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmPrintScreen.Click
        RespondToToolBar(COOL_PRINT_FORM)
    End Sub
    Public Sub tsmSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmSave.Click
        RespondToToolBar(COOL_SAVE)
    End Sub
    Public Sub tsmChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmChange.Click
        RespondToToolBar(COOL_UPDATE)
    End Sub
    Public Sub tsmCreateReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmCreateReport.Click
        RespondToToolBar(COOL_REPORT)
    End Sub

    Public Sub tsmPreserveExpandedBranches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmPreserveExpandedBranches.Click
        ' "Preserve expanded branches" and "expand tree on startup" exclude each other. Checking
        ' one unchecks and disables the other, and unchecking it enables the other again.
        If tsmPreserveExpandedBranches.Checked Then
            tsmExpandTreeOnStartup.Checked = False
            tsmExpandTreeOnStartup.Enabled = False
        Else
            tsmExpandTreeOnStartup.Enabled = True
        End If
    End Sub

    Private Sub tsmExpandTreeOnStartup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmExpandTreeOnStartup.Click
        ' This is the mirror of the rule above, applied from the other menu item.
        If tsmExpandTreeOnStartup.Checked Then
            tsmPreserveExpandedBranches.Checked = False
            tsmPreserveExpandedBranches.Enabled = False
        Else
            tsmPreserveExpandedBranches.Enabled = True
        End If
    End Sub

    Public Sub ShowStatus() Handles tsmShowStatus.Click
        TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowStatus()
    End Sub

    Public Sub tsmCollapseAllBranches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmCollapseAllBranches.Click
        Dim aLeaf As System.Windows.Forms.TreeNode
        ' Only top-level nodes with children are collapsed. Hiding the tree during the loop keeps
        ' it from redrawing after each node.
        tvMasterfiles.Visible = False
        For Each aLeaf In tvMasterfiles.Nodes

            If aLeaf.GetNodeCount(False) > 0 Then aLeaf.Collapse()
        Next
        tvMasterfiles.Visible = True
        tvMasterfiles.Focus()

    End Sub
    Public Sub tsmExpandAllBranches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmExpandAllBranches.Click
        Dim aLeaf As System.Windows.Forms.TreeNode
        ' The selected node is saved before the loop so it can be reselected and scrolled into
        ' view afterwards.
        Dim mFCMTemp As System.Windows.Forms.TreeNode = tvMasterfiles.SelectedNode
        tvMasterfiles.Visible = False
        For Each aLeaf In tvMasterfiles.Nodes
            ' Expand opens only these top-level nodes, so deeper branches stay as they were.
            If aLeaf.GetNodeCount(0) > 0 Then aLeaf.Expand()
        Next
        tvMasterfiles.Visible = True
        'retain previously selected node and show if applicable
        On Error Resume Next
        If Not mFCMTemp Is Nothing Then
            tvMasterfiles.SelectedNode = mFCMTemp
            mFCMTemp.EnsureVisible()
        End If
        tvMasterfiles.Focus()

    End Sub

    Private Sub tsmDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmDelete.Click
        RespondToToolBar(COOL_DELETE)
    End Sub

    ''' <summary>
    ''' Images are looked up by key in imgEnabled, so every key used here must exist in that image
    ''' list. The DAPN tooltip is built the same way NodeClick rebuilds it after renaming the menu
    ''' item.
    ''' </summary>
    Private Sub SetupIcons()
        'Sets icons for all toolstrip buttons based on icons in the imgEnabled
        'TELTANOR program icon
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        'Set tooltip icons from ImgEnabled image list

        Me.tsbAddNew.Image = Me.imgEnabled.Images.Item("Add")
        Me.tsbAddNewNoPreload.Image = Me.imgEnabled.Images.Item("AddNoPreload")
        Me.tsbAutoSelect.Image = Me.imgEnabled.Images.Item("AutoSelect")
        Me.tsbChange.Image = Me.imgEnabled.Images.Item("Update")
        Me.tsbDelete.Image = Me.imgEnabled.Images.Item("Delete")
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsmDelete.Image = Me.imgEnabled.Images.Item("Delete")
        Me.tsbClearFilter.Image = Me.imgEnabled.Images.Item("clearfilter")
        Me.tsbCollapseAllBranches.Image = Me.imgEnabled.Images.Item("COLLAPSEBRANCHES")
        Me.tsbCreateReport.Image = Me.imgEnabled.Images.Item("report")
        Me.tsbExpandAllBranches.Image = Me.imgEnabled.Images.Item("EXPANDBRANCHES")
        Me.tsbGridOutput.Image = Me.imgEnabled.Images.Item("PrintGrid")
        Me.tsbInspect.Image = Me.imgEnabled.Images.Item("Inspect")
        Me.tsbPrintScreen.Image = Me.imgEnabled.Images.Item("PrintForm")
        Me.tsbProcess.Image = Me.imgEnabled.Images.Item("Process")
        Me.tsbSave.Image = Me.imgEnabled.Images.Item("Save")
        'icons for salary schedule copying

        Me.tsmCopySalarySchedules.Image = Me.imgEnabled.Images.Item("Copy")
        Me.tsbCopySalarySchedules.Image = Me.imgEnabled.Images.Item("Copy")
        Me.tsbCopySalarySchedules.ToolTipText = "Copy Salary Schedules [Ctrl+Shift+X]"
        'icons for copy district authorized positions
        Me.tsmCopyDAPN.Image = Me.imgEnabled.Images.Item("CopyPos")
        ' The button reuses the menu item's image instead of a separate lookup.
        Me.tsbCopyDAPN.Image = Me.tsmCopyDAPN.Image
        Me.tsbCopyDAPN.ToolTipText = Me.tsmCopyDAPN.Text & " [" & Me.tsmCopyDAPN.ShortcutKeyDisplayString & "]"
    End Sub
    ''' <summary>
    ''' Creates the status-strip manager for this form and sets up its panels in one call. The
    ''' data-access-mode panel is then hidden, so that panel shows no text.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        'Manage the status Strips so that new strips added on the pages or below are not big issues.
        ' The Constructor will set initial values.
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)

        ' Set up the status strip
        '
        ' 0. Data
        ' 1. Message
        ' 2. DebugWait  (debug mode only)
        ' 3. Security
        ' 4. Validation
        ' 5. Filter - Enable accordingly
        ' 6. Sort - Enable accordingly
        ' 7. ProgramStatus
        ' 8. DINO
        ' 9. DataAccess Mode
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.Normal, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.Undefined)

        ' Data Access Mode only applies to post 3.5 screens. Set it up not to show any text
        _SSManager.DataAccessModePanel.Visible = False

    End Sub
End Class
