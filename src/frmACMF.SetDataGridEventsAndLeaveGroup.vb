' Loads a set of accrual rules into a ten-row bucket grid and keeps that grid consistent while the
' user edits it. A leave group record is fetched from the server using the group chosen in
' cboLeaveGroups. ProcessLeaveGroup then uses that record to rebuild the service-year lists and
' both service-year combos, and to set the bucket names and lock rows that have no bucket name.
' The grid handlers show amounts with two decimals, pad work-day cells to two digits, and lock or
' unlock the two work-day columns according to the work calendar code. The shared flags
' _FormLoading and Dirty let programmatic loads run without counting as user edits.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases

Partial Public Class frmACMF
  Inherits System.Windows.Forms.Form
  Implements _IComplicatedMasterFile

#Region "Reg Vars"

  'Unique form data

  'Seting the grid constants


#End Region

  ''' <summary>
  ''' Copies _ACRules into grid rows 0 to 9. Both loading flags are raised first so that the change
  ''' handlers ignore the values assigned here.
  ''' </summary>
  Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    Dim lintIndex As Integer
    Dim lintIndex2 As Integer
    Dim lstrWorkCal As String

    Try

      ' Setting cboLeaveGroups.SelectedValue below would otherwise make its change handler blank
      ' the grid and reload the group a second time.
      _FormLoading = True
      _DDLoading = True

      With _ACRules

        ' When the data comes from a copy (_boofromCopy True), the current leave group, service
        ' year and audit text are kept, and only the bucket values are replaced.
        If _boofromCopy = False Then
          cboLeaveGroups.SelectedValue = .AcrLvg
          ' Must run before cboServiceYears is set, because it rebuilds that combo's data source.
          ' It must also run before the bucket loop, because it locks the rows of blank buckets.
          LoadLeaveGroup()
          cboServiceYears.SelectedValue = .AcrSy
          tslAudit.Text = CreateAuditInfo(.AcrAuditId, .AcrAuditDate, .AcrAuditTime)
        End If

        For lintIndex = 0 To 9

          'If the bucket is blank then do not show any data to avoid confusion
          With qgrdACBuckets
            ' Rows that ProcessLeaveGroup locked for a blank bucket name are skipped, so they stay
            ' empty.
            If .Rows(lintIndex).ReadOnly = False Then

              .Item(_GRD_ACCR_RATE_NAME, lintIndex).Value = _ACRules.AcrRate(lintIndex).ToString("N2")
              .Item(_GRD_CARRY_OVER_NAME, lintIndex).Value = _ACRules.AcrCarryover(lintIndex).ToString("N2")
              .Item(_GRD_MAX_ACCR_NAME, lintIndex).Value = _ACRules.AcrMax(lintIndex).ToString("N2")
              .Item(_GRD_CALC_FTE_NAME, lintIndex).Value = _ACRules.AcrCalcFte(lintIndex).ToString
              .Item(_GRD_FTE_CODE_NAME, lintIndex).Value = _ACRules.AcrFteCode(lintIndex).ToString
              .Item(_GRD_PROB_VALUE_NAME, lintIndex).Value = _ACRules.AcrProbVal(lintIndex).ToString("N2")
              .Item(_GRD_ROLL_CODE_NAME, lintIndex).Value = _ACRules.AcrRollCode(lintIndex).ToString
              .Item(_GRD_RESET_RULE_NAME, lintIndex).Value = _ACRules.AcrResRule(lintIndex).ToString
              .Item(_GRD_RESET_VAL_NAME, lintIndex).Value = _ACRules.AcrResVal(lintIndex).ToString("N2")

              For lintIndex2 = 0 To 11
                ' AcrMoInd is a flat array holding 12 month flags per bucket in column order J, A,
                ' S, O, N, D, J2, F, M, A2, M2, J3. For row 2, J reads index 24 and J3 reads index
                ' 35.
                .Item("J", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 0).ToString
                .Item("A", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 1).ToString
                .Item("S", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 2).ToString
                .Item("O", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 3).ToString
                .Item("N", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 4).ToString
                .Item("D", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 5).ToString
                .Item(_GRD_J2_NAME, lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 6).ToString

                .Item("F", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 7).ToString
                .Item("M", lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 8).ToString
                .Item(_GRD_A2_NAME, lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 9).ToString
                .Item(_GRD_M2_NAME, lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 10).ToString
                .Item(_GRD_J3_NAME, lintIndex).Value = _ACRules.AcrMoInd((lintIndex * 12) + 11).ToString
              Next

              .Item(_GRD_WORK_CAL_NAME, lintIndex).Value = _ACRules.AcrWorkCal(lintIndex).ToString

              lstrWorkCal = _ACRules.AcrWorkCal(lintIndex).ToString

              ' These are the same lock rules used in CellValidating and CellEndEdit. "Y#" and
              ' "YD" open only the second work-day column, "YR" opens both, and any other code
              ' locks both.
              Select Case lstrWorkCal
                Case "Y#", "YD"
                  .Item(_GRD_WORK_CAL2_NAME, lintIndex).ReadOnly = False
                  .Item(_GRD_WORK_CAL3_NAME, lintIndex).ReadOnly = True
                Case "YR"
                  .Item(_GRD_WORK_CAL2_NAME, lintIndex).ReadOnly = False
                  .Item(_GRD_WORK_CAL3_NAME, lintIndex).ReadOnly = False
                Case Else
                  .Item(_GRD_WORK_CAL2_NAME, lintIndex).ReadOnly = True
                  .Item(_GRD_WORK_CAL3_NAME, lintIndex).ReadOnly = True
              End Select


              ' AcrWorkDay holds two entries per bucket, at indexes row*2 and row*2+1. A zero
              ' leaves the cell untouched, and any other value is padded, so 5 becomes "05".
              If _ACRules.AcrWorkDay(lintIndex * 2) <> 0 Then .Item(_GRD_WORK_CAL2_NAME, lintIndex).Value = _ACRules.AcrWorkDay(lintIndex * 2).ToString.PadLeft(2, "0"c)
              If _ACRules.AcrWorkDay((lintIndex * 2) + 1) <> 0 Then .Item(_GRD_WORK_CAL3_NAME, lintIndex).Value = _ACRules.AcrWorkDay((lintIndex * 2) + 1).ToString.PadLeft(2, "0"c)

              .Item(_GRD_OVERFLOW_NAME, lintIndex).Value = _ACRules.AcrOverflow(lintIndex).ToString

            End If
          End With

        Next
      End With
    Catch ex As Exception
    Finally
      ' This runs in Finally so that even a failed load leaves the form clean and not loading.
      ' Otherwise later user edits would be ignored or the form would look changed.
      Dirty = False
      _FormLoading = False
    End Try

  End Sub

#Region "Form Support Functions"

  ''' <summary>
  ''' Removes its own handler from the server timeout event so it reacts only once, then clears the
  ''' shared processing flag. The removal sits in its own Try so that a failure there still clears
  ''' the flag.
  ''' </summary>
  Friend Shared Sub HandleTimeout(ByVal sender As Object)

    ' remove another processing screen by letting this screen know it has
    ' timed out and is no longer accessible.
    Try
      RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
    Catch ex As Exception
    End Try

    frmACMF._IsProcessing = False
  End Sub

  ''' <summary>
  ''' Joins the text of txtCode1 to txtCode5, each padded to four characters. Text boxes that do not
  ''' exist are skipped, so if only the first two exist and hold "AB" and "C", the result is "AB  C
  ''' ". Text longer than four characters is not cut.
  ''' </summary>
  Private Function GetCurrentCode() As String
    Dim strCode As String
    Dim intIndex As Integer
    Dim lstrCode As String

    strCode = ""

    For intIndex = 1 To 5
      lstrCode = "txtCode" & intIndex.ToString
      If Me.Controls.ContainsKey(lstrCode) = True Then
        With DirectCast(Me.Controls.Item(lstrCode), TELTANORTextBox)
          strCode &= .Text.PadRight(4, " "c)
        End With
      End If
    Next

    Return strCode
  End Function

#End Region 'Form Support Functions

#Region "Control Events"
  ''' <summary>
  ''' Fires only for user changes, because Setdata raises _FormLoading while it sets the value. The
  ''' grid is blanked first so that values from the previous group do not remain under the new
  ''' group's buckets.
  ''' </summary>
  Private Sub cboLeaveGroups_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLeaveGroups.SelectedValueChanged

    If _FormLoading = False Then
      LoadBlankGrid()
      LoadLeaveGroup()
      Dirty = True
    End If
  End Sub


  ''' <summary>
  ''' Writes the editor's text into the cell before validation ends. The work-day columns are
  ''' padded, so "7" is stored as "07". A change to the work calendar code relocks the dependent
  ''' columns and clears any column that becomes locked.
  ''' </summary>
  Private Sub qgrdACBuckets_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdACBuckets.CellValidating
    Dim lobjNumeric As TELTANORMoneyTextBoxEditingControl
    Dim lobjNumbersOnly As TELTANORTextBoxEditingControl
    Dim lstrWorkCal As String

    Try
      'Forcing the final value of the current cell be place inside the cell.
      qgrdACBuckets.EndEdit()

      Select Case e.ColumnIndex
        ' Every column index from _GRD_J to _GRD_J3 is treated as a month column, so the twelve
        ' month columns must stay next to each other in the grid.
        Case _GRD_J To _GRD_J3

          'The monthly indicator is a single character and is kept as entered.
          lobjNumbersOnly = CType(DirectCast(sender, TELTANORGridNET).EditingControl, TELTANORTextBoxEditingControl)
          qgrdACBuckets.SetCellValue(e.ColumnIndex, e.RowIndex, lobjNumbersOnly.Text)
        ' The third work calendar column is handled together with _GRD_WORK_CAL2.
        Case _GRD_WORK_CAL2, _GRD_WORK_CAL3
          lobjNumbersOnly = CType(DirectCast(sender, TELTANORGridNET).EditingControl, TELTANORTextBoxEditingControl)
          qgrdACBuckets.SetCellValue(e.ColumnIndex, e.RowIndex, lobjNumbersOnly.Text.PadLeft(2, "0"c))

        Case _GRD_WORK_CAL

          lstrWorkCal = qgrdACBuckets.Item(_GRD_WORK_CAL_NAME, e.RowIndex).Value.ToString

          Select Case lstrWorkCal
            Case "Y#", "YD"
              qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, e.RowIndex).ReadOnly = False
              qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, e.RowIndex).ReadOnly = True
              qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, e.RowIndex).Value = ""
            Case "YR"
              qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, e.RowIndex).ReadOnly = False
              qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, e.RowIndex).ReadOnly = False
            Case Else
              qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, e.RowIndex).ReadOnly = True
              qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, e.RowIndex).Value = ""
              qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, e.RowIndex).ReadOnly = True
              qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, e.RowIndex).Value = ""
          End Select
      End Select
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' The grid reuses one editing control, so every property that matters is set again each time a
  ''' cell in these columns starts editing.
  ''' </summary>
  Private Sub qgrdACBuckets_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdACBuckets.EditingControlShowing

    ' Select Case uses the first matching case. The Calc FTE, FTE code, roll code, reset rule
    ' and _GRD_WORK_CAL columns get no extra setup.
    Select Case qgrdACBuckets.CurrentCell.ColumnIndex

      Case _GRD_ACCR_RATE, _GRD_PROB_VALUE, _GRD_RESET_VAL
        With TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
          .DisplayZeroWhenEmpty = True
          .DisplayDollarSign = False
          .DisplayCommas = False
          .MoneyPrecision = 2
          .MaxAmount = 999.99
          .AllowNegativeNumbers = False
          ' Six characters fit the largest allowed value "999.99" exactly. The seven-character
          ' limit below fits "9999.99" in the same way.
          .MaxLength = 6
        End With

      Case _GRD_CARRY_OVER, _GRD_MAX_ACCR

        With TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
          .DisplayZeroWhenEmpty = True
          .DisplayDollarSign = False
          .DisplayCommas = False
          .MoneyPrecision = 2
          .MaxAmount = 9999.99
          .AllowNegativeNumbers = False
          .MaxLength = 7
        End With
      Case _GRD_WORK_CAL2, _GRD_WORK_CAL3
        Dim lobjNumsOnly As New TELTANORTextBox
        lobjNumsOnly = TryCast(e.Control, TELTANORTextBox)
        With lobjNumsOnly
          ' Allows at most two digits. CellEndEdit and CellValidating then pad a single digit with
          ' a leading zero.
          .MaxLength = 2
          .ContentSpec = TELTANOREnumerations.TELTANORTextSpec.Numbers_only
        End With
      Case _GRD_CALC_FTE, _GRD_FTE_CODE, _GRD_ROLL_CODE, _GRD_RESET_RULE, _GRD_WORK_CAL

      Case _GRD_J To _GRD_J3
        Dim lobjAll As New TELTANORTextBox
        lobjAll = TryCast(e.Control, TELTANORTextBox)
        With lobjAll
          ' A month flag is one character of any kind.
          .MaxLength = 1
          .ContentSpec = TELTANOREnumerations.TELTANORTextSpec.All
        End With
    End Select

  End Sub

  ''' <summary>
  ''' Normalises a cell after editing, then marks the form dirty. Dirty is set even when the value
  ''' did not actually change.
  ''' </summary>
  Private Sub qgrdACBuckets_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdACBuckets.CellEndEdit
    Dim lintRow As Integer
    Dim lintCol As Integer
    Dim lintValue As Double
    Dim lstrWorkCal As String

    lintRow = e.RowIndex
    lintCol = e.ColumnIndex

    'Complete the postion value.
    Select Case lintCol
      Case _GRD_ACCR_RATE, _GRD_CARRY_OVER, _GRD_MAX_ACCR, _GRD_PROB_VALUE, _GRD_RESET_VAL
        ' A blank amount becomes "0.00". Any other entry is parsed and shown with two decimals, so
        ' "5" becomes "5.00".
        If qgrdACBuckets.Item(lintCol, lintRow).Value.ToString <> "" Then
          lintValue = CDbl(qgrdACBuckets.Item(lintCol, lintRow).Value)
          qgrdACBuckets.Item(lintCol, lintRow).Value = lintValue.ToString("N2")
        Else
          qgrdACBuckets.Item(lintCol, lintRow).Value = "0.00"
        End If
      ' Repeats the work calendar lock rules here so that the lock state is right even when only
      ' the end-edit event follows a change.
      Case _GRD_WORK_CAL

        lstrWorkCal = qgrdACBuckets.Item(_GRD_WORK_CAL_NAME, lintRow).Value.ToString

        Select Case lstrWorkCal
          Case "Y#", "YD"
            qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, lintRow).ReadOnly = False
            qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, lintRow).ReadOnly = True
            qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, lintRow).Value = ""
          Case "YR"
            qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, lintRow).ReadOnly = False
            qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, lintRow).ReadOnly = False
          Case Else
            qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, lintRow).ReadOnly = True
            qgrdACBuckets.Item(_GRD_WORK_CAL2_NAME, lintRow).Value = ""
            qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, lintRow).ReadOnly = True
            qgrdACBuckets.Item(_GRD_WORK_CAL3_NAME, lintRow).Value = ""
        End Select

      Case _GRD_CALC_FTE, _GRD_FTE_CODE, _GRD_ROLL_CODE, _GRD_RESET_RULE

      Case _GRD_WORK_CAL2, _GRD_WORK_CAL3
        ' A blank work-day cell is left blank, so a locked column stays empty instead of showing
        ' "00".
        If qgrdACBuckets.Item(lintCol, lintRow).Value.ToString <> "" Then
          qgrdACBuckets.Item(lintCol, lintRow).Value = qgrdACBuckets.Item(lintCol, lintRow).Value.ToString.PadLeft(2, "0"c)
        End If
    End Select

    ' To force the grid to validate the information.
    qgrdACBuckets.EndEdit()

    Dirty = True

  End Sub

#End Region

  ''' <summary>
  ''' Requests the selected leave group record from the server and parses it into _LeaveGroupRec,
  ''' then applies it through ProcessLeaveGroup. The return value is always an empty string.
  ''' </summary>
  Private Function LoadLeaveGroup() As String
    Dim lintLength As Integer
    Dim GRCObject As GlobalServerCalls.RecordCall

    Try

      GRCObject = New GlobalServerCalls.RecordCall
      _LeaveGroupRec = New PERPAY.M_ABT_LV_GROUP

      With GRCObject
        .District = TELTANORClass.UserDiNo
        .FY = TELTANORClass.UserYear
        ' The record key is the user's district followed directly by the selected leave group
        ' value.
        .MFKey = .District & cboLeaveGroups.SelectedValue.ToString
        .MFID = "LG  "
        .RC_AdditionalData = ""
      End With

      ' Only return code "03" is treated as a record read. Any other code shows a message.
      Select Case GlobalServerCalls.CallForMasterfileRecord(GRCObject, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
        Case "03"
          Try

            lintLength = PERPAY.M_ABT_LV_GROUP.GetSize(EntryPoint._MySocketProxy.ServerDataType)

            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
              ' For QDBI servers the record read is 22 characters shorter than
              ' GetSize reports.
              lintLength -= 22
            End If

            _LeaveGroupRec = New PERPAY.M_ABT_LV_GROUP
            ' If the returned record is shorter than lintLength, Substring throws. The record is
            ' then set to Nothing, so ProcessLeaveGroup is skipped.
            _LeaveGroupRec = _LeaveGroupRec.FromString(GlobalServerCalls._LastMFRecord.Substring(0, lintLength), EntryPoint._MySocketProxy.ServerDataType)
          Catch ex As Exception
            _LeaveGroupRec = Nothing
            DisplayMessage("Leave group record could not be read")
          End Try
        Case "04"
          DisplayMessage("Server did not respond")
        Case Else
          DisplayMessage("Server did not respond")
      End Select

      ' On a code other than "03", the empty record created above is still present and is
      ' processed.
      If Not IsNothing(_LeaveGroupRec) Then
        ProcessLeaveGroup()
      End If

    Catch ex As Exception
    End Try

    Return ""

  End Function


  ''' <summary>
  ''' Builds two service-year tables from the 12 slots of the leave group. _ServiceYears1 feeds
  ''' cboServiceYears and lblServiceYearDesc. _ServiceYears2 feeds the copy combo and starts with a
  ''' blank row.
  ''' </summary>
  Private Function ProcessLeaveGroup() As String
    Dim lintY As Integer
    Dim lintZ As Integer
    Dim lint As Integer
    Dim lrowNewData As DataRow
    Dim lintCount As Integer

    lintCount = 0

    lblHoursDay.Text = "Hours/Day: " & _LeaveGroupRec.LvgHrsPerDay
    ' Only the first character of the flag is checked. "H" means hours, and anything else means
    ' days.
    lblAcrual.Text = "Acrual is in " & IIf(Mid(_LeaveGroupRec.LvgHrsDysFlag, 1, 1) = "H", "Hours", "Days").ToString

    With _ServiceYears1
      .Rows.Clear()

      'Add the first item
      _ServiceYears2.Rows.Clear()
      ' The blank first row lets the copy combo start with no source chosen.
      ' cboServiceYearsCopy_SelectedValueChanged ignores an empty value.
      lrowNewData = _ServiceYears2.NewRow()
      lrowNewData("Value") = ""
      lrowNewData("Description") = ""
      _ServiceYears2.Rows.Add(lrowNewData)

      'Now go through bucket
      For lintY = 1 To 12
        'Look if there is data
        If Trim(_LeaveGroupRec.LvgSyCode(lintY - 1)) <> Nothing Then

          ' A code containing "#" is split into numbered bands. The numbers "00", "01" and so on
          ' continue across every "#" slot, because lintCount is never reset.
          If InStr(1, _LeaveGroupRec.LvgSyCode(lintY - 1), "#") Then 'consecutive years
            ' load 
            lintZ = CInt(Mid(_LeaveGroupRec.LvgSyCode(lintY - 1), 2, 1)) 'Gets the # for the consecutive years
            If lintZ = 0 Then lintZ = 10

            ' For example, From 1, To 20 and "#5" give 1-5, 6-10, 11-15 and 16-20. The count is
            ' rounded up, so a 13-year span with width 5 gives three bands, and the last band ends
            ' at To.
            For lint = 0 To CInt(Math.Ceiling((_LeaveGroupRec.LvgSyTo(lintY - 1) - _LeaveGroupRec.LvgSyFrom(lintY - 1) + 1) / lintZ)) - 1

              lrowNewData = .NewRow()
              lrowNewData("Value") = lintCount.ToString.PadLeft(2, "0"c)
              lrowNewData("Description") = lintCount.ToString.PadLeft(2, "0"c)
              lrowNewData("Label") = _LeaveGroupRec.LvgSyFrom(lintY - 1) + (lint * lintZ) & " - " & Math.Min(_LeaveGroupRec.LvgSyFrom(lintY - 1) + ((lint + 1) * lintZ) - 1, _LeaveGroupRec.LvgSyTo(lintY - 1))
              .Rows.Add(lrowNewData)

              lrowNewData = _ServiceYears2.NewRow()
              lrowNewData("Value") = lintCount.ToString.PadLeft(2, "0"c)
              lrowNewData("Description") = lintCount.ToString.PadLeft(2, "0"c) & " (" & _LeaveGroupRec.LvgSyFrom(lintY - 1) + (lint * lintZ) & " - " & Math.Min(_LeaveGroupRec.LvgSyFrom(lintY - 1) + ((lint + 1) * lintZ) - 1, _LeaveGroupRec.LvgSyTo(lintY - 1)) & ")"
              _ServiceYears2.Rows.Add(lrowNewData)

              lintCount += 1
            Next

          Else

            ' A code without "#" becomes a single entry. The code itself is the value, and the
            ' label shows the from and to years.
            lrowNewData = .NewRow()
            lrowNewData("Value") = _LeaveGroupRec.LvgSyCode(lintY - 1)
            lrowNewData("Description") = _LeaveGroupRec.LvgSyCode(lintY - 1)
            lrowNewData("Label") = _LeaveGroupRec.LvgSyFrom(lintY - 1) & " - " & _LeaveGroupRec.LvgSyTo(lintY - 1)
            .Rows.Add(lrowNewData)


            lrowNewData = _ServiceYears2.NewRow()
            lrowNewData("Value") = _LeaveGroupRec.LvgSyCode(lintY - 1)
            lrowNewData("Description") = _LeaveGroupRec.LvgSyCode(lintY - 1) & " (" & _LeaveGroupRec.LvgSyFrom(lintY - 1) & " - " & _LeaveGroupRec.LvgSyTo(lintY - 1) & ")"
            _ServiceYears2.Rows.Add(lrowNewData)
          End If
        End If
      Next
    End With

    With cboServiceYears
      ' Clearing the data source before assigning it again makes the combo rebuild its list from
      ' the tables that were just refilled.
      .DataSource = Nothing
      .DataSource = _ServiceYears1
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With

    With lblServiceYearDesc
      .DataBindings.Clear()
      ' The label is bound to the current row of _ServiceYears1, so it shows the year range of
      ' whatever service year is selected.
      .DataBindings.Add("Text", _ServiceYears1, "Label")
    End With

    'reload second cbo control
    With cboServiceYearsCopy
      .DataSource = Nothing
      .DataSource = _ServiceYears2
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With

    'When selecting another rule all the info should be cleared out to avoid mistakes
    For lint = 0 To 9
      ' Bucket cells show the one-based bucket number, a dash, and the bucket name, for example "3
      ' - " followed by the name.
      qgrdACBuckets.Item(_GRD_BUCKET_NAME, lint).Value = (lint + 1).ToString & " - " & _LeaveGroupRec.LvgBucketName(lint)

      'If the bucket name is empty then do blank out the row and lock it
      If Trim(_LeaveGroupRec.LvgBucketName(lint)) = "" Then
        qgrdACBuckets.Rows(lint).ReadOnly = True
        For lintY = _GRD_J To _GRD_J3
          qgrdACBuckets.Item(lintY, lint).Value = ""
        Next
      End If
    Next

    Return ""

  End Function

  ''' <summary>
  ''' Ignores Nothing, the blank first row, and the "System.Data.DataRowView" text that the combo
  ''' reports while its data source is being bound. It sets _boofromCopy, which Setdata checks so
  ''' that it leaves the selectors unchanged.
  ''' </summary>
  Private Sub cboServiceYearsCopy_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboServiceYearsCopy.SelectedValueChanged
    If Not cboServiceYearsCopy.SelectedValue Is Nothing AndAlso cboServiceYearsCopy.SelectedValue.ToString <> "" AndAlso cboServiceYearsCopy.SelectedValue.ToString <> "System.Data.DataRowView" Then
      _boofromCopy = True
      GetComplicatedMasterFileRecord()
    End If

  End Sub

End Class
