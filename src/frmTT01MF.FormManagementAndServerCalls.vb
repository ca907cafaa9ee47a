' Shows one federal tax table record on a form and saves it: clearing the screen, counting sibling
' records, setting permissions, and fetching, updating or adding a table through
' GlobalServerCalls. For a save, FillFederalTaxTable reads the screen into a local record, the
' effective date is checked, VerifyTaxTable("ALL") checks the values, and then
' CallForFederalTaxTable_UpdateAdd sends the record. The server answers "03" for success and "04"
' for failure, with the text in _LastErrorInfo. The form-level txfit00 holds the loaded record and
' is replaced only by a fetch or a successful save. _SaveSuceeded decides whether Dirty is
' cleared, and TextBox1 shows the name of the last routine run.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass

Partial Public Class frmTT01MF
    Inherits Form
    Implements _IComplicatedMasterFile

#Region "Form Management Routines"

    ''' <summary>
    ''' Resets every tax-table entry box and its companion label to "0". The effective date is not
    ''' blanked: it is reloaded from the current txfit00, so the date of the loaded record stays on
    ''' screen.
    ''' </summary>
    Private Sub ClearForm()    'Do this before putting up a new record
        ' TextBox1 shows the routine name plus whatever error text the last server call left
        ' behind.
        TextBox1.Text = "ClearForm " & GlobalServerCalls._LastErrorInfo

        'Clear Stuff!
        If Not isZeroDate(txfit00.Txfit00EffDate) Then
            ' A non-zero effective date in the loaded record fills both the date picker and its
            ' formatted label.
            qdpTxfit00EffDate.Value = txfit00.Txfit00EffDate
            qlTxfit00EffDate.Text = FormatTELTANORDate(txfit00.Txfit00EffDate)
        Else
            qdpTxfit00EffDate.ClearDate()
            qlTxfit00EffDate.Text = ""
        End If
        qckTxfit00NeicFlag.Checked = False
        qtbTxfit00Comment.Text = ""
        ' ClipText sets each money box's raw value. The numbered sets below are not contiguous:
        ' Over and TaxPct run 1–9 and 11–19, and TaxBase runs 2–9 and 12–19. A new box must be
        ' added to this list by hand or it keeps its old value.
        qmbTxfit00EicAMax.ClipText = "0"
        qmbTxfit00EicAMax_Over.ClipText = "0"
        qmbTxfit00EicAMaxAmt.ClipText = "0"
        qmbTxfit00EicAMaxAmt_Also.ClipText = "0"
        qmbTxfit00EicAMaxPct.ClipText = "0"
        qmbTxfit00EicAMin.ClipText = "0"
        qmbTxfit00EicAMin_Over.ClipText = "0"
        qmbTxfit00EicAMinPct.ClipText = "0"
        qmbTxfit00EicBMax.ClipText = "0"
        qmbTxfit00EicBMax_Over.ClipText = "0"
        qmbTxfit00EicBMaxAmt.ClipText = "0"
        qmbTxfit00EicBMaxAmt_Also.ClipText = "0"
        qmbTxfit00EicBMaxPct.ClipText = "0"
        qmbTxfit00EicBMin.ClipText = "0"
        qmbTxfit00EicBMin_Over.ClipText = "0"
        qmbTxfit00EicBMinPct.ClipText = "0"
        qmbTxfit00NeicAMax.ClipText = "0"
        qmbTxfit00NeicAMax_Over.ClipText = "0"
        qmbTxfit00NeicAMaxAmt.ClipText = "0"
        qmbTxfit00NeicAMaxAmt_Also.ClipText = "0"
        qmbTxfit00NeicAMaxPct.ClipText = "0"
        qmbTxfit00NeicAMin.ClipText = "0"
        qmbTxfit00NeicAMin_Over.ClipText = "0"
        qmbTxfit00NeicAMinPct.ClipText = "0"
        qmbTxfit00NeicBMax.ClipText = "0"
        qmbTxfit00NeicBMax_Over.ClipText = "0"
        qmbTxfit00NeicBMaxAmt.ClipText = "0"
        qmbTxfit00NeicBMaxAmt_Also.ClipText = "0"
        qmbTxfit00NeicBMaxPct.ClipText = "0"
        qmbTxfit00NeicBMin.ClipText = "0"
        qmbTxfit00NeicBMin_Over.ClipText = "0"
        qmbTxfit00NeicBMinPct.ClipText = "0"
        qmbTxfit00NeicCMax.ClipText = "0"
        qmbTxfit00NeicCMax_Over.ClipText = "0"
        qmbTxfit00NeicCMaxAmt.ClipText = "0"
        qmbTxfit00NeicCMaxAmt_Also.ClipText = "0"
        qmbTxfit00NeicCMaxPct.ClipText = "0"
        qmbTxfit00NeicCMin.ClipText = "0"
        qmbTxfit00NeicCMin_Over.ClipText = "0"
        qmbTxfit00NeicCMinPct.ClipText = "0"
        qmbTxfit00NotOver0.ClipText = "0"
        qmbTxfit00NotOver1.ClipText = "0"
        qmbTxfit00NotOver10.ClipText = "0"
        qmbTxfit00NotOver11.ClipText = "0"
        qmbTxfit00NotOver12.ClipText = "0"
        qmbTxfit00NotOver13.ClipText = "0"
        qmbTxfit00NotOver14.ClipText = "0"
        qmbTxfit00NotOver15.ClipText = "0"
        qmbTxfit00NotOver16.ClipText = "0"
        qmbTxfit00NotOver17.ClipText = "0"
        qmbTxfit00NotOver18.ClipText = "0"
        qmbTxfit00NotOver19.ClipText = "0"
        qmbTxfit00NotOver2.ClipText = "0"
        qmbTxfit00NotOver3.ClipText = "0"
        qmbTxfit00NotOver4.ClipText = "0"
        qmbTxfit00NotOver5.ClipText = "0"
        qmbTxfit00NotOver6.ClipText = "0"
        qmbTxfit00NotOver7.ClipText = "0"
        qmbTxfit00NotOver8.ClipText = "0"
        qmbTxfit00NotOver9.ClipText = "0"
        qmbTxfit00Over1.ClipText = "0"
        qmbTxfit00Over11.ClipText = "0"
        qmbTxfit00Over12.ClipText = "0"
        qmbTxfit00Over13.ClipText = "0"
        qmbTxfit00Over14.ClipText = "0"
        qmbTxfit00Over15.ClipText = "0"
        qmbTxfit00Over16.ClipText = "0"
        qmbTxfit00Over17.ClipText = "0"
        qmbTxfit00Over18.ClipText = "0"
        qmbTxfit00Over19.ClipText = "0"
        qmbTxfit00Over2.ClipText = "0"
        qmbTxfit00Over3.ClipText = "0"
        qmbTxfit00Over4.ClipText = "0"
        qmbTxfit00Over5.ClipText = "0"
        qmbTxfit00Over6.ClipText = "0"
        qmbTxfit00Over7.ClipText = "0"
        qmbTxfit00Over8.ClipText = "0"
        qmbTxfit00Over9.ClipText = "0"
        qmbTxfit00SupRate.ClipText = "0"
        qmbTxfit00TaxBase12.ClipText = "0"
        qmbTxfit00TaxBase13.ClipText = "0"
        qmbTxfit00TaxBase14.ClipText = "0"
        qmbTxfit00TaxBase15.ClipText = "0"
        qmbTxfit00TaxBase16.ClipText = "0"
        qmbTxfit00TaxBase17.ClipText = "0"
        qmbTxfit00TaxBase18.ClipText = "0"
        qmbTxfit00TaxBase19.ClipText = "0"
        qmbTxfit00TaxBase2.ClipText = "0"
        qmbTxfit00TaxBase3.ClipText = "0"
        qmbTxfit00TaxBase4.ClipText = "0"
        qmbTxfit00TaxBase5.ClipText = "0"
        qmbTxfit00TaxBase6.ClipText = "0"
        qmbTxfit00TaxBase7.ClipText = "0"
        qmbTxfit00TaxBase8.ClipText = "0"
        qmbTxfit00TaxBase9.ClipText = "0"
        qmbTxfit00TaxPct1.ClipText = "0"
        qmbTxfit00TaxPct11.ClipText = "0"
        qmbTxfit00TaxPct12.ClipText = "0"
        qmbTxfit00TaxPct13.ClipText = "0"
        qmbTxfit00TaxPct14.ClipText = "0"
        qmbTxfit00TaxPct15.ClipText = "0"
        qmbTxfit00TaxPct16.ClipText = "0"
        qmbTxfit00TaxPct17.ClipText = "0"
        qmbTxfit00TaxPct18.ClipText = "0"
        qmbTxfit00TaxPct19.ClipText = "0"
        qmbTxfit00TaxPct2.ClipText = "0"
        qmbTxfit00TaxPct3.ClipText = "0"
        qmbTxfit00TaxPct4.ClipText = "0"
        qmbTxfit00TaxPct5.ClipText = "0"
        qmbTxfit00TaxPct6.ClipText = "0"
        qmbTxfit00TaxPct7.ClipText = "0"
        qmbTxfit00TaxPct8.ClipText = "0"
        qmbTxfit00TaxPct9.ClipText = "0"
        qmbTxfit00WhAllow.ClipText = "0"
        qmbTxfit002020MAdjust.ClipText = "0"
        qmbTxfit002020SAdjust.ClipText = "0"

        ' These labels mirror the Over values. qlTxfit00TaxBase11 is reset here as a label because
        ' the list above has no entry box for it.
        qlTxfit00EicAMax_Over.Text = "0"
        qlTxfit00EicBMax_Over.Text = "0"
        qlTxfit00NeicAMax_Over.Text = "0"
        qlTxfit00NeicBMax_Over.Text = "0"
        qlTxfit00NeicCMax_Over.Text = "0"
        qlTxfit00Over1.Text = "0"
        qlTxfit00Over11.Text = "0"
        qlTxfit00Over12.Text = "0"
        qlTxfit00Over13.Text = "0"
        qlTxfit00Over14.Text = "0"
        qlTxfit00Over15.Text = "0"
        qlTxfit00Over16.Text = "0"
        qlTxfit00Over17.Text = "0"
        qlTxfit00Over18.Text = "0"
        qlTxfit00Over19.Text = "0"
        qlTxfit00Over2.Text = "0"
        qlTxfit00Over3.Text = "0"
        qlTxfit00Over4.Text = "0"
        qlTxfit00Over5.Text = "0"
        qlTxfit00Over6.Text = "0"
        qlTxfit00Over7.Text = "0"
        qlTxfit00Over8.Text = "0"
        qlTxfit00Over9.Text = "0"
        qlTxfit00TaxBase11.Text = "0"
        ' Builds control names from a prefix and an index, then finds each control by name in six
        ' containers: Single, Married and HOH, each in Old and New. Old containers use the WS
        ' prefix and New ones WC. Single uses i, Married i+10 and HOH i+20; for example, i=3 gives
        ' qmb20WSOver3 in WitholdSingleOld and qmb20WCOver13 in WitholdMarriedNew. Controls.Item
        ' returns Nothing for an unknown name, so renaming a designer control makes the property
        ' set throw.
        For i As Integer = 0 To 9
            Dim sInitialPart As String = ""
            ' Over boxes have no index 0, so they cover 1–9, 11–19 and 21–29.
            If i <> 0 Then
                sInitialPart = "qmb20WSOver" & i.ToString
                CType(WitholdSingleOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCOver" & i.ToString
                CType(WitholdSingleNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSOver" & (i + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCOver" & (i + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSOver" & (i + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCOver" & (i + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            End If
            ' NotOver boxes are the only set that includes i=0, covering 0–9, 10–19 and 20–29.
            sInitialPart = "qmb20WSNotOver" & i.ToString
            CType(WitholdSingleOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            sInitialPart = "qmb20WCNotOver" & i.ToString
            CType(WitholdSingleNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

            sInitialPart = "qmb20WSNotOver" & (i + 10).ToString
            CType(WitholdMarriedOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            sInitialPart = "qmb20WCNotOver" & (i + 10).ToString
            CType(WitholdMarriedNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

            sInitialPart = "qmb20WSNotOver" & (i + 20).ToString
            CType(WitholdHOHOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            sInitialPart = "qmb20WCNotOver" & (i + 20).ToString
            CType(WitholdHOHNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

            ' TaxBase boxes start at 2, giving 2–9, 12–19 and 22–29.
            If (i <> 0) AndAlso (i <> 1) Then
                sInitialPart = "qmb20WSTaxBase" & i.ToString
                CType(WitholdSingleOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxBase" & i.ToString
                CType(WitholdSingleNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSTaxBase" & (i + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxBase" & (i + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSTaxBase" & (i + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxBase" & (i + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            End If
            ' TaxPct boxes start at 1, giving 1–9, 11–19 and 21–29.
            If (i <> 0) Then
                sInitialPart = "qmb20WSTaxPct" & i.ToString
                CType(WitholdSingleOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxPct" & i.ToString
                CType(WitholdSingleNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSTaxPct" & (i + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxPct" & (i + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"

                sInitialPart = "qmb20WSTaxPct" & (i + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
                sInitialPart = "qmb20WCTaxPct" & (i + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sInitialPart), TELTANORMoneyTextBoxControl).ClipText = "0"
            End If

            ' The Over labels use the same 1-based indices as the Over boxes but are cast to
            ' TELTANORLabel, and their Text is set directly.
            If (i <> 0) Then
                sInitialPart = "ql20WSOver" & i.ToString
                CType(WitholdSingleOld.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"
                sInitialPart = "ql20WCOver" & i.ToString
                CType(WitholdSingleNew.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"

                sInitialPart = "ql20WSOver" & (i + 10).ToString
                CType(WitholdMarriedOld.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"
                sInitialPart = "ql20WCOver" & (i + 10).ToString
                CType(WitholdMarriedNew.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"

                sInitialPart = "ql20WSOver" & (i + 20).ToString
                CType(WitholdHOHOld.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"
                sInitialPart = "ql20WCOver" & (i + 20).ToString
                CType(WitholdHOHNew.Controls.Item(sInitialPart), TELTANORLabel).Text = "0"
            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes the number of real records in qddSiblings, not counting a blank first line. For
    ''' example, items "", "A" give 2−1=1 and "1 record"; an empty list gives "0 records"; "A", "B"
    ''' give "2 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim sPlural As String = "s"
        'first line is blank, so subtract 1
        Dim iSubtract As Integer
        ' The Count check runs first so that Items(0) is never read on an empty list, and AndAlso
        ' stops before it. iSubtract otherwise stays at its default of 0.
        If (qddSiblings.Items.Count >= 1) AndAlso (qddSiblings.Items(0).ToString.Trim = "") Then iSubtract = 1
        If (qddSiblings.Items.Count - iSubtract) = 1 Then sPlural = ""
        qlSiblings.Text = (qddSiblings.Items.Count - iSubtract).ToString & " record" & sPlural
    End Sub

    Private Sub AutoUpdateFields()
    End Sub

    Private Sub SetSecurity()
        ' Each permission copies the Enabled state of a main-form menu item. A visible pnlHidden
        ' on the main form grants all three permissions at once.
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        ' The toolbar buttons follow the flags just computed, so this must run after the main
        ' form's menus are set.
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub

#End Region


#Region "Miscellaneous Routines"

    ''' <summary>
    ''' Asks the server for the table at this date for the current UserDiNo and UserYear. The date
    ''' is sent as an 8-digit century-year-month-day string. A returned record with a non-zero
    ''' effective date counts as existing, and a zero date means none was found.
    ''' </summary>
    Private Function DoesTT01Exist(ByVal EffDate As Date) As Boolean
        Dim thistxfit00 As TXFIT00

        thistxfit00 = GlobalServerCalls.CallForFederalTaxTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(thistxfit00.Txfit00EffDate) Then
            DoesTT01Exist = True
        Else
            DoesTT01Exist = False
        End If
    End Function

#End Region

#Region "Server Calls"

    ''' <summary>
    ''' Loads the table for the date on screen into txfit00. A zero date exits before any server
    ''' call and leaves txfit00 unchanged. Otherwise txfit00 takes whatever record the server
    ''' returns.
    ''' </summary>
    Private Sub GetFederalTaxTables()
        Dim dteDate As Date             'Use this to check screen date
        Dim sDate As String             'Use this to ship date to 
        Dim thistxfit00 As TXFIT00

        dteDate = qdpTxfit00EffDate.DateOnScreen
        If IsDate(dteDate) Then
            If isZeroDate(dteDate) Then Exit Sub
            sDate = getCCYYMMDDStringFromDate(dteDate)

            TextBox1.Text = "GetFederalTaxTables()"

            ' _GettingTT01Tables is True only while the server call is in progress, so other code
            ' can tell a fetch is underway.
            _GettingTT01Tables = True    'Miscellaneous flags that are 
            thistxfit00 = GlobalServerCalls.CallForFederalTaxTable(UserDiNo, UserYear, sDate)
            txfit00 = thistxfit00
            _GettingTT01Tables = False
        End If
    End Sub

    ''' <summary>
    ''' Saves changes to an existing table. The order is: read the screen, require a date, verify,
    ''' send as an update, and adopt the record only on success.
    ''' </summary>
    Private Sub UpdateFederalTaxTable()
        Dim dteDate As Date            'Used to check screen date
        Dim sDate As String            'Used to ship date to server
        Dim thistxfit00 As TXFIT00     'Used to store record
        Dim sSuccessCode As String     'Used for success code
        Dim sVerifyErrorInfo As String  'Used to collect errorinfo when failed record
        Dim sTemp As String            'Used for changing Data Record to ErrorInfo

        Try
            ' Moves focus off the control being edited before the screen is read. Any exception
            ' from Select is ignored so the save can go on.
            qtbTxfit00Comment.Select()
        Catch ex As Exception
        End Try
        ' The record is read into a local variable, so txfit00 keeps the last loaded values even
        ' if a later check fails.
        thistxfit00 = FillFederalTaxTable()

        dteDate = qdpTxfit00EffDate.DateOnScreen
        ' A missing or zero date stops the save with a message, and nothing is sent to the server.
        If IsDate(dteDate) AndAlso Not isZeroDate(dteDate) Then
            sDate = getCCYYMMDDStringFromDate(dteDate)
        Else
            'It is not a date - fail it now!
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Verify everything is ok
        'This is done 2 times - Once when he makes a change, and once when he asks to
        'save the record at the end.
        sVerifyErrorInfo = ""
        ' VerifyTaxTable fills sVerifyErrorInfo. The message box shows it as is, and the status
        ' line gets it with each line break turned into ".  ".
        If Not VerifyTaxTable("ALL", sVerifyErrorInfo) Then
            MessageBox.Show(sVerifyErrorInfo)
            DisplayMessage(Replace(sVerifyErrorInfo, vbCrLf, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "UpdateFederalTaxTable()"
        ' The flag pair False, True marks this call as an update; AddFederalTaxTable sends True,
        ' False.
        sSuccessCode = GlobalServerCalls.CallForFederalTaxTable_UpdateAdd(UserDiNo, UserYear, sDate, thistxfit00, False, True)
        ' Any code other than "03" or "04" changes neither txfit00 nor _SaveSuceeded, so the Dirty
        ' check below uses whatever value the flag already held.
        If sSuccessCode = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateFederalTaxTable")
            ' Only a successful save makes these values the loaded record.
            txfit00 = thistxfit00
            _SaveSuceeded = True
        ElseIf sSuccessCode = "04" Then
            ' The status line gets the server error with its line breaks removed, and the message
            ' box shows the full text.
            sTemp = Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, "")
            DisplayMessage(sTemp)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If

        ' Clearing Dirty only after a successful save keeps the unsaved-changes prompt for failed
        ' attempts.
        If _SaveSuceeded Then Dirty = False     'To get rid of the prompt again

    End Sub

    ''' <summary>
    ''' Adds a new table. It follows the same steps as the update, but checks for a duplicate date
    ''' before verifying. On success it also switches the form to ShowOnly, adds and selects a
    ''' sibling entry, and notifies the main form.
    ''' </summary>
    Private Sub AddFederalTaxTable()
        Dim thistxfit00 As TXFIT00          'Used to store record
        Dim dteDate As Date                 'Used to check screen date
        Dim sDate As String                 'Used to ship date to server
        Dim sSuccessCode As String         'Used for success code
        Dim sVerifyErrorInfo As String     'Used to collect errorinfo
        Dim sTemp As String                'Used for fixing Data Record issue

        thistxfit00 = FillFederalTaxTable()

        dteDate = qdpTxfit00EffDate.DateOnScreen
        If IsDate(dteDate) AndAlso Not isZeroDate(dteDate) Then
            sDate = getCCYYMMDDStringFromDate(dteDate)
        Else
            'It is not a date - fail it now!
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Costs an extra server call. A table that already has this effective date blocks the add
        ' before any verification runs.
        If DoesTT01Exist(dteDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Verify everything is ok
        'This is done 2 times - Once when he makes a change, and once when he asks to
        'save the record at the end.
        sVerifyErrorInfo = ""
        If Not VerifyTaxTable("ALL", sVerifyErrorInfo) Then
            MessageBox.Show(sVerifyErrorInfo)
            DisplayMessage(Replace(sVerifyErrorInfo, vbCrLf, ".  "))
            Exit Sub
        End If

        TextBox1.Text = "AddFederalTaxTable()"
        ' The flag pair True, False marks this call as an add.
        sSuccessCode = GlobalServerCalls.CallForFederalTaxTable_UpdateAdd(UserDiNo, UserYear, sDate, thistxfit00, True, False)
        If sSuccessCode = "03" Then
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            _SaveSuceeded = True
            Dirty = False
            'Change the doggone title, just in case he forgets
            Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.ShowOnly
            ' The sibling entry text is "formatted date : trimmed comment". The same string is
            ' used to select the entry right after, so the two must stay identical.
            Dim s As String = FormatTELTANORDate(thistxfit00.Txfit00EffDate) & " : " & thistxfit00.Txfit00Comment.Trim
            Dim qliItem As New TELTANORListItem(s)
            qddSiblings.AddItem(qliItem)
            'Update the label
            SetSiblingsLabel()
            'And Focus on this guy!
            SelectItemByString(qddSiblings, s, True, True, -1)
            'And the table!
            txfit00 = thistxfit00
            'And Notify the Main Form to update this month
            EntryPoint._mainForm.MFAdded(Me.MasterFile.Key, FormatTELTANORDate(thistxfit00.Txfit00EffDate), 0)
        ElseIf sSuccessCode = "04" Then
            ' On failure the form stays in its current mode and no sibling entry is added.
            sTemp = Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, "")
            DisplayMessage(sTemp)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If

    End Sub


#End Region


End Class
