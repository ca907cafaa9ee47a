' Fills a payroll-name master form from loaded records and manages editing of its two pay-schedule
' grids: the regular grid on tab 0 and the deferred grid on tab 1. LoadSiblings fills the sibling
' picker, and Setdata copies the _PayName and _DefPayName records into header controls and into
' the _PaySchedule and _DefPaySchedule tables. The schedule combo column is bound to a view of
' _PayScheduleMF filtered by the year in txtFY, so GetPayScheduleCodesAndNames has to fill that
' table before the combo can offer choices. Grid events keep pay codes to two digits and open a
' pay-code picker; its SetupData and ReturnData events carry codes in and out of the current row.
' _FormLoading is shared with the handlers and is true while data is loaded, and every edit
' handler sets _Dirty.
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmPYNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

#End Region

#Region " Moved "


    ''' <summary>
    ''' Each sibling string holds a 30-character name at positions 1–30 and a 30-character code at
    ''' 31–60. For a name "NAME" and a code "CODE", each padded to 30, the row gets Key "CODE" and
    ''' Description "NAME - CODE". An empty array has UBound -1, so the loop is skipped; an array
    ''' that is Nothing throws, the outer Catch swallows it, and the combo is never bound.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            ' Kept true while the combo is rebound, so handlers that check _FormLoading skip their
            ' work during the load; the Finally resets it even on failure.
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                Dim ndx As Integer
                Dim sib As String
                Dim dr As DataRow

                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
                For ndx = 0 To UBound(pstrSibs)
                    sib = pstrSibs(ndx)
                    dr = .NewRow
                    dr("Key") = RTrim(Mid(sib, 31, 30))
                    dr("Description") = RTrim(Mid(sib, 1, 30)) & " - " & RTrim(Mid(sib, 31, 30))
                    .Rows.Add(dr)
                Next
            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Preselects the sibling whose key matches column 1 of the main form's current
                    ' master-grid row; the inner Try ignores a missing row or a null cell, so the
                    ' combo then keeps its default selection.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(1, _mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception
                End Try

            End With

        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Only _PayName(0) feeds the header and the option checkboxes; the grids are built afterwards
    ''' from up to four _PayName records and up to two _DefPayName records. Filling the controls
    ''' fires their change handlers, which set _Dirty, so the Finally clears Dirty once loading
    ''' ends, success or not; any error is shown in a message box.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Dim ndx1 As Integer
        Dim ndx2 As Integer
        Dim dr As DataRow
        Dim dvMF As DataView
        Dim dcc As DataGridViewComboBoxColumn

        Try
            _FormLoading = True
            _DDLoading = True

            With _PayName(0)
                'Use current fiscal year
                If Mode <> DATA_FORM_MODE.ADD_MODE Then
                    txtPayrollName.Text = .Paynam
                    txtFY.Text = .Yr
                Else
                    txtFY.Text = ShortYear(_mainForm.FiscalYear)
                End If
                'MASTER FILE DEFAULT
                qchkDirectDeposit.Checked = IIf(.CancelApd = "Y", True, False)
                qchkIgnoreW4.Checked = IIf(.IgnoreSpecialTax = "Y", True, False)
                qchkPrintLeave.Checked = IIf(.PrintLeave = "Y", True, False)
                txtUserDefined.Text = .User1
                qcmbAPDClass.SelectedValue = .User3
                dcc = CType(qgrdPaySchedules.Columns(_GRD_PAY_SCHEDULE), DataGridViewComboBoxColumn)
                ' The combo column lists only schedules whose Year equals the year in txtFY or is
                ' blank, ordered by year and then code. Because the filter reads txtFY.Text, the
                ' year must be set above before this line runs.
                dvMF = New DataView(_PayScheduleMF, "Year = '" & txtFY.Text & "' OR Year = ''", "Year ASC, Code ASC", DataViewRowState.CurrentRows)
                ' The member names are cleared before DataSource is replaced, so the old names are
                ' not applied to the new view during the swap; they are set again once the new
                ' source is in place.
                dcc.DisplayMember = Nothing
                dcc.ValueMember = Nothing
                dcc.DataSource = dvMF
                dcc.DisplayMember = "Description"
                dcc.ValueMember = "Code"
                'graaack! A HACK!
                'Now for the grids
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)

            End With
            ' Stops at the first record whose Paynam is Nothing or empty, so records after a blank
            ' one are never loaded. Within a record, blank schedule slots are skipped but later
            ' slots are still read.
            For ndx1 = 0 To 3
                With _PayName(ndx1)
                    If _PayName(ndx1).Paynam Is Nothing OrElse _PayName(ndx1).Paynam = "" Then Exit For
                    For ndx2 = 0 To 9
                        If .Ps(ndx2) = "" Then Continue For
                        dr = _PaySchedule.NewRow
                        dr(_GRD_PAY_SCHEDULE_NAME) = .Ps(ndx2)
                        ' The codes for slot ndx2 are ten consecutive Pc entries starting at ndx2
                        ' * _GRD_PAY_CODE9; for slot 0 that is Pc(0) through Pc(9).
                        dr(_GRD_PAY_CODE1_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9)
                        dr(_GRD_PAY_CODE2_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 1)
                        dr(_GRD_PAY_CODE3_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 2)
                        dr(_GRD_PAY_CODE4_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 3)
                        dr(_GRD_PAY_CODE5_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 4)
                        dr(_GRD_PAY_CODE6_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 5)
                        dr(_GRD_PAY_CODE7_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 6)
                        dr(_GRD_PAY_CODE8_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 7)
                        dr(_GRD_PAY_CODE9_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 8)
                        dr(_GRD_PAY_CODE10_NAME) = .Pc(ndx2 * _GRD_PAY_CODE9 + 9)
                        _PaySchedule.Rows.Add(dr)
                    Next
                End With
            Next
            ' The deferred grid works like the regular one but reads at most two records, and it
            ' uses PcNo for the codes.
            For ndx1 = 0 To 1
                With _DefPayName(ndx1)
                    If .Paynam Is Nothing OrElse .Paynam = "" Then Exit For
                    For ndx2 = 0 To 9
                        If .Ps(ndx2) = "" Then Continue For
                        dr = _DefPaySchedule.NewRow
                        ' The deferred schedule cell holds YrNo and Ps run together, so the
                        ' displayed value carries the year number in front of the schedule code.
                        dr(_GRD_PAY_SCHEDULE_NAME) = .YrNo(ndx2) & .Ps(ndx2)
                        dr(_GRD_PAY_CODE1_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9)
                        dr(_GRD_PAY_CODE2_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 1)
                        dr(_GRD_PAY_CODE3_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 2)
                        dr(_GRD_PAY_CODE4_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 3)
                        dr(_GRD_PAY_CODE5_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 4)
                        dr(_GRD_PAY_CODE6_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 5)
                        dr(_GRD_PAY_CODE7_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 6)
                        dr(_GRD_PAY_CODE8_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 7)
                        dr(_GRD_PAY_CODE9_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 8)
                        dr(_GRD_PAY_CODE10_NAME) = .PcNo(ndx2 * _GRD_PAY_CODE9 + 9)
                        _DefPaySchedule.Rows.Add(dr)
                    Next
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared, so it uses no instance state. It unsubscribes itself from _SCB.NotifyServerTimeout
    ''' so it runs only once for each subscription, and any error during removal is ignored.
    ''' _IsProcessing is always cleared afterwards.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try
        _IsProcessing = False
    End Sub


#Region " Routines corresponding to items from the header "

    ''' <summary>
    ''' Builds a key from the controls txtCode1 to txtCode5, padding each text to 4 characters on
    ''' the right. For example, "A" and "12" give "A   12  ". Names that are not on the form are
    ''' skipped, and text longer than 4 characters is not cut, because PadRight only lengthens.
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim ndx As Integer
        Dim strCode As String = ""
        For ndx = 1 To 5
            Dim strItemName As String = "txtCode" & ndx.ToString
            If Me.Controls.ContainsKey(strItemName) Then
                Dim txtCtrl As TELTANORTextBox = CType(Me.Controls.Item(strItemName), TELTANORTextBox)
                strCode &= txtCtrl.Text.PadRight(4, " "c)
            End If
        Next
        Return strCode
    End Function

#End Region


#Region " Routines handling data entry "

    ''' <summary>
    ''' Serves both grids. The cell is first painted normally and then the icon is drawn 3 pixels
    ''' inside its top-left corner. Setting Handled stops the grid's own painting from covering the
    ''' icon; the header row (index -1) is left alone.
    ''' </summary>
    Private Sub qgrdPaySchedules_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles qgrdPaySchedules.CellPainting, qgrdDeferredPaySchedule.CellPainting
        'Adds the image to the edit button
        If e.ColumnIndex = _GRD_PAY_CODE_LOOKUP And e.RowIndex >= 0 Then
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim icon1 As Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPROPS16")
            e.Graphics.DrawIcon(icon1, e.CellBounds.Left + 3, e.CellBounds.Top + 3)
            e.Handled = True
        End If
    End Sub

    Private Sub qgrdPaySchedules_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdPaySchedules.CellValidating
        ' Commits the pending edit before the editing control's text is read and normalized.
        qgrdPaySchedules.EndEdit()

        Select Case e.ColumnIndex
            Case _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                Dim tb As TELTANORTextBoxEditingControl = CType(CType(sender, TELTANORGridNET).EditingControl, TELTANORTextBoxEditingControl)
                If tb IsNot Nothing Then
                    If tb.Text <> "" Then
                        ' Left-pads any non-empty code to two digits, so "5" is stored as "05"; an
                        ' empty cell stays empty.
                        qgrdPaySchedules.SetCellValue(e.ColumnIndex, e.RowIndex, tb.Text.PadLeft(2, "0"c))
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the regular grid's validation for the deferred grid.
    ''' </summary>
    Private Sub qgrdDeferredPaySchedule_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdDeferredPaySchedule.CellValidating
        qgrdDeferredPaySchedule.EndEdit()

        Select Case e.ColumnIndex
            Case _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                Dim tb As TELTANORTextBoxEditingControl = CType(CType(sender, TELTANORGridNET).EditingControl, TELTANORTextBoxEditingControl)
                If tb IsNot Nothing Then
                    If tb.Text <> "" Then
                        qgrdDeferredPaySchedule.SetCellValue(e.ColumnIndex, e.RowIndex, tb.Text.PadLeft(2, "0"c))
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Both grids share this handler, so any committed cell change marks the form dirty, including
    ''' the changes written by the picker's ReturnData.
    ''' </summary>
    Private Sub ScheduleGrid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdPaySchedules.CellValueChanged,
     qgrdDeferredPaySchedule.CellValueChanged
        _Dirty = True
    End Sub

    Private Sub qcmdAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdAddLine.Click
        Dim dr As DataRow

        ' Adds a blank row to the grid on the selected tab. The regular grid is capped by its
        ' RowCount below 40 and the deferred grid by its RowCount below 20. Once the cap is
        ' reached, Exit Sub leaves _Dirty unchanged.
        Select Case tabctrlSchedules.SelectedIndex
            Case 0
                If qgrdPaySchedules.RowCount < 40 Then
                    dr = _PaySchedule.NewRow
                    dr(_GRD_PAY_SCHEDULE_NAME) = ""
                    dr(_GRD_PAY_CODE1_NAME) = ""
                    dr(_GRD_PAY_CODE2_NAME) = ""
                    dr(_GRD_PAY_CODE3_NAME) = ""
                    dr(_GRD_PAY_CODE4_NAME) = ""
                    dr(_GRD_PAY_CODE5_NAME) = ""
                    dr(_GRD_PAY_CODE6_NAME) = ""
                    dr(_GRD_PAY_CODE7_NAME) = ""
                    dr(_GRD_PAY_CODE8_NAME) = ""
                    dr(_GRD_PAY_CODE9_NAME) = ""
                    dr(_GRD_PAY_CODE10_NAME) = ""
                    _PaySchedule.Rows.Add(dr)

                Else
                    Exit Sub
                End If
            Case 1
                If qgrdDeferredPaySchedule.RowCount < 20 Then
                    dr = _DefPaySchedule.NewRow
                    dr(_GRD_PAY_SCHEDULE_NAME) = ""
                    dr(_GRD_PAY_CODE1_NAME) = ""
                    dr(_GRD_PAY_CODE2_NAME) = ""
                    dr(_GRD_PAY_CODE3_NAME) = ""
                    dr(_GRD_PAY_CODE4_NAME) = ""
                    dr(_GRD_PAY_CODE5_NAME) = ""
                    dr(_GRD_PAY_CODE6_NAME) = ""
                    dr(_GRD_PAY_CODE7_NAME) = ""
                    dr(_GRD_PAY_CODE8_NAME) = ""
                    dr(_GRD_PAY_CODE9_NAME) = ""
                    dr(_GRD_PAY_CODE10_NAME) = ""
                    _DefPaySchedule.Rows.Add(dr)

                Else
                    Exit Sub
                End If
        End Select

        _Dirty = True
    End Sub

    ''' <summary>
    ''' Removes the current row of the grid on the selected tab. If there is no current row,
    ''' CurrentRow is Nothing and the resulting exception is swallowed. _Dirty is set to true
    ''' whether or not a row was removed.
    ''' </summary>
    Private Sub qcmdRemoveLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles qcmdRemoveLine.Click
        Try
            Select Case tabctrlSchedules.SelectedIndex
                Case 0
                    qgrdPaySchedules.RemoveRow(qgrdPaySchedules.CurrentRow.Index)
                Case 1
                    qgrdDeferredPaySchedule.RemoveRow(qgrdDeferredPaySchedule.CurrentRow.Index)
            End Select
        Catch ex As Exception

        End Try
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Each of these three header text boxes marks the form dirty on any text change, including
    ''' programmatic changes made by Setdata.
    ''' </summary>
    Private Sub HeaderTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFY.TextChanged, txtPayrollName.TextChanged, txtUserDefined.TextChanged
        _Dirty = True
    End Sub

    Private Sub qcmbAPDClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qcmbAPDClass.SelectedIndexChanged
        _Dirty = True
    End Sub

    Private Sub OptionCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qchkPrintLeave.CheckedChanged, qchkIgnoreW4.CheckedChanged, qchkDirectDeposit.CheckedChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' If the server call fails, the previous _PayScheduleCodesAndNames list is kept and reused.
    ''' The rebuilt table always starts with a blank Code/Description row, giving the combo an empty
    ''' choice, followed by one row per schedule shown as "code - name". The function always returns
    ''' an empty string.
    ''' </summary>
    Private Function GetPayScheduleCodesAndNames() As String
        Dim dr As DataRow
        Try
            _PayScheduleCodesAndNames = GlobalServerCalls.CallForPayScheduleCodesAndNames("")
        Catch ex As Exception

        End Try
        With _PayScheduleMF
            Try
                .Rows.Clear()
            Catch ex As Exception
                'Exceptions may arise if the datasource was set to nothing during loading of data
            End Try
            dr = .NewRow
            dr("Code") = ""
            dr("Description") = ""
            .Rows.Add(dr)
            For Each info As GlobalServerCalls.PayScheduleCodeAndName In _PayScheduleCodesAndNames
                dr = .NewRow
                dr("Code") = info.Code
                dr("Description") = info.Code & " - " & info.Name
                .Rows.Add(dr)
            Next
            _PayScheduleMF.AcceptChanges()
            ' Sorting through a view and ToTable replaces _PayScheduleMF with a new table object.
            ' Anything still bound to the old table keeps the old rows until it is rebuilt from
            ' _PayScheduleMF, as Setdata and txtFY_Validated do.
            Dim dv As New DataView(_PayScheduleMF, Nothing, "Code ASC", DataViewRowState.CurrentRows)
            _PayScheduleMF = dv.ToTable()
            _PayScheduleMF.AcceptChanges()
        End With
        Return ""
    End Function

    ''' <summary>
    ''' While a pay-code cell is being edited, input is limited to at most two numeric characters
    ''' with no negative sign. This matches the two-digit padding applied in CellValidating.
    ''' </summary>
    Private Sub qgrdPaySchedules_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdPaySchedules.EditingControlShowing
        'Limit amount of text key in for number fields
        Select Case qgrdPaySchedules.CurrentCell.ColumnIndex
            Case _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                Dim txtBox As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)
                txtBox.MaxLength = 2
                txtBox.ContentSpec = TELTANORTextSpec.NumericCharactersOnly
                txtBox.AllowNegativeNumbers = False
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same two-digit numeric limit to the deferred grid's pay-code cells.
    ''' </summary>
    Private Sub qgrdDeferredPaySchedule_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdDeferredPaySchedule.EditingControlShowing
        'Limit amount of text key in for number fields
        Select Case qgrdDeferredPaySchedule.CurrentCell.ColumnIndex
            Case _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                Dim txtBox As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)
                txtBox.MaxLength = 2
                txtBox.ContentSpec = TELTANORTextSpec.NumericCharactersOnly
                txtBox.AllowNegativeNumbers = False
        End Select
    End Sub

    ''' <summary>
    ''' Writes the picker's result into the ten pay-code columns of the current row on the selected
    ''' tab: s(0) goes to the first code column, s(1) to the second, and so on. If s is Nothing, the
    ''' row is left unchanged.
    ''' </summary>
    Private Sub _selectform_ReturnData(ByVal s() As String) Handles _selectform.ReturnData
        If s Is Nothing Then Exit Sub
        Dim ndx As Integer

        Select Case tabctrlSchedules.SelectedIndex
            Case 0
                For ndx = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                    qgrdPaySchedules(ndx, qgrdPaySchedules.RowIndex).Value = s(ndx - _GRD_PAY_CODE1)
                Next ndx
            Case 1
                For ndx = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                    qgrdDeferredPaySchedule(ndx, qgrdDeferredPaySchedule.RowIndex).Value = s(ndx - _GRD_PAY_CODE1)
                Next ndx
        End Select

    End Sub

    ''' <summary>
    ''' Gives the picker the current row's codes, in the same order ReturnData reads them back. The
    ''' array is sized to _GRD_PAY_CODE9 elements, and itemCount reports that length.
    ''' </summary>
    Private Sub _selectform_SetupData(ByRef s As String(), ByRef itemCount As Integer) Handles _selectform.SetupData
        Dim ndx As Integer

        ReDim s(_GRD_PAY_CODE9 - 1)

        Select Case tabctrlSchedules.SelectedIndex
            Case 0
                For ndx = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                    s(ndx - _GRD_PAY_CODE1) = qgrdPaySchedules(ndx, qgrdPaySchedules.RowIndex).Value.ToString
                Next ndx
            Case 1
                For ndx = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                    s(ndx - _GRD_PAY_CODE1) = qgrdDeferredPaySchedule(ndx, qgrdDeferredPaySchedule.RowIndex).Value.ToString
                Next ndx
        End Select

        itemCount = s.Length()
    End Sub

    ''' <summary>
    ''' Only the Enter key opens the picker, and only when the current column is the lookup column.
    ''' Because _selectform handles events through Handles, assigning the new instance connects
    ''' SetupData and ReturnData. ShowDialog is modal, so the codes are written back before Dispose
    ''' runs.
    ''' </summary>
    Private Sub qgrdPaySchedules_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qgrdPaySchedules.KeyDown
        'Enter key was pressed
        If e.KeyValue <> Keys.Enter Then Exit Sub

        Select Case tabctrlSchedules.SelectedIndex
            Case 0
                Select Case qgrdPaySchedules.ColIndex()
                    Case _GRD_PAY_CODE_LOOKUP
                        'Select only codes with values in the Value column.
                        _selectform = New frmMasterFileSelect("useevents", "M_PAY_CODE", True, "", "", True, True)
                        With _selectform
                            .CodeColumnName = "Value"
                            .DescColumnName = "Description"
                            .DescByCodeColumnName = "CodeDescription"
                            .DescByNameColumnName = "DescriptionCode"
                            ' The picker lists only pay codes whose Value is not empty, taken from
                            ' a copy of _PayCodeDataTable, so changes made in the picker do not
                            ' reach the source table.
                            Dim dvCode As DataView = New DataView(_PayCodeDataTable, "Value <> ''", Nothing, DataViewRowState.CurrentRows)
                            Dim dtCode As System.Data.DataTable = dvCode.ToTable()
                            .CurrDataTable = dtCode
                            .ShowDialog()
                            .Dispose()
                        End With
                End Select
            Case 1
                Select Case qgrdDeferredPaySchedule.ColIndex()
                    Case _GRD_PAY_CODE_LOOKUP
                        'Select only codes with values in the Value column.
                        _selectform = New frmMasterFileSelect("useevents", "M_PAY_CODE", True, "", "", True, True)
                        With _selectform
                            .CodeColumnName = "Value"
                            .DescColumnName = "Description"
                            .DescByCodeColumnName = "CodeDescription"
                            .DescByNameColumnName = "DescriptionCode"
                            Dim dvCode As DataView = New DataView(_PayCodeDataTable, "Value <> ''", Nothing, DataViewRowState.CurrentRows)
                            Dim dtCode As System.Data.DataTable = dvCode.ToTable()
                            .CurrDataTable = dtCode
                            .ShowDialog()
                            .Dispose()
                        End With
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Both grids share this handler, but it chooses the grid by the selected tab rather than by
    ''' sender. It opens the same picker as the Enter key, and any exception is swallowed.
    ''' </summary>
    Private Sub qgrdPaySchedules_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles qgrdPaySchedules.MouseClick, qgrdDeferredPaySchedule.MouseClick
        Try
            Select Case tabctrlSchedules.SelectedIndex
                Case 0
                    Select Case qgrdPaySchedules.ColIndex()
                        Case _GRD_PAY_CODE_LOOKUP
                            'Select only codes with values in the Value column.
                            _selectform = New frmMasterFileSelect("useevents", "M_PAY_CODE", True, "", "", True, True)
                            With _selectform
                                .CodeColumnName = "Value"
                                .DescColumnName = "Description"
                                .DescByCodeColumnName = "CodeDescription"
                                .DescByNameColumnName = "DescriptionCode"
                                Dim dvCode As DataView = New DataView(_PayCodeDataTable, "Value <> ''", Nothing, DataViewRowState.CurrentRows)
                                Dim dtCode As System.Data.DataTable = dvCode.ToTable()
                                .CurrDataTable = dtCode
                                .ShowDialog()
                                .Dispose()
                            End With
                    End Select
                Case 1
                    Select Case qgrdDeferredPaySchedule.ColIndex()
                        Case _GRD_PAY_CODE_LOOKUP
                            'Select only codes with values in the Value column.
                            _selectform = New frmMasterFileSelect("useevents", "M_PAY_CODE", True, "", "", True, True)
                            With _selectform
                                .CodeColumnName = "Value"
                                .DescColumnName = "Description"
                                .DescByCodeColumnName = "CodeDescription"
                                .DescByNameColumnName = "DescriptionCode"
                                Dim dvCode As DataView = New DataView(_PayCodeDataTable, "Value <> ''", Nothing, DataViewRowState.CurrentRows)
                                Dim dtCode As System.Data.DataTable = dvCode.ToTable()
                                .CurrDataTable = dtCode
                                .ShowDialog()
                                .Dispose()
                            End With
                    End Select
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' If the third character of the PAYCTL security buffer is not "R" and tab 1 is the current
    ''' tab, the selection is sent back to tab 0.
    ''' </summary>
    Private Sub tabctrlSchedules_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabctrlSchedules.Selecting
        If Mid(UserSecurityManager.USERSEC_PAYCTL.Buffer, 3, 1) <> "R" Then
            If tabctrlSchedules.SelectedIndex = 1 Then
                'Default Schedule tab can only b used for for modify Option
                tabctrlSchedules.SelectedIndex = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' After the user changes the year, the schedule combo is rebound to the year's schedules plus
    ''' the blank-year rows. It is skipped while _FormLoading is true, because Setdata does the same
    ''' binding itself.
    ''' </summary>
    Private Sub txtFY_Validated(sender As Object, e As System.EventArgs) Handles txtFY.Validated
        If _FormLoading Then Exit Sub
        Dim dcc As DataGridViewComboBoxColumn = CType(qgrdPaySchedules.Columns(_GRD_PAY_SCHEDULE), DataGridViewComboBoxColumn)
        Dim dvMF As DataView = New DataView(_PayScheduleMF, "Year = '" & txtFY.Text & "' OR Year = ''", "Year ASC, Code ASC", DataViewRowState.CurrentRows)
        dcc.DisplayMember = Nothing
        dcc.ValueMember = Nothing
        dcc.DataSource = dvMF
        dcc.DisplayMember = "Description"
        dcc.ValueMember = "Code"
    End Sub

    ''' <summary>
    ''' A one-digit year is padded with a leading zero, so "7" becomes "07" before Validated filters
    ''' on it. An empty year, or one that already has two or more characters, is left as it is.
    ''' </summary>
    Private Sub txtFY_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtFY.Validating
        If txtFY.Text <> "" Then
            If txtFY.Text.Length = 1 Then
                txtFY.Text = txtFY.Text.PadLeft(2, "0"c)
            End If
        End If
    End Sub

#End Region

#End Region

End Class
