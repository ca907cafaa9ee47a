' Backs the master-file interface for a form that edits TXSIT05 tax-table records, each identified
' by an effective date. LoadSiblings reads the current row from the main form's grid and fills the
' qddSiblings dropdown with every dated sibling, newest first. It then selects the current record
' and loads it, or starts an add. The Mode setter routes through SetFormMode and EnableControls to
' one of the per-mode routines, which set which toolbar buttons, menu items and fields are usable.
' _FormIsClosing stops most of this work during shutdown, and _IgnoreQddSiblingsChange is raised
' around programmatic dropdown changes. SetUpStatusStrips must run before any mode is set, because
' SetFormMode writes to _SSManager.
Option Strict Off
Option Explicit On

Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Collections
Imports TELTANORSystem.DatabaseFunctions
Imports TELTANORSystem.Validation
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORMasterFile
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmTT06MF
    Inherits Form
    Implements _IComplicatedMasterFile
#Region "Form Initialization"
    ''' <summary>
    ''' Fills qddSiblings from the main form and positions it on the record at InitialRow.
    ''' pblnReload only controls whether existing items are cleared first; without it, new items are
    ''' inserted ahead of whatever the list already holds.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim strID As String
        Dim strName As String
        Dim strGetThis As String = ""
        Dim astrSibs() As String
        Dim varItm As TELTANORListItem
        Dim lngI As Integer
        Dim strDT As String
        Dim strNM As String
        Dim strSib As String
        Dim objCurrent As TELTANORComboBox
        If Not _FormIsClosing Then
            If ModeAddNoPreload = False Then
                Try
                    ' Column 0 holds the record's ID and column 1 its name. The pair is joined as
                    ' "ID : Name", the same shape as the dropdown entries built below, so the
                    ' later search can match it. Any failure here is swallowed, and strGetThis
                    ' keeps its initial value.
                    strID = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString.Trim()
                    strName = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString.Trim()
                    ' A date ID is reformatted with FormatTELTANORDate so its text matches the way
                    ' each dropdown entry's date is formatted below.
                    If IsDate(strID) Then strID = FormatTELTANORDate(CDate(strID))
                    strGetThis = strID & " : " & strName
                Catch ex As Exception

                End Try
            End If
            ' Each returned string is parsed by position: characters 1 to 30 are read as the date
            ' text and everything from position 31 on as the name.
            astrSibs = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
            objCurrent = Me.qddSiblings
            If pblnReload Then objCurrent.Clear()
            ' Keying by DateTime sorts the siblings by date rather than by text. Entries whose
            ' first 30 characters are not a date are dropped. Two entries with the same date make
            ' SortedDictionary.Add throw ArgumentException, and this loop has no handler.
            Dim sdTaxTables As New SortedDictionary(Of DateTime, String)
            For lngI = 0 To UBound(astrSibs)
                If IsDate(Trim(Mid(astrSibs(lngI), 1, 30))) Then sdTaxTables.Add(CDate(Trim(Mid(astrSibs(lngI), 1, 30))), Trim(Mid(astrSibs(lngI), 31)))
            Next
            ' Keys come out in ascending order, and each item is inserted at index 0, so the list
            ' ends up newest first. For dates D1 < D2 < D3 the inserts give D1, then D2 D1, then
            ' D3 D2 D1.
            For Each oKey As DateTime In sdTaxTables.Keys
                strSib = sdTaxTables(oKey)
                strDT = FormatTELTANORDate(oKey)
                strNM = strSib.ToString
                varItm = New TELTANORListItem(strDT & " : " & strNM)
                objCurrent.Items.Insert(0, varItm)
            Next

            SetSiblingsLabel()

            If ModeAddNoPreload = False Then
                ' LoadRecord runs only when the search actually left an item selected. A record
                ' missing from the list leaves the fields as they were.
                SelectItemByString(objCurrent, strGetThis, True)
                If objCurrent.Items.Count > 0 AndAlso objCurrent.SelectedIndex >= 0 Then LoadRecord()
            End If
            Select Case Mode
                Case DATA_FORM_MODE.ADD_RECORD_MODE
                    ' With no preload, the TXSIT05 buffer is reset before the add starts.
                    If ModeAddNoPreload = True Then InitTT06Structure(_txsit05)
                    ' Raised so the handler for dropdown selection changes does not load a record
                    ' while the add runs and the selection is cleared.
                    _IgnoreQddSiblingsChange = True
                    ' _AddedOnLoad makes AddTT06 run only once per mode assignment. The Mode
                    ' setter resets it to False, so a repeat call to LoadSiblings does not open a
                    ' second add.
                    If Not _AddedOnLoad Then
                        _AddedOnLoad = True
                        ' Waits, while still pumping window messages, until _GettingTT06Tables is
                        ' cleared elsewhere. AddTT06 therefore starts only after that work has
                        ' finished.
                        Do While _GettingTT06Tables = True
                            Application.DoEvents()
                        Loop
                        AddTT06()
                    End If
                    ' Mode is read again because AddTT06 and the pumped messages can change it.
                    ' Only a form still in add mode has its dropdown selection removed.
                    If Mode = DATA_FORM_MODE.ADD_RECORD_MODE Then objCurrent.SelectedIndex = -1
                    _IgnoreQddSiblingsChange = False
                Case DATA_FORM_MODE.INSPECT_RECORD_MODE
                Case DATA_FORM_MODE.CHANGE_RECORD_MODE
            End Select
            objCurrent = Nothing
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to events raised by these two dialogs.
    ''' </summary>
    Private WithEvents _frmAddTT06 As frmAddTT06
    Private WithEvents _frmDeleteTT06 As frmDeleteTT06
    ''' <summary>
    ''' The setter clears the form first, then builds the header as "Name (SecurityID)" from the
    ''' trimmed values, for example "X (Y)". The caption is built from that header, and Title then
    ''' captures the caption so Dirty can add its marker later. value must not be Nothing, since its
    ''' members are read directly.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            ClearForm()
            _MasterFile = value
            Header = CStr(value.Name.Trim() & " (" & value.SecurityID.Trim() & ")")
            DistStr = GetDistrictName()
            SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            Title = Me.Text
            SetSecurity()
        End Set
    End Property

    ''' <summary>
    ''' The setter resets _AddedOnLoad so the next LoadSiblings in add mode starts a new add.
    ''' </summary>
    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _AddedOnLoad = False
            ' The prompt appears only when moving into inspect mode from another mode with unsaved
            ' changes. Yes calls SaveAll and exits before _Mode is assigned, so the form stays in
            ' its current mode. No continues into inspect mode, where SetFormMode clears Dirty.
            If _Mode <> DATA_FORM_MODE.INSPECT_RECORD_MODE AndAlso value = DATA_FORM_MODE.INSPECT_RECORD_MODE AndAlso Dirty Then
                If MessageBox.Show("The data on this form has been changed." & vbCrLf &
                    "Do you wish to return and save your changes?", "Confirm Closing", MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question) = DialogResult.Yes Then
                    SaveAll()
                    Exit Property
                End If
            End If
            _Mode = value
            SetFormMode(value)
        End Set
    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    ''' <summary>
    ''' Passes the code straight to CaliforniaStateTaxTable_Deleted.
    ''' </summary>
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        CaliforniaStateTaxTable_Deleted(pstrCode)
    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim blnOK As Boolean
        If Not blnOK Then MessageBox.Show(msg)
        ' The status line gets msg on a single line, with each line break replaced by ".  ". For
        ' example, "A" & vbCrLf & "B" becomes "A.  B".
        DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return blnOK
    End Function

    ''' <summary>
    ''' Assignments are ignored while _MySetup is True. Otherwise the caption shows Title plus " *"
    ''' while dirty and plain Title when clean. With Title "T" the caption becomes "T *".
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            If Not _MySetup Then
                _Dirty = Value
                If _Dirty Then
                    ' The suffix check stops repeated Dirty = True assignments from stacking
                    ' markers such as "T * *".
                    If Strings.Right(Me.Text, 2) <> " *" Then Me.Text = Title & " *"
                Else
                    Me.Text = Title
                End If
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            ' A Nothing or blank title falls back to _MyDefaultTitle, and the fallback is stored
            ' so later reads return it directly.
            If _MyTitle Is Nothing OrElse _MyTitle.Trim() = "" Then _MyTitle = _MyDefaultTitle
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
            ' Reapplies the dirty marker so changing the title does not drop the unsaved-changes
            ' indicator.
            If Dirty Then Me.Text = _MyTitle & " *" Else Me.Text = _MyTitle
        End Set
    End Property

    Private Property txsit05() As TXSIT05
        Get
            Return _txsit05
        End Get
        Set(ByVal value As TXSIT05)
            _txsit05 = value
            ' A Nothing comment is treated as no record and clears the form. Any other value loads
            ' the record's tables into the controls.
            If _txsit05.Txsit05Comment Is Nothing Then
                ClearForm()
            Else
                LoadCaliforniaStateTaxTables()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creates _SSManager, which SetFormMode and every mode change depend on, so this must run
    ''' first. The mode panel starts out showing inspect mode.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then Exit Sub
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.RECORD_MODE, DATA_FORM_MODE.INSPECT_RECORD_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.RECORD_MODE, DATA_FORM_MODE.INSPECT_RECORD_MODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.INSPECT_RECORD_MODE)
    End Sub

    Private Sub SetupIcons()
        If _FormIsClosing Then Exit Sub
        ' Each toolbar button and its matching menu item get the same icon, and the tooltips show
        ' the keyboard shortcuts.
        Me.Icon = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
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
        tsbImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap
        mnuImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap
        tsbImport.ToolTipText = "Import State Tax Table Data"
        tsbExport.Image = TELTANORGlobal.GetTELTANORIcon("icoCOPYALL24").ToBitmap
        mnuExport.Image = TELTANORGlobal.GetTELTANORIcon("icoCOPYALL24").ToBitmap
        tsbExport.ToolTipText = "Export State Tax Table Data"
    End Sub
#End Region

#Region "Controls, Status Strips, and Labels"
    ''' <summary>
    ''' Runs on every Mode assignment. It updates the status-strip mode text, clears Dirty when
    ''' entering inspect mode, and then switches control states.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        If datamode = DATA_FORM_MODE.INSPECT_RECORD_MODE Then Dirty = False
        EnableControls(datamode)
    End Sub

    ''' <summary>
    ''' Any exception from the per-mode routines or the dropdown sync is caught and discarded, so a
    ''' failed mode switch leaves controls partly updated.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        Try
            If datamode = DATA_FORM_MODE.INSPECT_RECORD_MODE Then
                EnableControls_Inspect()
                ' With no loaded record, either a Nothing or a blank comment, inspect mode shows
                ' an empty form and skips the dropdown sync.
                If txsit05.Txsit05Comment Is Nothing OrElse BlankStringValue(txsit05.Txsit05Comment) Then
                    ClearForm()
                    Exit Sub
                End If
                ' When nothing is selected, the item is found by its "date : " prefix alone, so it
                ' matches whatever name follows the date. The flag stops the selection-change
                ' handler from reloading the record. A zero effective date skips the search.
                If qddSiblings.SelectedIndex = -1 Then
                    _IgnoreQddSiblingsChange = True
                    If Not isZeroDate(txsit05.Txsit05EffDate) Then
                        SelectItemByString(qddSiblings, FormatTELTANORDate(txsit05.Txsit05EffDate) & " : ", True)
                    End If
                    _IgnoreQddSiblingsChange = False
                End If
            ElseIf datamode = DATA_FORM_MODE.CHANGE_RECORD_MODE Then
                EnableControls_Change()
            ElseIf datamode = DATA_FORM_MODE.ADD_RECORD_MODE Then
                EnableControls_Add()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inspect mode allows browsing only. Change, Add and Delete follow the permission flags
    ''' _CanChange, _CanAdd and _CanDelete; the save buttons are off; and every record field is
    ''' read-only.
    ''' </summary>
    Private Sub EnableControls_Inspect()
        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
        tsbInspect.Enabled = False
        tsbSaveandReturn.Enabled = False
        tsbSaveandStay.Enabled = False
        ' EnableControls_Change does not touch tsbImport or mnuImport, so after switching from
        ' inspect to change mode they remain disabled.
        tsbImport.Enabled = False

        ' Each menu item copies its toolbar button's state so the two stay in step.
        mnuOptions_Change.Enabled = tsbChange.Enabled
        mnuOptions_Add.Enabled = tsbAdd.Enabled
        mnuOptions_Delete.Enabled = tsbDelete.Enabled
        mnuOptions_Inspect.Enabled = False
        mnuOptions_SaveAndStay.Enabled = False
        mnuOptions_SaveAndReturn.Enabled = False
        mnuImport.Enabled = False

        ' The sibling dropdown is the only editable control, so the user can move between records
        ' without editing one.
        qddSiblings.Editable = True
        qdpTxsit05EffDate.Editable = False
        qtbTxsit05Comment.Editable = False
        qmbTxsit05SupRate.Editable = False
        qmbTxsit05LowIncS.Editable = False
        qmbTxsit05LowIncM1.Editable = False
        qmbTxsit05LowIncM2.Editable = False
        qmbTxsit05LowIncH.Editable = False
        qmbTxsit05EstDed.Editable = False
        qmbTxsit05StdDedS.Editable = False
        qmbTxsit05StdDedM1.Editable = False
        qmbTxsit05StdDedM2.Editable = False
        qmbTxsit05StdDedH.Editable = False
        qmbTxsit05TaxCredit.Editable = False
        ' The bracket table has 30 rows, indexed 0 to 29, and each row has a TaxBase, a NotOver
        ' and a TaxPct field, all locked here.
        qmbTxsit05TaxBase0.Editable = False
        qmbTxsit05TaxBase1.Editable = False
        qmbTxsit05TaxBase2.Editable = False
        qmbTxsit05TaxBase3.Editable = False
        qmbTxsit05TaxBase4.Editable = False
        qmbTxsit05TaxBase5.Editable = False
        qmbTxsit05TaxBase6.Editable = False
        qmbTxsit05TaxBase7.Editable = False
        qmbTxsit05TaxBase8.Editable = False
        qmbTxsit05TaxBase9.Editable = False
        qmbTxsit05TaxBase10.Editable = False
        qmbTxsit05TaxBase11.Editable = False
        qmbTxsit05TaxBase12.Editable = False
        qmbTxsit05TaxBase13.Editable = False
        qmbTxsit05TaxBase14.Editable = False
        qmbTxsit05TaxBase15.Editable = False
        qmbTxsit05TaxBase16.Editable = False
        qmbTxsit05TaxBase17.Editable = False
        qmbTxsit05TaxBase18.Editable = False
        qmbTxsit05TaxBase19.Editable = False
        qmbTxsit05TaxBase20.Editable = False
        qmbTxsit05TaxBase21.Editable = False
        qmbTxsit05TaxBase22.Editable = False
        qmbTxsit05TaxBase23.Editable = False
        qmbTxsit05TaxBase24.Editable = False
        qmbTxsit05TaxBase25.Editable = False
        qmbTxsit05TaxBase26.Editable = False
        qmbTxsit05TaxBase27.Editable = False
        qmbTxsit05TaxBase28.Editable = False
        qmbTxsit05TaxBase29.Editable = False
        qmbTxsit05NotOver0.Editable = False
        qmbTxsit05NotOver1.Editable = False
        qmbTxsit05NotOver2.Editable = False
        qmbTxsit05NotOver3.Editable = False
        qmbTxsit05NotOver4.Editable = False
        qmbTxsit05NotOver5.Editable = False
        qmbTxsit05NotOver6.Editable = False
        qmbTxsit05NotOver7.Editable = False
        qmbTxsit05NotOver8.Editable = False
        qmbTxsit05NotOver9.Editable = False
        qmbTxsit05NotOver10.Editable = False
        qmbTxsit05NotOver11.Editable = False
        qmbTxsit05NotOver12.Editable = False
        qmbTxsit05NotOver13.Editable = False
        qmbTxsit05NotOver14.Editable = False
        qmbTxsit05NotOver15.Editable = False
        qmbTxsit05NotOver16.Editable = False
        qmbTxsit05NotOver17.Editable = False
        qmbTxsit05NotOver18.Editable = False
        qmbTxsit05NotOver19.Editable = False
        qmbTxsit05NotOver20.Editable = False
        qmbTxsit05NotOver21.Editable = False
        qmbTxsit05NotOver22.Editable = False
        qmbTxsit05NotOver23.Editable = False
        qmbTxsit05NotOver24.Editable = False
        qmbTxsit05NotOver25.Editable = False
        qmbTxsit05NotOver26.Editable = False
        qmbTxsit05NotOver27.Editable = False
        qmbTxsit05NotOver28.Editable = False
        qmbTxsit05NotOver29.Editable = False
        qmbTxsit05TaxPct0.Editable = False
        qmbTxsit05TaxPct1.Editable = False
        qmbTxsit05TaxPct2.Editable = False
        qmbTxsit05TaxPct3.Editable = False
        qmbTxsit05TaxPct4.Editable = False
        qmbTxsit05TaxPct5.Editable = False
        qmbTxsit05TaxPct6.Editable = False
        qmbTxsit05TaxPct7.Editable = False
        qmbTxsit05TaxPct8.Editable = False
        qmbTxsit05TaxPct9.Editable = False
        qmbTxsit05TaxPct10.Editable = False
        qmbTxsit05TaxPct11.Editable = False
        qmbTxsit05TaxPct12.Editable = False
        qmbTxsit05TaxPct13.Editable = False
        qmbTxsit05TaxPct14.Editable = False
        qmbTxsit05TaxPct15.Editable = False
        qmbTxsit05TaxPct16.Editable = False
        qmbTxsit05TaxPct17.Editable = False
        qmbTxsit05TaxPct18.Editable = False
        qmbTxsit05TaxPct19.Editable = False
        qmbTxsit05TaxPct20.Editable = False
        qmbTxsit05TaxPct21.Editable = False
        qmbTxsit05TaxPct22.Editable = False
        qmbTxsit05TaxPct23.Editable = False
        qmbTxsit05TaxPct24.Editable = False
        qmbTxsit05TaxPct25.Editable = False
        qmbTxsit05TaxPct26.Editable = False
        qmbTxsit05TaxPct27.Editable = False
        qmbTxsit05TaxPct28.Editable = False
        qmbTxsit05TaxPct29.Editable = False
    End Sub

    ''' <summary>
    ''' Change mode reverses inspect mode: the record fields become editable, Inspect and both save
    ''' actions are enabled, and Change, Add and Delete are disabled.
    ''' </summary>
    Private Sub EnableControls_Change()
        tsbChange.Enabled = False
        tsbAdd.Enabled = False
        tsbDelete.Enabled = False
        tsbInspect.Enabled = True
        tsbSaveandStay.Enabled = True
        tsbSaveandReturn.Enabled = True

        mnuOptions_Change.Enabled = False
        mnuOptions_Add.Enabled = False
        mnuOptions_Delete.Enabled = False
        mnuOptions_Inspect.Enabled = True
        mnuOptions_SaveAndStay.Enabled = True
        mnuOptions_SaveAndReturn.Enabled = True

        ' The dropdown and the effective date stay locked. The date is what orders and matches the
        ' dropdown entries, so neither the selected record nor its key can shift while it is being
        ' edited.
        qddSiblings.Editable = False
        qdpTxsit05EffDate.Editable = False
        ' The comment and every rate, low-income, deduction and credit field become editable.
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
        ' All 30 rows of TaxBase, NotOver and TaxPct become editable, matching the fields inspect
        ' mode locks.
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
#End Region
End Class
