' Moves tax-rate rows between the qgDetails grid and a TXCASTRH record, checks them, and tracks
' whether the screen differs from the loaded record. FillcastrhTable calls initTT23Structure to
' size every per-row array to the grid. It then stores each row's dates as CCYYMMDD values and
' each rate cell as a fraction of the typed percentage. VerifyTaxTable validates that filled
' record and gathers all problems into one message string, using GetColHeader to name the
' offending columns. CheckDirties compares the grid back against the TXCASTRH field by multiplying
' stored rates by 100, so it depends on the same scaling FillcastrhTable applies. SetSecurity
' mirrors the main form's permissions onto the toolbar, and DoesTT23Exist asks the server whether
' a record exists for an effective date.
Partial Public Class frmTT23MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Builds a record from whatever is on screen without throwing for bad cell text. Text in a
    ''' rate cell adds a row-numbered note to msg and stores 0. An unparsable or empty date leaves
    ''' that element at the default initTT23Structure gave it. msg is appended to rather than
    ''' cleared, so callers should pass it empty.
    ''' </summary>
    Private Function FillcastrhTable(Optional ByRef msg As String = "") As TELTANORSystem.Databases.PERPAY.TXCASTRH
        Dim RowCount As Integer = qgDetails.Rows.Count
        Dim _diTemp As Double
        Dim _colDate As Date
        Dim result As TELTANORSystem.Databases.PERPAY.TXCASTRH = New TELTANORSystem.Databases.PERPAY.TXCASTRH
        ' Must run before the loop, because it sizes every per-row array to the grid's row count;
        ' that keeps index i below always in range.
        initTT23Structure(result)
        result.TxcastrhDesc = qtbTxcastrhDesc.Text.Trim
        ' The picker's value is stored as is; a zero effective date is caught later by
        ' VerifyTaxTable rather than here.
        result.TxcastrhEffDate = qdpTxcastrhEffDate.DateOnScreen
        For i = 0 To RowCount - 1
            '------------------ DATES
            _colDate = Nothing
            ' The cell's text goes through Date.TryParse, so any format the current culture reads
            ' is accepted. A failed parse skips the assignment and the row keeps its default date.
            If qgDetails.Rows(i).Cells("TxcastrhServBeg").Value IsNot Nothing AndAlso Date.TryParse(qgDetails.Rows(i).Cells("TxcastrhServBeg").Value.ToString, _colDate) Then
                result.TxcastrhServBeg(i) = getCCYYMMDDStringFromDate(_colDate)
            End If
            '------------------ DATES
            _colDate = Nothing
            If qgDetails.Rows(i).Cells("TxcastrhServEnd").Value IsNot Nothing AndAlso Date.TryParse(qgDetails.Rows(i).Cells("TxcastrhServEnd").Value.ToString, _colDate) Then
                result.TxcastrhServEnd(i) = getCCYYMMDDStringFromDate(_colDate)
            End If
            _diTemp = 0.0#
            Dim _contentType As Integer
            Dim sColVal As String = ""
            Dim sColName As String = ""
            ' Starts at column 2, so the first two grid columns are never read here. Every later
            ' column is classified and scaled, but only one whose Name matches a case below is
            ' stored.
            For n = 2 To qgDetails.Columns.Count - 1
                sColVal = ""
                sColName = qgDetails.Columns(n).Name
                ' GetCellContentType reports what the cell holds and fills sColVal with the text
                ' to parse; only the CNUMBER case can yield a non-zero value.
                _contentType = GetCellContentType(i, sColName, sColVal)
                Select Case _contentType
                    Case CNULLOREMPTY
                        _diTemp = 0.0#
                    Case CTEXT
                        msg += "row " + (i + 1).ToString + ": Alpha character in " + GetColHeader(sColName) + " field.  "
                        _diTemp = 0.0#
                    Case CNUMBER
                        ' If TryParse fails, it sets _diTemp to 0, so the row then stores zero for
                        ' this column.
                        Double.TryParse(sColVal, _diTemp)
                    Case CINVALIDPARMS
                        _diTemp = 0.0#
                End Select
                ' LOOK AT THE BASIC STRING BEING PASSED: IF DIDN'T THROW AN ARG EXCEPTION, IF COULD BE CONVERTED TO A DOUBLE, A DOUBLE WAS PASSED TO THE FUNCTION
                _diTemp = Fix(CDec(_diTemp) * 10000) / 1000000          'put everything into 6
                ' Matching is on the grid column's Name, not its header text, so a column whose
                ' Name matches no case is scaled and then discarded.
                Select Case sColName        ' must be strongly named with the field names
                    Case "TxcastrhEeRate"
                        result.TxcastrhEeRate(i) = _diTemp
                    Case "TxcastrhErRate"
                        result.TxcastrhErRate(i) = _diTemp
                    Case "TxcastrhRwErRate"
                        result.TxcastrhRwErRate(i) = _diTemp
                    Case "TxcastrhEoErRate"
                        result.TxcastrhEoErRate(i) = _diTemp
                    Case "TxcastrhDbsEeRate"
                        result.TxcastrhDbsEeRate(i) = _diTemp
                    Case "TxcastrhDbsErRate"
                        result.TxcastrhDbsErRate(i) = _diTemp
                    Case "TxcastrhNewEeRate"
                        result.TxcastrhNewEeRate(i) = _diTemp
                    Case "TxcastrhNewErRate"
                        result.TxcastrhNewErRate(i) = _diTemp
                    Case "TxcastrhNewRwErRate"
                        result.TxcastrhNewRwErRate(i) = _diTemp
                    Case "TxcastrhNewEoErRate"
                        result.TxcastrhNewEoErRate(i) = _diTemp
                    Case "TxcastrhNewDbsEeRate"
                        result.TxcastrhNewDbsEeRate(i) = _diTemp
                    Case "TxcastrhNewDbsErRate"
                        result.TxcastrhNewDbsErRate(i) = _diTemp
                    Case "TxcastrhRfuRate1"
                        result.TxcastrhRfuRate1(i) = _diTemp
                    Case "TxcastrhRfuRate2"
                        result.TxcastrhRfuRate2(i) = _diTemp
                    Case "TxcastrhRfuRate3"
                        result.TxcastrhRfuRate3(i) = _diTemp
                    Case "TxcastrhRfuRate4"
                        result.TxcastrhRfuRate4(i) = _diTemp
                End Select        ' setting result.  all the fields according to the col
            Next
        Next
        Return result
    End Function
    ''' <summary>
    ''' True when the server returns a TXCASTRH for this effective date under the user's year. A
    ''' result whose effective date is zero is taken to mean no record exists.
    ''' </summary>
    Private Function DoesTT23Exist(ByVal EffDate As Date) As Boolean ' one of the group for the specific effective date from the screen
        Return Not isZeroDate(GlobalServerCalls.CallForTXCASTRHTable("00", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffDate)).TxcastrhEffDate)
    End Function
    ''' <summary>
    ''' Each permission holds if the matching main-form menu item is enabled or the main form's
    ''' pnlHidden is visible. The toolbar buttons simply mirror the three flags.
    ''' </summary>
    Private Sub SetSecurity()
        _CanChange = (EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanAdd = (EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanDelete = (EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)

        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub
    ''' <summary>
    ''' Sets Dirty by comparing the screen with the loaded TXCASTRH and stops at the first
    ''' difference. View mode is never dirty and Add mode always is. Otherwise, a missing stored
    ''' effective date, a changed description, or any per-row date or rate difference marks the form
    ''' dirty.
    ''' </summary>
    Private Sub CheckDirties()         ' nothing is screen only but qdpTxcastrhEffDate so it doesn't count
        Try
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.qdfmView Then
                If Dirty Then
                    Dirty = False
                End If
                Exit Sub
            End If
            If Me.Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.qdfmAdd Then
                Dirty = True
                Exit Sub
            End If
            ' A loaded record without an effective date is treated as unsaved, so the fields are
            ' not compared at all.
            If isZeroDate(TXCASTRH.TxcastrhEffDate) Then
                Dirty = True
                Exit Sub
            End If

            If qtbTxcastrhDesc.Text.Trim <> TXCASTRH.TxcastrhDesc.Trim Then
                Dirty = True
                Exit Sub
            End If
            Dim _tempDate As Date
            Dim _tempTXCASTRHDate As Date
            ' Rows are walked by grid count while the TXCASTRH arrays are read at the same index.
            ' A grid with more rows than the stored arrays throws, and the Catch below counts that
            ' as dirty.
            For i = 0 To qgDetails.Rows.Count - 1
                ' If the cell text does not parse, TryParse sets _tempDate to Date.MinValue. That
                ' counts as a change unless the stored value converts to the same date.
                Date.TryParse(qgDetails.Rows(i).Cells("TxcastrhServBeg").Value.ToString, _tempDate)
                _tempTXCASTRHDate = getDateFromCCYYMMDDString(TXCASTRH.TxcastrhServBeg(i).ToString)
                If _tempDate <> _tempTXCASTRHDate Then
                    Dirty = True
                    Exit Sub
                End If
                Date.TryParse(qgDetails.Rows(i).Cells("TxcastrhServEnd").Value.ToString, _tempDate)
                _tempTXCASTRHDate = getDateFromCCYYMMDDString(TXCASTRH.TxcastrhServEnd(i).ToString)
                If _tempDate <> _tempTXCASTRHDate Then
                    Dirty = True
                    Exit Sub
                End If
                ' The leading "0" makes an empty cell read as 0 and makes "6.2" read as "06.2",
                ' which is 6.2. The stored fraction times 100 restores the screen percentage, so a
                ' stored 0.062 compares as 6.2. An entry like "-1" becomes "0-1", fails conversion
                ' and is caught as a change, as is a cell whose Value is Nothing.
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhEeRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhEeRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhRwErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhRwErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhEoErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhEoErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhDbsEeRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhDbsEeRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhDbsErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhDbsErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewEeRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewEeRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewRwErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewRwErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewEoErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewEoErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewDbsEeRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewDbsEeRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhNewDbsErRate").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhNewDbsErRate(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhRfuRate1").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhRfuRate1(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhRfuRate2").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhRfuRate2(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhRfuRate3").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhRfuRate3(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
                If CType("0" + qgDetails.Rows(i).Cells("TxcastrhRfuRate4").Value.ToString, Decimal) <> CType(TXCASTRH.TxcastrhRfuRate4(i), Decimal) * 100 Then
                    Dirty = True
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            ' a value that cannot be compared counts as a change
            Dirty = True
            Exit Sub
        End Try
        ' Reached only when every compared field matched.
        Dirty = False
    End Sub

    ''' <summary>
    ''' Resets the header fields and re-creates every per-row array with one element per grid row,
    ''' so all dates and rates start at their default values. With no grid rows, each array is
    ''' empty. Earlier contents are dropped rather than kept.
    ''' </summary>
    Private Sub initTT23Structure(ByRef TT23 As TELTANORSystem.Databases.PERPAY.TXCASTRH)
        Dim RowCount As Integer = qgDetails.Rows.Count
        TT23.TxcastrhAuditDate = nulldate
        TT23.TxcastrhAuditId = ""
        TT23.TxcastrhEffDate = nulldate
        TT23.TxcastrhDesc = ""
        TT23.TxcastrhRfu = ""
        ReDim TT23.TxcastrhServBeg(RowCount - 1)
        ReDim TT23.TxcastrhServEnd(RowCount - 1)
        ReDim TT23.TxcastrhDbsEeRate(RowCount - 1)
        ReDim TT23.TxcastrhDbsErRate(RowCount - 1)
        ReDim TT23.TxcastrhEeRate(RowCount - 1)
        ReDim TT23.TxcastrhEoErRate(RowCount - 1)
        ReDim TT23.TxcastrhErRate(RowCount - 1)
        ReDim TT23.TxcastrhNewDbsEeRate(RowCount - 1)
        ReDim TT23.TxcastrhNewDbsErRate(RowCount - 1)
        ReDim TT23.TxcastrhNewEeRate(RowCount - 1)
        ReDim TT23.TxcastrhNewEoErRate(RowCount - 1)
        ReDim TT23.TxcastrhNewErRate(RowCount - 1)
        ReDim TT23.TxcastrhNewRwErRate(RowCount - 1)
        ReDim TT23.TxcastrhRfuRate1(RowCount - 1)
        ReDim TT23.TxcastrhRfuRate2(RowCount - 1)
        ReDim TT23.TxcastrhRfuRate3(RowCount - 1)
        ReDim TT23.TxcastrhRfuRate4(RowCount - 1)
        ReDim TT23.TxcastrhRwErRate(RowCount - 1)
    End Sub

    ''' <summary>
    ''' Returns True only when no problem was found. msg receives every problem, one per line,
    ''' starting with the cell-content notes from FillcastrhTable. Rates are checked as the scaled
    ''' fractions in the filled record, not as typed.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sbMsg As New System.Text.StringBuilder
        Dim dMsg As String = ""
        Dim filledTable As TELTANORSystem.Databases.PERPAY.TXCASTRH = FillcastrhTable(dMsg)
        If dMsg <> "" Then
            sbMsg.AppendLine(dMsg)
        End If
        ' FillcastrhTable copies the date picker's value without checking it, so this is where a
        ' missing effective date is reported.
        If isZeroDate(filledTable.TxcastrhEffDate) Then
            sbMsg.AppendLine("An effective date must be entered")
        End If
        For i = 0 To _ROWCOUNT - 1
            ' A row with both dates zero is treated as unused and skipped entirely, so its rates
            ' are never range-checked even if some were entered.
            If filledTable.TxcastrhServBeg(i) <> 0 OrElse filledTable.TxcastrhServEnd(i) <> 0 Then ' if one represents data
                ' if one is not zero, both should be valid dates and end>=start
                If filledTable.TxcastrhServBeg(i) > 0 AndAlso filledTable.TxcastrhServEnd(i) > 0 Then
                    ' CCYYMMDD values compare in calendar order because the year, month and day
                    ' occupy ever less significant digits.
                    If filledTable.TxcastrhServBeg(i) > filledTable.TxcastrhServEnd(i) Then
                        sbMsg.AppendLine("Row " + (i + 1).ToString + ": The End date cannot be earlier than the Begin Date")
                    End If
                ElseIf filledTable.TxcastrhServBeg(i) = 0 AndAlso filledTable.TxcastrhServEnd(i) > 0 Then
                    ' Exactly one date present is rejected in either direction, with the same
                    ' message for both cases.
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": invalid date range")
                ElseIf filledTable.TxcastrhServBeg(i) > 0 AndAlso filledTable.TxcastrhServEnd(i) = 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": invalid date range")
                End If
                ' test for a valid number (can't be bigger than the variable size), even if weonly have one char. This indicates an empty control, not a zero
                If CType(filledTable.TxcastrhEeRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhEeRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhEeRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhRwErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhRwErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhRwErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhEoErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhEoErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhEoErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhDbsEeRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhDbsEeRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhDbsEeRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhDbsErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhDbsErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhDbsErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewEeRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewEeRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewEeRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewRwErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewRwErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewRwErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewEoErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewEoErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewEoErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewDbsEeRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewDbsEeRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewDbsEeRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhNewDbsErRate(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhNewDbsErRate(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhNewDbsErRate") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhRfuRate1(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhRfuRate1(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhRfuRate1") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhRfuRate2(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhRfuRate2(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhRfuRate2") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhRfuRate3(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhRfuRate3(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhRfuRate3") + "' is out of range")
                End If
                If CType(filledTable.TxcastrhRfuRate4(i), Double) > MAX_RATE OrElse CType(filledTable.TxcastrhRfuRate4(i), Double) < 0 Then
                    sbMsg.AppendLine("Row " + (i + 1).ToString + ": '" + GetColHeader("TxcastrhRfuRate4") + "' is out of range")
                End If
            End If
        Next
        msg = sbMsg.ToString
        Return sbMsg.Length = 0 ' if we made a bad effdate or row(s) this will be > 0
    End Function
    ''' <summary>
    ''' Looks up a grid column by Name for use in messages. Any exception during the lookup yields
    ''' an empty string, so the message still builds with a blank field name.
    ''' </summary>
    Private Function GetColHeader(ByVal FieldName As String) As String
        Dim _ColHeader As String = ""
        Try
            _ColHeader = qgDetails.Columns(FieldName).HeaderText
        Catch ex As Exception
            '' FieldName did not exist
        End Try
        Return _ColHeader
    End Function

End Class
