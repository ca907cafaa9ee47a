' Adds, deletes and validates federal tax tables on the master-file form. The add handler rejects
' a missing or already-used effective date by asking the server for a table on that date. It then
' either copies an existing table under the new date or starts a blank record. Delete opens a
' modal dialog whose events come back here to reset the form or prune the siblings list.
' VerifyTaxTable runs the section checks a caller names and joins their messages. It treats an
' empty result as valid.
#Region "Imports statements"

Imports System.ComponentModel
Imports TELTANORSystem.DataProvider
Imports TELTANORSystem.EmployeeBase
Imports TELTANORSystem.FormTemplate
Imports TELTANORSystem.GUI
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY

#End Region

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the add tax table window, the user selected to create a B from an A that already exists. The A tax table was
    ''' copied to B and shows up as a New record for B.  Populate B by copying the values from A to make up a new B.
    ''' </summary>
    Private Sub _frmAddTT01_AddTT01(EffectiveDate As Date, Description As String, SourceTaxTable As String, _
                                    AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT01.AddTT01
        ' Position of the first colon in the source entry; InStr is 1-based and gives 0 when there
        ' is no colon.
        Dim ntpos As Integer
        Dim CurrentTaxTable As String
        Dim dteNewSourceTaxTable As Date
        Dim TaxTable As TXFIT00
        ' A zero date counts as no date chosen. Cancel is ByRef, so whoever raised AddTT01 sees
        ' that the add was refused.
        If Not IsDate(EffectiveDate) OrElse isZeroDate(EffectiveDate) Then
            Call MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If
        ' The server returns a record for the CCYYMMDD date; a nonzero Txfit00EffDate on it means
        ' a table with that date already exists, so adding again would duplicate it.
        TaxTable = GlobalServerCalls.CallForFederalTaxTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        If Not isZeroDate(TaxTable.Txfit00EffDate) Then
            Call MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If
        ' Copy path: the new table starts as a full copy of the chosen existing one.
        If AddFrom Then
            CurrentTaxTable = SourceTaxTable
            ' The source entry may carry text after a colon; only the part before it is the date.
            ' Example: "01/01/2020 : Annual" gives ntpos 12, and Left(11) trimmed leaves
            ' "01/01/2020".
            ntpos = InStr(CurrentTaxTable, ":")
            If ntpos > 0 Then
                CurrentTaxTable = Strings.Left(CurrentTaxTable, ntpos - 1).Trim
            End If
            ' Stops here if the date part is not a real date, so CDate below cannot fail.
            If Not IsDate(CurrentTaxTable) OrElse isZeroDate(CDate(CurrentTaxTable)) Then
                Call MessageBox.Show("A valid source Tax Table was not provided to add from." & vbNewLine, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If
            dteNewSourceTaxTable = CDate(CurrentTaxTable)
            TaxTable = GlobalServerCalls.CallForFederalTaxTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(dteNewSourceTaxTable))
            ' The fetched source record becomes the form's record; only its date and comment are
            ' replaced, and the date picker, date label and comment box are set directly to match.
            txfit00 = TaxTable
            _txfit00.Txfit00EffDate = EffectiveDate ' The only value that can be different, possibly.
            _txfit00.Txfit00Comment = Description
            qdpTxfit00EffDate.Value = EffectiveDate
            qlTxfit00EffDate.Text = FormatTELTANORDate(EffectiveDate)
            qtbTxfit00Comment.Text = Description
            ' Dirty marks unsaved changes. The copy path sets _PopulateCfromA to False and the
            ' blank path sets it to True.
            Dirty = True
            _PopulateCfromA = False
            Exit Sub
        End If
        ' Blank path: a new record holding only the effective date and description.
        txfit00 = New TXFIT00
        _txfit00.Txfit00EffDate = EffectiveDate
        _txfit00.Txfit00Comment = Description
        ClearForm()
        ' Filled after ClearForm, so the description from the add window is what shows whatever
        ' the clear did.
        qtbTxfit00Comment.Text = Description
        Dirty = True
        _PopulateCfromA = True
    End Sub

    ''' <summary>
    ''' The dialog gets the district number, year, security ID and the current sibling entries with
    ''' the selected one. Its delete events fire while ShowDialog is open and run the handlers below
    ''' before Dispose.
    ''' </summary>
    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        _frmDeleteFederalTaxTable = New frmDeleteTT01
        With _frmDeleteFederalTaxTable
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = Me.MasterFile.SecurityID
            .LoadSiblings(Me.qddSiblings.Items, Me.qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The failure text goes both to this form and to the main form's status line.
    ''' </summary>
    Private Sub _frmDeleteFederalTaxTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteFederalTaxTable.DeleteFailed
        Me.DisplayMessage(msg)

        EntryPoint._mainForm.DisplayStatus(msg)

    End Sub

    ''' <summary>
    ''' The main form is told first, by key, that this master file is gone; local list and form
    ''' cleanup follows.
    ''' </summary>
    Private Sub _frmDeleteFederalTaxTable_FederalTaxTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteFederalTaxTable.FederalTaxTable_Deleted
        EntryPoint._mainForm.MFDeleted(Me.MasterFile.Key)
        ' The master file was just deleted and the key can only be derived when the primary list is reloaded
        Me.FederalTaxTable_Deleted(DeletedItem)
    End Sub


    ''' <summary>
    ''' If the shown table was deleted, the form drops to a new empty record and the entry leaves
    ''' the list. Otherwise only the list entry is removed, and ActiveItem stays selected.
    ''' </summary>
    Private Sub FederalTaxTable_Deleted(ByVal DeletedItem As String)
        Dim ActiveItem As String

        ActiveItem = Me.qddSiblings.Text.Trim
        If DeletedItem = ActiveItem Then
            Mode = TELTANOREnumerations.DATA_FORM_MODE.NEWRECORD
            txfit00 = New TXFIT00
            ClearForm()
            RemoveListitem(Me.qddSiblings, DeletedItem)
        Else ' try to remove the sibling but ignore errors that can occur because it may not be in the list
            ' The flag keeps the siblings change handling from reacting to this removal. Any error
            ' is swallowed, so the flag is always reset below.
            Me._IgnoreQddSiblingsChange = True
            Try
                RemoveListitem(Me.qddSiblings, DeletedItem, ActiveItem)
            Catch ex As Exception

            End Try
            Me._IgnoreQddSiblingsChange = False
        End If
        ' Refreshes the siblings label after either branch.
        SetSiblingsLabel()
    End Sub

    ''' <summary>
    ''' section is upper-cased, so "whc" and "WHC" both run the old and new HOH checks; "ALL" runs
    ''' all of them. An unknown name runs no checks and returns True with an empty msg. Each
    ''' non-empty result is prefixed with its label. The return value is True only when no section
    ''' produced a message.
    ''' </summary>
    Private Function VerifyTaxTable(ByVal section As String, ByRef msg As String) As Boolean
        Dim sbResults As New System.Text.StringBuilder
        Dim sbResult As System.Text.StringBuilder
        section = section.ToUpper
        If section = "EIC" OrElse section = "ALL" Then
            sbResult = VerifyEIC()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("EIC: " & sbResult.ToString)
            End If
        End If
        If section = "WHA" OrElse section = "ALL" Then
            sbResult = VerifyWHA()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("WH(a): " & sbResult.ToString)
            End If
        End If
        If section = "WHB" OrElse section = "ALL" Then
            sbResult = VerifyWHB()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("WH(b): " & sbResult.ToString)
            End If
        End If
        If section = "WHC" OrElse section = "ALL" Then
            sbResult = VerifyWHCOld()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("HOH (Old): " & sbResult.ToString)
            End If
            sbResult = VerifyWHCNew()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("HOH (New): " & sbResult.ToString)
            End If
        End If
        If section = "WHS" OrElse section = "ALL" Then
            sbResult = VerifyWHSOld()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("Single (Old): " & sbResult.ToString)
            End If
            sbResult = VerifyWHSNew()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("Single (New): " & sbResult.ToString)
            End If
        End If
        If section = "WHM" OrElse section = "ALL" Then
            sbResult = VerifyWHMOld()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("Married (Old): " & sbResult.ToString)
            End If
            sbResult = VerifyWHMNew()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("Married (New): " & sbResult.ToString)
            End If
        End If
        If section = "NEIC" OrElse section = "ALL" Then
            sbResult = VerifyNEIC()
            If sbResult.Length > 0 Then
                sbResults.AppendLine("NEIC: " & sbResult.ToString)
            End If
        End If
        msg = sbResults.ToString
        VerifyTaxTable = sbResults.Length = 0
    End Function

    
    Private Function VerifyEIC() As System.Text.StringBuilder
        Dim sbResults As New System.Text.StringBuilder
        Dim sControlText As String

        sControlText = ""
        sControlText = "Amount for one withholding allowance"
        With qmbTxfit00WhAllow
            ' Prefixing "0" makes an empty box read as 0 instead of failing CDbl, while "12.5"
            ' becomes "012.5", still 12.5. The control's MinAmount and MaxAmount bound the value
            ' inclusively.
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "Amount for married annual adjustment"
        With qmbTxfit002020MAdjust
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "Amount for single annual adjustment"
        With qmbTxfit002020SAdjust
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "Supplemental tax rate"
        With qmbTxfit00SupRate
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (a) Min"
        With qmbTxfit00EicAMin
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (a) Max"
        With qmbTxfit00EicAMax
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
            ' Cross-field rule: with Min 100 and Max 50, 50 < 100 adds this message on top of any
            ' range message.
            If CDbl("0" & .Text) < CDbl("0" & Me.qmbTxfit00EicAMin.Text) Then
                sbResults.AppendLine("EIC (a) Min cannot be larger than " & sControlText)
            End If
        End With

        sControlText = "EIC (a) Min Pct"
        With qmbTxfit00EicAMinPct
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (a) Max Amt"
        With qmbTxfit00EicAMaxAmt
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With
        sControlText = "EIC (a) Max Pct"
        With qmbTxfit00EicAMaxPct
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (b) Min"
        With qmbTxfit00EicBMin
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (b) Max"
        With qmbTxfit00EicBMax
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
            ' Same Min/Max ordering rule for the (b) EIC amounts.
            If CDbl("0" & .Text) < CDbl("0" & Me.qmbTxfit00EicBMin.Text) Then
                sbResults.AppendLine("EIC (b) Min cannot be larger than " & sControlText)
            End If
        End With

        sControlText = "EIC (b) Min Pct"
        With qmbTxfit00EicBMinPct
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        sControlText = "EIC (b) Max Amt"
        With qmbTxfit00EicBMaxAmt
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With
        sControlText = "EIC (b) Max Pct"
        With qmbTxfit00EicBMaxPct
            If (CDbl("0" & .Text) < .MinAmount) OrElse (CDbl("0" & .Text) > .MaxAmount) Then
                sbResults.AppendLine(sControlText & "  must be from " & .MinAmount.ToString & " to " & .MaxAmount.ToString)
            End If
        End With

        ' After the checks, whether or not any failed, the mirror controls and labels on other
        ' parts of the form get the current EIC (a) values.
        qmbTxfit00EicAMin_Over.ClipText = Me.qmbTxfit00EicAMin.Text
        qmbTxfit00EicAMax_Over.ClipText = Me.qmbTxfit00EicAMax.Text
        qlTxfit00EicAMax_Over.Text = Me.qmbTxfit00EicAMax.Text
        qmbTxfit00EicAMaxAmt_Also.ClipText = Me.qmbTxfit00EicAMaxAmt.Text

        ' Same mirroring for the EIC (b) values.
        qmbTxfit00EicBMin_Over.ClipText = Me.qmbTxfit00EicBMin.Text
        qmbTxfit00EicBMax_Over.ClipText = Me.qmbTxfit00EicBMax.Text
        qlTxfit00EicBMax_Over.Text = Me.qmbTxfit00EicBMax.Text
        qmbTxfit00EicBMaxAmt_Also.ClipText = Me.qmbTxfit00EicBMaxAmt.Text

        ' An empty builder means every EIC check passed. VerifyTaxTable tests its Length to decide
        ' whether to add the "EIC:" line.
        Return sbResults
    End Function
End Class
