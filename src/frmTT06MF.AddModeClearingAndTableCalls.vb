' Puts the tax-table form into add mode, resets its inputs, and loads, checks, adds and updates
' one California state tax-table record through CallForCaliforniaStateTaxTable and
' CallForCaliforniaStateTaxTable_UpdateAdd. The record on screen is held in txsit05:
' GetCaliforniaStateTaxTables and successful saves replace it, and ClearForm reads its effective
' date. Both save paths first build a record from the screen with FillCaliforniaStateTaxTable.
' They then require a nonzero effective date and must pass VerifyTaxTable("ALL", ...) before the
' call is made, and an add also rejects a date that already has a record. A result of "03" counts
' as success and "04" as failure, with the failure text taken from _LastErrorInfo, and after an
' add qddSiblings and its count label qlSiblings are updated together.
#Region " Imports "

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass


#End Region

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

#Region " Private Methods - 2 "

    ''' <summary>
    ''' In add mode, change, add and delete are turned off and inspect, both saves and import are turned on.
    ''' Every field of the table becomes editable.
    ''' </summary>
    Private Sub EnableControls_Add()

        ' Each toolbar button is paired with a matching mnuOptions or menu entry and given the
        ' same state, so the toolbar and the menu offer the same actions in add mode.
        tsbChange.Enabled = False
        tsbAdd.Enabled = False
        tsbDelete.Enabled = False
        tsbInspect.Enabled = True
        tsbSaveandStay.Enabled = True
        tsbSaveandReturn.Enabled = True
        tsbImport.Enabled = True
        mnuOptions_Change.Enabled = False
        mnuOptions_Add.Enabled = False
        mnuOptions_Delete.Enabled = False
        mnuOptions_Inspect.Enabled = True
        mnuOptions_SaveAndStay.Enabled = True
        mnuOptions_SaveAndReturn.Enabled = True
        mnuImport.Enabled = True

        ' qddSiblings is the one control here left non-editable; every input bound to a field of
        ' the record below is switched on.
        qddSiblings.Editable = False
        qdpTxsit05EffDate.Editable = True
        qtbTxsit05Comment.Editable = True
        qmbTxsit05SupRate.Editable = True
        qmbTxsit05LowIncS.Editable = True
        qmbTxsit05LowIncM1.Editable = True
        qmbTxsit05LowIncM2.Editable = True
        qmbTxsit05LowIncH.Editable = True
        qmbTxsit05EstDed.Editable = True
        qmbTxsit05StdDedS.Editable = True
        qmbTxsit05StdDedM1.Editable = True
        qmbTxsit05StdDedM2.Editable = True
        qmbTxsit05StdDedH.Editable = True
        qmbTxsit05TaxCredit.Editable = True
        ' TaxBase, NotOver and TaxPct each run from index 0 to 29, giving 30 rows that match the
        ' 30 Txsit05MStat entries handled in GetCaliforniaStateTaxTables; a new row needs a line
        ' in each of these three blocks.
        qmbTxsit05TaxBase0.Editable = True
        qmbTxsit05TaxBase1.Editable = True
        qmbTxsit05TaxBase2.Editable = True
        qmbTxsit05TaxBase3.Editable = True
        qmbTxsit05TaxBase4.Editable = True
        qmbTxsit05TaxBase5.Editable = True
        qmbTxsit05TaxBase6.Editable = True
        qmbTxsit05TaxBase7.Editable = True
        qmbTxsit05TaxBase8.Editable = True
        qmbTxsit05TaxBase9.Editable = True
        qmbTxsit05TaxBase10.Editable = True
        qmbTxsit05TaxBase11.Editable = True
        qmbTxsit05TaxBase12.Editable = True
        qmbTxsit05TaxBase13.Editable = True
        qmbTxsit05TaxBase14.Editable = True
        qmbTxsit05TaxBase15.Editable = True
        qmbTxsit05TaxBase16.Editable = True
        qmbTxsit05TaxBase17.Editable = True
        qmbTxsit05TaxBase18.Editable = True
        qmbTxsit05TaxBase19.Editable = True
        qmbTxsit05TaxBase20.Editable = True
        qmbTxsit05TaxBase21.Editable = True
        qmbTxsit05TaxBase22.Editable = True
        qmbTxsit05TaxBase23.Editable = True
        qmbTxsit05TaxBase24.Editable = True
        qmbTxsit05TaxBase25.Editable = True
        qmbTxsit05TaxBase26.Editable = True
        qmbTxsit05TaxBase27.Editable = True
        qmbTxsit05TaxBase28.Editable = True
        qmbTxsit05TaxBase29.Editable = True
        qmbTxsit05NotOver0.Editable = True
        qmbTxsit05NotOver1.Editable = True
        qmbTxsit05NotOver2.Editable = True
        qmbTxsit05NotOver3.Editable = True
        qmbTxsit05NotOver4.Editable = True
        qmbTxsit05NotOver5.Editable = True
        qmbTxsit05NotOver6.Editable = True
        qmbTxsit05NotOver7.Editable = True
        qmbTxsit05NotOver8.Editable = True
        qmbTxsit05NotOver9.Editable = True
        qmbTxsit05NotOver10.Editable = True
        qmbTxsit05NotOver11.Editable = True
        qmbTxsit05NotOver12.Editable = True
        qmbTxsit05NotOver13.Editable = True
        qmbTxsit05NotOver14.Editable = True
        qmbTxsit05NotOver15.Editable = True
        qmbTxsit05NotOver16.Editable = True
        qmbTxsit05NotOver17.Editable = True
        qmbTxsit05NotOver18.Editable = True
        qmbTxsit05NotOver19.Editable = True
        qmbTxsit05NotOver20.Editable = True
        qmbTxsit05NotOver21.Editable = True
        qmbTxsit05NotOver22.Editable = True
        qmbTxsit05NotOver23.Editable = True
        qmbTxsit05NotOver24.Editable = True
        qmbTxsit05NotOver25.Editable = True
        qmbTxsit05NotOver26.Editable = True
        qmbTxsit05NotOver27.Editable = True
        qmbTxsit05NotOver28.Editable = True
        qmbTxsit05NotOver29.Editable = True
        qmbTxsit05TaxPct0.Editable = True
        qmbTxsit05TaxPct1.Editable = True
        qmbTxsit05TaxPct2.Editable = True
        qmbTxsit05TaxPct3.Editable = True
        qmbTxsit05TaxPct4.Editable = True
        qmbTxsit05TaxPct5.Editable = True
        qmbTxsit05TaxPct6.Editable = True
        qmbTxsit05TaxPct7.Editable = True
        qmbTxsit05TaxPct8.Editable = True
        qmbTxsit05TaxPct9.Editable = True
        qmbTxsit05TaxPct10.Editable = True
        qmbTxsit05TaxPct11.Editable = True
        qmbTxsit05TaxPct12.Editable = True
        qmbTxsit05TaxPct13.Editable = True
        qmbTxsit05TaxPct14.Editable = True
        qmbTxsit05TaxPct15.Editable = True
        qmbTxsit05TaxPct16.Editable = True
        qmbTxsit05TaxPct17.Editable = True
        qmbTxsit05TaxPct18.Editable = True
        qmbTxsit05TaxPct19.Editable = True
        qmbTxsit05TaxPct20.Editable = True
        qmbTxsit05TaxPct21.Editable = True
        qmbTxsit05TaxPct22.Editable = True
        qmbTxsit05TaxPct23.Editable = True
        qmbTxsit05TaxPct24.Editable = True
        qmbTxsit05TaxPct25.Editable = True
        qmbTxsit05TaxPct26.Editable = True
        qmbTxsit05TaxPct27.Editable = True
        qmbTxsit05TaxPct28.Editable = True
        qmbTxsit05TaxPct29.Editable = True

    End Sub
    ''' <summary>
    ''' Blanks every input but keeps the effective date of the record currently in txsit05, so the
    ''' date picker still shows which table is open after the values are reset.
    ''' </summary>
    Private Sub ClearForm()

        ' Writes the method name and the current _LastErrorInfo into TextBox1;
        ' UpdateCaliforniaStateTaxTable, AddCaliforniaStateTaxTable and
        ' GetCaliforniaStateTaxTables put their own names there the same way.
        TextBox1.Text = "ClearForm " & _LastErrorInfo
        ' A zero date means txsit05 holds no loaded record, so the picker is cleared and the label
        ' emptied instead of showing a meaningless date.
        If isZeroDate(txsit05.Txsit05EffDate) Then
            qdpTxsit05EffDate.ClearDate()
            qlTxsit05EffDate.Text = ""
        Else
            qdpTxsit05EffDate.Value = txsit05.Txsit05EffDate
            qlTxsit05EffDate.Text = FormatTELTANORDate(txsit05.Txsit05EffDate)
        End If
        qtbTxsit05Comment.Text = ""
        ' Masked inputs are reset through ClipText with "0", so every amount, rate and bracket
        ' field reads zero rather than empty.
        qmbTxsit05SupRate.ClipText = "0"
        qmbTxsit05LowIncS.ClipText = "0"
        qmbTxsit05LowIncM1.ClipText = "0"
        qmbTxsit05LowIncM2.ClipText = "0"
        qmbTxsit05LowIncH.ClipText = "0"
        qmbTxsit05EstDed.ClipText = "0"
        qmbTxsit05StdDedS.ClipText = "0"
        qmbTxsit05StdDedM1.ClipText = "0"
        qmbTxsit05StdDedM2.ClipText = "0"
        qmbTxsit05StdDedH.ClipText = "0"
        qmbTxsit05TaxCredit.ClipText = "0"
        qmbTxsit05TaxBase0.ClipText = "0"
        qmbTxsit05TaxBase1.ClipText = "0"
        qmbTxsit05TaxBase2.ClipText = "0"
        qmbTxsit05TaxBase3.ClipText = "0"
        qmbTxsit05TaxBase4.ClipText = "0"
        qmbTxsit05TaxBase5.ClipText = "0"
        qmbTxsit05TaxBase6.ClipText = "0"
        qmbTxsit05TaxBase7.ClipText = "0"
        qmbTxsit05TaxBase8.ClipText = "0"
        qmbTxsit05TaxBase9.ClipText = "0"
        qmbTxsit05TaxBase10.ClipText = "0"
        qmbTxsit05TaxBase11.ClipText = "0"
        qmbTxsit05TaxBase12.ClipText = "0"
        qmbTxsit05TaxBase13.ClipText = "0"
        qmbTxsit05TaxBase14.ClipText = "0"
        qmbTxsit05TaxBase15.ClipText = "0"
        qmbTxsit05TaxBase16.ClipText = "0"
        qmbTxsit05TaxBase17.ClipText = "0"
        qmbTxsit05TaxBase18.ClipText = "0"
        qmbTxsit05TaxBase19.ClipText = "0"
        qmbTxsit05TaxBase20.ClipText = "0"
        qmbTxsit05TaxBase21.ClipText = "0"
        qmbTxsit05TaxBase22.ClipText = "0"
        qmbTxsit05TaxBase23.ClipText = "0"
        qmbTxsit05TaxBase24.ClipText = "0"
        qmbTxsit05TaxBase25.ClipText = "0"
        qmbTxsit05TaxBase26.ClipText = "0"
        qmbTxsit05TaxBase27.ClipText = "0"
        qmbTxsit05TaxBase28.ClipText = "0"
        qmbTxsit05TaxBase29.ClipText = "0"
        qmbTxsit05NotOver0.ClipText = "0"
        qmbTxsit05NotOver1.ClipText = "0"
        qmbTxsit05NotOver2.ClipText = "0"
        qmbTxsit05NotOver3.ClipText = "0"
        qmbTxsit05NotOver4.ClipText = "0"
        qmbTxsit05NotOver5.ClipText = "0"
        qmbTxsit05NotOver6.ClipText = "0"
        qmbTxsit05NotOver7.ClipText = "0"
        qmbTxsit05NotOver8.ClipText = "0"
        qmbTxsit05NotOver9.ClipText = "0"
        qmbTxsit05NotOver10.ClipText = "0"
        qmbTxsit05NotOver11.ClipText = "0"
        qmbTxsit05NotOver12.ClipText = "0"
        qmbTxsit05NotOver13.ClipText = "0"
        qmbTxsit05NotOver14.ClipText = "0"
        qmbTxsit05NotOver15.ClipText = "0"
        qmbTxsit05NotOver16.ClipText = "0"
        qmbTxsit05NotOver17.ClipText = "0"
        qmbTxsit05NotOver18.ClipText = "0"
        qmbTxsit05NotOver19.ClipText = "0"
        qmbTxsit05NotOver20.ClipText = "0"
        qmbTxsit05NotOver21.ClipText = "0"
        qmbTxsit05NotOver22.ClipText = "0"
        qmbTxsit05NotOver23.ClipText = "0"
        qmbTxsit05NotOver24.ClipText = "0"
        qmbTxsit05NotOver25.ClipText = "0"
        qmbTxsit05NotOver26.ClipText = "0"
        qmbTxsit05NotOver27.ClipText = "0"
        qmbTxsit05NotOver28.ClipText = "0"
        qmbTxsit05NotOver29.ClipText = "0"
        qmbTxsit05TaxPct0.ClipText = "0"
        qmbTxsit05TaxPct1.ClipText = "0"
        qmbTxsit05TaxPct2.ClipText = "0"
        qmbTxsit05TaxPct3.ClipText = "0"
        qmbTxsit05TaxPct4.ClipText = "0"
        qmbTxsit05TaxPct5.ClipText = "0"
        qmbTxsit05TaxPct6.ClipText = "0"
        qmbTxsit05TaxPct7.ClipText = "0"
        qmbTxsit05TaxPct8.ClipText = "0"
        qmbTxsit05TaxPct9.ClipText = "0"
        qmbTxsit05TaxPct10.ClipText = "0"
        qmbTxsit05TaxPct11.ClipText = "0"
        qmbTxsit05TaxPct12.ClipText = "0"
        qmbTxsit05TaxPct13.ClipText = "0"
        qmbTxsit05TaxPct14.ClipText = "0"
        qmbTxsit05TaxPct15.ClipText = "0"
        qmbTxsit05TaxPct16.ClipText = "0"
        qmbTxsit05TaxPct17.ClipText = "0"
        qmbTxsit05TaxPct18.ClipText = "0"
        qmbTxsit05TaxPct19.ClipText = "0"
        qmbTxsit05TaxPct20.ClipText = "0"
        qmbTxsit05TaxPct21.ClipText = "0"
        qmbTxsit05TaxPct22.ClipText = "0"
        qmbTxsit05TaxPct23.ClipText = "0"
        qmbTxsit05TaxPct24.ClipText = "0"
        qmbTxsit05TaxPct25.ClipText = "0"
        qmbTxsit05TaxPct26.ClipText = "0"
        qmbTxsit05TaxPct27.ClipText = "0"
        qmbTxsit05TaxPct28.ClipText = "0"
        qmbTxsit05TaxPct29.ClipText = "0"

    End Sub
    ''' <summary>
    ''' Shows how many real records qddSiblings lists, ignoring a blank first entry. With items "",
    ''' A and B the offset is 1 and the label reads "2 records". With "" and A it reads "1 record",
    ''' and with only "" or an empty list it reads "0 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()

        Dim sAdd As String
        Dim nOffSet As Integer

        sAdd = "s"
        'See if the first item is empty (part of new additions)
        If qddSiblings.Items.Count >= 1 Then
            ' Only the first item is tested for blank, so a blank entry elsewhere in the list is
            ' still counted as a record.
            If qddSiblings.Items(0).ToString.Trim = "" Then
                nOffSet = 1
            End If
        End If

        If qddSiblings.Items.Count - nOffSet = 1 Then sAdd = ""

        qlSiblings.Text = CStr(qddSiblings.Items.Count - nOffSet) & " record" & sAdd

    End Sub
    Private Sub AutoUpdateFields()

    End Sub
    Private Sub SetSecurity()

        ' Each right follows the enabled state of the matching item on the main form, but a
        ' visible pnlHidden on the main form grants all three regardless of those items.
        _CanChange = _mainForm.tsmChange.Enabled Or _mainForm.pnlHidden.Visible
        _CanAdd = _mainForm.tsmAddNewDownloadDefinition.Enabled Or _mainForm.pnlHidden.Visible
        _CanDelete = _mainForm.tsmDelete.Enabled Or _mainForm.pnlHidden.Visible

        ' Only the toolbar buttons follow these rights here; the mnuOptions entries are set
        ' elsewhere, for example in EnableControls_Add.
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete

    End Sub
    ''' <summary>
    ''' Fetches the record for UserDiNo, UserYear and the given date, and treats the fetch as "not
    ''' found" exactly when the returned effective date is zero; no other field of the result is
    ''' examined.
    ''' </summary>
    Private Function DoesTT06Exist(EffDate As Date) As Boolean

        Dim tTemp As TXSIT05

        tTemp = CallForCaliforniaStateTaxTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(tTemp.Txsit05EffDate) Then
            'This record exists
            Return True
        Else
            'This record DOES NOT exist
            Return False
        End If

    End Function
    Private Sub GetCaliforniaStateTaxTables()

        Dim sEffectiveDate As String
        Dim dTemp As Date
        Dim indx As Integer
        Dim tTemp As TXSIT05

        ' Nothing is fetched when the picker's date is zero, so txsit05 keeps whatever record it
        ' held before.
        dTemp = qdpTxsit05EffDate.DateOnScreen
        If IsDate(dTemp) Then
            If Not isZeroDate(dTemp) Then
                sEffectiveDate = getCCYYMMDDStringFromDate(dTemp)
                TextBox1.Text = "GetCaliforniaStateTaxTables()"
                ' _GettingTT06Tables is true only for the span of the fetch and clean-up below,
                ' and is set back to False before the method returns normally.
                _GettingTT06Tables = True
                tTemp = CallForCaliforniaStateTaxTable(UserDiNo, UserYear, sEffectiveDate)
                ' Each of the 30 Txsit05MStat entries is rewritten only when trimming alone
                ' differs from trimming after upper-casing. For example, "s " becomes "S", while
                ' "S " is left as "S " with its trailing space, because Trim("S ") already equals
                ' Trim("S ").
                For indx = 0 To 29
                    If Trim(tTemp.Txsit05MStat(indx)) <> Trim(tTemp.Txsit05MStat(indx).ToUpper) Then
                        tTemp.Txsit05MStat(indx) = Trim(tTemp.Txsit05MStat(indx).ToUpper)
                    End If
                Next
                ' txsit05 is replaced only after the clean-up, so the record the form holds always
                ' carries the normalized Txsit05MStat values.
                txsit05 = tTemp
                _GettingTT06Tables = False
            End If
        End If

    End Sub
    Private Sub UpdateCaliforniaStateTaxTable()

        Dim effDate As String
        Dim TT06 As TXSIT05
        Dim sResult As String
        Dim dTemp As Date
        Dim sError As String

        ' The record is built from the screen before any checks, so the values saved are exactly
        ' those on screen when the save started.
        TT06 = FillCaliforniaStateTaxTable
        dTemp = qdpTxsit05EffDate.DateOnScreen
        If IsDate(dTemp) Then
            If Not isZeroDate(dTemp) Then
                effDate = getCCYYMMDDStringFromDate(dTemp)
            Else
                MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        sError = ""
        ' VerifyTaxTable fills sError with one or more messages separated by line breaks. The
        ' message box shows them as they are, and the status message joins them with ".  " so they
        ' fit on one line.
        If Not VerifyTaxTable("ALL", sError) Then
            MessageBox.Show(sError)
            DisplayMessage(Replace(sError, vbCrLf, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "UpdateCaliforniaStateTaxTable()"
        ' The fifth and sixth arguments are False, True here and True, False in
        ' AddCaliforniaStateTaxTable; that pair alone tells the call whether to update or add.
        sResult = CallForCaliforniaStateTaxTable_UpdateAdd(UserDiNo, UserYear, effDate, TT06, False, True)

        ' A result other than "03" or "04" takes neither branch, so _SaveSuceeded keeps its
        ' earlier value and no message is shown.
        If sResult = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateCaliforniaStateTaxTable")
            _SaveSuceeded = True
        ElseIf sResult = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
        ' The screen's record takes the values just entered unless the server returned the failure
        ' code.
        If sResult <> "04" Then txsit05 = TT06

    End Sub
    ''' <summary>
    ''' Runs the same date and verification checks as UpdateCaliforniaStateTaxTable, with a
    ''' duplicate check in between. On success it updates the sibling list and the main form so the
    ''' new table can be selected at once.
    ''' </summary>
    Private Sub AddCaliforniaStateTaxTable()

        Dim effDate As String
        Dim TT06 As TXSIT05
        Dim sResult As String
        Dim dTemp As Date
        Dim ListItemString As String
        Dim NewItem As TELTANORListItem
        Dim sError As String

        TT06 = FillCaliforniaStateTaxTable
        dTemp = qdpTxsit05EffDate.DateOnScreen
        If IsDate(dTemp) Then
            If Not isZeroDate(dTemp) Then
                effDate = getCCYYMMDDStringFromDate(dTemp)
            Else
                MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        ' The duplicate check runs before verification, so a date that already has a table is
        ' rejected without showing any verification messages.
        If DoesTT06Exist(dTemp) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        sError = ""
        If Not VerifyTaxTable("ALL", sError) Then
            MessageBox.Show(sError)
            DisplayMessage(Replace(sError, vbCrLf, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "AddCaliforniaStateTaxTable()"
        sResult = CallForCaliforniaStateTaxTable_UpdateAdd(UserDiNo, UserYear, effDate, TT06, True, False)

        If sResult = "03" Then
            'Add Succeeded.
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            _SaveSuceeded = True
            ' Dirty is cleared only on "03"; after a failed add the screen keeps its unsaved
            ' values and remains dirty.
            Dirty = False
            ' After a successful add, the form stays in add mode, with nothing left unsaved.
            _Mode = DATA_FORM_MODE.MODE_ADD
            ' Both the _Mode field and the Mode property are set; the property is assigned after
            ' the field.
            Mode = DATA_FORM_MODE.MODE_ADD
            ' The list text is the formatted effective date, " : ", then the trimmed comment.
            ' SelectItemByString is given this same string, so the two must be built identically
            ' for the new entry to be found and selected.
            ListItemString = FormatTELTANORDate(TT06.Txsit05EffDate) & " : " & TT06.Txsit05Comment.Trim()
            NewItem = New TELTANORListItem(ListItemString)
            qddSiblings.AddItem(NewItem)
            ' SetSiblingsLabel runs after AddItem so the count includes the new entry.
            SetSiblingsLabel()
            SelectItemByString(qddSiblings, ListItemString, True, True, -1)
            txsit05 = TT06
            ' MFAdded receives MasterFile.Key and the formatted effective date, so the main form
            ' learns of the new table in the same date format used in qddSiblings.
            _mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(TT06.Txsit05EffDate), 0)

        ElseIf sResult = "04" Then
            'Add Failed.
            DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike an update, a failed or unrecognised result here leaves txsit05 untouched, so
            ' the form keeps the record it held before the add was tried.
            _SaveSuceeded = False
        End If

    End Sub

#End Region

End Class
