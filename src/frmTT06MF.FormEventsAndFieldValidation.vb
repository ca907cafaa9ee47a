' Drives the tax-table master-file form. Toolbar and menu commands switch the form between
' Inspect, Change and Add modes, and saves go to the add or update routine for the current mode.
' New tables come from a modal add dialog whose events either start a blank 30-row record or copy
' an existing table under a new effective date; a delete dialog's events remove entries from the
' siblings drop-down. Each money box's Validating handler caps its value and, for row fields,
' re-checks the tab page holding that row (rows 0-9, 10-19, 20-29). Setting the Dirty flag when a
' record is prepared adds the caption asterisk and makes closing ask for confirmation.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Variables"

    ''' <summary>
    ''' Ceiling for the deduction, credit and tax-base boxes; a larger entry is replaced by this
    ''' value in DedCredBase_Validating.
    ''' </summary>
    Private Const DED_CRED_BASE_MAX As Double = 99999.99
    ''' <summary>
    ''' Ceiling for the bracket Over and NotOver boxes, applied in NotOver_Validating.
    ''' </summary>
    Private Const OVER_NOTOVER_MAX As Double = 999999
    ''' <summary>
    ''' Ceiling for the percentage boxes, applied in PCT_Validating.
    ''' </summary>
    Private Const PCT_MAX As Double = 99.99

#End Region

#Region "Controls"

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Resets a record to an empty 30-row table. It is taken ByRef, so the caller's variable holds
    ''' the result even if the type is a value type.
    ''' </summary>
    Private Sub InitTT06Structure(ByRef temptxsit05 As TELTANORSystem.Databases.PERPAY.TXSIT05)

        temptxsit05.Txsit05AuditDate = nulldate
        temptxsit05.Txsit05AuditId = ""
        temptxsit05.Txsit05Comment = ""
        temptxsit05.Txsit05EffDate = nulldate

        ' ReDim gives each array 30 elements, indices 0 to 29, one per table row.
        ReDim temptxsit05.Txsit05MStat(29)
        ReDim temptxsit05.Txsit05NotOver(29)
        ReDim temptxsit05.Txsit05Over(29)
        ReDim temptxsit05.Txsit05TaxPct(29)
        ReDim temptxsit05.Txsit05TaxBase(29)
        Dim k As Integer
        ' Rows are grouped in blocks of ten by status code: 0-9 "S", 10-19 "M", 20-29 "H". The
        ' Validating handlers below use the same blocks to choose VerifyPage2, VerifyPage3 or
        ' VerifyPage4.
        For k = 0 To 9
            temptxsit05.Txsit05MStat(k) = "S"
        Next
        For k = 10 To 19
            temptxsit05.Txsit05MStat(k) = "M"
        Next

        For k = 20 To 29
            temptxsit05.Txsit05MStat(k) = "H"
        Next

        For k = 0 To 29
            temptxsit05.Txsit05NotOver(k) = 0.0
            temptxsit05.Txsit05Over(k) = 0.0
            temptxsit05.Txsit05TaxPct(k) = 0.0
            temptxsit05.Txsit05TaxBase(k) = 0.0
        Next

    End Sub

#End Region

#Region "Form and Control Events"

    Private Sub frmTT06MF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try


            ' TheKey is never filled, so the dialog title is just "Confirm Closing ".
            Dim TheKey As String = ""


            ' Yes cancels the close so the user can go back and save. No lets the form close and
            ' drops the unsaved edits.
            If Me.Dirty Then
                If MessageBox.Show("The data on this form has been changed." & ControlChars.CrLf & "Do you wish to return and save your changes?", "Confirm Closing " & TheKey, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmTT06MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The debug text box is shown only while the main form's hidden panel is visible.
        TextBox1.Visible = EntryPoint._mainForm.pnlHidden.Visible
    End Sub


    Private Sub frmTT06MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The trailing asterisk marks unsaved changes. Because this runs on every repaint, the
        ' caption follows Dirty whenever the form is redrawn.
        If Me.Dirty Then
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
        Else
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub

    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        ClearForm()
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub SaveandReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click

        ' The flag is cleared first so that success from an earlier save cannot close the form.
        ' PerformClick runs the Save and Stay handler, and the form closes only if _SaveSuceeded
        ' reads True afterwards.
        _SaveSuceeded = False
        Me.tsbSaveandStay.PerformClick()


        If _SaveSuceeded Then
            Me.Close()
        End If


    End Sub

    Private Sub SaveandStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndStay.Click, tsbSaveandStay.Click
        ' Only Add and Change modes save anything; in Inspect or any other mode the click does
        ' nothing.
        If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Add Then
            'Add

            AddCaliforniaStateTaxTable()

        ElseIf Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Change Then

            'Update

            UpdateCaliforniaStateTaxTable()

        End If
    End Sub

    ''' <summary>
    ''' Saves the table on screen as Save and Stay does (add in Add mode, update in Change mode).
    ''' </summary>
    Private Sub SaveAll()
        ' Passes a Nothing sender and empty args, which is fine because the handler reads neither.
        SaveandStay_Click(Nothing, EventArgs.Empty)
    End Sub

    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Inspect.Click, tsbInspect.Click
        Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Inspect
        ' Mode is read again after the assignment, so tables load only if the form actually ended
        ' up in Inspect mode.
        If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Inspect Then
            LoadCaliforniaStateTaxTables()
        End If
    End Sub

    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Change.Click, tsbChange.Click
        Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Change
    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Add.Click, tsbAdd.Click
        Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Add
        AddTT06()
    End Sub

    Private Sub mnuOptions_PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_PrintScreen.Click, tsbPrintScreen.Click
        PrintForm(Me)
    End Sub

    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_Instaprint.Click, tsbInstaprint.Click
        Instaprint()
    End Sub

    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown
        With Me.qddSiblings
            ' When the list is closed and neither Alt nor Control is held, an ordinary key is
            ' swallowed and the list drops open, so typing opens the list instead of editing the
            ' text. Tab, Escape, Execute, Enter and function keys pass through so navigation and
            ' shortcuts still work.
            If Not ((.DroppedDown OrElse e.Alt) Or e.Control) _
            AndAlso (e.KeyCode <> Keys.Tab) AndAlso (e.KeyCode <> Keys.Escape) _
            AndAlso (e.KeyCode <> Keys.Execute) AndAlso (e.KeyCode <> Keys.Enter) _
            AndAlso (Not IsKeyFunctionKey(e.KeyCode)) Then
                ' While tables are being fetched, the key is swallowed but the list is not opened.
                If _GettingTT06Tables Then
                    e.Handled = True
                Else
                    .DroppedDown = True
                    e.Handled = True
                End If
            End If
        End With
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' No record loads while a programmatic list change is suppressed or a fetch is running,
        ' and it loads only in Inspect mode.
        If Not _IgnoreQddSiblingsChange AndAlso Not _GettingTT06Tables Then
            If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Inspect Then
                LoadRecord()
            End If
        End If
    End Sub

    Private Sub LoadRecord()
        Dim TheDate As String
        Dim EffectiveDate As Date

        ' The date is the text before " : ". For a date of n characters, InStr returns n+1, Left
        ' keeps those n+1 characters including the trailing space, and Trim removes the space. If
        ' " : " is missing, InStr returns 0 and Left yields "".
        TheDate = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim
        ' An empty or unparsable date blanks the form, the picker and the date label instead of
        ' fetching a table.
        If IsDate(TheDate) = False Then
            ' Clear form
            ClearForm()
            SetSiblingsLabel()
            qdpTxsit05EffDate.ClearDate()
            qlTxsit05EffDate.Text = ""
            Exit Sub
        End If
        EffectiveDate = CType(TheDate, Date)
        qdpTxsit05EffDate.Value = EffectiveDate
        qlTxsit05EffDate.Text = FormatTELTANORDate(EffectiveDate)

        GetCaliforniaStateTaxTables()

    End Sub

    Private Sub AddTT06()
        DisplayMessage("")
        ' The dialog is created once and reused for every Add, so its events stay wired to the
        ' handlers below.
        If _frmAddTT06 Is Nothing Then
            _frmAddTT06 = New frmAddTT06
        End If

        With _frmAddTT06
            ' The current entry is remembered so that a cancelled add can reselect it.
            .OriginalTaxTable = Me.qddSiblings.Text
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
        End With
    End Sub

    Private Sub _frmAddTT06_AddTT06Cancelled() Handles _frmAddTT06.AddTT06Cancelled
        Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.Inspect

        ' Setting SelectedItem in code does not raise SelectionChangeCommitted, so the handler is
        ' called directly to reload the restored table. The ignore flag is cleared first so that
        ' call is not skipped.
        If Me.qddSiblings.Items.Count > 0 Then
            Me._IgnoreQddSiblingsChange = False
            SelectItemByString(Me.qddSiblings, _frmAddTT06.OriginalTaxTable, True, True, -1)
            qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
        End If
    End Sub

    Private Sub _frmAddTT06_AddTT06(ByVal EffectiveDate As Date, ByVal Description As String, _
        ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean) Handles _frmAddTT06.AddTT06
        Dim TheDate As Date
        Dim temptxsit05 As TELTANORSystem.Databases.PERPAY.TXSIT05

        ' Cancel is ByRef, so the raising dialog learns the add was rejected. A zero date counts
        ' as no date selected.
        If IsDate(EffectiveDate) = False OrElse isZeroDate(EffectiveDate) Then
            MessageBox.Show("Effective Date must be selected", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        ' Asks the server for a table at the new date. A non-zero effective date in the reply
        ' means one already exists, so a duplicate is refused.
        temptxsit05 = GlobalServerCalls.CallForCaliforniaStateTaxTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(EffectiveDate))
        If isZeroDate(temptxsit05.Txsit05EffDate) = False Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Cancel = True
            Exit Sub
        End If

        If AddFrom Then
            Dim temp As String

            temp = SourceTaxTable
            Dim IndexOfColon As Integer

            ' The source date is the text before the first ":". For "D : X" with D of n
            ' characters, InStr returns n+2, Left keeps n+1 characters and Trim drops the space.
            ' With no colon, the whole string is tried as a date.
            IndexOfColon = InStr(temp, ":")
            If IndexOfColon > 0 Then
                temp = Strings.Left(temp, IndexOfColon - 1).Trim
            End If
            If Not IsDate(temp) OrElse isZeroDate(CType(temp, Date)) Then
                MessageBox.Show("A valid source Tax Table was not provided to add from." & ControlChars.CrLf, "Add from existing Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cancel = True
                Exit Sub
            End If
            TheDate = CType(temp, Date)

            ' The source table's contents become the working record, and its date and description
            ' are then replaced with the new ones.
            temptxsit05 = GlobalServerCalls.CallForCaliforniaStateTaxTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, getCCYYMMDDStringFromDate(TheDate))
            txsit05 = temptxsit05
            _txsit05.Txsit05EffDate = EffectiveDate
            _txsit05.Txsit05Comment = Description
            qdpTxsit05EffDate.Value = EffectiveDate
            qlTxsit05EffDate.Text = FormatTELTANORDate(EffectiveDate)
            Me.qtbTxsit05Comment.Text = Description

            ' Dirty marks the prepared table as unsaved, which adds the caption asterisk and
            ' triggers the prompt on close.
            Me.Dirty = True
        Else
            ' clear record
            txsit05 = New TXSIT05
            ' init dates to nulldate, arrays to zeros, etc.
            InitTT06Structure(_txsit05)

            ' The blank record starts with 30 zero rows and takes the new effective date and
            ' description from the dialog.
            _txsit05.Txsit05EffDate = EffectiveDate

            _txsit05.Txsit05Comment = Description

            ClearForm()
            Me.qtbTxsit05Comment.Text = Description
            Me.Dirty = True
        End If


    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
        ' A new dialog is built for each delete and disposed once ShowDialog returns. Its events
        ' fire while it is modal.
        _frmDeleteTT06 = New frmDeleteTT06
        With _frmDeleteTT06
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub _frmDeleteTT06_DeleteFailed(ByVal msg As String) Handles _frmDeleteTT06.DeleteFailed
        ' The failure text is shown both on this form and in the main window's status bar.
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    Private Sub _frmDeleteCaliforniaStateTaxTable_CaliforniaStateTaxTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteTT06.CaliforniaStateTaxTable_Deleted
        ' The main form is told this master file's key before the siblings list is updated.
        EntryPoint._mainForm.MFDeleted(Me.MasterFile.Key)
        CaliforniaStateTaxTable_Deleted(DeletedItem)
    End Sub

    Private Sub CaliforniaStateTaxTable_Deleted(ByVal DeletedItem As String)
        Dim TempDate As String

        TempDate = Me.qddSiblings.Text.Trim

        ' The deleted entry is compared with the whole trimmed drop-down text, not just its date
        ' part.
        If DeletedItem = TempDate Then
            Mode = TELTANOREnumerations.DATA_FORM_MODE.Inspect
            txsit05 = New TXSIT05
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            ' Removing a different entry reselects the current one. The flag stops that change
            ' from reloading the record, and any failure during removal is ignored.
            _IgnoreQddSiblingsChange = True
            Try
                RemoveListitem(qddSiblings, DeletedItem, TempDate)
            Catch ex As Exception

            End Try
            _IgnoreQddSiblingsChange = False

        End If

        ' The siblings label is refreshed in both branches.
        SetSiblingsLabel()

    End Sub

    Private Sub NotOver_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
    qmbTxsit05NotOver0.Validating, qmbTxsit05NotOver1.Validating, qmbTxsit05NotOver10.Validating, qmbTxsit05NotOver11.Validating, qmbTxsit05NotOver12.Validating, qmbTxsit05NotOver13.Validating, qmbTxsit05NotOver14.Validating, qmbTxsit05NotOver15.Validating, qmbTxsit05NotOver16.Validating, qmbTxsit05NotOver17.Validating, qmbTxsit05NotOver18.Validating, qmbTxsit05NotOver19.Validating, qmbTxsit05NotOver2.Validating, qmbTxsit05NotOver20.Validating, qmbTxsit05NotOver21.Validating, qmbTxsit05NotOver22.Validating, qmbTxsit05NotOver23.Validating, qmbTxsit05NotOver24.Validating, qmbTxsit05NotOver25.Validating, qmbTxsit05NotOver26.Validating, qmbTxsit05NotOver27.Validating, qmbTxsit05NotOver28.Validating, qmbTxsit05NotOver29.Validating, qmbTxsit05NotOver3.Validating, qmbTxsit05NotOver4.Validating, qmbTxsit05NotOver5.Validating, qmbTxsit05NotOver6.Validating, qmbTxsit05NotOver7.Validating, qmbTxsit05NotOver8.Validating, qmbTxsit05NotOver9.Validating
        Dim temp As Integer
        Dim msg As System.Text.StringBuilder

        Try
            ' Comparing an enum with Nothing tests for its zero value, so validation is skipped
            ' while Mode still holds that default.
            If Me.Mode = Nothing Then
                Exit Sub
            End If

            DisplayMessage("")
            With CType(sender, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                ' The "0" prefix makes empty text parse as 0 ("" becomes "0"; "123" becomes
                ' "0123", which is 123). Text that does not parse throws, and the Catch ends the
                ' handler with no message.
                If CType("0" & .Text, Double) > OVER_NOTOVER_MAX Then
                    .ClipText = OVER_NOTOVER_MAX.ToString
                End If
                ' "qmbTxsit05NotOver" is 17 characters, so Substring(17) leaves the row number.
                ' For example, "qmbTxsit05NotOver23" gives 23, which is 20 or more, so VerifyPage4
                ' runs.
                temp = CInt(.Name.Substring(17))


                If temp < 10 Then
                    msg = VerifyPage2()
                ElseIf temp >= 20 Then
                    msg = VerifyPage4()
                Else
                    msg = VerifyPage3()
                End If
                ' e.Cancel is never set, so a verification message is only shown and focus is free
                ' to leave the box.
                If msg.Length > 0 Then DisplayMessage(msg.ToString)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DedCredBase_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
qmbTxsit05EstDed.Validating, qmbTxsit05LowIncH.Validating, qmbTxsit05LowIncM1.Validating, qmbTxsit05LowIncM2.Validating, qmbTxsit05LowIncS.Validating, qmbTxsit05TaxBase0.Validating, qmbTxsit05TaxBase1.Validating, qmbTxsit05TaxBase10.Validating, qmbTxsit05TaxBase11.Validating, qmbTxsit05TaxBase12.Validating, qmbTxsit05TaxBase13.Validating, qmbTxsit05TaxBase14.Validating, qmbTxsit05TaxBase15.Validating, qmbTxsit05TaxBase16.Validating, qmbTxsit05TaxBase17.Validating, qmbTxsit05TaxBase18.Validating, qmbTxsit05TaxBase19.Validating, qmbTxsit05TaxBase2.Validating, qmbTxsit05TaxBase20.Validating, qmbTxsit05TaxBase21.Validating, qmbTxsit05TaxBase22.Validating, qmbTxsit05TaxBase23.Validating, qmbTxsit05TaxBase24.Validating, qmbTxsit05TaxBase25.Validating, qmbTxsit05TaxBase26.Validating, qmbTxsit05TaxBase27.Validating, qmbTxsit05TaxBase28.Validating, qmbTxsit05TaxBase29.Validating, qmbTxsit05TaxBase3.Validating, qmbTxsit05TaxBase4.Validating, qmbTxsit05TaxBase5.Validating, qmbTxsit05TaxBase6.Validating, qmbTxsit05TaxBase7.Validating, qmbTxsit05TaxBase8.Validating, qmbTxsit05TaxBase9.Validating

        Dim temp As Integer
        Dim msg As System.Text.StringBuilder

        Try
            If Me.Mode = Nothing Then
                Exit Sub
            End If

            DisplayMessage("")
            With CType(sender, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                ' The cap applies to every listed box, including the deduction and low-income
                ' ones.
                If CType("0" & .Text, Double) > DED_CRED_BASE_MAX Then
                    .ClipText = DED_CRED_BASE_MAX.ToString
                End If
                ' Only tax-base boxes are tied to a row. The estimated-deduction and low-income
                ' boxes are capped but trigger no page check.
                If CType(sender, Control).Name.StartsWith("qmbTxsit05TaxBase") Then
                    temp = CInt(.Name.Substring(17))

                    If temp < 10 Then
                        msg = VerifyPage2()
                    ElseIf temp >= 20 Then
                        msg = VerifyPage4()
                    Else
                        msg = VerifyPage3()
                    End If
                    If msg.Length > 0 Then DisplayMessage(msg.ToString)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PCT_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
qmbTxsit05SupRate.Validating, qmbTxsit05TaxPct0.Validating, qmbTxsit05TaxPct1.Validating, qmbTxsit05TaxPct10.Validating, qmbTxsit05TaxPct11.Validating, qmbTxsit05TaxPct12.Validating, qmbTxsit05TaxPct13.Validating, qmbTxsit05TaxPct14.Validating, qmbTxsit05TaxPct15.Validating, qmbTxsit05TaxPct16.Validating, qmbTxsit05TaxPct17.Validating, qmbTxsit05TaxPct18.Validating, qmbTxsit05TaxPct19.Validating, qmbTxsit05TaxPct2.Validating, qmbTxsit05TaxPct20.Validating, qmbTxsit05TaxPct21.Validating, qmbTxsit05TaxPct22.Validating, qmbTxsit05TaxPct23.Validating, qmbTxsit05TaxPct24.Validating, qmbTxsit05TaxPct25.Validating, qmbTxsit05TaxPct26.Validating, qmbTxsit05TaxPct27.Validating, qmbTxsit05TaxPct28.Validating, qmbTxsit05TaxPct29.Validating, qmbTxsit05TaxPct3.Validating, qmbTxsit05TaxPct4.Validating, qmbTxsit05TaxPct5.Validating, qmbTxsit05TaxPct6.Validating, qmbTxsit05TaxPct7.Validating, qmbTxsit05TaxPct8.Validating, qmbTxsit05TaxPct9.Validating
        Dim temp As Integer
        Dim msg As System.Text.StringBuilder

        Try
            If Me.Mode = Nothing Then
                Exit Sub
            End If

            DisplayMessage("")
            With CType(sender, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl)
                If CType("0" & .Text, Double) > PCT_MAX Then
                    .ClipText = PCT_MAX.ToString
                End If
                If CType(sender, Control).Name.StartsWith("qmbTxsit05TaxPct") Then
                    ' "qmbTxsit05TaxPct" is 16 characters, one fewer than the other prefixes, so
                    ' the offset is 16. The supplemental-rate box is capped only.
                    temp = CInt(.Name.Substring(16))

                    If temp < 10 Then
                        msg = VerifyPage2()
                    ElseIf temp >= 20 Then
                        msg = VerifyPage4()
                    Else
                        msg = VerifyPage3()
                    End If
                    If msg.Length > 0 Then DisplayMessage(msg.ToString)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs the page checks chosen by section ("PAGE2", "PAGE3", "PAGE4" or "ALL", in any case) and
    ''' prefixes each failing page's text with its tab caption, one line per page. An unrecognised
    ''' section checks nothing and returns True.
    ''' </summary>
    Private Function VerifyTaxTable(ByVal section As String, ByRef msg As String) As Boolean

        Dim msgs As New System.Text.StringBuilder
        Dim onemsg As System.Text.StringBuilder

        section = section.ToUpper
        If section = "PAGE2" OrElse section = "ALL" Then
            onemsg = VerifyPage2()
            If onemsg.Length > 0 Then
                msgs.AppendLine(TabPage2.Text & ": " & onemsg.ToString)
            End If
        End If
        If section = "PAGE3" OrElse section = "ALL" Then
            onemsg = VerifyPage3()
            If onemsg.Length > 0 Then
                msgs.AppendLine(TabPage3.Text & ": " & onemsg.ToString)
            End If
        End If
        If section = "PAGE4" OrElse section = "ALL" Then
            onemsg = VerifyPage4()
            If onemsg.Length > 0 Then
                msgs.AppendLine(TabPage4.Text & ": " & onemsg.ToString)
            End If
        End If
        msg = msgs.ToString
        ' Returns True only when no page reported a problem; msg then holds an empty string.
        Return msgs.Length = 0
    End Function

#End Region

End Class
