' Shows and edits one table of ten tax rates at a time: a comment, an effective date and rates
' entered as percentages but stored as fractions. A drop-down of sibling records, filled from the
' main form's grid and labelled "date : comment", picks which record to fetch from the server by
' effective date. The fetched record, held in _txsit03, is both what the screen shows and the
' baseline that CheckDirties compares the entry fields against. The Mode property moves the form
' between inspect, change and add; SetFormMode and EnableControls then switch the buttons, menus
' and field editability to match. Saves, adds and deletes go through GlobalServerCalls or the
' delete dialog, and the sibling list and main form are then updated to match.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT02MF
    Implements _IComplicatedMasterFile
    ''' <summary>
    ''' Upper limit in percent for one rate on screen; Validating handlers and ValidateQmbs clamp
    ''' entries above it, and VerifyTaxTable and LoadTXSIT03Tables check against it.
    ''' </summary>
    Const MAX_RATE As Double = 99.9999

    ''' <summary>
    ''' Delete dialog, held WithEvents so its DeleteFailed and ArizonaTaxTable_Deleted events reach
    ''' this form while it is shown modally.
    ''' </summary>
    Private WithEvents _frmDeleteArizonaTaxTable As frmDeleteTT02

#Region " Local variables "

    ''' <summary>
    ''' Last record loaded from or saved to the server; ClearForm, SetFormMode and CheckDirties read
    ''' its effective date, comment and rates as the baseline.
    ''' </summary>
    Private _txsit03 As TXSIT03

    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE

    ''' <summary>
    ''' Master-file entry set by the caller; supplies the caption text, the security ID passed to
    ''' the delete dialog and the key sent to the main form on add and delete.
    ''' </summary>
    Private _MasterFile As CMasterfile

    ''' <summary>
    ''' Status strip helper; DisplayMessage and SetFormMode write to it, so it is built in the
    ''' constructor before any mode change happens.
    ''' </summary>
    Private _SSManager As TELTANORNetBase.TELTANORStatusStripManager

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Builds the status strip and icons before setting the mode, and sets _Mode directly so no
    ''' SetFormMode or dirty check runs during construction.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetUpStatusStrips()
        SetupIcons()
        _Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
    End Sub

    ''' <summary>
    ''' Chains to the default constructor first so _SSManager exists when the Mode setter calls
    ''' SetFormMode.
    ''' </summary>
    Public Sub New(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Me.New()
        Mode = datamode
    End Sub

#End Region

#Region " IComplicatedMasterFile implementation "

    '''*************************************************************************
    '''   NAME:       CREATE FORM MODE
    ''' 
    '''   FUNCTION:   Passes a DATA_FORM_MODE parameter to a form indicating
    '''               what type of data change transaction is being requested.
    '''               Allowable values are:
    '''
    '''               CHANGE_MODE - the form should be in change mode
    '''               ADD_MODE    - the form should be in add mode
    '''
    '''*************************************************************************
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE

    ''' <summary>
    ''' Writes to the status strip; does nothing before the strip manager exists, and any exception
    ''' from the strip is swallowed so a status message can never stop the caller.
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

    Private _InitialRow As Integer
    ''' <summary>
    ''' Grid row in the main form's master-file grid whose first two cells LoadSiblings reads to
    ''' pick the record to open.
    ''' </summary>
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

    ''' <summary>
    ''' Set-up and state flags shared across the mode, dirty and sibling-selection code.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    ''' <summary>
    ''' While True, the Dirty setter ignores every assignment.
    ''' </summary>
    Private _MySetup As Boolean
    ''' <summary>
    ''' When True, LoadSiblings opens no grid row and, in add mode, resets the held record instead.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean
    ''' <summary>
    ''' Backing field for Dirty; read through the property, which also keeps the caption marker in
    ''' step.
    ''' </summary>
    Private _Dirty As Boolean

    ''' <summary>
    ''' Caption text without the dirty marker; Title falls back to _MyDefaultTitle when this is
    ''' empty.
    ''' </summary>
    Private _MyTitle As String
    ''' <summary>
    ''' Caption parts built in the MasterFile setter and reused by the Paint handler on every
    ''' repaint.
    ''' </summary>
    Private Header As String = ""
    Private DistStr As String = ""

    Private _MyDefaultTitle As String = "Arizona Tax Rate Maintenance (TT02)"
    ''' <summary>
    ''' Checked at the start of several set-up and paint routines, which return at once when it is
    ''' True.
    ''' </summary>
    Private _FormIsClosing As Boolean
    ''' <summary>
    ''' Raised around code that changes the sibling selection itself, so
    ''' qddSiblings_SelectionChangeCommitted does not reload a record in the middle.
    ''' </summary>
    Private _IgnoreQddSiblingsChange As Boolean
    ''' <summary>
    ''' True after a successful add or update and cleared by any edit; the Mode setter skips its
    ''' unsaved-changes prompt while it is True, and SaveAndReturn_Click closes the form only when
    ''' it is True.
    ''' </summary>
    Private _SaveSuceeded As Boolean

    ''' <summary>
    ''' Fills the sibling drop-down with one "date : comment" item per distinct effective date,
    ''' newest first, and then opens the record at InitialRow unless the form was opened to add
    ''' without preloading.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim SelectedItem, OpenRecord, OpenCode As String
        Dim strs() As String

        ' Before the list is rebuilt, the record to reopen is taken from cells 0 and 1 of the grid
        ' row; any failure is swallowed and leaves SelectedItem empty, so nothing is selected.
        If _FormIsClosing Then Exit Sub
        SelectedItem = ""
        Try
            If ModeAddNoPreload = False Then
                OpenRecord = (EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow)).ToString.Trim
                OpenCode = (EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow)).ToString.Trim
                ' The grid date is reformatted so the key matches the list item text, which
                ' LoadSiblings also builds with FormatTELTANORDate.
                If IsDate(OpenRecord) Then
                    OpenRecord = FormatTELTANORDate(CDate(OpenRecord))
                End If
                SelectedItem = OpenRecord & " : " & OpenCode
            End If
        Catch ex As Exception
        End Try
        ' Each sibling string holds a date in its first 30 characters and the comment from
        ' character 31 on; strings whose first part is not a date are skipped.
        strs = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)

        With qddSiblings
            If pblnReload Then
                .Clear()
            End If

            ' Keyed by date, so the entries come out ascending and a second string with the same
            ' date is dropped, keeping the first one seen.
            Dim SortedStrings As New SortedDictionary(Of Date, String)
            For d As Integer = 0 To UBound(strs)
                If IsDate(Trim(Mid(strs(d), 1, 30))) Then

                    ' ContainsKey check prevents the ArgumentException that SortedDictionary.Add
                    ' throws on a duplicate key.
                    If Not SortedStrings.ContainsKey(CDate(Trim(Mid(strs(d), 1, 30)))) Then
                        SortedStrings.Add(CDate(Trim(Mid(strs(d), 1, 30))), Trim(Mid(strs(d), 31)))
                    End If
                End If
            Next


            ' Each item is inserted at index 0, which reverses the ascending order: for dates
            ' 01/01/2020 and 07/01/2021 the list ends with the 2021 item on top.
            For Each kvp As KeyValuePair(Of Date, String) In SortedStrings
                Dim dt As Date = kvp.Key
                Dim val As String = kvp.Value
                Dim li As New SharedClasses.TELTANORListItem(FormatTELTANORDate(dt) & " : " & val.ToString)
                .Items.Insert(0, li)
            Next

            ' Recount after filling so the label reflects the rebuilt list.
            SetSiblingsLabel()

            ''' after the old siblings are fetched, we want to set the 
            ''' combobox to the new record, if it is set
            If Not ModeAddNoPreload Then
                ' Selects the item matching the grid row; LoadRecord runs only if that selection
                ' landed on an item, otherwise the screen keeps whatever ClearForm left.
                SelectItemByString(qddSiblings, SelectedItem, True, True, -1)

                If qddSiblings.Items.Count > 0 AndAlso qddSiblings.SelectedIndex >= 0 Then
                    LoadRecord()
                End If
            End If

            ' Per-mode finishing: add mode leaves no sibling selected, and change and inspect
            ' modes clear the added-on-load flag.
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
                    If ModeAddNoPreload Then
                        InitTXSIT03Table()
                    End If

                    ' Suppresses the selection handler while the selection is cleared below, so
                    ' clearing it does not trigger a record load.
                    _IgnoreQddSiblingsChange = True
                    If Not _AddedOnLoad Then
                        _AddedOnLoad = True
                        ' On the first pass in add mode, pumps messages until any running
                        ' GetTXSIT03Tables call has finished and cleared _GettingTT03Tables.
                        Do While _GettingTT03Tables
                            Application.DoEvents()
                        Loop
                    End If
                    If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                        .SelectedIndex = -1
                    End If
                    _IgnoreQddSiblingsChange = False

                Case TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE
                    _AddedOnLoad = False

                Case TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                    _AddedOnLoad = False
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets the label to the number of list items, not counting a blank first item: three items
    ''' with a blank first one give "2 records", two such items give "1 record".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim recTxt As String = "s"
        Dim begin As Int32
        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items.Item(0).ToString.Trim = "" Then
            begin = 1
        Else
            begin = 0
        End If
        If qddSiblings.Items.Count - begin = 1 Then recTxt = ""
        qlSiblings.Text = (qddSiblings.Items.Count - begin).ToString & " record" & recTxt
    End Sub

    ''' <summary>
    ''' Setting a master file clears the entry fields, rebuilds the caption from its name and
    ''' security ID plus the district name, and reapplies the add, change and delete permissions.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            '' clear the box any time you get a new masterfile object
            '' this hides the reload of the box when set to a new record
            '' the box will not show with old info then
            ClearForm()

            _MasterFile = value
            ' Header becomes "Name (SecurityID)" with both parts trimmed; it is kept for the Paint
            ' handler, which redraws the caption.
            Header = value.Name.Trim & " (" & value.SecurityID.Trim & ")"
            DistStr = GetDistrictName()
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            Me.Title = Me.Text
            '' set the prohibits to the ones that they are allowed
            SetSecurity()
        End Set
    End Property

    ''' <summary>
    ''' Mode switching: leaving change or add mode for inspect mode first checks for unsaved edits,
    ''' and the user may cancel the switch; otherwise the new mode is stored and SetFormMode applies
    ''' it.
    ''' </summary>
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANOREnumerations.DATA_FORM_MODE)
            Dim addedAfterLoad As Boolean

            ' Cleared on every set and restored at the end only when add mode is entered from
            ' another mode after the form has loaded.
            _AddedOnLoad = False
            If Not (Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE) AndAlso (value = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE) Then
                addedAfterLoad = _FormLoaded
            End If
            ' CheckDirties runs while _Mode still holds the old mode, so the fields are compared
            ' under the mode being left.
            If _Mode <> TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE AndAlso value = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
                CheckDirties()
                ' Answering Yes leaves the mode unchanged so the user can go back and save; No
                ' falls through and discards the edits by switching mode.
                If Dirty AndAlso Not _SaveSuceeded Then
                    If MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", _
                        "Confirm Cancel Changes", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question _
                    ) = DialogResult.Yes Then
                        Exit Property

                    End If
                End If
            End If
            _Mode = value
            ' SetFormMode clears _AddedOnLoad for non-add modes, which is why the flag is restored
            ' only after this call.
            SetFormMode(value)
            If addedAfterLoad Then
                _AddedOnLoad = True
            End If
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property

    ''' <summary>
    ''' Removes the item for the given code from the sibling list and then loads whatever the list
    ''' shows afterwards; LoadRecord clears the form if that is not a dated item.
    ''' </summary>
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        RemoveListitem(qddSiblings, pstrCode, qddSiblings.Text)
        LoadRecord()
    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
    End Sub

    ''' <summary>
    ''' Runs the same checks as a save; on failure the message is shown in a box, and the status
    ''' strip shows it either way with line breaks turned into sentence breaks, so "A" and "B" on
    ''' two lines become "A.  B.  ".
    ''' </summary>
    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim goodData As Boolean = VerifyTaxTable(msg)
        If Not goodData Then
            MessageBox.Show(msg)
        End If
        DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return goodData
    End Function

#End Region

#Region " IDirtiable Interface Implementation "

    ''' <summary>
    ''' Flag for unsaved edits, mirrored in the caption as a trailing " *"; the Right check stops
    ''' the marker being appended twice.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            If _MySetup Then
                Exit Property
            End If
            _Dirty = value
            If _Dirty Then
                If Strings.Right(Me.Text, 2) <> " *" Then
                    Me.Text = Me.Title & " *"
                End If
            Else
                Me.Text = Me.Title
            End If
        End Set
    End Property

    ''' <summary>
    ''' Base caption text; setting it redraws the caption with or without the dirty marker.
    ''' </summary>
    Public Property Title() As String
        Get
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
            If Dirty Then
                Me.Text = _MyTitle & " *"
            Else
                Me.Text = _MyTitle
            End If
        End Set
    End Property

#End Region
#Region "peripheral"

    ''' <summary>
    ''' Assigning a record either clears the screen, when its effective date is not a date or is the
    ''' zero date, or copies its comment and rates into the entry fields.
    ''' </summary>
    Private Property txsit03() As TXSIT03
        Get
            Return _txsit03
        End Get
        Set(ByVal value As TXSIT03)
            _txsit03 = value
            ' The new value is stored before the check, so ClearForm reads the effective date of
            ' the record just assigned when it sets the date picker.
            If Not IsDate(_txsit03.Txsit03EffDate) OrElse isZeroDate(_txsit03.Txsit03EffDate) Then
                ClearForm()
                Exit Property
            End If

            LoadTXSIT03Tables()
        End Set
    End Property

#End Region

#Region " Event Handlers "

    Private Sub frmTT02MF_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' On close with unsaved edits, Yes cancels the close so the user can save and No lets it
    ''' close; an exception leaves e.Cancel untouched.
    ''' </summary>
    Private Sub frmTT02MF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            Dim res As System.Windows.Forms.DialogResult
            Dim ptype As String = ""

            ' Recomputes Dirty from the fields at close time rather than relying on the last
            ' TextChanged result.
            CheckDirties()
            If Me.Dirty Then
                res = MessageBox.Show( _
                        "The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", _
                        "Confirm Closing " & ptype, _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question _
                    )
                If res = System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If


        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Marks the form as loaded; the Mode setter uses this to tell an add started after load from
    ''' one set during start-up.
    ''' </summary>
    Private Sub frmTT02MF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _FormLoaded = True
    End Sub

    ''' <summary>
    ''' The caption is rebuilt on every repaint from Header and DistStr, with the dirty marker taken
    ''' from the product label passed in.
    ''' </summary>
    Private Sub frmTT02MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If _FormIsClosing Then Exit Sub

        If Dirty Then
            CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
            Exit Sub
        End If

        CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fetches the record for the date shown in the picker and assigns it through the txsit03
    ''' property, which fills or clears the screen.
    ''' </summary>
    Private Sub GetTXSIT03Tables()
        Dim effectiveDate As DateTime = qdpEffDate.DateOnScreen
        ' An empty or zero date makes no server call and leaves the screen as it is.
        If IsDate(effectiveDate) AndAlso Not isZeroDate(effectiveDate) Then
            Dim effDate As String = getCCYYMMDDStringFromDate(effectiveDate)
            ' Flag is raised for the length of the call and cleared in Finally, so an exception
            ' from the server call cannot leave LoadSiblings waiting or selection changes ignored.
            _GettingTT03Tables = True
            Try
                ' The date goes to the server as a CCYYMMDD string from getCCYYMMDDStringFromDate.
                Dim tx As TXSIT03 = GlobalServerCalls.CallForTXSIT03Table(effDate)
                txsit03 = tx
            Finally
                _GettingTT03Tables = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited fields over the record with the picker's effective date: it needs a date,
    ''' then a passing VerifyTaxTable, then the server update call.
    ''' </summary>
    Private Sub UpdateTXSIT03Table()
        Dim msg As String = ""
        ' Built from the screen before any checks; its effective date is set again from the picker
        ' just before the call.
        Dim txsit03Local As TXSIT03 = FillTXSIT03Table()
        Dim effDate As String
        Dim rt As String
        Dim effectiveDate As DateTime = qdpEffDate.DateOnScreen
        If IsDate(effectiveDate) AndAlso Not isZeroDate(effectiveDate) Then
            effDate = getCCYYMMDDStringFromDate(effectiveDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg)
            DisplayMessage(Replace(msg, vbCrLf, ".  "))
            Exit Sub
        End If
        txsit03Local.Txsit03EffDate = effectiveDate
        ' The flag pair False, True passed here differs from the True, False that AddTXSIT03Table
        ' passes for an add.
        rt = GlobalServerCalls.CallForTXSIT03Table_UpdateAdd(effDate, txsit03Local, False, True)
        ' This code treats "03" as success and "04" as failure; for any other reply it shows
        ' nothing and leaves _SaveSuceeded as it was.
        If rt = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateTXSIT03Table")
            ' Only a successful save makes these values the loaded record for the screen and later
            ' dirty checks.
            Me.txsit03 = txsit03Local
            _SaveSuceeded = True
        ElseIf rt = "04" Then
            ' The server's last error text goes to the status strip with its line breaks removed
            ' and to a message box unchanged.
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False

        End If
    End Sub

    ''' <summary>
    ''' Builds a record from the screen, turning each percentage into a fraction: "7.5" becomes
    ''' CDbl("07.5") / 100 = 0.075, and an empty box becomes CDbl("0") / 100 = 0.
    ''' </summary>
    Private Function FillTXSIT03Table() As TXSIT03
        Dim txsit03Local As New TXSIT03
        With txsit03Local
            .Txsit03EffDate = qdpEffDate.DateOnScreen
            .Txsit03Comment = qtbComment.Text

            ' Counts rates above zero wherever they sit: 2.59, 0, 3.34 and seven zeros give a size
            ' of 2.
            Dim rateSize As Integer = 0
            ' ReDim (10) gives eleven elements, 0 to 10; only 0 to 9 are filled from the ten boxes
            ' and element 10 keeps its default.
            ReDim .Txsit03Rate(10)
            ' Prefixing "0" turns empty text into a number and leaves a normal number unchanged,
            ' as "12.5" becomes "012.5".
            .Txsit03Rate(0) = CDbl("0" & qmbA1.Text) / 100
            If CDbl(.Txsit03Rate(0)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(1) = CDbl("0" & qmbA2.Text) / 100
            If CDbl(.Txsit03Rate(1)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(2) = CDbl("0" & qmbA3.Text) / 100
            If CDbl(.Txsit03Rate(2)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(3) = CDbl("0" & qmbA4.Text) / 100
            If CDbl(.Txsit03Rate(3)) > 0 Then
                rateSize += 1
            End If

            .Txsit03Rate(4) = CDbl("0" & qmbA5.Text) / 100
            If CDbl(.Txsit03Rate(4)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(5) = CDbl("0" & qmbA6.Text) / 100
            If CDbl(.Txsit03Rate(5)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(6) = CDbl("0" & qmbA7.Text) / 100
            If CDbl(.Txsit03Rate(6)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(7) = CDbl("0" & qmbA8.Text) / 100
            If CDbl(.Txsit03Rate(7)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(8) = CDbl("0" & qmbA9.Text) / 100
            If CDbl(.Txsit03Rate(8)) > 0 Then
                rateSize += 1
            End If
            .Txsit03Rate(9) = CDbl("0" & qmbA10.Text) / 100
            If CDbl(.Txsit03Rate(9)) > 0 Then
                rateSize += 1
            End If
            .Txsit03RtSize = rateSize
        End With
        Return txsit03Local
    End Function

    ''' <summary>
    ''' Adds a new record for the picker's date: it needs a date, no existing record with that date
    ''' on the server, and a passing VerifyTaxTable before the server add call.
    ''' </summary>
    Private Sub AddTXSIT03Table()
        Try
            Dim txsit03Local As TXSIT03 = FillTXSIT03Table()
            Dim effDate As String
            ' The date is taken from the filled record, which copied it from the picker.
            Dim effectiveDate As DateTime = txsit03Local.Txsit03EffDate
            If IsDate(effectiveDate) AndAlso Not isZeroDate(effectiveDate) Then
                effDate = getCCYYMMDDStringFromDate(effectiveDate)
            Else
                MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Costs a server round trip; a record is taken to exist when the server returns one
            ' whose effective date is not the zero date.
            Dim tableExists As Boolean = DoesTT03Exist(effectiveDate)
            If tableExists Then
                MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim msg As String = ""
            If Not VerifyTaxTable(msg) Then
                MessageBox.Show(msg)
                DisplayMessage(Replace(msg, vbCrLf, ".  "))
                Exit Sub
            End If

            ' Reply codes are handled as in UpdateTXSIT03Table, with "03" as success and "04" as
            ' failure.
            Dim rt As String = GlobalServerCalls.CallForTXSIT03Table_UpdateAdd(effDate, txsit03Local, True, False)

            If rt = "03" Then
                DisplayMessage("Add Succeeded!")
                MessageBox.Show("Add Succeeded!")
                ' Set before the switch to inspect mode, so the Mode setter sees a saved form and
                ' does not ask about unsaved changes.
                _SaveSuceeded = True
                Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                ' The new list item uses the same "date : comment" text as LoadSiblings so later
                ' prefix matches and LoadRecord parsing work on it.
                Dim toStore As String = FormatTELTANORDate(txsit03Local.Txsit03EffDate) & " : " & txsit03Local.Txsit03Comment.Trim
                Dim li As New SharedClasses.TELTANORListItem(toStore)
                ' AddItem places the new item where the list control puts it, which may differ
                ' from the newest-first order LoadSiblings produces.
                Me.qddSiblings.AddItem(li)
                SetSiblingsLabel()
                SelectItemByString(qddSiblings, toStore, True, True, -1)
                ' Assigning the saved record reloads the fields from the stored values and makes
                ' it the baseline for later dirty checks.
                Me.txsit03 = txsit03Local
                ' Tells the main form about the new record under this master file's key, using the
                ' formatted effective date.
                EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(txsit03Local.Txsit03EffDate), 0)
            ElseIf rt = "04" Then
                DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _SaveSuceeded = False
            End If
        Catch ex As Exception
            ' Any exception in the add path is reported in both the status strip and a message
            ' box, and the form stays in add mode.
            DisplayMessage(Replace(ex.Message, vbCrLf, ""))
            MessageBox.Show(ex.Message, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Copies the held record to the screen, turning each stored fraction back into a percentage:
    ''' 0.0259 is shown as 2.59.
    ''' </summary>
    Private Sub LoadTXSIT03Tables()
        Try
            ' Works on the record held by txsit03, so zeroing an out-of-range rate below changes
            ' the held baseline too.
            Dim txsit03Local As TXSIT03 = Me.txsit03
            qtbComment.Text = txsit03Local.Txsit03Comment

            ' A stored value below 0 or above MAX_RATE is set to 0 in the held record and shown as
            ' 0.
            If CDec(txsit03Local.Txsit03Rate(0).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(0).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(0) = 0
                qmbA1.ClipText = "0"
            Else
                qmbA1.ClipText = (CDec(txsit03Local.Txsit03Rate(0).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(1).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(1).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(1) = 0
                qmbA2.ClipText = "0"
            Else
                qmbA2.ClipText = (CDec(txsit03Local.Txsit03Rate(1).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(2).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(2).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(2) = 0
                qmbA3.ClipText = "0"
            Else
                qmbA3.ClipText = (CDec(txsit03Local.Txsit03Rate(2).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(3).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(3).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(3) = 0
                qmbA4.ClipText = "0"
            Else
                qmbA4.ClipText = (CDec(txsit03Local.Txsit03Rate(3).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(4).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(4).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(4) = 0
                qmbA5.ClipText = "0"
            Else
                qmbA5.ClipText = (CDec(txsit03Local.Txsit03Rate(4).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(5).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(5).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(5) = 0
                qmbA6.ClipText = "0"
            Else
                qmbA6.ClipText = (CDec(txsit03Local.Txsit03Rate(5).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(6).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(6).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(6) = 0
                qmbA7.ClipText = "0"
            Else
                qmbA7.ClipText = (CDec(txsit03Local.Txsit03Rate(6).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(7).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(7).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(7) = 0
                qmbA8.ClipText = "0"
            Else
                qmbA8.ClipText = (CDec(txsit03Local.Txsit03Rate(7).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(8).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(8).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(8) = 0
                qmbA9.ClipText = "0"
            Else
                qmbA9.ClipText = (CDec(txsit03Local.Txsit03Rate(8).ToString) * 100).ToString
            End If

            If CDec(txsit03Local.Txsit03Rate(9).ToString) < 0 Or CType(CDec(txsit03Local.Txsit03Rate(9).ToString), System.Double) > MAX_RATE Then
                txsit03.Txsit03Rate(9) = 0
                qmbA10.ClipText = "0"
            Else
                qmbA10.ClipText = (CDec(txsit03Local.Txsit03Rate(9).ToString) * 100).ToString
            End If

            ' Any exception stops the copy at that point, leaving the remaining boxes with their
            ' earlier contents.
            txsit03Local = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Creates the status strip with every panel on, starting in inspect mode, and shows the mode
    ''' name in its data-access panel.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then Exit Sub
        _SSManager = New TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.MasterFile, TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.MasterFile, TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)
    End Sub

    ''' <summary>
    ''' Each toolbar button and its matching Options menu item get the same icon; the button
    ''' tooltips list the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        If _FormIsClosing Then Exit Sub
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
    End Sub

    ''' <summary>
    ''' Applies a mode: updates the strip's mode text, clears the status message, resets Dirty for
    ''' inspect, sets control states and, in inspect mode, shows the held record again.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        DisplayMessage("")
        ' Entering inspect mode discards the dirty state, since inspect mode allows no edits.
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            Dirty = False
        End If
        EnableControls(datamode)
        If datamode <> TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            _AddedOnLoad = False
        End If
        ' In inspect mode, if the held record has a real date, the sibling item starting with that
        ' date is selected and the record is shown again, which drops any unsaved edits from the
        ' fields.
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            If IsDate(txsit03.Txsit03EffDate) AndAlso Not isZeroDate(txsit03.Txsit03EffDate) Then
                If Not qddSiblings.Text.StartsWith(FormatTELTANORDate(txsit03.Txsit03EffDate) & " : ") Then
                    SelectItemByString(qddSiblings, FormatTELTANORDate(txsit03.Txsit03EffDate) & " : ", True, True, -1)
                End If
                ' Reload only when the selection really matches the record's date, so the fields
                ' never show one record under another record's label.
                If qddSiblings.Text.StartsWith(FormatTELTANORDate(txsit03.Txsit03EffDate) & " : ") Then
                    LoadTXSIT03Tables()
                End If
            Else
                ' Without a real held date there is nothing to show, so the fields are reset.
                ClearForm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add and change modes enable saving, clearing and inspecting and lock the sibling list;
    ''' inspect mode enables add, change and delete only as SetSecurity allows and unlocks the list.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        Try
            Dim canEdit As Boolean
            Select Case datamode
                Case TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                Case TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                Case TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                    tsbAdd.Enabled = _CanAdd
                    tsbChange.Enabled = _CanChange
                    tsbClearForm.Enabled = False
                    tsbDelete.Enabled = _CanDelete
                    tsbInspect.Enabled = False
                    tsbSaveandReturn.Enabled = False
                    tsbSaveandStay.Enabled = False
                    qddSiblings.Editable = True
            End Select
            ' The Options menu items copy the enabled state of their toolbar buttons, so the two
            ' never disagree.
            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled
            ' Comment and rate boxes can be edited in add and change modes only.
            canEdit = (datamode <> TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)
            qtbComment.Editable = canEdit
            qmbA1.Editable = canEdit
            qmbA2.Editable = canEdit
            qmbA3.Editable = canEdit
            qmbA4.Editable = canEdit
            qmbA5.Editable = canEdit
            qmbA6.Editable = canEdit
            qmbA7.Editable = canEdit
            qmbA8.Editable = canEdit
            qmbA9.Editable = canEdit
            qmbA10.Editable = canEdit
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " helper procedures "
#Region "Instaprint"
    Private Sub Instaprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Instaprint.Click, tsbInstaprint.Click
        Instaprint()
    End Sub

    ''' <summary>
    ''' Builds a text report of the screen, header then rate lines, and hands it to the InstaPrint
    ''' control for display.
    ''' </summary>
    Private Sub Instaprint()
        ' With no save location set, output goes to the temp folder under TELTANORPathDataQCCUser.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\"
        End If

        ' The report text is cleared first so each print holds only the current screen.
        inpMain.ClearText()
        inpMain.AddLine(InspectDetailString(), 0)
        inpMain.ShowInstaPrint(False)
    End Sub

    Private Function InspectDetailString() As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(InstaprintHeaderString)
        Dim dtl As String = InstaprintDetailString()
        sb.Append(dtl)
        Return sb.ToString
    End Function

    ''' <summary>
    ''' One line per rate box with the raw screen text and a percent sign, followed by two blank
    ''' lines.
    ''' </summary>
    Private Function InstaprintDetailString() As String
        Dim sb As New System.Text.StringBuilder
        Dim sb2 As New System.Text.StringBuilder

        sb.Append(" Rate 1: ")
        sb.Append(qmbA1.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 2: ")
        sb.Append(qmbA2.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 3: ")
        sb.Append(qmbA3.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 4: ")
        sb.Append(qmbA4.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 5: ")
        sb.Append(qmbA5.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 6: ")
        sb.Append(qmbA6.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 7: ")
        sb.Append(qmbA7.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 8: ")
        sb.Append(qmbA8.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb.Append(" Rate 9: ")
        sb.Append(qmbA9.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        ' "Rate 10:" has no leading space, so its colon lines up with the single-digit labels.
        sb.Append("Rate 10: ")
        sb.Append(qmbA10.Text)
        sb.Append("%   ")
        sb2.AppendLine(sb.ToString)

        sb = New System.Text.StringBuilder
        sb2.AppendLine()

        sb = New System.Text.StringBuilder
        sb2.AppendLine()

        Return sb2.ToString
    End Function

    ''' <summary>
    ''' Builds a 93-character first line with the district on the left, the title roughly centred
    ''' and "TELTANOR/OASIS" on the right, then the fiscal year, effective date and description.
    ''' </summary>
    Private Function InstaprintHeaderString() As String
        Dim sb As New System.Text.StringBuilder
        Dim sb3 As New System.Text.StringBuilder

        Dim i As Integer = 0
        Dim spc As String = ""
        ''' get the Title first
        Dim fTitle As String
        fTitle = "Arizona Tax Rate Maintenance"

        ''' Changes to centre header
        Try
            sb3.Append("District: ")
            sb3.Append(TELTANORClass.UserDiNo)
            ' Worked case with district "12": "District: 12" is 12 long and the title 28, so (93 -
            ' 28) / 2 = 32.5, which CInt rounds to 32, giving 32 - 12 = 20 spaces.
            i = CInt((93 - fTitle.Length) / 2) - sb3.ToString.Length
            spc = spc.PadRight(i, " "c)
            sb3.Append(spc)
            sb3.Append(fTitle)
            i = 0
            spc = ""
            ' The right-hand part is padded using the 14-character length of "TELTANOR/OASIS".
            i = 93 - sb3.ToString.Length - "TELTANOR/OASIS".Length
            ' Continuing that case: 12 + 20 + 28 = 60 characters so far, so 93 - 60 - 14 = 19
            ' spaces leave the line exactly 93 long.
            spc = spc.PadRight(i, " "c)
            sb3.Append(spc)
            sb3.Append("TELTANOR/OASIS")
            i = 0
            spc = ""

            sb.AppendLine(sb3.ToString)
            sb.AppendLine()
            sb3 = New System.Text.StringBuilder
            sb3.Append("   FY: ")
            sb3.Append(TELTANORClass.UserYear)
            sb.AppendLine(sb3.ToString)
            sb3 = New System.Text.StringBuilder

            sb.AppendLine()

            sb3.Append("   Effective Date: ")
            ' An empty or zero date prints the label with no value.
            If IsDate(qdpEffDate.DateOnScreen) AndAlso Not isZeroDate(qdpEffDate.DateOnScreen) Then
                sb3.Append(FormatTELTANORDate(qdpEffDate.DateOnScreen))
            End If
            sb.AppendLine(sb3.ToString)

            sb3 = New System.Text.StringBuilder
            sb3.Append("   Description   : ")
            sb3.Append(qtbComment.Text.Trim)
            sb.AppendLine(sb3.ToString)

            sb.AppendLine()

        Catch ex As Exception
            ' A negative pad width, from a long district text, makes PadRight throw; the catch
            ' then returns an empty header and the report prints only the rate lines.
            Return ""
        End Try

        Return sb.ToString
    End Function
#End Region

    ''' <summary>
    ''' When a rate box loses focus, an entry above MAX_RATE is replaced by MAX_RATE: typing 150
    ''' leaves 99.9999 in the box.
    ''' </summary>
    Private Sub qmb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qmbA1.Validating, qmbA2.Validating, qmbA3.Validating, qmbA4.Validating, qmbA5.Validating, qmbA6.Validating, qmbA7.Validating, qmbA8.Validating, qmbA9.Validating, qmbA10.Validating
        ' The sender is matched against each box so the box's own text is read and clamped.
        Dim qmb As TELTANORMoneyTextBoxControl = CType(sender, TELTANORMoneyTextBoxControl)
        If qmb.Equals(qmbA1) Then
            If CDbl("0" & qmbA1.Text) > MAX_RATE Then
                qmbA1.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA2) Then
            If CDbl("0" & qmbA2.Text) > MAX_RATE Then
                qmbA2.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA3) Then
            If CDbl("0" & qmbA3.Text) > MAX_RATE Then
                qmbA3.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA4) Then
            If CDbl("0" & qmbA4.Text) > MAX_RATE Then
                qmbA4.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA5) Then
            If CDbl("0" & qmbA5.Text) > MAX_RATE Then
                qmbA5.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA6) Then
            If CDbl("0" & qmbA6.Text) > MAX_RATE Then
                qmbA6.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA7) Then
            If CDbl("0" & qmbA7.Text) > MAX_RATE Then
                qmbA7.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA8) Then
            If CDbl("0" & qmbA8.Text) > MAX_RATE Then
                qmbA8.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA9) Then
            If CDbl("0" & qmbA9.Text) > MAX_RATE Then
                qmbA9.ClipText = MAX_RATE.ToString
            End If
        ElseIf qmb.Equals(qmbA10) Then
            If CDbl("0" & qmbA10.Text) > MAX_RATE Then
                qmbA10.ClipText = MAX_RATE.ToString
            End If
        End If
    End Sub

#Region "Phase 2 procedures"

    ''' <summary>
    ''' Applies the same MAX_RATE clamp to all ten boxes at once; VerifyTaxTable calls it before
    ''' reading the screen.
    ''' </summary>
    Private Sub ValidateQmbs()

        If CDbl("0" & qmbA1.Text) > MAX_RATE Then
            qmbA1.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA2.Text) > MAX_RATE Then
            qmbA2.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA3.Text) > MAX_RATE Then
            qmbA3.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA4.Text) > MAX_RATE Then
            qmbA4.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA5.Text) > MAX_RATE Then
            qmbA5.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA6.Text) > MAX_RATE Then
            qmbA6.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA7.Text) > MAX_RATE Then
            qmbA7.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA8.Text) > MAX_RATE Then
            qmbA8.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA9.Text) > MAX_RATE Then
            qmbA9.ClipText = MAX_RATE.ToString
        End If
        If CDbl("0" & qmbA10.Text) > MAX_RATE Then
            qmbA10.ClipText = MAX_RATE.ToString
        End If
    End Sub

    ''' <summary>
    ''' Resets the held record's fields directly, without going through the txsit03 property, so the
    ''' screen is neither cleared nor reloaded.
    ''' </summary>
    Private Sub InitTXSIT03Table()
        With _txsit03
            .Txsit03Comment = ""
            .Txsit03AuditId = ""
            .Txsit03EffDate = Nothing
            .Txsit03AuditDate = Nothing
            .Txsit03RtSize = 0
            ' Gives the record a fresh eleven-element rate array, with elements 0 to 9 set to 0.
            ReDim .Txsit03Rate(10)
            For rx As Int32 = 0 To 9
                .Txsit03Rate(rx) = 0
            Next
        End With
    End Sub

#End Region
#Region "Phase 2"

    Private Sub qddSiblings_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles qddSiblings.KeyDown
    End Sub

#End Region

    ''' <summary>
    ''' Loads the chosen record only in inspect mode, and only when no code-driven selection change
    ''' or server fetch is in progress.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        '' don't do it if the form is not set up
        If _IgnoreQddSiblingsChange OrElse _GettingTT03Tables OrElse (Mode <> TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE) Then Exit Sub
        LoadRecord()
    End Sub

    ''' <summary>
    ''' Takes the date from the selected "date : comment" text, puts it in the picker and fetches
    ''' that record.
    ''' </summary>
    Private Sub LoadRecord()
        ' InStr gives the 1-based position of " : ", and Left keeps text up to and including the
        ' space before the colon: for "07/01/2021 : Text" it returns "07/01/2021 ", and Trim
        ' removes the space.
        Dim dateText As String = Strings.Left(qddSiblings.Text, InStr(qddSiblings.Text, " : ")).Trim
        ' No separator, or non-date text before it, clears the fields, the label count and the
        ' picker instead of fetching.
        If Not IsDate(dateText) Then
            ClearForm()
            SetSiblingsLabel()
            qdpEffDate.ClearDate()
            Exit Sub
        End If
        Dim effDate As Date = CDate(dateText)
        qdpEffDate.Value = effDate
        GetTXSIT03Tables()
    End Sub

    ''' <summary>
    ''' Clears the success flag, runs the Save and Stay handler and closes the form only if that
    ''' save set the flag again.
    ''' </summary>
    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        Try
            _SaveSuceeded = False
            ' PerformClick sends the click through the Save and Stay button's handler, so both
            ' paths save the same way.
            tsbSaveandStay.PerformClick()
            If _SaveSuceeded Then
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Saves according to the current mode: change mode updates and add mode adds, while inspect
    ''' mode saves nothing.
    ''' </summary>
    Private Sub SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndStay.Click, tsbSaveandStay.Click
        Try

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE Then
                UpdateTXSIT03Table()
            ElseIf Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                AddTXSIT03Table()
            End If

        Catch ex As Exception
            ' Any exception counts as a failed save, so Save and Return keeps the form open.
            _SaveSuceeded = False
            DisplayMessage(Replace(ex.Message, vbCrLf, ""))
            MessageBox.Show(ex.Message, "Save failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub ClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        ClearForm()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_PrintScreen.Click, tsbPrintScreen.Click
        PrintForm(Me)
    End Sub

    ''' <summary>
    ''' Every edit to the comment or a rate recomputes Dirty; an edit that leaves the form dirty
    ''' also clears the last save's success.
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtbComment.TextChanged, qmbA1.TextChanged, qmbA2.TextChanged, qmbA3.TextChanged, qmbA4.TextChanged, qmbA5.TextChanged, qmbA6.TextChanged, qmbA7.TextChanged, qmbA8.TextChanged, qmbA9.TextChanged, qmbA10.TextChanged
        'Set dirty based on compare with hidden fields (ignore masks the compare)
        CheckDirties()
        If Dirty Then
            _SaveSuceeded = False
        End If
    End Sub

#Region "Delete Record"

    ''' <summary>
    ''' Opens the delete dialog with the district, fiscal year, master-file security ID and current
    ''' sibling items, and disposes it once it closes.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click
        _frmDeleteArizonaTaxTable = New frmDeleteTT02
        With _frmDeleteArizonaTaxTable
            .Di = TELTANORClass.UserDiNo
            .FY = TELTANORClass.UserYear
            .MFID = MasterFile.SecurityID
            ' Passes the live item collection and the current selection text, from which the
            ' dialog's deleted-item events return entries.
            .LoadSiblings(Me.qddSiblings.Items, Me.qddSiblings.Text)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Shows a failed delete message both here and in the main form's status area.
    ''' </summary>
    Private Sub _frmDeleteArizonaTaxTable_DeleteFailed(ByVal msg As String) Handles _frmDeleteArizonaTaxTable.DeleteFailed
        DisplayMessage(msg)
        EntryPoint._mainForm.DisplayStatus(msg)
    End Sub

    ''' <summary>
    ''' Tells the main form about the delete under this master file's key, then updates this form's
    ''' list.
    ''' </summary>
    Private Sub _frmDeleteFederalTaxTable_FederalTaxTable_Deleted(ByVal DeletedItem As String) Handles _frmDeleteArizonaTaxTable.ArizonaTaxTable_Deleted
        EntryPoint._mainForm.MFDeleted(MasterFile.Key)
        ArizonaTaxTable_Deleted(DeletedItem)
    End Sub

    ''' <summary>
    ''' If the deleted item is the one shown, the form goes to inspect mode, drops the held record
    ''' and clears the fields before removing it; otherwise the item is removed while the current
    ''' selection is kept.
    ''' </summary>
    Private Sub ArizonaTaxTable_Deleted(ByVal DeletedItem As String)
        Dim selectedItem As String = Me.qddSiblings.Text.Trim

        If DeletedItem = selectedItem Then
            Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
            txsit03 = Nothing
            ClearForm()
            '' delete the selected from the sibs and set back to inspect
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            ' Suppressed so the list change does not reload the current record; any error from the
            ' removal is swallowed and the flag is still reset.
            _IgnoreQddSiblingsChange = True
            Try
                RemoveListitem(qddSiblings, DeletedItem, selectedItem)
            Catch ex As Exception
            End Try
            _IgnoreQddSiblingsChange = False
        End If
        ' Recount after the removal so the label stays in step with the list.
        SetSiblingsLabel()

    End Sub

#End Region

#Region "public private tools"

    ''' <summary>
    ''' Blanks the comment and every rate box, but leaves the picker showing the held record's
    ''' effective date unless that date is the zero date.
    ''' </summary>
    Private Sub ClearForm()
        'Clear all text boxes
        qtbComment.Text = ""
        If isZeroDate(txsit03.Txsit03EffDate) Then
            qdpEffDate.ClearDate()
        Else
            qdpEffDate.Value = txsit03.Txsit03EffDate
        End If
        qmbA1.ClipText = "0"
        qmbA2.ClipText = "0"
        qmbA3.ClipText = "0"
        qmbA4.ClipText = "0"
        qmbA5.ClipText = "0"
        qmbA6.ClipText = "0"
        qmbA7.ClipText = "0"
        qmbA8.ClipText = "0"
        qmbA9.ClipText = "0"
        qmbA10.ClipText = "0"
    End Sub

    ''' <summary>
    ''' Permissions taken from the main form's menu state by SetSecurity and reused by
    ''' EnableControls in inspect mode.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean

    ''' <summary>
    ''' Each permission follows the matching main-form menu item, and all three are granted when the
    ''' main form's hidden panel is visible.
    ''' </summary>
    Private Sub SetSecurity()
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub

    ''' <summary>
    ''' Asks the server for the record on that date and reports True when it comes back with a
    ''' non-zero effective date.
    ''' </summary>
    Private Function DoesTT03Exist(ByVal EffDate As Date) As Boolean
        Dim foundTable As TXSIT03 = GlobalServerCalls.CallForTXSIT03Table(getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(foundTable.Txsit03EffDate) Then
            Return True
        End If
        Return False
    End Function

    '' check the dirty in all changed boxes
    Private Sub CheckDirties()

        ' Checks run in order and stop at the first difference: inspect mode is never dirty, add
        ' mode is always dirty, and change mode compares every field with the held record.
        Dim currentMode As TELTANOREnumerations.DATA_FORM_MODE = Mode

        If currentMode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            If Dirty Then
                'in inspect mode, if dirty was true last time, set it to false on the screen here'
                Dirty = False
            End If
            Exit Sub
        End If

        If currentMode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
            'in add mode, always set dirty true'
            Dirty = True
            Exit Sub
        End If

        ' Change mode with no loaded record counts as dirty.
        If isZeroDate(txsit03.Txsit03EffDate) Then
            'in change mode, make sure there is a current record selected'
            Dirty = True
            Exit Sub
        End If

        ' Comments are compared after trimming, so extra spaces at either end do not count as a
        ' change.
        If Not qtbComment.Text.Trim = txsit03.Txsit03Comment.Trim Then
            Dirty = True
            Exit Sub
        End If

        ' Screen percent is compared with the stored fraction times 100: "2.59" against 0.0259
        ' gives 2.59 = 2.59 in Decimal, so not dirty.
        If CDec("0" & qmbA1.Text) <> CDec(txsit03.Txsit03Rate(0)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA2.Text) <> CDec(txsit03.Txsit03Rate(1)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA3.Text) <> CDec(txsit03.Txsit03Rate(2)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA4.Text) <> CDec(txsit03.Txsit03Rate(3)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA5.Text) <> CDec(txsit03.Txsit03Rate(4)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA6.Text) <> CDec(txsit03.Txsit03Rate(5)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA7.Text) <> CDec(txsit03.Txsit03Rate(6)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA8.Text) <> CDec(txsit03.Txsit03Rate(7)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA9.Text) <> CDec(txsit03.Txsit03Rate(8)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        If CDec("0" & qmbA10.Text) <> CDec(txsit03.Txsit03Rate(9)) * 100 Then
            Dirty = True
            Exit Sub
        End If
        ' Reached only when every field matches the held record.
        Dirty = False
    End Sub

    ''' <summary>
    ''' Clamps the boxes, builds a record from the screen and collects one line per problem: no
    ''' effective date, or one of the first six rates outside 0 to MAX_RATE.
    ''' </summary>
    Private Function VerifyTaxTable(ByRef msg As String) As Boolean
        Dim sb As New System.Text.StringBuilder

        ' Clamping first means the values read next are already capped at MAX_RATE.
        ValidateQmbs()

        ''' the comment is not required

        ''' if the effective date is empty, tell them
        Dim txsit03Local As TXSIT03 = FillTXSIT03Table()

        If isZeroDate(txsit03Local.Txsit03EffDate) Then
            sb.AppendLine("An effective date must be entered")
        End If

        ' The loop runs over indexes 0 to 5, covering Rate#1 to Rate#6; the rates it reads are
        ' fractions from FillTXSIT03Table.
        For rx As Integer = 0 To 5
            If (CDbl(txsit03Local.Txsit03Rate(rx)) < 0) Or (CDbl(txsit03Local.Txsit03Rate(rx)) > MAX_RATE) Then
                sb.AppendLine("'Rate#" & (rx + 1).ToString & "' is out of range (0 to " & MAX_RATE.ToString & ")")
            End If
        Next

        msg = sb.ToString

        ' Valid only when no problem line was written; msg is empty in that case.
        Return sb.Length = 0
    End Function

    ''' <summary>
    ''' Through the Mode setter, so leaving an edit mode runs the unsaved-changes prompt.
    ''' </summary>
    Private Sub Inspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Inspect.Click, tsbInspect.Click
        Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
    End Sub

    ''' <summary>
    ''' The record stays in place; SetFormMode only makes the fields editable.
    ''' </summary>
    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Change.Click, tsbChange.Click
        Mode = TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE
    End Sub

#Region "ADD"
    ''' <summary>
    ''' True once add mode has been entered, so LoadSiblings waits for a running fetch only on the
    ''' first pass.
    ''' </summary>
    Private _AddedOnLoad As Boolean
    ''' <summary>
    ''' Raised around the server fetch in GetTXSIT03Tables; LoadSiblings waits on it, and the
    ''' selection handler ignores changes while it is set.
    ''' </summary>
    Private _GettingTT03Tables As Boolean
    ''' <summary>
    ''' Set by the Load handler; the Mode setter uses it to tell whether add mode began after the
    ''' form loaded.
    ''' </summary>
    Private _FormLoaded As Boolean
    ''' <summary>
    ''' Clears the added-on-load flag before the mode change, so the Mode setter decides afresh
    ''' whether this add began after load.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Add.Click, tsbAdd.Click
        _AddedOnLoad = False
        Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
    End Sub

#End Region


#End Region
#End Region
End Class
