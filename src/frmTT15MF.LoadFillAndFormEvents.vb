' Moves one Utah withholding record (txsit45) between the record and the form's controls.
' LoadUtahStateTaxTables first dumps the record to a diagnostic text box. It then writes the
' header fields, two ten-row rate grids (array slots 0–9 for single, 10–19 for married) and the
' page-four fields, scaling rates by 100 for display. FillUtahStateTaxTable reads the same
' controls back into a fresh record built by InitTT15Structure, dividing those rates by 100 again.
' The load handler must run BuildDT before any load, and the navigation buttons follow Mode and
' the main form's row position.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports System.Text

Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Any exception inside the Try stops filling at that point and is dropped, but
    ''' EnableDisableFields still runs afterwards, so the navigation buttons match Mode even after a
    ''' failed load.
    ''' </summary>
    Private Sub LoadUtahStateTaxTables()
        Try
            ' Runs before the arrays below are allocated, which is why that dump checks each array
            ' for Nothing itself.
            LoadUtahStateTaxTablesToTextBox()

            With txsit45
                ' A missing array is replaced with a 31-element zeroed array, so the index reads
                ' up to 19 further down cannot fail on an empty record.
                If .Txsit45NotOver Is Nothing Then
                    _txsit45.Txsit45NotOver = New Double(30) {}
                End If
                If .Txsit45TaxBase Is Nothing Then
                    _txsit45.Txsit45TaxBase = New Double(30) {}
                End If
                If .Txsit45TaxPct Is Nothing Then
                    _txsit45.Txsit45TaxPct = New Double(30) {}
                End If
                If .Txsit45Over Is Nothing Then
                    _txsit45.Txsit45Over = New Double(30) {}
                End If
                If .Txsit45MStat Is Nothing Then
                    _txsit45.Txsit45MStat = New String(30) {}
                End If
                qtbTxsit45Comment.Text = txsit45.Txsit45Comment
                ' In Add mode the date picker keeps whatever value it had; Add is also the only
                ' mode in which frmTT15MF_Load leaves it enabled.
                If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                    qdpTxsit45EffDate.Value = txsit45.Txsit45EffDate
                End If
                ' The rate is stored as a fraction and shown as a percent: 0.0495 displays as
                ' 4.95, and FillUtahStateTaxTable multiplies by 0.01 to reverse it.
                qtxtSupRate.ClipText = (txsit45.Txsit45SupRate * 100).ToString("N2")
                qtxtSingleAmountPerAllowance.ClipText = txsit45.Txsit45WhSingle.ToString("N2")
                qtxtMarriedAmountPerAllowance.ClipText = txsit45.Txsit45WhMarried.ToString("N2")
                With _UtahSingleRates

                    ' As in ClearForm: the grids leave their current cells before their rows go.
                    qgrdSingle.CurrentCell = Nothing
                    qgrdMarried.CurrentCell = Nothing
                    .Rows.Clear()
                    Dim dr As DataRow
                    dr = _UtahSingleRates.NewRow()
                    ' Row 0 gets values when Over(0) or NotOver(0) is nonzero; otherwise an empty
                    ' row is still added, so the grid always has ten rows, which
                    ' FillUtahStateTaxTable relies on when it reads rows 0 to 9.
                    If txsit45.Txsit45Over(0) <> 0 OrElse txsit45.Txsit45Over(0) <> 0 OrElse txsit45.Txsit45NotOver(0) <> 0 Then
                        dr(_GRD_NAME_LOW) = txsit45.Txsit45Over(0)
                        dr(_GRD_NAME_HIGH) = txsit45.Txsit45NotOver(0)
                        dr(_GRD_NAME_WITHHOLDING) = txsit45.Txsit45TaxBase(0).ToString("N2")
                        dr(_GRD_NAME_PERCENT) = (txsit45.Txsit45TaxPct(0) * 100).ToString("N2")
                        dr(_GRD_NAME_MSTAT) = txsit45.Txsit45MStat(0)
                    End If
                    .Rows.Add(dr)
                    For i As Integer = 1 To 9
                        dr = _UtahSingleRates.NewRow()
                        ' For rows 1 to 9 only a nonzero Over decides; a row whose Over is zero is
                        ' added blank even if its NotOver is set.
                        If txsit45.Txsit45Over(i) <> 0 OrElse txsit45.Txsit45Over(i) <> 0 Then
                            dr(_GRD_NAME_LOW) = txsit45.Txsit45Over(i)
                            dr(_GRD_NAME_HIGH) = txsit45.Txsit45NotOver(i)
                            dr(_GRD_NAME_WITHHOLDING) = txsit45.Txsit45TaxBase(i).ToString("N2")
                            dr(_GRD_NAME_PERCENT) = (txsit45.Txsit45TaxPct(i) * 100).ToString("N2")
                            dr(_GRD_NAME_MSTAT) = txsit45.Txsit45MStat(i)
                        End If
                        .Rows.Add(dr)
                    Next i
                End With
                With _UtahMarriedRates
                    ' Married rows come from array slots 10 to 19 and fill grid rows 0 to 9,
                    ' matching the offset of 10 that FillUtahStateTaxTable subtracts.
                    .Rows.Clear()
                    Dim dr As DataRow
                    dr = _UtahMarriedRates.NewRow()
                    ' Same blank-row rule as the single table: slot 10 also counts NotOver, while
                    ' slots 11 to 19 count only Over.
                    If txsit45.Txsit45Over(10) <> 0 OrElse txsit45.Txsit45Over(10) <> 0 OrElse txsit45.Txsit45NotOver(10) <> 0 Then
                        dr(_GRD_NAME_LOW) = txsit45.Txsit45Over(10)
                        dr(_GRD_NAME_HIGH) = txsit45.Txsit45NotOver(10)
                        dr(_GRD_NAME_WITHHOLDING) = txsit45.Txsit45TaxBase(10).ToString("N2")
                        dr(_GRD_NAME_PERCENT) = (txsit45.Txsit45TaxPct(10) * 100).ToString("N2")
                        dr(_GRD_NAME_MSTAT) = txsit45.Txsit45MStat(10)
                    End If
                    .Rows.Add(dr)
                    For i As Integer = 11 To 19
                        dr = _UtahMarriedRates.NewRow()
                        If txsit45.Txsit45Over(i) <> 0 OrElse txsit45.Txsit45Over(i) <> 0 Then
                            dr(_GRD_NAME_LOW) = txsit45.Txsit45Over(i)
                            dr(_GRD_NAME_HIGH) = txsit45.Txsit45NotOver(i)
                            dr(_GRD_NAME_WITHHOLDING) = txsit45.Txsit45TaxBase(i).ToString("N2")
                            dr(_GRD_NAME_PERCENT) = (txsit45.Txsit45TaxPct(i) * 100).ToString("N2")
                            dr(_GRD_NAME_MSTAT) = txsit45.Txsit45MStat(i)
                        End If
                        .Rows.Add(dr)
                    Next i
                End With

                qtxtPage4Valid.Text = .Txsit4505SegValid
                qtxtPage4SingleBaseAllowance.Text = .Txsit4505SWhBase.ToString("N2")
                ' Base tax and credit factor are fractions shown as percents with four decimals,
                ' so 0.0495 becomes 4.9500; the other page-four amounts are shown as stored, with
                ' two decimals.
                qtxtPage4SingleBaseTax.Text = (.Txsit4505SBaseTax * 100).ToString("N4")
                qtxtPage4SingleCreditFactor.Text = (.Txsit4505SCrFactor * 100).ToString("N4")
                qtxtPage4SingleCreditWage.Text = .Txsit4505SCrWageBase.ToString("N2")
                qtxtPage4SingleWithholding.Text = .Txsit4505SWh.ToString("N2")
                qtxtPage4MarriedBaseAllowance.Text = .Txsit4505MWhBase.ToString("N2")
                qtxtPage4MarriedBaseTax.Text = (.Txsit4505MBaseTax * 100).ToString("N4")
                qtxtPage4MarriedCreditFactor.Text = (.Txsit4505MCrFactor * 100).ToString("N4")
                qtxtPage4MarriedCreditWage.Text = .Txsit4505MCrWageBase.ToString("N2")
                qtxtPage4MarriedWithholding.Text = .Txsit4505MWh.ToString("N2")

            End With

        Catch ex As Exception
        End Try

        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Add mode disables all four navigation pairs. Update and read-only modes disable First and
    ''' Previous on the main form's first row, and Next and Last on its last row. Any other mode
    ''' leaves the buttons as they are.
    ''' </summary>
    Private Sub EnableDisableFields()

        Try
            Select Case Mode
                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE 'Disable Fields

                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False


                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False

                    mnuNext.Enabled = False
                    tsbNext.Enabled = False

                    mnuLast.Enabled = False
                    tsbLast.Enabled = False

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.UPDATE_MODE
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow


                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow

                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow

                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow

                Case TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.READ_ONLY_MODE
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow


                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow

                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow

                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes a name = value line for each header field and each array element into TextBox1, which
    ''' frmTT15MF_Load shows only when the main form's hidden panel is visible. Rates here are the
    ''' raw stored fractions, not the percents shown elsewhere.
    ''' </summary>
    Private Sub LoadUtahStateTaxTablesToTextBox()
        Dim tempString As New StringBuilder

        tempString.AppendLine("Txsit45AuditDate = " + modGlobal.FormatTELTANORDate(txsit45.Txsit45AuditDate))
        tempString.AppendLine("Txsit45AuditId = " + txsit45.Txsit45AuditId)
        tempString.AppendLine("Txsit45EffDate = " + modGlobal.FormatTELTANORDate(txsit45.Txsit45EffDate))
        tempString.AppendLine("Txsit45Comment = " + txsit45.Txsit45Comment)

        tempString.AppendLine("Me.qtxtSupRate = " + txsit45.Txsit45SupRate.ToString())
        tempString.AppendLine("Me.Txsit45WhSingle = " + txsit45.Txsit45WhSingle.ToString())
        tempString.AppendLine("Me.Txsit45WhMarried = " + txsit45.Txsit45WhMarried.ToString())

        If Not txsit45.Txsit45MStat Is Nothing Then
            For i As Integer = 0 To txsit45.Txsit45MStat.Length - 1
                tempString.AppendLine("txsit45MStat(" + i.ToString + ") = " + txsit45.Txsit45MStat(i))
            Next
        End If

        If Not txsit45.Txsit45NotOver Is Nothing Then
            For i As Integer = 0 To txsit45.Txsit45NotOver.Length - 1
                tempString.AppendLine("txsit45NotOver(" + i.ToString + ") = " + txsit45.Txsit45NotOver(i).ToString())
            Next
        End If

        If Not txsit45.Txsit45Over Is Nothing Then
            For i As Integer = 0 To txsit45.Txsit45Over.Length - 1
                tempString.AppendLine("txsit45Over(" + i.ToString + ") = " + txsit45.Txsit45Over(i).ToString())
            Next
        End If

        If Not txsit45.Txsit45TaxBase Is Nothing Then
            For i As Integer = 0 To txsit45.Txsit45TaxBase.Length - 1
                tempString.AppendLine("txsit45TaxBase(" + i.ToString + ") = " + txsit45.Txsit45TaxBase(i).ToString())
            Next
        End If

        If Not txsit45.Txsit45TaxPct Is Nothing Then
            For i As Integer = 0 To txsit45.Txsit45TaxPct.Length - 1
                tempString.AppendLine("txsit45TaxPct(" + i.ToString + ") = " + txsit45.Txsit45TaxPct(i).ToString())
            Next
        End If


        TextBox1.Text = tempString.ToString


    End Sub

    ''' <summary>
    ''' Builds a new record from the controls rather than editing txsit45. Audit fields stay at
    ''' InitTT15Structure's blanks, and slots 20 to 29 keep zeros and MStat "H" because no grid maps
    ''' to them. If a conversion throws, the remaining fields keep those defaults and the partly
    ''' filled record is still returned.
    ''' </summary>
    Private Function FillUtahStateTaxTable() As TXSIT45
        Dim tempTxsit45 As New TXSIT45

        InitTT15Structure(tempTxsit45)

        Try
            With tempTxsit45
                .Txsit45Comment = qtbTxsit45Comment.Text
                .Txsit45EffDate = qdpTxsit45EffDate.Value
                ' Prefixing "0" lets an empty box read as zero: "" becomes "0" and "4.95" becomes
                ' "04.95", giving 4.95 and then a stored 0.0495.
                .Txsit45SupRate = 0.01 * CDec("0" & qtxtSupRate.Text)
                .Txsit45WhSingle = CDec("0" & qtxtSingleAmountPerAllowance.Text)
                .Txsit45WhMarried = CDec("0" & qtxtMarriedAmountPerAllowance.Text)
                ' Each grid must still have ten rows here; a blank cell holds DBNull, whose text
                ' is empty, so it reads as 0 through the same "0" prefix.
                For i As Integer = 0 To 9 '0 - 9
                    .Txsit45Over(i) = CDec("0" & qgrdSingle.Item(_GRD_NAME_LOW, i).Value.ToString)
                    .Txsit45NotOver(i) = CDec("0" & qgrdSingle.Item(_GRD_NAME_HIGH, i).Value.ToString)
                    .Txsit45TaxBase(i) = CDec("0" & qgrdSingle.Item(_GRD_NAME_WITHHOLDING, i).Value.ToString)
                    ' The percent column is divided by 100, matching the multiply by 100 used when
                    ' the grid was loaded.
                    .Txsit45TaxPct(i) = CDec("0" & qgrdSingle.Item(_GRD_NAME_PERCENT, i).Value.ToString) / 100
                Next
                For i As Integer = 10 To 19 '10 - 19
                    .Txsit45Over(i) = CDec("0" & qgrdMarried.Item(_GRD_NAME_LOW, i - 10).Value.ToString)
                    .Txsit45NotOver(i) = CDec("0" & qgrdMarried.Item(_GRD_NAME_HIGH, i - 10).Value.ToString)
                    .Txsit45TaxBase(i) = CDec("0" & qgrdMarried.Item(_GRD_NAME_WITHHOLDING, i - 10).Value.ToString)
                    .Txsit45TaxPct(i) = CDec("0" & qgrdMarried.Item(_GRD_NAME_PERCENT, i - 10).Value.ToString) / 100
                Next

                .Txsit4505SegValid = qtxtPage4Valid.Text
                ' An empty box reads as zero, and non-numeric text keeps the loaded value for
                ' that field only.
                .Txsit4505SWhBase = Page4Value(qtxtPage4SingleBaseAllowance.Text, txsit45.Txsit4505SWhBase)
                ' The fallback is scaled up by 100 before Page4Value and back down after, so
                ' rejected text keeps the loaded fraction: a stored 0.05 passes 5 and comes back
                ' as 0.05.
                .Txsit4505SBaseTax = Page4Value(qtxtPage4SingleBaseTax.Text, txsit45.Txsit4505SBaseTax * 100) / 100
                .Txsit4505SCrFactor = Page4Value(qtxtPage4SingleCreditFactor.Text, txsit45.Txsit4505SCrFactor * 100) / 100
                .Txsit4505SCrWageBase = Page4Value(qtxtPage4SingleCreditWage.Text, txsit45.Txsit4505SCrWageBase)
                .Txsit4505SWh = Page4Value(qtxtPage4SingleWithholding.Text, txsit45.Txsit4505SWh)
                .Txsit4505MWhBase = Page4Value(qtxtPage4MarriedBaseAllowance.Text, txsit45.Txsit4505MWhBase)
                .Txsit4505MBaseTax = Page4Value(qtxtPage4MarriedBaseTax.Text, txsit45.Txsit4505MBaseTax * 100) / 100
                .Txsit4505MCrFactor = Page4Value(qtxtPage4MarriedCreditFactor.Text, txsit45.Txsit4505MCrFactor * 100) / 100
                .Txsit4505MCrWageBase = Page4Value(qtxtPage4MarriedCreditWage.Text, txsit45.Txsit4505MCrWageBase)
                .Txsit4505MWh = Page4Value(qtxtPage4MarriedWithholding.Text, txsit45.Txsit4505MWh)
            End With
        Catch ex As Exception

        End Try
        Return tempTxsit45
    End Function

    ''' <summary>
    ''' Empty or whitespace text gives 0, and text that IsNumeric accepts gives its Double value.
    ''' Anything else returns current unchanged, so the caller keeps the loaded value.
    ''' </summary>
    Private Function Page4Value(ByVal text As String, ByVal current As Double) As Double
        If String.IsNullOrWhiteSpace(text) Then Return 0
        If IsNumeric(text) Then Return CDbl(text)
        Return current
    End Function

    ''' <summary>
    ''' Gives each of the five arrays 30 slots: MStat is "S" for 0 to 9, "M" for 10 to 19 and "H"
    ''' for 20 to 29, and all numbers start at zero. FillUtahStateTaxTable then fills slots 0 to 19.
    ''' </summary>
    Private Sub InitTT15Structure(ByRef tempTxsit45 As TXSIT45)

        tempTxsit45.Txsit45AuditDate = nulldate
        tempTxsit45.Txsit45AuditId = ""
        tempTxsit45.Txsit45Comment = ""
        tempTxsit45.Txsit45EffDate = nulldate

        tempTxsit45.Txsit45MStat = New String(29) {}
        tempTxsit45.Txsit45NotOver = New Double(29) {}
        tempTxsit45.Txsit45Over = New Double(29) {}
        tempTxsit45.Txsit45TaxPct = New Double(29) {}
        tempTxsit45.Txsit45TaxBase = New Double(29) {}

        For i As Integer = 0 To 9
            tempTxsit45.Txsit45MStat(i) = "S"
        Next

        For i As Integer = 10 To 19
            tempTxsit45.Txsit45MStat(i) = "M"
        Next

        For i As Integer = 20 To 29
            tempTxsit45.Txsit45MStat(i) = "H"
        Next

        For i As Integer = 0 To 29
            tempTxsit45.Txsit45NotOver(i) = 0
            tempTxsit45.Txsit45Over(i) = 0
            tempTxsit45.Txsit45TaxPct(i) = 0
            tempTxsit45.Txsit45TaxBase(i) = 0
        Next

    End Sub

    Private Sub frmTT15MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim txt As String = ""
            ' Answering Yes cancels the close so the user can go back and save; answering No, or
            ' closing a form that is not Dirty, lets it close.
            If Dirty Then
                If MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Closing " & txt, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If

            ' Runs whether or not the close was cancelled, so layouts are saved even when the form
            ' stays open.
            SaveSettings()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveSettings()
        Try

            ' Each grid's layout is stored under its own control name, so the two grids keep
            ' separate settings.
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveGridSettings(qgrdSingle, True, True, True, NameOf(qgrdSingle))
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveGridSettings(qgrdMarried, True, True, True, NameOf(qgrdMarried))

            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores saved form settings, passing 890 and 700 through to LoadFormSettings; any failure
    ''' is ignored.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmTT15MF_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The diagnostic dump box is shown or hidden to match the main form's hidden panel.
        TextBox1.Visible = _mainForm.pnlHidden.Visible

        ' Columns must exist before LoadUtahStateTaxTables adds rows, so BuildDT runs here once,
        ' before any load; a second call would add duplicate column names and throw.
        BuildDT()
        BuildGrid()

        ' The effective date can be edited only while adding; in other modes it shows the loaded
        ' record's date.
        If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            qdpTxsit45EffDate.Enabled = False
        Else
            qdpTxsit45EffDate.Enabled = True
        End If
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Gives both tables the same five columns. Columns added by name alone are string-typed, so
    ''' the numbers written into them are stored as text and read back with CDec. The returned
    ''' string is always empty.
    ''' </summary>
    Private Function BuildDT() As String

        With _UtahSingleRates
            .Columns.Add(_GRD_NAME_LOW)
            .Columns.Add(_GRD_NAME_HIGH)
            .Columns.Add(_GRD_NAME_WITHHOLDING)
            .Columns.Add(_GRD_NAME_PERCENT)
            .Columns.Add(_GRD_NAME_MSTAT)
        End With

        With _UtahMarriedRates
            .Columns.Add(_GRD_NAME_LOW)
            .Columns.Add(_GRD_NAME_HIGH)
            .Columns.Add(_GRD_NAME_WITHHOLDING)
            .Columns.Add(_GRD_NAME_PERCENT)
            .Columns.Add(_GRD_NAME_MSTAT)
        End With

        Return ""
    End Function
End Class
