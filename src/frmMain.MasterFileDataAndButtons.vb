' Loads a master file chosen in the tree into the main grid and sets the toolbar and menu commands
' from its security flags. GetMasterFileData is the entry point. For a leaf node it checks the
' filter and resolves the node to mcmCurrentMasterFile, and it stops with a red label when either
' flag is "X". Otherwise it calls ControlEnabledForMasterfileButtons and SetMasterFileMetaData,
' then fetches rows from the server and loads the grid. ControlEnabledForMasterfileButtons reads
' mcmCurrentMasterFile, so it must run after that field is set, and it mirrors each toolbar button
' to the matching menu item. Nodes with children only disable the commands and the filter box.
Imports System.ComponentModel
Imports System.IO
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases
Imports TELTANORSystem.TELTANORNetShared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
#End Region

#Region "Form Methods"

    ''' <summary>
    ''' Loads the picked master file into the grid and sets the label, filter and buttons from its
    ''' security flags. Any exception is reported to the user, and Finally always clears the status and resets
    ''' the cursor.
    ''' </summary>
    Private Sub GetMasterFileData(ByVal Node As TreeNode)
        ' A refused filter ends here, so that the Finally below does not wipe the reason VerifyFilter shows.
        If Node Is Nothing OrElse (Node.GetNodeCount(False) = 0 AndAlso Not VerifyFilter()) Then
            Exit Sub
        End If
        Try
            DisplayStatus("Getting data")
            Cursor = Cursors.WaitCursor

            ' A node with no children is a master file; any node with children takes the Else
            ' branch and only disables the commands.
            If Node.GetNodeCount(False) = 0 Then

                If VerifyFilter() Then
                    ' Stored in a form field because ControlEnabledForMasterfileButtons and the
                    ' later steps read mcmCurrentMasterFile instead of taking the file as a
                    ' parameter.
                    mcmCurrentMasterFile = GetMasterFileByNode(Node)
                    Dim ilngSortIndex As Integer
                    Dim ienSortDirection As ListSortDirection

                    'I don't need a UserSecurityManager to know whether or not the current User has access to the current Masterfile
                    'It must be XO or IS security
                    If mcmCurrentMasterFile.GlobalSecurityFlag = "X" Then
                        With qlMasterFileInfo
                            .Font = New Font(.Font, FontStyle.Bold)
                            .ForeColor = Color.Red
                            .Text = "This Master File (" & Trim(mcmCurrentMasterFile.Description) & ") is not accessible at this time."
                        End With
                        ' Hiding the grid keeps rows of the previously shown file from staying
                        ' visible under the warning.
                        qgrdMasterFileData.Visible = False
                        qgrdMasterFileData.Refresh()
                        ControlEnabledForMasterfileButtons(False)
                        ' Leaving Editable False matters later: a non-numeric filter on a
                        ' non-editable box is filled from TELTANORClass.UserYear instead of
                        ' stopping with a prompt.
                        qcboFilter.Enabled = False
                        qcboFilter.Editable = False

                        DisplayStatus("")
                        Cursor = Cursors.Default
                        Exit Sub

                    End If

                    ' The user's own flag gives the same stop with a different message; the Else
                    ' branch is reached only when neither flag is "X".
                    If mcmCurrentMasterFile.SecurityFlag = "X" Then
                        With qlMasterFileInfo
                            .Font = New Font(.Font, FontStyle.Bold)
                            .ForeColor = Color.Red
                            .Text = "You do not have access to view this Master File (" & Trim(mcmCurrentMasterFile.Description) & ")"
                        End With
                        qgrdMasterFileData.Visible = False
                        qgrdMasterFileData.Refresh()
                        ControlEnabledForMasterfileButtons(False)
                        qcboFilter.Enabled = False
                        qcboFilter.Editable = False

                        DisplayStatus("")
                        Cursor = Cursors.Default
                        Exit Sub

                    Else
                        ' Resets the label style that an earlier "X" file may have left bold and
                        ' red; ControlEnabledForMasterfileButtons checks for this red colour
                        ' before showing its read-only status.
                        With qlMasterFileInfo
                            .Font = New Font(.Font, FontStyle.Regular)
                            .ForeColor = Color.Black
                        End With
                        qgrdMasterFileData.Visible = True

                        'If we do not indicate to edit data in HRM2, lock up the buttons and show a warning
                        If mcmCurrentMasterFile.EditInHRM2 = False OrElse mcmCurrentMasterFile.GlobalSecurityFlag = "L" OrElse mcmCurrentMasterFile.SecurityFlag = "L" OrElse SecFlag <> "W" Then

                            ControlEnabledForMasterfileButtons(False)

                            If (Not mcmCurrentMasterFile.EditInHRM2) Then
                                Dim mstrMessage As String

                                ' Builds text such as "Description (ID)", or "Description (ID/C)"
                                ' for a county file, after trimming both parts.
                                mstrMessage = Trim(mcmCurrentMasterFile.Description) & " (" & Trim(mcmCurrentMasterFile.SecurityID)

                                If mcmCurrentMasterFile.MasterfileType = "C" Then
                                    mstrMessage = mstrMessage & "/C)"
                                Else
                                    mstrMessage = mstrMessage & ")"
                                End If

                                MessageBox.Show(mstrMessage & vbNewLine & "Please use QSSHRMaint to inspect, update, or add to this Masterfile.", "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                ' Returns before SetMasterFileMetaData and the server call, so the
                                ' grid keeps whatever it showed before; the Finally block still
                                ' clears the status and cursor.
                                Exit Sub

                            End If
                        Else

                            ' Full enabling still goes through the flag checks inside
                            ' ControlEnabledForMasterfileButtons, which may narrow it to read
                            ' only.
                            ControlEnabledForMasterfileButtons(True)

                        End If
                        ' Runs only after the access checks pass, so the filter is set up just for
                        ' files the user may view.
                        SetMasterFileMetaData(Node)
                    End If

                    ' The default sort is the second grid column ascending; the cases below switch
                    ' to the first column.
                    ilngSortIndex = 1
                    ienSortDirection = ListSortDirection.Ascending

                    'Moved the code for setting the sort index/direction for most masterfiles to here so that 
                    ' we can track which masterfiles shouldn't be sorted.
                    Select Case mcmCurrentMasterFile.SecurityID
                        ' IDs here are compared without trimming, so the codes must match exactly;
                        ' the shorter codes in the next case carry trailing spaces to four
                        ' characters.
                        Case "TT01", "TT02", "TT03", "TT04", "TT05", "TT06", "TT07", "TT08", "TT09", "TT10", "TT11", _
                            "TT15", "TT16"
                            'TinyTracking needs to be sorted by the DateTurnedIn column in descending order
                            ilngSortIndex = 0
                            ienSortDirection = ListSortDirection.Descending
                        ' These files keep ascending order and only move the sort to the first
                        ' column.
                        Case "BPR ", "CA  ", "CV  ", "CW  ", "CB  ", "DP  ", "AF  ", "AI  ", "IR  ", "AC  ", _
                            "AS  ", "BCT ", "PEG ", "RE  ", "SP  ", "VF  ", "VD  ", "GMAP", "BMCA", _
                            "BMLC", "BMCL", "BMFT", "BMPA", "BMPK"
                            ilngSortIndex = 0
                    End Select
                    ' A file with complexity "S" always sorts by the first column ascending,
                    ' overriding the descending order set for the TT codes above.
                    If mcmCurrentMasterFile.FileComplexity = "S" Then
                        ilngSortIndex = 0
                        ienSortDirection = ListSortDirection.Ascending
                    End If

                    DisplayStatus("Calling for data ...")
                    ' Only a numeric filter is treated as a fiscal year; anything else is either
                    ' filled in or refused.
                    If Not IsNumeric(qcboFilter.Text) Then

                        If qcboFilter.Editable = False Then
                            ' A locked box cannot be chosen from, so it is filled from the user's
                            ' year and the load continues.
                            qcboFilter.Text = getFullYear(TELTANORClass.UserYear)
                        Else
                            Dim msg As String
                            msg = Trim(mcmCurrentMasterFile.Description) & " (" & Trim(mcmCurrentMasterFile.SecurityID)

                            If mcmCurrentMasterFile.MasterfileType = "C" Then
                                msg &= "/C)"
                            Else
                                msg &= ")"
                            End If

                            MessageBox.Show(msg & vbNewLine & "Please choose a fiscal year for this Masterfile.", "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            ' Stops before any server call, leaving the label and buttons as
                            ' already set above.
                            Exit Sub
                        End If
                    End If

                    Dim astrReturnData As String()

                    ' IIf evaluates both branches; the district number falls back to
                    ' TELTANORClass.UserDiNo only when the box is empty. Mid takes the last two
                    ' characters of the filter, so a four-character year gives Mid(text, 3, 2).
                    ' The name and code boxes are passed through as typed.
                    astrReturnData = GlobalServerCalls.CallForMasterFileData(mcmCurrentMasterFile.SecurityID,
                                                                                IIf(Len(qtbDiNo.Text) = 0, TELTANORClass.UserDiNo, qtbDiNo.Text).ToString,
                                                                                Mid(qcboFilter.Text, qcboFilter.Text.Length - 1, 2),
                                                                                qtbName.Text, qtbCode.Text, qtbCodeFrom.Text, qtbCodeTo.Text, True)

                    ' Loads the returned rows with the sort chosen above; the item count below is
                    ' read from the grid afterwards, so it reflects what LoadMasterFileGrid kept.
                    LoadMasterFileGrid(astrReturnData, ilngSortIndex, ienSortDirection)

                    ' For example, a district file with one row gives "Description  District
                    ' Master File  (1 item)"; any other count, zero included, uses "items".
                    qlMasterFileInfo.Text = Trim(mcmCurrentMasterFile.Description) & Space(2) &
                        IIf(mcmCurrentMasterFile.MasterfileType = "C", "County", "District").ToString & " Master File " &
                        " (" & qgrdMasterFileData.GetTotalRows.ToString &
                        IIf(qgrdMasterFileData.GetTotalRows = 1, " item)", " items)").ToString

                    ' The filter box is opened only for files that carry a fiscal year; for others
                    ' it stays locked, which makes the next load fill a non-numeric filter from
                    ' the user's year.
                    If mcmCurrentMasterFile.HasFY Then
                        qcboFilter.Enabled = True
                        qcboFilter.Editable = True
                    Else
                        qcboFilter.Enabled = False
                        qcboFilter.Editable = False
                    End If
                End If
            Else
                'If the node is a year node, disable all of the buttons/combo boxes.
                ControlEnabledForMasterfileButtons(False)
                qcboFilter.Enabled = False
                qcboFilter.Editable = False
            End If

        Catch ex As Exception
            ' Any failure, including one from the server call or the grid load, is shown only as
            ' its message; state set before the throw stays as it is.
            MessageBox.Show(ex.Message, "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            DisplayStatus("")
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets every toolbar button and its matching menu item for mcmCurrentMasterFile. With False,
    ''' the change, add, delete and report commands are switched off, while tsbProcess and the copy
    ''' buttons are left as they were. With True, access is chosen by the first match among global
    ''' "R", global "L", user "R" and user "L", otherwise full access, and is then adjusted per
    ''' SecurityID. The empty Catch swallows any error, so commands set before it keep their new
    ''' state.
    ''' </summary>
    Private Sub ControlEnabledForMasterfileButtons(ByVal pblnEnable As Boolean)

        Try
            If pblnEnable = False Then
                tsbAddNew.Enabled = False
                tsbAddNewNoPreload.Enabled = False
                tsbChange.Enabled = False
                ' With buttons disabled, the inspect toolbar button stays on when the file is
                ' edited here and neither flag is "L" or "X". The inspect menu item is set off
                ' regardless. If mcmCurrentMasterFile is Nothing, this line throws and the empty
                ' Catch leaves the items below unchanged.
                tsbInspect.Enabled = mcmCurrentMasterFile.EditInHRM2 AndAlso mcmCurrentMasterFile.GlobalSecurityFlag <> "L" AndAlso mcmCurrentMasterFile.SecurityFlag <> "L" AndAlso mcmCurrentMasterFile.GlobalSecurityFlag <> "X" AndAlso mcmCurrentMasterFile.SecurityFlag <> "X"
                tsmChange.Enabled = False
                tsbDelete.Enabled = False
                tsmDelete.Enabled = False
                ' pblnEnable is always False in this branch, so these menu items are switched off.
                tsmAddNewDownloadDefinition.Enabled = pblnEnable
                tsmAddNewDownloadDefinitionNoPreload.Enabled = pblnEnable
                tsmInspect.Enabled = pblnEnable
                tsmCreateReport.Enabled = False
                tsbCreateReport.Enabled = False

            Else
                Dim lblnHasAccessToList As Boolean
                Dim lblnHasAccessToInspect As Boolean
                Dim lblnHasAccessToChange As Boolean
                Dim lblnHasAccessToAdd As Boolean
                Dim lblnHasAccessToAddNoPreload As Boolean
                Dim lblnHasAccessToDelete As Boolean
                Dim lblnCopySalarySchedules As Boolean
                Dim lblnHasAccessToCopySalarySchedules As Boolean
                Dim lblnCopyDAPN As Boolean
                Dim lblnHasAccessToCopyDAPN As Boolean

                ' The global flag outranks the user's flag: a global "R" gives read only even when
                ' the user flag would allow change.
                If mcmCurrentMasterFile.GlobalSecurityFlag = "R" Then
                    lblnHasAccessToList = True
                    lblnHasAccessToInspect = True
                    lblnHasAccessToChange = False
                    lblnHasAccessToAdd = False
                    lblnHasAccessToAddNoPreload = False
                    lblnHasAccessToDelete = False
                    lblnHasAccessToCopySalarySchedules = False
                    lblnHasAccessToCopyDAPN = False
                    lblnCopySalarySchedules = False
                    lblnCopyDAPN = False
                    ' The read-only status is shown only when the label isn't already displaying a
                    ' red access warning.
                    If ColorTranslator.ToOle(qlMasterFileInfo.ForeColor) <> ColorTranslator.ToOle(Color.Red) Then
                        DisplayStatus("Master File is read only")
                    End If
                ElseIf mcmCurrentMasterFile.GlobalSecurityFlag = "L" Then
                    lblnHasAccessToList = True
                    lblnHasAccessToInspect = False
                    lblnHasAccessToChange = False
                    lblnHasAccessToAdd = False
                    lblnHasAccessToAddNoPreload = False
                    lblnHasAccessToDelete = False
                    lblnHasAccessToCopySalarySchedules = False
                    lblnHasAccessToCopyDAPN = False
                    lblnCopySalarySchedules = False
                    lblnCopyDAPN = False
                    DisplayStatus("Listing on-file values is the only operation allowed at this time")
                ElseIf mcmCurrentMasterFile.SecurityFlag = "R" Then
                    lblnHasAccessToList = True
                    lblnHasAccessToInspect = True
                    lblnHasAccessToChange = False
                    lblnHasAccessToAdd = False
                    lblnHasAccessToAddNoPreload = False
                    lblnHasAccessToDelete = False
                    lblnHasAccessToCopySalarySchedules = False
                    lblnHasAccessToCopyDAPN = False
                    lblnCopySalarySchedules = False
                    lblnCopyDAPN = False
                    If ColorTranslator.ToOle(qlMasterFileInfo.ForeColor) <> ColorTranslator.ToOle(Color.Red) Then
                        DisplayStatus("Master File is read only")
                    End If
                ElseIf mcmCurrentMasterFile.SecurityFlag = "L" Then
                    lblnHasAccessToList = True
                    lblnHasAccessToInspect = False
                    lblnHasAccessToChange = False
                    lblnHasAccessToAdd = False
                    lblnHasAccessToAddNoPreload = False
                    lblnHasAccessToDelete = False
                    lblnHasAccessToCopySalarySchedules = False
                    lblnHasAccessToCopyDAPN = False
                    lblnCopySalarySchedules = False
                    lblnCopyDAPN = False
                    DisplayStatus("Listing on-file values is the only operation allowed at this time")
                Else
                    ' Neither flag restricts here, so access starts as full and is narrowed per
                    ' file below.
                    lblnHasAccessToList = True
                    lblnHasAccessToInspect = True
                    lblnHasAccessToChange = True
                    lblnHasAccessToAdd = True
                    lblnHasAccessToAddNoPreload = True
                    lblnHasAccessToDelete = True
                    lblnHasAccessToCopySalarySchedules = False
                    lblnHasAccessToCopyDAPN = False
                    lblnCopySalarySchedules = False
                    lblnCopyDAPN = False

                    ' Here the ID is trimmed, so padded and unpadded codes match alike.
                    Select Case Trim(mcmCurrentMasterFile.SecurityID)
                        ' SD keeps the full access set above.
                        Case "SD"
                        Case "BCT"
                            lblnHasAccessToAdd = False
                            lblnHasAccessToAddNoPreload = False
                        Case "DAPN"
                            ' Each security manager is created and initialized once and kept in
                            ' its field, so later selections of the same file reuse it.
                            If mDAPNSecurity.Initialized = False Then
                                mDAPNSecurity = New UserSecurityManager.USERSEC_PP0022
                                mDAPNSecurity.Initialize()
                            End If
                            lblnHasAccessToList = mDAPNSecurity.ListOK
                            lblnHasAccessToInspect = mDAPNSecurity.InspectOK
                            ' Change, and add with preload, need inspect rights too; add without
                            ' preload needs only AddOK.
                            lblnHasAccessToChange = mDAPNSecurity.InspectOK AndAlso mDAPNSecurity.ChangeOK
                            lblnHasAccessToAdd = mDAPNSecurity.InspectOK AndAlso mDAPNSecurity.AddOK
                            lblnHasAccessToAddNoPreload = mDAPNSecurity.AddOK
                            lblnHasAccessToDelete = False
                            ' The copy button is shown for DAP and DAPN whatever the rights;
                            ' CopyOK only decides whether it is enabled.
                            lblnCopyDAPN = True
                            lblnHasAccessToCopyDAPN = mDAPNSecurity.CopyOK
                        Case "DAP"
                            If mDAPSecurity.Initialized = False Then
                                mDAPSecurity = New UserSecurityManager.USERSEC_PP0020
                                mDAPSecurity.Initialize()
                            End If
                            lblnHasAccessToList = mDAPSecurity.ListOK
                            lblnHasAccessToInspect = mDAPSecurity.InspectOK
                            lblnHasAccessToChange = mDAPSecurity.InspectOK AndAlso mDAPSecurity.ChangeOK
                            lblnHasAccessToAdd = mDAPSecurity.InspectOK AndAlso mDAPSecurity.AddOK
                            lblnHasAccessToAddNoPreload = mDAPSecurity.AddOK
                            lblnHasAccessToDelete = False
                            lblnCopyDAPN = True
                            lblnHasAccessToCopyDAPN = mDAPSecurity.CopyOK
                        ' Salary schedule copying is shown and enabled for these files only when
                        ' neither flag restricts, since this Select runs only in that branch.
                        Case "SS", "SSN"
                            lblnCopySalarySchedules = True
                            lblnHasAccessToCopySalarySchedules = True
                    End Select
                End If


                ' Delete is reworked for every file: only these IDs may delete, and only when
                ' change is also allowed, while all other IDs, DAP and DAPN included, lose delete.
                ' For example, a TT05 file at full access keeps delete, but the same file with
                ' user flag "R" has change False and so no delete.
                Select Case Trim(mcmCurrentMasterFile.SecurityID)
                    Case "SS", "SSN", "TT01", "TT02", "TT03", "TT04", "TT05", "TT06", "TT07", "TT08", "TT09", "TT10", "TT11",
                                "TT15", "TT16", "TT23"
                        lblnHasAccessToDelete = lblnHasAccessToDelete AndAlso lblnHasAccessToChange
                    Case "DAP", "DAPN"
                        lblnHasAccessToDelete = False
                    Case Else
                        lblnHasAccessToDelete = False
                End Select

                tsbProcess.Enabled = lblnHasAccessToList
                tsbInspect.Enabled = lblnHasAccessToInspect
                tsbChange.Enabled = lblnHasAccessToChange
                tsbAddNew.Enabled = lblnHasAccessToAdd
                tsbAddNewNoPreload.Enabled = lblnHasAccessToAddNoPreload
                tsbDelete.Enabled = lblnHasAccessToDelete
                ' Visibility of the copy buttons is set only on this path; the disabling path
                ' leaves it untouched.
                tsbCopySalarySchedules.Visible = lblnCopySalarySchedules
                tsbCopySalarySchedules.Enabled = lblnHasAccessToCopySalarySchedules
                tsbCopyDAPN.Visible = lblnCopyDAPN
                tsbCopyDAPN.Enabled = lblnHasAccessToCopyDAPN
                ' Reporting follows inspect rights.
                tsbCreateReport.Enabled = lblnHasAccessToInspect

                ' Each menu item copies its toolbar button, so the two always agree after this
                ' path.
                tsmProcess.Enabled = tsbProcess.Enabled
                tsmInspect.Enabled = tsbInspect.Enabled
                tsmChange.Enabled = tsbChange.Enabled
                tsmAddNewDownloadDefinition.Enabled = tsbAddNew.Enabled
                tsmAddNewDownloadDefinitionNoPreload.Enabled = tsbAddNewNoPreload.Enabled
                tsmDelete.Enabled = tsbDelete.Enabled
                tsmCopySalarySchedules.Visible = tsbCopySalarySchedules.Visible
                tsmCopySalarySchedules.Enabled = tsbCopySalarySchedules.Enabled

                tsmCopyDAPN.Visible = tsbCopyDAPN.Visible
                tsmCopyDAPN.Enabled = tsbCopyDAPN.Enabled
                tsmCreateReport.Enabled = tsbCreateReport.Enabled
            End If

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Derives the filter settings and the base label text from the node's master file; nothing
    ''' changes when the lookup returns Nothing.
    ''' </summary>
    Private Sub SetMasterFileMetaData(ByVal Node As TreeNode)
        Dim lmasterfile As CMasterfile = GetMasterFileByNode(Node)
        Dim blnIsNumeric As Boolean
        If Not lmasterfile Is Nothing Then
            '.CodeType was being used as something other than a type, changing to a default false when
            '   evaluating per KB change.
            'IsNumeric condition was limitting the code type to only a number now it should be master file where 
            '   code type is > 3 sort code whether is it alpha numeric  
            If IsNumeric(lmasterfile.CodeType) AndAlso CShort(lmasterfile.CodeType) > 3 Then
                blnIsNumeric = True
            End If
            ' blnIsNumeric stays False unless the test above passes.
            SetFilterForMasterfile(lmasterfile.CodeLength, blnIsNumeric)

            ' This is the base label without a count; GetMasterFileData rebuilds it with the item
            ' count after loading.
            qlMasterFileInfo.Text = Trim(lmasterfile.Description) & Space(2) &
                IIf(lmasterfile.MasterfileType = "C", "County", "District").ToString & " Master File"
            lmasterfile = Nothing
        End If
    End Sub

#End Region

End Class
