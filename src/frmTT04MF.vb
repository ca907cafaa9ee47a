' Maintains effective-dated retirement rate records (TXAZRET) on a Windows form. LoadSiblings
' fills a combo with "date : comment" entries from the main form's grid, newest first. Picking an
' entry sets the date picker, fetches that record from the server and shows its stored fractions
' as percentages. The Mode property drives Inspect, Change and Add behaviour: it enables controls,
' re-syncs the screen and prompts about unsaved edits. Saves send the screen values back through
' CallForTXAZRETTable_UpdateAdd, and deletes run in a separate modal dialog that reports back
' through events.
Option Explicit On
Option Infer Off

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures.CommonErrorMessages
Imports TELTANORSystem.ConstantsAndStructures.VerificationSpecs



Partial Public Class frmTT04MF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Upper bound for every rate. The Validating handler and ValidateQmbs clamp screen percentages
    ''' above it down to it. LoadTXAZRETTables and VerifyRetirementTable also range-check the stored
    ''' fractions against it.
    ''' </summary>
    Private Const MAX_RATE As Double = 99.9999


#Region "Private variables, constants"

    ''' <summary>
    ''' Declared WithEvents so the dialog's DeleteFailed and ArizonaRetirementTable_Deleted events
    ''' reach the handlers below. A new instance is created on each Delete click.
    ''' </summary>
    Private WithEvents _frmDeleteArizonaRetirementTable As frmDeleteTT04

    ''' <summary>
    ''' Record currently shown. CheckDirties uses it as the baseline for the screen values, and the
    ''' txazret property setter refills the controls from it.
    ''' </summary>
    Private _txazret As TXAZRET

    'Zero date - All bits are at logic zero
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE


    Private _MasterFile As CMasterfile

    Private _SSManager As TELTANORStatusStripManager

    Private _Mode As DATA_FORM_MODE

    ''' <summary>
    ''' Row in the main form's qgrdMasterFileData grid whose column 0 (effective date) and column 1
    ''' (description) LoadSiblings uses to preselect the matching combo entry.
    ''' </summary>
    Private _InitialRow As Integer

    Private _CalledGetRecord As Boolean
    ''' <summary>
    ''' While True, the Dirty setter ignores every assignment.
    ''' </summary>
    Private _MySetup As Boolean
    ''' <summary>
    ''' When True, LoadSiblings skips preselecting the grid row, and in Add mode it resets the
    ''' record through InitTXAZRETTable.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean


    ''' <summary>
    ''' Backing flag for Dirty. When set, the caption shows a trailing " *".
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String

    ''' <summary>
    ''' Header and DistStr are built in the MasterFile setter and reused by the Paint handler to
    ''' rebuild the caption.
    ''' </summary>
    Private Header As String = ""
    Private DistStr As String = ""
    Private _MyDefaultTitle As String = "Arizona Retirement Rate Maintenance (TT04)"


#End Region

    ''' <summary>
    ''' When True, LoadSiblings, Paint, SetFormMode, EnableControls and the setup routines return
    ''' immediately.
    ''' </summary>
    Private _FormIsClosing As Boolean

    ''' <summary>
    ''' The status strip manager is created here, before anything calls DisplayMessage or
    ''' SetFormMode, because both use it. _Mode is set on the field rather than the property, so
    ''' none of the mode side effects run during construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        SetUpStatusStrips()


        SetupIcons()

        ' Add any initialization after the InitializeComponent() call.
        _Mode = DATA_FORM_MODE.Inspect_Mode
    End Sub

    ''' <summary>
    ''' Assigns through the Mode property so SetFormMode runs and the controls match the requested
    ''' mode. _Mode is still Inspect at this point and _FormLoaded is False, so a request for Add
    ''' does not set _AddedOnLoad.
    ''' </summary>
    Public Sub New(ByVal datamode As DATA_FORM_MODE)
        Me.New()
        Mode = datamode
    End Sub

    ''' <summary>
    ''' Does nothing until the status strip exists. Exceptions are swallowed, so a status failure
    ''' never interrupts the caller.
    ''' </summary>
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If _SSManager Is Nothing Then
                Exit Sub
            End If
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            InitialRow = _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the sibling combo from GetAllSiblings(0, 1, -1). Each string is fixed width:
    ''' characters 1–30 hold a date and the rest holds the description. Entries go into a
    ''' SortedDictionary keyed by date, so they sort ascending and duplicates keep the first text.
    ''' Inserting each one at index 0 reverses the order. For example, 2019 and 2020 dates end up
    ''' listed as 2020, then 2019. Afterwards the grid's row is selected and loaded, and the
    ''' mode-specific Add handling runs.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Dim strMySibling As String

        If _FormIsClosing Then Exit Sub

        strMySibling = ""

        Try
            If Not ModeAddNoPreload Then
                ' Reads effective date and description from the grid row. Any failure is caught
                ' and leaves strMySibling empty, so nothing is preselected.
                Dim sid As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString.Trim
                Dim strName As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString.Trim

                ' Reformats the date with FormatTELTANORDate so the string matches the combo
                ' items, which are built with the same formatter.
                If IsDate(sid) Then
                    sid = FormatTELTANORDate(CDate(sid))
                End If

                strMySibling = sid & " : " & strName
            End If

        Catch ex As Exception

        End Try

        Dim asSibs() As String

        asSibs = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)

        Dim MyComboBox As TELTANORComboBox

        MyComboBox = qddSiblings

        ' Without a reload, new items are inserted above whatever the combo already holds.
        If pblnReload Then
            MyComboBox.Clear()
        End If

        Dim dct As New SortedDictionary(Of Date, String)

        Dim i As Integer

        For i = 0 To UBound(asSibs)

            ' Entries whose first 30 characters do not parse as a date are dropped. A repeated
            ' date keeps its first description.
            If IsDate(Trim(Mid(asSibs(i), 1, 30))) Then
                If Not dct.ContainsKey(CDate(Trim(Mid(asSibs(i), 1, 30)))) Then
                    dct.Add(CDate(Trim(Mid(asSibs(i), 1, 30))), Trim(Mid(asSibs(i), 31)))
                End If
            End If

        Next i

        Dim TeltanorLi As SharedClasses.TELTANORListItem
        Dim ky As Date
        Dim vl As String


        For Each ky In dct.Keys
            vl = dct.Item(ky)

            TeltanorLi = New SharedClasses.TELTANORListItem(FormatTELTANORDate(ky) & " : " & vl.ToString)

            MyComboBox.Items.Insert(0, TeltanorLi)
        Next

        SetSiblingsLabel()


        If Not ModeAddNoPreload Then

            ' LoadRecord runs only if the search actually selected an item. Otherwise the screen
            ' is left as it is.
            SelectItemByString(qddSiblings, strMySibling, True, True, -1)

            If qddSiblings.Items.Count > 0 Then
                If qddSiblings.SelectedIndex >= 0 Then
                    LoadRecord()
                End If
            End If
        End If

        Select Case Mode

            Case DATA_FORM_MODE.Add_Mode

                If ModeAddNoPreload Then
                    InitTXAZRETTable()
                End If

                ' Blocks SelectionChangeCommitted while the selection is cleared programmatically.
                _IgnoreQddSiblingsChange = True

                If Not _AddedOnLoad Then
                    _AddedOnLoad = True
                    ' On the first Add pass after loading, this pumps messages until a pending
                    ' GetTXAZRETTables server call clears its flag. That keeps the selection from
                    ' being cleared while a record load is still in progress.
                    While _GettingTXAZRETTables
                        Application.DoEvents()
                    End While

                End If

                If Mode = DATA_FORM_MODE.Add_Mode Then
                    ' No sibling is selected for a new record, so the combo does not suggest the
                    ' entry belongs to an existing date.
                    MyComboBox.SelectedIndex = -1
                End If

                _IgnoreQddSiblingsChange = False

            Case DATA_FORM_MODE.Change_Mode
                _AddedOnLoad = False
            Case DATA_FORM_MODE.Inspect_Mode
                _AddedOnLoad = False
        End Select

        MyComboBox = Nothing
    End Sub

    ''' <summary>
    ''' Counts the combo items, excluding a blank first item as a header, and pluralises. For
    ''' example, items "" and one dated entry give 2 - 1 = 1, so the label reads "1 record". Zero or
    ''' two items give "records".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim CountHeader As Integer
        Dim vret As String

        vret = "s"

        If qddSiblings.Items.Count >= 1 Then
            If qddSiblings.Items.Item(0).ToString.Trim = "" Then
                CountHeader = 1
            End If
        End If

        If (qddSiblings.Items.Count - CountHeader) = 1 Then
            vret = ""
        End If

        qlSiblings.Text = (qddSiblings.Items.Count - CountHeader).ToString & " record" & vret

    End Sub

    ''' <summary>
    ''' The setter clears the form, then stores the master file. It builds the caption from "Name
    ''' (SecurityID)" and the district name, then copies the caption into Title so the Dirty marker
    ''' is appended to it. Finally it reads the user's add, change and delete permissions.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            'Return value
            MasterFile = _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)

            ' ClearForm runs before the new master file is stored and reads the current record's
            ' effective date.
            ClearForm()

            Dim ver As String

            _MasterFile = Value
            Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"


            DistStr = GetDistrictName()

            ver = "TELTANOR/OASIS"

            CoreRoutines.SetupFormCaption(Me, Header, DistStr, ver)

            Me.Title = Me.Text


            SetSecurity()

        End Set
    End Property

    ''' <summary>
    ''' The setter prompts before leaving Change or Add for Inspect when edits are unsaved.
    ''' Answering Yes exits early and leaves _Mode unchanged. A switch into Add after the form has
    ''' loaded is remembered in blnLoadedSateWasAdd, which restores _AddedOnLoad after SetFormMode.
    ''' CheckDirties always reports Add mode as dirty, so leaving Add prompts unless the last save
    ''' succeeded.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            'Return value
            Mode = _Mode
        End Get
        Set(ByVal Value As DATA_FORM_MODE)

            Dim blnLoadedSateWasAdd As Boolean

            ' Cleared up front. It is set again at the end only when an already-loaded form enters
            ' Add from another mode.
            _AddedOnLoad = False

            If _Mode <> DATA_FORM_MODE.Add_Mode Then
                If Value = DATA_FORM_MODE.Add_Mode Then
                    If _FormLoaded Then
                        blnLoadedSateWasAdd = True


                    End If

                End If
            End If

            If _Mode <> DATA_FORM_MODE.Inspect_Mode Then
                If Value = DATA_FORM_MODE.Inspect_Mode Then

                    CheckDirties()

                    If Dirty Then

                        ' After a successful save this prompt is skipped, until a later edit marks the
                        ' form dirty again.
                        If Not _SaveSuceeded Then
                            If MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Cancel Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                Exit Property
                            End If
                        End If
                    End If

                End If
            End If

            _Mode = Value


            SetFormMode(Value)

            If blnLoadedSateWasAdd Then
                _AddedOnLoad = True
            End If

        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            'Return value
            ModeAddNoPreload = _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    ''' <summary>
    ''' Removes the item, then LoadRecord reloads whatever the combo text now shows. If that text no
    ''' longer begins with a date, the form is cleared.
    ''' </summary>
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        RemoveListitem(qddSiblings, pstrCode, qddSiblings.Text)
        LoadRecord()

    End Sub

    ''' <summary>
    ''' Returns Nothing. Saving is done by the Save and Stay and Save and Return handlers.
    ''' </summary>
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Save = Nothing

    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    ''' <summary>
    ''' On failure, shows the verification text in a message box. The status bar gets the same text
    ''' with line breaks turned into ".  ". On success msg is empty, so the status is cleared.
    ''' </summary>
    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim vret As Boolean

        vret = VerifyRetirementTable(msg)

        If Not vret Then
            MessageBox.Show(msg)
        End If

        DisplayMessage(Replace(msg, vbCrLf, ".  "))

        Verify = vret

    End Function

    ''' <summary>
    ''' Set by the Load handler. The Mode setter uses it to tell a switch into Add at construction
    ''' from one made by the user later.
    ''' </summary>
    Private _FormLoaded As Boolean

    ''' <summary>
    ''' The setter is ignored while _MySetup is True. The length check keeps a second " *" from
    ''' being appended. Clearing the flag restores the plain Title.
    ''' </summary>
    Public Property Dirty() As Boolean

        Get
            Dirty = _Dirty
        End Get
        Set(ByVal Value As Boolean)
            'Label Dirty any change
            If _MySetup Then Exit Property
            _Dirty = Value

            If _Dirty Then
                If Strings.Right(Me.Text, 2) <> " *" Then
                    Me.Text = Title & " *"
                End If
            Else
                Me.Text = Title

            End If


        End Set
    End Property

    ''' <summary>
    ''' A blank or unset title falls back to the default, and that default is stored in _MyTitle.
    ''' </summary>
    Public Property Title() As String
        Get
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Title = _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value

            If Dirty Then
                Me.Text = Value & " *"
            Else
                Me.Text = Value
            End If

        End Set
    End Property

    ''' <summary>
    ''' A record with no valid or a zero effective date clears the screen instead of being
    ''' displayed. Otherwise the rates and comment are refilled from it.
    ''' </summary>
    Private Property txazret() As TXAZRET
        Get

            txazret = _txazret

        End Get
        Set(ByVal Value As TXAZRET)
            _txazret = Value


            If Not IsDate(_txazret.TxazretEffDate) OrElse isZeroDate(_txazret.TxazretEffDate) Then
                ClearForm()
            Else
                LoadTXAZRETTables()
            End If

        End Set
    End Property

#Region "Private Form Subs and Functions"

    Private Sub frmTT04MF_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Uses the same unsaved-changes check as the Mode setter. Yes cancels the close so the user
    ''' can save. If an exception occurs it is swallowed and e.Cancel keeps its incoming value. vst
    ''' is always empty, so the dialog title ends with a space.
    ''' </summary>
    Private Sub frmTT04MF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Dim vst As String
            Dim vret As DialogResult

            vst = ""


            CheckDirties()

            If Dirty Then

                vret = MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Closing " & vst, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If vret = DialogResult.Yes Then
                    e.Cancel = True
                    Exit Sub
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False

            End If


        Catch ex As Exception

        End Try


    End Sub

    Private Sub frmTT04MF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        _FormLoaded = True

    End Sub

    ''' <summary>
    ''' Rebuilds the caption on every paint, using the " *" version while Dirty is set.
    ''' </summary>
    Private Sub frmTT04MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If _FormIsClosing Then
            Exit Sub
        End If

        If Dirty Then
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
        Else
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
        End If
    End Sub

    ''' <summary>
    ''' Fetches the record for the date in the picker; an empty or zero date does nothing. The date
    ''' is sent as a CCYYMMDD string. _GettingTXAZRETTables is raised around the server call so the
    ''' combo handler and LoadSiblings' wait can see a load in progress. Assigning through the
    ''' txazret property refills the screen.
    ''' </summary>
    Private Sub GetTXAZRETTables()
        Dim ltxazret As TXAZRET
        Dim strEffDate As String
        Dim EffDate As DateTime = qdpEffDate.DateOnScreen

        If Not IsDate(EffDate) OrElse isZeroDate(EffDate) Then Exit Sub

        strEffDate = getCCYYMMDDStringFromDate(EffDate)

        _GettingTXAZRETTables = True
        ltxazret = GlobalServerCalls.CallForTXAZRETTable(strEffDate)
        txazret = ltxazret
        _GettingTXAZRETTables = False
    End Sub

    ''' <summary>
    ''' Builds the record from the screen, requires an effective date and passes verification, then
    ''' sends a change request. This path passes False, True as the last two arguments; the Add path
    ''' passes True, False. A result of "03" means success and "04" means failure with details in
    ''' _LastErrorInfo. Any other code leaves _SaveSuceeded as it was.
    ''' </summary>
    Private Sub UpdateTXAZRETTable()

        Dim msg As String = ""
        Dim newTXAZRET As TXAZRET = FillTXAZRETTable()
        Dim EffDateString As String
        Dim EffDate As Date = qdpEffDate.DateOnScreen


        If Not IsDate(EffDate) OrElse isZeroDate(EffDate) Then
            MessageBox.Show("Please enter an effective date.", "Change Retirement Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        EffDateString = getCCYYMMDDStringFromDate(EffDate)


        If Not VerifyRetirementTable(msg) Then
            MessageBox.Show(msg)
            DisplayMessage(Replace(msg, vbCrLf, ".  "))
            Exit Sub
        End If

        newTXAZRET.TxazretEffDate = EffDate

        Dim vret As String = GlobalServerCalls.CallForTXAZRETTable_UpdateAdd(EffDateString, newTXAZRET, False, True)

        If vret = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateTXSIT03Table")

            ' The property setter refills the screen from the entered values, and CheckDirties
            ' then compares against them.
            txazret = newTXAZRET
            _SaveSuceeded = True

        ElseIf vret = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False

        End If

    End Sub

    ''' <summary>
    ''' Converts the screen percentages to stored fractions. The "0" prefix turns empty text into
    ''' zero. For example, "7.5" becomes "07.5", which is 7.5, which divides to 0.075. The effective
    ''' date comes from the picker as displayed.
    ''' </summary>
    Private Function FillTXAZRETTable() As TXAZRET
        Dim ltxazret As New TXAZRET

        ltxazret.TxazretEffDate = qdpEffDate.DateOnScreen
        ltxazret.TxazretComment = qtbComment.Text

        ltxazret.TxazretCeRate = (CDbl("0" & qmbEmployeeRate.Text)) / 100
        ltxazret.TxazretCrRate = (CDbl("0" & qmbEmployerRate.Text)) / 100

        ltxazret.TxazretLtdERate = (CDbl("0" & qmbEmployeeDisability.Text)) / 100
        ltxazret.TxazretLtdRRate = (CDbl("0" & qmbEmployerDisability.Text)) / 100

        ltxazret.TxazretACRRate = (CDbl("0" & qmbACR.Text)) / 100

        FillTXAZRETTable = ltxazret
    End Function

    ''' <summary>
    ''' Rejects a missing date, or a date the server already has, before verifying and sending an
    ''' add request. On "03" it appends a "date : comment" entry to the combo and selects it. It
    ''' then stores the record and returns to Inspect; no prompt appears because _SaveSuceeded is
    ''' already True. Finally it tells the main form about the new entry. Exceptions are reported as
    ''' failed adds.
    ''' </summary>
    Private Sub AddTXAZRETTable()

        Try
            Dim msg As String = ""
            Dim NewArizonaRetirementTable As TXAZRET = FillTXAZRETTable()
            Dim EffDateString As String
            Dim EffDate As Date = NewArizonaRetirementTable.TxazretEffDate


            If Not IsDate(EffDate) OrElse isZeroDate(EffDate) Then
                MessageBox.Show("Please enter an effective date.", "Change Retirement Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            EffDateString = getCCYYMMDDStringFromDate(EffDate)


            ' The existence check is a separate server call made before the add.
            If DoesTXAZRETExist(EffDate) Then
                MessageBox.Show("A Retirement Table with this Effective Date already exists", "Add Retirement Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub

            End If

            Dim msg2 As String = ""

            If Not VerifyRetirementTable(msg2) Then
                MessageBox.Show(msg2)
                DisplayMessage(Replace(msg2, vbCrLf, ".  "))
                Exit Sub
            End If


            Dim vret As String = GlobalServerCalls.CallForTXAZRETTable_UpdateAdd(EffDateString, NewArizonaRetirementTable, True, False)

            If vret = "03" Then
                DisplayMessage("Add Succeeded!")
                MessageBox.Show("Add Succeeded!")
                _SaveSuceeded = True


                Dim strSecondLine As String


                strSecondLine = FormatTELTANORDate(NewArizonaRetirementTable.TxazretEffDate) & " : " & NewArizonaRetirementTable.TxazretComment.Trim

                Dim TeltanorLi As SharedClasses.TELTANORListItem

                TeltanorLi = New SharedClasses.TELTANORListItem(strSecondLine)


                ' AddItem appends the new entry, so it is not placed in date order among the
                ' siblings.
                qddSiblings.AddItem(TeltanorLi)

                SetSiblingsLabel()

                SelectItemByString(qddSiblings, strSecondLine, True, True, -1)

                ' Sets the backing field directly to skip the setter's reload.
                ' SetFormMode(Inspect) then finds the selected entry starting with this date and
                ' redisplays the record.
                _txazret = NewArizonaRetirementTable

                Mode = DATA_FORM_MODE.Inspect_Mode

                EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(NewArizonaRetirementTable.TxazretEffDate), 0)

            ElseIf vret = "04" Then
                DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _SaveSuceeded = False
            End If


        Catch ex As Exception
            DisplayMessage(Replace(ex.Message, vbCrLf, ""))
            MessageBox.Show(ex.Message, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored fractions as percentages, using Decimal conversions from the values'
    ''' strings. For example, 0.1172 becomes 11.72. A negative fraction, or one above MAX_RATE, is
    ''' zeroed both on screen and in _txazret, so CheckDirties sees no difference for it. The
    ''' effective date is not set here. Any exception is swallowed, which can leave some fields
    ''' unfilled.
    ''' </summary>
    Private Sub LoadTXAZRETTables()

        Try

            'Just display the record specified on the screen
            Dim ltxazret As TXAZRET = txazret

            qtbComment.Text = ltxazret.TxazretComment

            If CDec(ltxazret.TxazretCeRate.ToString) < 0 Or CDec(ltxazret.TxazretCeRate.ToString) > MAX_RATE Then
                Me._txazret.TxazretCeRate = CDbl("0")
                Me.qmbEmployeeRate.ClipText = "0"
            Else
                Me.qmbEmployeeRate.ClipText = (CDec(ltxazret.TxazretCeRate.ToString) * 100).ToString
            End If

            If CDec(ltxazret.TxazretCrRate.ToString) < 0 Or CDec(ltxazret.TxazretCrRate.ToString) > MAX_RATE Then
                Me._txazret.TxazretCrRate = 0
                Me.qmbEmployerRate.ClipText = "0"
            Else
                Me.qmbEmployerRate.ClipText = (CDec(ltxazret.TxazretCrRate.ToString) * 100).ToString
            End If

            If CDec(ltxazret.TxazretLtdERate.ToString) < 0 Or CDec(ltxazret.TxazretLtdERate.ToString) > MAX_RATE Then
                Me._txazret.TxazretLtdERate = 0
                Me.qmbEmployeeDisability.ClipText = "0"
            Else
                Me.qmbEmployeeDisability.ClipText = (CDec(ltxazret.TxazretLtdERate.ToString) * 100).ToString
            End If


            If CDec(ltxazret.TxazretLtdRRate.ToString) < 0 Or CDec(ltxazret.TxazretLtdRRate.ToString) > MAX_RATE Then
                Me._txazret.TxazretLtdRRate = 0
                Me.qmbEmployerDisability.ClipText = "0"
            Else
                Me.qmbEmployerDisability.ClipText = (CDec(ltxazret.TxazretLtdRRate.ToString) * 100).ToString
            End If

            If CDec(ltxazret.TxazretACRRate.ToString) < 0 Or CDec(ltxazret.TxazretACRRate.ToString) > MAX_RATE Then
                Me._txazret.TxazretACRRate = 0
                Me.qmbACR.ClipText = "0"
            Else
                Me.qmbACR.ClipText = (CDec(ltxazret.TxazretACRRate.ToString) * 100).ToString
            End If

            ltxazret = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Creates the status strip manager in Inspect mode with every panel enabled and shows the mode
    ''' text. DisplayMessage and SetFormMode both depend on this.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then Exit Sub

        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.PERSONNEL, DATA_FORM_MODE.Inspect_Mode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.PERSONNEL, DATA_FORM_MODE.Inspect_Mode)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.Inspect_Mode)

    End Sub

    ''' <summary>
    ''' Each toolbar button shares its icon with the matching Options menu item, and the tooltips
    ''' list the keyboard shortcuts.
    ''' </summary>
    Private Sub SetupIcons()
        If _FormIsClosing Then Exit Sub

        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()

        Me.tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()
        Me.tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        Me.mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()

        Me.tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap()
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        Me.mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap()

        Me.tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()
        Me.tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        Me.mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()

        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        Me.mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

        Me.tsbChange.ToolTipText = "Change [Ctrl+F9]"
        Me.tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap()
        Me.mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap()

        Me.tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        Me.tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap()
        Me.mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap()

        Me.tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        Me.tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        Me.mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()

        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()

        Me.mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()

        Me.tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap()
        Me.tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        Me.mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap()

    End Sub


    ''' <summary>
    ''' Updates the mode panel, clears the status message and applies the control states. Entering
    ''' Inspect clears Dirty, re-selects the combo entry for the current record's date and
    ''' redisplays the stored values, which discards any screen edits. If there is no valid record,
    ''' the form is cleared instead.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)

        If _FormIsClosing Then Exit Sub

        _SSManager.DataAccessModePanel.Text = ModeString(datamode)

        DisplayMessage("")

        If datamode = DATA_FORM_MODE.Inspect_Mode Then
            Me.Dirty = False
        End If

        EnableControls(datamode)

        If datamode <> DATA_FORM_MODE.Add_Mode Then
            _AddedOnLoad = False
        End If

        If datamode = DATA_FORM_MODE.Inspect_Mode Then

            If IsDate(txazret.TxazretEffDate) AndAlso Not isZeroDate(txazret.TxazretEffDate) Then

                ' Combo items are built as formatted date plus " : ", so this prefix identifies
                ' the entry for the current record.
                If Not Me.qddSiblings.Text.StartsWith(FormatTELTANORDate(txazret.TxazretEffDate) & " : ") Then
                    SelectItemByString(Me.qddSiblings, FormatTELTANORDate(txazret.TxazretEffDate) & " : ", True, True, -1)
                End If

                ' Values are redisplayed only when the combo now shows the matching entry. If no
                ' item matched, the screen is left as it is.
                If Me.qddSiblings.Text.StartsWith(FormatTELTANORDate(txazret.TxazretEffDate) & " : ") Then
                    LoadTXAZRETTables()
                End If
            Else
                ClearForm()

            End If


        End If
    End Sub

    ''' <summary>
    ''' Sets the toolbar buttons for the mode, then mirrors each one onto its Options menu item. In
    ''' Inspect, Add, Change and Delete follow the permissions read by SetSecurity. The combo is
    ''' selectable only in Inspect. Exceptions are swallowed.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)

        Dim blnEditable As Boolean

        If _FormIsClosing Then Exit Sub

        Try

            Select Case datamode


                Case DATA_FORM_MODE.Change_Mode
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                Case DATA_FORM_MODE.Add_Mode
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                Case DATA_FORM_MODE.Inspect_Mode
                    tsbAdd.Enabled = _CanAdd
                    tsbChange.Enabled = _CanChange
                    tsbClearForm.Enabled = False
                    tsbDelete.Enabled = _CanDelete
                    tsbInspect.Enabled = False
                    tsbSaveandReturn.Enabled = False
                    tsbSaveandStay.Enabled = False
                    qddSiblings.Editable = True

            End Select

            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled

            ' Fields are editable for any mode whose DATA_FORM_MODE value is nonzero. Which modes
            ' those are depends on the enumeration's numeric values.
            blnEditable = CBool(datamode)

            qtbComment.Editable = blnEditable
            qmbACR.Editable = blnEditable
            qmbEmployeeDisability.Editable = blnEditable
            qmbEmployeeRate.Editable = blnEditable
            qmbEmployerDisability.Editable = blnEditable
            qmbEmployerRate.Editable = blnEditable

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Blanks the comment and sets all five rates to "0". The date picker keeps the current
    ''' record's effective date unless that date is zero, in which case the picker is cleared.
    ''' </summary>
    Private Sub ClearForm()

        qtbComment.Text = ""
        If isZeroDate(txazret.TxazretEffDate) Then
            qdpEffDate.ClearDate()
        Else
            qdpEffDate.Value = txazret.TxazretEffDate
        End If
        qmbACR.ClipText = "0"
        qmbEmployeeDisability.ClipText = "0"
        qmbEmployeeRate.ClipText = "0"
        qmbEmployerDisability.ClipText = "0"
        qmbEmployerRate.ClipText = "0"

    End Sub

    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean

    ''' <summary>
    ''' Each permission follows the enabled state of the matching main-form menu item. A visible
    ''' pnlHidden on the main form grants all three. EnableControls reapplies these flags whenever
    ''' the form enters Inspect.
    ''' </summary>
    Private Sub SetSecurity()

        _CanChange = (EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanAdd = (EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)
        _CanDelete = (EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible)

        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete


    End Sub

    Private _AddedOnLoad As Boolean
    Private _GettingTXAZRETTables As Boolean

    ''' <summary>
    ''' Fetches the record for the date. A returned record whose effective date is zero is treated
    ''' as not found.
    ''' </summary>
    Private Function DoesTXAZRETExist(ByVal EffDate As Date) As Boolean
        If Not isZeroDate(GlobalServerCalls.CallForTXAZRETTable(getCCYYMMDDStringFromDate(EffDate)).TxazretEffDate) Then
            DoesTXAZRETExist = True
        Else
            DoesTXAZRETExist = False
        End If

    End Function

    ''' <summary>
    ''' Inspect is never dirty and Add is always dirty. In Change, the form is dirty if the record
    ''' has no date, or if the comment (trimmed) or any rate differs from the stored fraction times
    ''' 100. The first difference found stops the check. For example, a stored ACR of 0.02 compares
    ''' as 2, so screen text "2.00" is equal, because Decimal equality ignores trailing zeros.
    ''' </summary>
    Private Sub CheckDirties()

        If Mode = DATA_FORM_MODE.Inspect_Mode Then
            If Dirty Then
                Dirty = False
            End If
            Exit Sub
        ElseIf Mode = DATA_FORM_MODE.Add_Mode Then
            Dirty = True
            Exit Sub
        End If

        If isZeroDate(txazret.TxazretEffDate) Then
            Dirty = True
            Exit Sub
        End If

        If qtbComment.Text.Trim <> txazret.TxazretComment.Trim Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & Me.qmbACR.Text) <> CDec(txazret.TxazretACRRate) * 100 Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & Me.qmbEmployeeDisability.Text) <> CDec(txazret.TxazretLtdERate) * 100 Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & Me.qmbEmployeeRate.Text) <> CDec(txazret.TxazretCeRate) * 100 Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & Me.qmbEmployerDisability.Text) <> CDec(txazret.TxazretLtdRRate) * 100 Then
            Dirty = True
            Exit Sub
        End If

        If CDec("0" & Me.qmbEmployerRate.Text) <> CDec(txazret.TxazretCrRate) * 100 Then
            Dirty = True
            Exit Sub
        End If

        Dirty = False

    End Sub

    ''' <summary>
    ''' Clamps the screen rates first, then builds the record as fractions. It checks for an
    ''' effective date and for each rate falling between 0 and MAX_RATE, collecting one line per
    ''' problem. It returns True only when no lines were added. For example, the largest clamped
    ''' screen value 99.9999 becomes 0.999999, which is in range.
    ''' </summary>
    Private Function VerifyRetirementTable(ByRef msg As String) As Boolean
        Dim sb As New System.Text.StringBuilder

        ValidateQmbs()

        Dim valret As TXAZRET = FillTXAZRETTable()

        If isZeroDate(valret.TxazretEffDate) Then
            sb.AppendLine("An effective date must be entered")
        End If

        If CDbl(valret.TxazretCeRate) < 0 Or CDbl(valret.TxazretCeRate) > MAX_RATE Then
            sb.AppendLine("'Employee Rate is out of range (0 to " & MAX_RATE.ToString & ")")
        End If

        If CDbl(valret.TxazretCrRate) < 0 Or CDbl(valret.TxazretCrRate) > MAX_RATE Then
            sb.AppendLine("'Employer Rate is out of range (0 to " & MAX_RATE.ToString & ")")
        End If

        If CDbl(valret.TxazretLtdERate) < 0 Or CDbl(valret.TxazretLtdERate) > MAX_RATE Then
            sb.AppendLine("'Employee Disability Rate is out of range (0 to " & MAX_RATE.ToString & ")")
        End If

        If CDbl(valret.TxazretLtdRRate) < 0 Or CDbl(valret.TxazretLtdRRate) > MAX_RATE Then
            sb.AppendLine("'Employer Disability Rate is out of range (0 to " & MAX_RATE.ToString & ")")
        End If

        If CDbl(valret.TxazretACRRate) < 0 Or CDbl(valret.TxazretACRRate) > MAX_RATE Then
            sb.AppendLine("'ACR is out of range (0 to " & MAX_RATE.ToString & ")")
        End If

        msg = sb.ToString

        Return sb.Length = 0
    End Function

    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuOptions_Inspect.Click
        Mode = DATA_FORM_MODE.Inspect_Mode
    End Sub

    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuOptions_Change.Click
        Mode = DATA_FORM_MODE.Change_Mode
    End Sub

    ''' <summary>
    ''' _AddedOnLoad is cleared before the switch. The Mode setter sets it again when the form is
    ''' loaded and the previous mode was not Add.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click, mnuOptions_Add.Click
        _AddedOnLoad = False
        Mode = DATA_FORM_MODE.Add_Mode
    End Sub

    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSiblings.KeyDown

    End Sub

    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean

    ''' <summary>
    ''' Ignores selections made by code, and selections made while a server load is in progress.
    ''' Only Inspect loads the chosen record, since the combo cannot be edited in the other modes.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted

        If _IgnoreQddSiblingsChange Then Exit Sub

        If _GettingTXAZRETTables Then
            Exit Sub
        End If

        If Mode = DATA_FORM_MODE.Inspect_Mode Then
            LoadRecord()


        End If

    End Sub


    ''' <summary>
    ''' Takes the text before " : " as the date. For "D : comment" where D is 10 characters, InStr
    ''' returns 11. Left keeps D plus a space, and Trim removes the space. Text without the
    ''' separator gives "", which clears the form. The picker must be set before GetTXAZRETTables,
    ''' because that method reads the date from it.
    ''' </summary>
    Private Sub LoadRecord()
        Dim dtmSelected As Date
        Dim strFrom As String = Strings.Left(Me.qddSiblings.Text, InStr(Me.qddSiblings.Text, " : ")).Trim


        If Not IsDate(strFrom) Then
            ClearForm()
            SetSiblingsLabel()

            qdpEffDate.ClearDate()
            Exit Sub
        End If


        dtmSelected = CDate(strFrom)

        qdpEffDate.Value = dtmSelected

        GetTXAZRETTables()

    End Sub

    ''' <summary>
    ''' Resets the success flag, runs Save and Stay through PerformClick, and closes only if the
    ''' save set _SaveSuceeded. FormClosing then checks the screen against the record that was just
    ''' saved.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click

        Try
            _SaveSuceeded = False
            tsbSaveandStay.PerformClick()

            If _SaveSuceeded Then
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only Change sends an update and only Add sends an add; in Inspect nothing happens.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click

        Try

            If Mode = DATA_FORM_MODE.Change_Mode Then
                UpdateTXAZRETTable()
            ElseIf Mode = DATA_FORM_MODE.Add_Mode Then
                AddTXAZRETTable()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuOptions_PrintScreen.Click
        PrintForm(Me)
    End Sub

    ''' <summary>
    ''' Any edit, including text set by code, recalculates Dirty. Once the form is dirty, the
    ''' earlier save no longer counts, so the Mode setter prompts again.
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtbComment.TextChanged, qmbACR.TextChanged, qmbEmployeeDisability.TextChanged, qmbEmployeeRate.TextChanged, qmbEmployerDisability.TextChanged, qmbEmployerRate.TextChanged
        CheckDirties()
        If Dirty Then
            _SaveSuceeded = False
        End If

    End Sub


    ''' <summary>
    ''' Gives the dialog the district, year, master file ID, the combo's items and the current
    ''' selection, then shows it modally. Its delete events fire while ShowDialog is open, and the
    ''' dialog is disposed afterwards.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click

        _frmDeleteArizonaRetirementTable = New frmDeleteTT04

        With _frmDeleteArizonaRetirementTable
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            .LoadSiblings(qddSiblings.Items, qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub _frmDeleteArizonaRetirementTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteArizonaRetirementTable.DeleteFailed
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' The main form is told about the deletion before this form's own combo is updated.
    ''' </summary>
    Private Sub _frmDeleteArizonaRetirementTable_RetirementTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteArizonaRetirementTable.ArizonaRetirementTable_Deleted
        EntryPoint._mainForm.MFDeleted(MasterFile.Key)

        ArizonaRetirementTable_Deleted(DeletedItem)

    End Sub

    ''' <summary>
    ''' If the deleted entry is the one on screen, the form returns to Inspect, drops the record,
    ''' clears the screen and removes the entry with nothing selected. Otherwise the entry is
    ''' removed while the current selection is kept. The change event is suppressed so the shown
    ''' record is not reloaded.
    ''' </summary>
    Private Sub ArizonaRetirementTable_Deleted(ByVal DeletedItem As String)
        Dim CurrValue As String = Me.qddSiblings.Text.Trim

        If DeletedItem = CurrValue Then
            Mode = DATA_FORM_MODE.Inspect_Mode
            txazret = Nothing
            ClearForm()
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else

            _IgnoreQddSiblingsChange = True

            Try
                RemoveListitem(qddSiblings, DeletedItem, CurrValue)
            Catch ex As Exception

            End Try

            _IgnoreQddSiblingsChange = False

        End If

        SetSiblingsLabel()


    End Sub

#End Region

#Region "InstaPrint"
    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInstaprint.Click, mnuOptions_Instaprint.Click
        Instaprint()
    End Sub

    ''' <summary>
    ''' Rebuilds the print text from the header and rate lines each time, then opens the InstaPrint
    ''' window.
    ''' </summary>
    Private Sub Instaprint()
        ' A blank save location defaults to the temp folder under TELTANORPathDataQCCUser.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    Private Function InspectDetailString() As String
        Dim vData As New System.Text.StringBuilder

        vData.Append(InstaprintHeaderString)
        vData.Append(InstaprintDetailString)

        Return vData.ToString

    End Function

    ''' <summary>
    ''' One line per rate, using the raw screen text with "%" appended, followed by two blank lines.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sb As New System.Text.StringBuilder
        Dim vData As New System.Text.StringBuilder

        sb.Append(" " & "Employee Rate: ")
        sb.Append(Me.qmbEmployeeRate.Text)
        sb.Append("%   ")
        vData.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" " & "Employer Rate: ")
        sb.Append(Me.qmbEmployerRate.Text)
        sb.Append("%   ")
        vData.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" " & "Employee Disability Rate: ")
        sb.Append(Me.qmbEmployeeDisability.Text)
        sb.Append("%   ")
        vData.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" " & "Employer Disability Rate: ")
        sb.Append(Me.qmbEmployerDisability.Text)
        sb.Append("%   ")
        vData.AppendLine(sb.ToString)


        sb = New System.Text.StringBuilder
        sb.Append(" " & "ACR: ")
        sb.Append(Me.qmbACR.Text)
        sb.Append("%   ")
        vData.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder

        vData.AppendLine()

        sb = New System.Text.StringBuilder

        vData.AppendLine()

        Return vData.ToString
    End Function

    ''' <summary>
    ''' Builds a 93-column title line. The title text is 35 characters, so CInt((93 - 35) / 2) = 29
    ''' is its start column. The "District: " prefix is 10 characters plus the district number, so
    ''' padding is 29 minus that length. Then 93 - 64 - 9 = 20 spaces right-align "HSS/OASIS". A
    ''' prefix longer than 29 characters gives PadRight a negative width, which throws, and the
    ''' catch returns an empty header.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sb As New System.Text.StringBuilder
        Dim vData As New System.Text.StringBuilder
        Dim i As Integer = 0
        Dim s As String = ""
        Dim strRt As String = "Arizona Retirement Rate Maintenance"

        Try

            sb.Append("District: ")
            sb.Append(TELTANORClass.UserDiNo)

            i = CInt((93 - strRt.Length) / 2) - sb.ToString.Length
            s = s.PadRight(i, " "c)
            sb.Append(s)

            sb.Append(strRt)

            i = 0
            s = ""
            i = 93 - sb.ToString.Length - "HSS/OASIS".Length
            s = s.PadRight(i, " "c)
            sb.Append(s)

            sb.Append("HSS/OASIS")

            i = 0
            s = ""

            vData.AppendLine(sb.ToString)

            vData.AppendLine()

            sb = New System.Text.StringBuilder
            sb.Append("   FY: ")
            sb.Append(TELTANORClass.UserYear)

            vData.AppendLine(sb.ToString)

            sb = New System.Text.StringBuilder

            vData.AppendLine()

            sb.Append("   Effective Date: ")

            ' The date part stays blank when the picker holds no valid date.
            If IsDate(qdpEffDate.DateOnScreen) AndAlso Not isZeroDate(qdpEffDate.DateOnScreen) Then

                sb.Append(FormatTELTANORDate(qdpEffDate.DateOnScreen))

            End If

            vData.AppendLine(sb.ToString)

            sb = New System.Text.StringBuilder
            sb.Append("   Description   : ")
            sb.Append(Me.qtbComment.Text.Trim())

            vData.AppendLine(sb.ToString)


            vData.AppendLine()

        Catch ex As Exception
            Return ""
        End Try

        Return vData.ToString

    End Function
#End Region

    ''' <summary>
    ''' Clamps the box being left to MAX_RATE when its value is over the limit. For example, "150"
    ''' becomes 99.9999. Focus is never cancelled, and values below zero are not changed here.
    ''' </summary>
    Private Sub qmb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbACR.Validating, qmbEmployeeDisability.Validating, qmbEmployeeRate.Validating, qmbEmployerDisability.Validating, qmbEmployerRate.Validating

        Dim rateBox As TELTANORMoneyTextBoxControl = CType(sender, TELTANORMoneyTextBoxControl)

        If rateBox.Equals(Me.qmbACR) Then
            If CDbl("0" & Me.qmbACR.Text) > MAX_RATE Then
                Me.qmbACR.ClipText = MAX_RATE.ToString
                Exit Sub
            End If
        ElseIf rateBox.Equals(Me.qmbEmployeeDisability) Then
            If CDbl("0" & Me.qmbEmployeeDisability.Text) > MAX_RATE Then
                Me.qmbEmployeeDisability.ClipText = MAX_RATE.ToString
                Exit Sub
            End If
        ElseIf rateBox.Equals(Me.qmbEmployeeRate) Then
            If CDbl("0" & Me.qmbEmployeeRate.Text) > MAX_RATE Then
                Me.qmbEmployeeRate.ClipText = MAX_RATE.ToString
                Exit Sub
            End If
        ElseIf rateBox.Equals(Me.qmbEmployerDisability) Then
            If CDbl("0" & Me.qmbEmployerDisability.Text) > MAX_RATE Then
                Me.qmbEmployerDisability.ClipText = MAX_RATE.ToString
                Exit Sub
            End If
        ElseIf rateBox.Equals(Me.qmbEmployerRate) Then
            If CDbl("0" & Me.qmbEmployerRate.Text) > MAX_RATE Then
                Me.qmbEmployerRate.ClipText = MAX_RATE.ToString
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same clamp to all five rate boxes at once, so verification sees clamped values
    ''' even if a box never lost focus.
    ''' </summary>
    Private Sub ValidateQmbs()

        If CDbl("0" & Me.qmbACR.Text) > MAX_RATE Then
            Me.qmbACR.ClipText = MAX_RATE.ToString
        End If

        If CDbl("0" & Me.qmbEmployeeDisability.Text) > MAX_RATE Then
            Me.qmbEmployeeDisability.ClipText = MAX_RATE.ToString
        End If

        If CDbl("0" & Me.qmbEmployeeRate.Text) > MAX_RATE Then
            Me.qmbEmployeeRate.ClipText = MAX_RATE.ToString
        End If

        If CDbl("0" & Me.qmbEmployerDisability.Text) > MAX_RATE Then
            Me.qmbEmployerDisability.ClipText = MAX_RATE.ToString
        End If

        If CDbl("0" & Me.qmbEmployerRate.Text) > MAX_RATE Then
            Me.qmbEmployerRate.ClipText = MAX_RATE.ToString
        End If

    End Sub

    ''' <summary>
    ''' Resets the stored record to empty text, zero rates and dates of 1/1/0001. It writes the
    ''' field directly rather than going through the setter, so the screen is not refreshed.
    ''' </summary>
    Private Sub InitTXAZRETTable()
        With _txazret
            .TxazretComment = ""
            .TxazretAuditId = ""
            .TxazretEffDate = New Date(1, 1, 1)
            .TxazretAuditDate = New Date(1, 1, 1)
            .TxazretCeRate = 0
            .TxazretCrRate = 0
            .TxazretACRRate = 0
            .TxazretLtdERate = 0
            .TxazretLtdRRate = 0
        End With
    End Sub

End Class
