' Deletes the master file records picked in the main form's grid, and chooses how by the trimmed
' SecurityID of mcmCurrentMasterFile. Most IDs open a modal delete dialog held in a form field
' with events. That dialog is given qtbDiNo's text, the last two characters of qcboFilter, the ID,
' the rows from GetAllSiblings and the selected row's key. TT15 and TT16 are deleted directly
' through GlobalServerCalls. While a dialog is open, its events run the handlers here: failures go
' to DisplayStatus, and deletions refresh the grid by replaying a tree node click or remove the
' item from an open complex master file form. Each dialog must be assigned to its field before
' ShowDialog, or its events never reach these handlers.
Option Strict On

#Region "Imports"

Imports TELTANOR.CPTS.Classes
Imports TELTANOR.CPTS.Forms
Imports QSSNETClasses
Imports QSSNETShared
Imports VB = Microsoft.VisualBasic

#End Region 'Imports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

#Region "Windows Form Designer generated code"
#End Region

    ''' <summary>
    ''' Tests the trimmed SecurityID against each known ID in turn; an ID that matches no branch,
    ''' including an empty one, does nothing. Each dialog branch creates a fresh form, stores it in
    ''' the field whose Handles clauses below receive its events, blocks in ShowDialog while the
    ''' user works, and disposes the form once it closes.
    ''' </summary>
    Private Sub DeleteMF()
        ' Trim turns a Nothing SecurityID into an empty string, so these comparisons do not throw
        ' on it and no branch is taken.
        If Trim(mcmCurrentMasterFile.SecurityID) = "SS" Then
            ' Assigning the field, not a local variable, is what attaches DeleteFailed,
            ' Range_Deleted and ScheduleModel_Deleted to the frmDeleteOriginalSalarySchedule
            ' handlers below.
            frmDeleteOriginalSalarySchedule = New frmDeleteSS
            With frmDeleteOriginalSalarySchedule
                .Di = qtbDiNo.Text
                ' VB.Right keeps the last two characters of the filter text: "ABC12" gives "12".
                ' Text shorter than two characters is passed whole, and empty text gives an empty
                ' string.
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                ' Salary schedules take the selected row's key from grid column 1 ("" with no row
                ' selected: the dialog then lists the schedules with none chosen). The tax table
                ' branches below use column 0.
                .ScheduleModels(Convert.ToString(qgrdMasterFileData.GetCellValue(1, qgrdMasterFileData.GetCurrentRow())), "") = GetAllSiblings(1, 2, -1)
                ' ShowDialog blocks until the dialog closes, and events the dialog raises while
                ' open run the handlers below before Dispose is reached.
                .ShowDialog()
                ' A form shown with ShowDialog is only hidden when closed, not disposed, so it is
                ' released explicitly here. The next delete replaces the field with a new
                ' instance.
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "SSN" Then
            ' Repeats the SS setup with its own dialog type and field, so its events go to the
            ' frmDeleteNewSalarySchedule handlers rather than the SS ones.
            frmDeleteNewSalarySchedule = New frmDeleteSSN
            With frmDeleteNewSalarySchedule
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                .ScheduleModels(Convert.ToString(qgrdMasterFileData.GetCellValue(1, qgrdMasterFileData.GetCurrentRow())), "") = GetAllSiblings(1, 2, -1)
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT01" Then
            ' From here on, each tax table ID gets its own dialog type and field. The setup is the
            ' same except for the type, and each field routes events to its own pair of handlers.
            frmDeleteFederalTaxTable = New frmDeleteTT01
            With frmDeleteFederalTaxTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                ' The tax table dialogs are only seeded when a grid row is current. With no row
                ' selected the dialog opens without siblings or a selected key, whereas the salary
                ' schedule branches always pass column 1.
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    ' LoadSiblings receives the GetAllSiblings(0, 1, -1) list together with the
                    ' text of column 0 in the current row.
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT02" Then
            frmDeleteArizonaTaxTable = New frmDeleteTT02
            With frmDeleteArizonaTaxTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT03" Then
            frmDeleteFicaTable = New frmDeleteTT03
            With frmDeleteFicaTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT04" Then
            frmDeleteArizonaRetirementTable = New frmDeleteTT04
            With frmDeleteArizonaRetirementTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT05" Then
            frmDeleteWcmpTable = New frmDeleteTT05
            With frmDeleteWcmpTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT06" Then
            frmDeleteSitTable = New frmDeleteTT06
            With frmDeleteSitTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT07" Then
            frmDeleteCalSUITable = New frmDeleteTT07
            With frmDeleteCalSUITable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT11" Then
            frmDeleteCalSDITable = New frmDeleteTT11
            With frmDeleteCalSDITable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT08" Then
            frmDeleteCAPERSTable = New frmDeleteTT08
            With frmDeleteCAPERSTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT09" Then
            frmDeleteCASTRSTable = New frmDeleteTT09
            With frmDeleteCASTRSTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT10" Then
            frmDeleteCARSTable = New frmDeleteTT10
            With frmDeleteCARSTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT15" OrElse Trim(mcmCurrentMasterFile.SecurityID) = "TT16" Then
            ' TT15 and TT16 have no delete dialog: the table of the selected row (column 0 = effective
            ' date) is deleted here after a confirmation, keyed by CCYYMMDD as the forms key it.
            If qgrdMasterFileData.CurrentRow Is Nothing Then Exit Sub
            ' The cell text is trimmed before IsDate, so padded grid values still parse and the
            ' confirmation shows the value without padding.
            Dim strItem As String = qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString.Trim
            ' Column 0 text that is not a date ends the method silently. The check also keeps
            ' CDate below from throwing on such text.
            If Not IsDate(strItem) Then Exit Sub
            ' Only the No answer cancels. The caption adds the master file's trimmed Description,
            ' so the user sees which table the date belongs to.
            If MessageBox.Show("Delete " & strItem & "?", "Confirm Delete " & Trim(mcmCurrentMasterFile.Description), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            ' The yyyyMMdd format pads month and day to two digits, so any parsed date becomes an
            ' eight-digit string, whatever format the grid displays.
            Dim strDate As String = CDate(strItem).ToString("yyyyMMdd")
            Dim strResult As String
            ' The two IDs differ only in which GlobalServerCalls delete they call. Both pass
            ' TELTANORClass.UserDiNo and UserYear rather than the qtbDiNo and qcboFilter values
            ' that the dialog branches use.
            If Trim(mcmCurrentMasterFile.SecurityID) = "TT15" Then
                strResult = GlobalServerCalls.CallForUtahStateIncomeTaxTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, strDate)
            Else
                strResult = GlobalServerCalls.CallForUtahStateRetirementTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, strDate)
            End If
            ' Only the result "03" leads to MFDeleted with the master file's Key. Any other
            ' string, empty included, shows GlobalServerCalls._LastErrorInfo instead, and the grid
            ' is left as it was.
            If strResult = "03" Then
                MFDeleted(mcmCurrentMasterFile.Key)
            Else
                DisplayStatus(GlobalServerCalls._LastErrorInfo)
            End If
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "TT23" Then
            ' TT23 follows the tax table dialog pattern even though it is tested after the
            ' direct-delete branch; its handlers would be attached through frmDeleteCASTRHTable.
            frmDeleteCASTRHTable = New frmDeleteTT23
            With frmDeleteCASTRHTable
                .Di = qtbDiNo.Text
                .FY = VB.Right(qcboFilter.Text, 2)
                .MFID = mcmCurrentMasterFile.SecurityID
                If qgrdMasterFileData.CurrentRow IsNot Nothing Then
                    .LoadSiblings(GetAllSiblings(0, 1, -1), qgrdMasterFileData.GetCellValue(0, qgrdMasterFileData.GetCurrentRow()).ToString)
                End If
                .ShowDialog()
                .Dispose()
            End With
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "DAP" Then
            ' DAP and DAPN open nothing and show the same status text. They are tested separately,
            ' but the outcome is identical.
            DisplayStatus("Delete is not available for this master file from the main form")
        ElseIf Trim(mcmCurrentMasterFile.SecurityID) = "DAPN" Then
            DisplayStatus("Delete is not available for this master file from the main form")
        End If
    End Sub


    ''' <summary>
    ''' Shows, through DisplayStatus, a failure message raised by the original salary schedule
    ''' dialog while it is open. Nothing here closes the dialog or changes the grid.
    ''' </summary>
    Private Sub frmDeleteOriginalSalarySchedule_DeleteFailed(msg As String) Handles frmDeleteOriginalSalarySchedule.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Mirrors one range deletion into the "frmSSMF" complex form, if one is loaded, so that form
    ''' drops the record the dialog deleted. The key joins the three event values with underscores:
    ''' Schedule "A", Model "B" and RangeNo "3" give "A_B_3". It has to match the key that form uses
    ''' for its records.
    ''' </summary>
    Private Sub frmDeleteOriginalSalarySchedule_Range_Deleted(Schedule As String, Model As String, RangeNo As String) Handles frmDeleteOriginalSalarySchedule.Range_Deleted
        'find SS master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        ' Starts as Nothing, so when neither mode is loaded the removal below is skipped.
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmSSMF"
        Try
            ' An update-mode instance is preferred. An add-mode instance is used only when no
            ' update-mode one is loaded, so at most one form is changed.
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                ' If CType fails because the form does not implement _IComplicatedMasterFile, that
                ' exception is caught below and dropped along with any from the lookups, leaving
                ' the form unchanged.
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(Schedule & "_" & Model & "_" & RangeNo)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Replays a left click on the currently selected tree node, with sender Nothing, so
    ''' tvMasterfiles_NodeClick reloads the grid for the same master file after a schedule and model
    ''' are removed.
    ''' </summary>
    Private Sub frmDeleteOriginalSalarySchedule_ScheduleModel_Deleted(Schedule As String, Model As String) Handles frmDeleteOriginalSalarySchedule.ScheduleModel_Deleted
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        tvMasterfiles_NodeClick(Nothing, evArg)
    End Sub

    ''' <summary>
    ''' Same reporting as the original salary schedule handler, for messages raised by the new
    ''' salary schedule dialog.
    ''' </summary>
    Private Sub frmDeleteNewSalarySchedule_DeleteFailed(msg As String) Handles frmDeleteNewSalarySchedule.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same lookup-and-remove sequence as the original salary schedule range handler, but it
    ''' searches under "frmSSNMF" and builds the same underscore-joined key.
    ''' </summary>
    Private Sub frmDeleteNewSalarySchedule_Range_Deleted(Schedule As String, Model As String, RangeNo As String) Handles frmDeleteNewSalarySchedule.Range_Deleted
        'find SSN master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmSSNMF"
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(Schedule & "_" & Model & "_" & RangeNo)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the grid in the same way as the original salary schedule handler when the new
    ''' schedule dialog reports a removed schedule and model.
    ''' </summary>
    Private Sub frmDeleteNewSalarySchedule_ScheduleModel_Deleted(Schedule As String, Model As String) Handles frmDeleteNewSalarySchedule.ScheduleModel_Deleted
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        tvMasterfiles_NodeClick(Nothing, evArg)
    End Sub

    Private Sub frmDeleteFederalTaxTable_DeleteFailed(msg As String) Handles frmDeleteFederalTaxTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Refreshes the grid first, then removes DeletedItem from a loaded "frmTT01MF" complex form.
    ''' Unlike the salary schedule range handlers, the item is passed through unchanged and is not
    ''' built from parts.
    ''' </summary>
    Private Sub frmDeleteFederalTaxTable_FederalTaxTable_Deleted(DeletedItem As String) Handles frmDeleteFederalTaxTable.FederalTaxTable_Deleted
        'find TT01  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT01MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        ' The refresh runs before the lookup and outside the Try, so the grid reloads even when no
        ' complex form is loaded.
        tvMasterfiles_NodeClick(Nothing, evArg)
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same refresh-then-remove sequence as the TT01 handler, searching under "frmTT02MF" for the
    ''' form to update.
    ''' </summary>
    Private Sub frmDeleteArizonaTaxTable_ArizonaTaxTable_Deleted(DeletedItem As String) Handles frmDeleteArizonaTaxTable.ArizonaTaxTable_Deleted
        'find TT02  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT02MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        tvMasterfiles_NodeClick(Nothing, evArg)
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteFicaTable_DeleteFailed(msg As String) Handles frmDeleteFicaTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same refresh-then-remove sequence as the TT01 handler, searching under "frmTT03MF".
    ''' </summary>
    Private Sub frmDeleteFicaTable_FICATable_Deleted(DeletedItem As String) Handles frmDeleteFicaTable.FICATable_Deleted
        'find TT03 master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT03MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        tvMasterfiles_NodeClick(Nothing, evArg)
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteWcmpTable_DeleteFailed(msg As String) Handles frmDeleteWcmpTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Handles the TT05 dialog's deletion under the key "frmTT05MF". Unlike the TT01 to TT03
    ''' handlers, it raises DoNotCloseComplexMasterFiles around the refresh.
    ''' </summary>
    Private Sub frmDeleteWcmpTable_TXWCMPTable_Deleted(DeletedItem As String) Handles frmDeleteWcmpTable.TXWCMPTable_Deleted
        'find TT05  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT05MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        ' The flag is True only while the refresh call runs. Code reached from
        ' tvMasterfiles_NodeClick sees it set, and the lookup below runs with it back at False.
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, evArg)
        DoNotCloseComplexMasterFiles = False
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteSitTable_DeleteFailed(msg As String) Handles frmDeleteSitTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same flag-guarded refresh and removal as the TT05 handler, keyed "frmTT06MF".
    ''' </summary>
    Private Sub frmDeleteSitTable_CaliforniaStateTaxTable_Deleted(DeletedItem As String) Handles frmDeleteSitTable.CaliforniaStateTaxTable_Deleted
        'find TT06  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT06MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, evArg)
        DoNotCloseComplexMasterFiles = False
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteCalSUITable_DeleteFailed(msg As String) Handles frmDeleteCalSUITable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' The handler's name does not match its event: the Handles clause ties it to
    ''' TXSUI05Table_Deleted of frmDeleteCalSUITable, and only that clause decides what it receives.
    ''' </summary>
    Private Sub frmDeleteCalSUITable_CaliforniaStateTaxTable_Deleted(DeletedItem As String) Handles frmDeleteCalSUITable.TXSUI05Table_Deleted
        'find TT07  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT07MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        ' As in the TT05 handler, the flag is set just for the refresh and cleared before the
        ' "frmTT07MF" form is looked up.
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, evArg)
        DoNotCloseComplexMasterFiles = False
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteCalSDITable_DeleteFailed(msg As String) Handles frmDeleteCalSDITable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' The Handles clause ties this to TXSDI05Table_Deleted of frmDeleteCalSDITable, whatever the
    ''' method name says. It refreshes with the flag set, then updates "frmTT11MF".
    ''' </summary>
    Private Sub frmDeleteCalSDITable_CaliforniaStateTaxTable_Deleted(DeletedItem As String) Handles frmDeleteCalSDITable.TXSDI05Table_Deleted
        'find TT11  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT11MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, evArg)
        DoNotCloseComplexMasterFiles = False
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub frmDeleteCAPERSTable_DeleteFailed(msg As String) Handles frmDeleteCAPERSTable.DeleteFailed
        DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Same flag-guarded refresh and removal for the TT08 dialog, keyed "frmTT08MF".
    ''' </summary>
    Private Sub frmDeleteCAPERSTable_TXCAPERSTable_Deleted(DeletedItem As String) Handles frmDeleteCAPERSTable.TXCAPERSTable_Deleted
        'find TT08  master file form in my complex forms collection and call it's delete item
        Dim sKey As String
        Dim frmMF As System.Windows.Forms.Form = Nothing
        sKey = "frmTT08MF"
        'refresh master files grid
        Dim evArg As New System.Windows.Forms.TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, Windows.Forms.MouseButtons.Left, 0, 0, 0)
        DoNotCloseComplexMasterFiles = True
        tvMasterfiles_NodeClick(Nothing, evArg)
        DoNotCloseComplexMasterFiles = False
        Try
            If IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_UPDATE)
            ElseIf IsComplexFormLoaded(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD) Then
                frmMF = GetComplexForm(sKey, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.FORM_MODE_ADD)
            End If
            If frmMF IsNot Nothing Then
                CType(frmMF, _IComplicatedMasterFile).RemoveARecord(DeletedItem)
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows failures raised by the TT09 dialog through DisplayStatus, like the other DeleteFailed
    ''' handlers.
    ''' </summary>
    Private Sub frmDeleteCASTRSTable_DeleteFailed(msg As String) Handles frmDeleteCASTRSTable.DeleteFailed
        DisplayStatus(msg)
    End Sub
End Class
