' Edits one FTE-range benefit record. The record holds a key of three allocation parts, a type
' (Plan/Level or Employee), an amounts flag (Dollars or Percent), a plan, a level, a start date,
' and up to 20 rows of FTE Low/High with employee and employer amounts. On load the form builds
' its lookup tables and the grid bound to _FTEGrid, then reads the record for the main form's
' current master-grid row through SetDropDowns, LoadBlankGrid, GetComplicatedMasterFileRecord and
' Setdata. The navigation buttons and the sibling combo move the main form's grid before
' reloading, because the read key comes from that grid's current row. Saving runs VerifyData,
' which sorts rows, derives each FTE High, looks up the plan level and applies the type rules;
' SaveData then rebuilds _FTE from the controls and sends an add, update or delete.
Option Explicit On

Partial Public Class frmBMFTMF

    Implements _IComplicatedMasterFile

#Region "Private Variables"

    ''' <summary>
    ''' Master file descriptor. Its SecurityID is sent as MFID on every read and save of this
    ''' record, and its description and ID form the window title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load. The Dirty setter checks it for Nothing because
    ''' Dirty can be assigned before the strips exist.
    ''' </summary>
    Private _SSManager As QSSSystem.QSSNetBase.QSSStatusStripManager
    ''' <summary>
    ''' Current data mode. It decides which buttons and fields EnableDisableFields turns on, whether
    ''' SaveData adds or updates, and whether the abandon-changes prompts appear.
    ''' </summary>
    Private _Mode As QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE
    ''' <summary>
    ''' Dirty flag behind the Dirty property. The change handlers below write this field directly;
    ''' Setdata and SaveData clear it through the property so the status marker is refreshed.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of the form and cleared by HandleTimeout.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As QSSSystem.QSSNetBase.QSSSocketProxy
    ''' <summary>
    ''' True while code, not the user, changes the sibling combo's selection (navigation,
    ''' LoadSiblings, Setdata), so cboSiblings_SelectedIndexChanged returns at once instead of
    ''' reloading again.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load shows 20 empty grid rows instead of reading the record at the
    ''' main grid's current row.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Record buffer shared by the read and save paths. GetComplicatedMasterFileRecord fills it
    ''' from the server, Setdata copies it to the controls, and SaveData replaces it with values
    ''' built from the controls.
    ''' </summary>
    Private _FTE As QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL
    ''' <summary>
    ''' Plan/level record found by CheckPlanLevelExists for the current plan, level and start date.
    ''' VerifyData reads its amount flag and total only while _booPlanRead is True.
    ''' </summary>
    Private _PlanLevel As QSSSystem.Databases.BENMGT.D_PLAN_LEVEL
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Key/Description table rebuilt by LoadSiblings and bound to cboSiblings.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Backing table of qgrdFTEAmounts. Its column names equal the _GRD_*_NAME constants so
    ''' BuildGrid can bind each grid column by name, and OrderRows sorts its DefaultView to reorder
    ''' the visible rows.
    ''' </summary>
    Private _FTEGrid As New DataTable("_FTEGrid")
    ''' <summary>
    ''' Lookup rows for qcboType (L = Plan/Level, E = Employee), filled in BuildDT.
    ''' </summary>
    Private _TypeDT As New DataTable("_TypeDT")
    ''' <summary>
    ''' Lookup rows for qcboAmounts (D = Dollars, P = Percent), filled in BuildDT.
    ''' </summary>
    Private _AmountDT As New DataTable("_AmountDT")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click runs SaveData. SaveData then skips VerifyData and sends the
    ''' delete option instead of add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False
    ''' <summary>
    ''' True once CheckPlanLevelExists has found a plan/level for the plan, level and start date now
    ''' on screen. Edits to any of those three reset it, so the next check reads the server again
    ''' instead of returning early.
    ''' </summary>
    Private _booPlanRead As Boolean = False

#End Region

#Region "Private Constants"

    ''' <summary>
    ''' Grid column indexes. They must match the order in which BuildGrid adds the columns, because
    ''' cells are addressed by these numbers throughout.
    ''' </summary>
    Private Const _GRD_FTE_LOW As Integer = 0
    Private Const _GRD_FTE_HIGH As Integer = 1
    Private Const _GRD_EMPE_AMOUNT As Integer = 2
    Private Const _GRD_EMPR_AMOUNT As Integer = 3
    Private Const _GRD_NULL_ENTRY As Integer = 4

    ''' <summary>
    ''' Used both as grid column names and as _FTEGrid column names. OrderRows also uses the Low and
    ''' null-entry names inside its sort expression.
    ''' </summary>
    Private Const _GRD_FTE_LOW_NAME As String = "FTELow"
    Private Const _GRD_FTE_HIGH_NAME As String = "FTEHigh"
    Private Const _GRD_EMPE_AMOUNT_NAME As String = "EmployeeAmount"
    Private Const _GRD_EMPR_AMOUNT_NAME As String = "EmployerAmount"
    ''' <summary>
    ''' Hidden column holding "1" for a row that has data and "" for an empty row. The descending
    ''' sort on it puts filled rows ahead of blank ones.
    ''' </summary>
    Private Const _GRD_NULL_ENTRY_NAME As String = "NULLENTRY"

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' The setter forces False in ModeNA and mirrors the flag in the "DirtyPanel" status item as
    ''' "*" or blank.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            Try
                If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeNA Then value = False 'Makes sure form is not marked dirty in DataModeNA
                _Dirty = value
                ' Only updates the panel when the status strip manager exists and contains that
                ' item, so the property is usable before SetUpStatusStrips has run.
                If _SSManager IsNot Nothing AndAlso _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Used as the caption of every message box on this form and by SetUpStatusStrips for the
    ''' window caption, so it needs a value before Load.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal value As String)
            _MyTitle = value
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

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

#End Region

#Region "Form Properties"

    ''' <summary>
    ''' The setter derives Title as the trimmed description plus the trimmed ID in parentheses. For
    ''' example, "Benefits  " and "AB " give "Benefits (AB)". Title is left unchanged when
    ''' SecurityID is Nothing.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            If Not (value.SecurityID Is Nothing) Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by Load, SetUpStatusStrips and EnableDisableFields, so it must be assigned before the
    ''' form is shown.
    ''' </summary>
    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

#End Region

#Region "Public Methods and Event Handlers"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Asks about abandoning changes only when the form is dirty in add or update mode; answering
    ''' No cancels the close.
    ''' </summary>
    Private Sub frmBMFTMF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim msg As String

        If Dirty Then
            If ((Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd) OrElse (Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate)) Then
                If Dirty Then
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Runs even when the close was cancelled above, so grid layout and form settings are saved
        ' on every close attempt.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Order matters: BuildDT must create the _FTEGrid columns and lookup tables before BuildGrid
    ''' binds to them, and the status strips need Mode and Title. EnableDisableFields runs last so
    ''' button states reflect the record actually loaded.
    ''' </summary>
    Private Sub frmBMFTMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblPercent.Visible = False
        lblPremium.Visible = True

        ' Starts the date empty, which the Employee type requires and which tells
        ' CheckPlanLevelExists to skip the server lookup.
        qdateStartDate.ClearDate()
        BuildDT()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' Add mode without preload starts with an empty grid. Otherwise the code is taken from
        ' column 0 of the master grid's current row.
        If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd AndAlso _ModeAddNoPreload = True Then
            LoadBlankGrid()
        Else
            ' Column 0 of the main grid's current row holds the record code used to select the
            ' sibling and read the record.
            Dim holdValue As String
            'Get the current row of data in the master table
            holdValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
            'Now set up the drop downs
            SetDropDowns(holdValue)
        End If
        ' Also runs at the end of GetComplicatedMasterFileRecord; repeated here for the blank-grid
        ' path, which does no read.
        EnableDisableFields()
    End Sub


    ''' <summary>
    ''' The wait cursor doubles as a busy flag. A second click while a save is running exits at once
    ''' instead of saving twice. Saving is skipped entirely in ModeNA.
    ''' </summary>
    Private Sub tsbSave_Click(sender As System.Object, e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Mode <> QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeNA Then
                ' Clears the previous message so that only what this save reports stays visible.
                DisplayMessage("")
                SaveData()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which holds the abandon-changes prompt and saves settings.
    ''' </summary>
    Private Sub tsbExit_Click(sender As System.Object, e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the simple controls through ClearScreen. The grid rows are left as they are.
    ''' </summary>
    Private Sub tsbClear_Click(sender As System.Object, e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Delete reuses the save path. _boofromDelete makes SaveData skip verification and send the
    ''' delete option. SaveData catches its own errors and returns False, so the flag is reset on
    ''' the following line.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As System.Object, e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            ' Returns before the wait cursor is set, so cancelling leaves the cursor as it was.
            If MessageBox.Show("Are you sure you want to delete this record?", QSSSystem.QSSNetBase.QSSGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
            Cursor = Cursors.WaitCursor
            _boofromDelete = True
            SaveData()
            _boofromDelete = False

        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the main form's grid to its first row and reloads from it. _FormLoading keeps the
    ''' sibling combo's change handler from starting a second load while SetDropDowns changes its
    ''' selection. A blank returned code means no row was found, so the form is left as it was.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As System.Object, e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        Dim holdValue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd OrElse Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    Dim msg As String
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            ' The 0 tells the main form to return the value of column 0 on the new row, the same
            ' column Load reads the code from.
            holdValue = EntryPoint._mainForm.GoToFirstRow(0)             'Use the 0 based column index 
            If holdValue.Trim <> "" Then SetDropDowns(holdValue)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving to the previous row of the main grid.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As System.Object, e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        Dim holdValue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd OrElse Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    Dim msg As String
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            holdValue = EntryPoint._mainForm.GoToPreviousRow(0)          'Use the 0 based column index 
            If holdValue.Trim <> "" Then SetDropDowns(holdValue)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving to the next row of the main grid.
    ''' </summary>
    Private Sub tsbNext_Click(sender As System.Object, e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        Dim holdValue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd OrElse Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    Dim msg As String
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            holdValue = EntryPoint._mainForm.GoToNextRow(0)              'Use the 0 based column index 
            If holdValue.Trim <> "" Then SetDropDowns(holdValue)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, moving to the last row of the main grid.
    ''' </summary>
    Private Sub tsbLast_Click(sender As System.Object, e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        Dim holdValue As String
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd OrElse Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    Dim msg As String
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            holdValue = EntryPoint._mainForm.GoToLastRow(0)              'Use the 0 based column index 
            If holdValue.Trim <> "" Then SetDropDowns(holdValue)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to the user picking a code in the sibling combo. It does nothing while the form is
    ''' filling itself, and nothing in add mode, where no stored record is being browsed. Otherwise
    ''' it asks about unsaved changes and loads the chosen record.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        Dim intCurrentRow As Integer
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            If _FormLoading Then Exit Sub
            Cursor = Cursors.WaitCursor
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd Then
                Exit Sub
            End If
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd OrElse Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate Then
                If Dirty Then
                    Dim msg As String
                    msg = "The data on the form has been changed." & Chr(13) & Chr(10) & "Do you wish to abandon your change?"
                    If MsgBox(msg, MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' The main grid is moved first because GetComplicatedMasterFileRecord builds its read
            ' key from the main grid's current row; without this step the old record would be read
            ' again.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, intCurrentRow)
            'Now set up the drop downs
            SetDropDowns(cboSiblings.SelectedValue.ToString)
        Catch exc As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints an image of the form, with the wait cursor as a busy guard.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As System.Object, e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            QSSSystem.QSSNetBase.QSSFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selects the code in the sibling combo, empties the grid to 20 blank rows, then reads and
    ''' displays the record. Callers set _FormLoading so the selection change does not trigger
    ''' another load. Always returns "".
    ''' </summary>
    Private Function SetDropDowns(holdValue As String) As String
        cboSiblings.SelectedValue = holdValue
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""
    End Function

#End Region

#Region "Private Methods and Event Handlers"

    ''' <summary>
    ''' The grid layout is stored under the name "qgrdFTEAmounts"; BuildGrid reads it back under the
    ''' same name. Errors are ignored so closing never fails here.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            QSSSystem.QSSNetBase.SaveCustomSettings.SaveGridSettings(Me.qgrdFTEAmounts, True, True, True, "qgrdFTEAmounts")
            QSSSystem.QSSNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores form settings stored by SaveSettings, passing 890 and 700 as the size arguments.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            QSSSystem.QSSNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the record for the current main-grid row into _FTE and shows it. The key is the
    ''' district followed by column 0 of that row with dashes removed, so district "05" and code
    ''' "01-02-03" give "05010203". A result of "03" means a record came back; every other result
    ''' shows "Server did not respond" and leaves _FTE empty.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim rcCall As New GlobalServerCalls.RecordCall
            Dim strResult As String
            ' Clears the grid rows and starts from an empty buffer, so a failed read never shows
            ' the previous record's values.
            _FTEGrid.Rows.Clear()
            _FTE = New QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL

            With rcCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear
                If Not (IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()))) Then
                    .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Replace("-", "")
                Else
                    .MFKey = ""
                    ' When the main grid cell is empty, the key is built from the allocation
                    ' boxes, each padded to 2 characters. For example, "05", "1", "02" and "" give
                    ' "051 02  ", the same form SaveData uses.
                    .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo & _
                    qtxtAllocation1.Text.PadRight(2, " ") & _
                    qtxtAllocation2.Text.PadRight(2, " ") & _
                    qtxtAllocation3.Text.PadRight(2, " ")
                End If

                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            strResult = GlobalServerCalls.CallForMasterfileRecord(rcCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case strResult
                Case "03"
                    Try
                        _FTE = New QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL
                        ' Only the first GetSize characters of the returned record are parsed;
                        ' that size depends on the server data type, so both calls must use the
                        ' same type.
                        _FTE = _FTE.FromString(GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try

                Case "04"
                    DisplayMessage("Server did not respond")

                Case Else
                    DisplayMessage("Server did not respond")

            End Select

            ' A BftDist that is not Nothing is the code's sign that a record was parsed; only then
            ' is it copied into the controls.
            If Not IsNothing(_FTE.BftDist) Then Me.Setdata(Nothing)

        Catch exc As Exception
        End Try
        ' Runs after every read, so the First/Previous/Next/Last buttons follow the main grid's
        ' new position after navigation.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Asks the server for the record with the given key and returns True only when one is parsed
    ''' with a BftDist that is not Nothing. Any error gives False. SaveData uses it in add mode to
    ''' reject duplicates.
    ''' </summary>
    Public Function DoesRecordExist(key As String) As Boolean
        Try
            Dim rcCall As New GlobalServerCalls.RecordCall
            Dim tblFTE As New QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL
            Dim strResult As String

            With rcCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With


            strResult = GlobalServerCalls.CallForMasterfileRecord(rcCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strResult

                Case "03"

                    Try
                        tblFTE = New QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL
                        tblFTE = tblFTE.FromString(GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try

            End Select
            If Not IsNothing(tblFTE.BftDist) Then
                Return True
            Else
                Return False
            End If

        Catch exc As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Fills the sibling combo from fixed-width strings. The first 30 characters of each string,
    ''' right-trimmed, become both the key and the text; "01 02 03" followed by 22 spaces gives "01
    ''' 02 03". _FormLoading is held for the whole rebuild and released in Finally, so rebinding
    ''' does not load a record.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            Dim strTmp As String
            Dim intLoopCount As Integer
            Dim myRow As DataRow
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                ' The table is recreated on every call, so reloading replaces the list rather than
                ' appending to it.
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))
            End With
            For intLoopCount = 0 To UBound(pstrSibs)
                strTmp = pstrSibs(intLoopCount)
                myRow = _Siblings.NewRow
                myRow("Key") = RTrim(Mid(strTmp, 1, 30))
                myRow("Description") = RTrim(Mid(strTmp, 1, 30))
                _Siblings.Rows.Add(myRow)
            Next intLoopCount
            'Clear the comboboxes
            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the main grid's current code, trimmed to match the trimmed keys. If
                    ' that fails the combo keeps its default selection.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    ''' <summary>
    ''' Copies _FTE into the controls; the argument is not used. The grid is emptied first so rows
    ''' from a previous record never remain. In add mode the key boxes and the audit label are kept,
    ''' so the user's new key is not overwritten.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata


        Try


            Dim intTempCount As Integer
            LoadBlankGrid()
            ' Set after LoadBlankGrid, so the selection and text changes made below do not start a
            ' reload through the combo handlers.
            _FormLoading = True
            _DDLoading = True

            'Main Part of Form
            Dim localFTE As QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL

            localFTE = _FTE
            With localFTE
                If Not (Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd) Then
                    qtxtAllocation1.Text = .BftBuNo
                    qtxtAllocation2.Text = .BftAllocOpt
                    qtxtAllocation3.Text = .BftAllocExt
                    ' Audit text in the form "id-date-time", built by CreateAuditInfo.
                    tslAudit.Text = CreateAuditInfo(.BftAuditId, .BftAuditDate, .BftAuditTime)
                End If
                qtxtLevel.Text = .BftLevel
                qtxtPlan.Text = .BftPlan

                qdateStartDate.Value = .BftDateStart
                Try
                    ' If the stored flag cannot be selected, Dollars is chosen instead of leaving
                    ' the combo in an error state.
                    qcboAmounts.SelectedValue = .BftEmpxAmtFlag
                Catch
                    qcboAmounts.SelectedValue = ("D")
                End Try

                qcboType.SelectedValue = .BftType
                ' Slots 0 to 19 line up with the 20 rows created by LoadBlankGrid. A High of 0
                ' marks an unused slot, so that row stays blank.
                For intTempCount = 0 To 19
                    If .BftBenFteHi(intTempCount) <> 0 Then
                        ' FTE values are shown with 4 decimals and amounts with 2, matching the
                        ' precision set on the grid's editing controls.
                        qgrdFTEAmounts(_GRD_FTE_LOW, intTempCount).Value = .BftBenFteLo(intTempCount).ToString("N4")
                        qgrdFTEAmounts(_GRD_FTE_HIGH, intTempCount).Value = .BftBenFteHi(intTempCount).ToString("N4")
                        qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intTempCount).Value = .BftBenEmpeAmt(intTempCount).ToString("N2")
                        qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intTempCount).Value = .BftBenEmprAmt(intTempCount).ToString("N2")
                        ' Marks the row as filled so OrderRows keeps it ahead of the blank rows.
                        qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, intTempCount).Value = "1"
                    End If
                Next

            End With

            ' Loading Plan and Level fires their TextChanged handlers, which clear _booPlanRead.
            ' This call therefore reads the plan/level for the loaded values and refreshes the
            ' total label.
            CheckPlanLevelExists()

            DisplayMessage("")
        Catch ex As Exception
        Finally
            ' Filling the controls fired the change handlers that set _Dirty, so the flag is
            ' cleared afterwards, including when an error stopped the fill partway.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the server timeout notice. It detaches itself, so it runs at most once
    ''' per subscription, and clears the shared _IsProcessing flag. A failure to detach is ignored
    ''' so the flag is still cleared.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception
        End Try
        _IsProcessing = False
    End Sub

    Private Function GetCurrentCode() As String
        Dim strCode As String = ""
        Dim intLoopCount As Integer
        For intLoopCount = 1 To 5
            Dim strName As String = "txtCode" & intLoopCount.ToString
            If Me.Controls.ContainsKey(strName) Then
                Dim txtCode As QSSSystem.GUI.Controls.QSSTextBox = CType(Me.Controls(strName), QSSSystem.GUI.Controls.QSSTextBox)
                strCode &= txtCode.Text.PadRight(4, " ")
            End If
        Next
        Return strCode
    End Function

    ''' <summary>
    ''' Resets only controls that sit directly on the form: text boxes other than txtFY are emptied
    ''' and check boxes unchecked. Controls inside containers are not reached by this loop.
    ''' </summary>
    Private Sub ClearScreen()

        Dim ctlControl As Control
        Dim cboCombo As QSSSystem.GUI.Controls.QSSComboBox
        Dim chkCheckBox As QSSSystem.GUI.Controls.QSSCheckBox
        Try
            For Each ctlControl In Controls
                ' TypeName gives the runtime class name, so only controls of exactly these three
                ' classes match.
                Select Case TypeName(ctlControl)
                    Case "QSSTextBox"
                        If ctlControl.Name = "txtFY" Then
                            'Don't clear FY textbox
                        Else
                            ctlControl.Text = ""
                        End If
                    Case "QSSComboBox"
                        cboCombo = ctlControl
                        Try
                            ' Combo boxes are tried with "", then " ", then "0" in turn, stopping
                            ' at the first value that gives a selection, because lookup lists use
                            ' different codes for "no value".
                            cboCombo.SelectedValue = ""
                        Catch ex As Exception
                        End Try
                        If cboCombo.SelectedValue Is Nothing Then
                            Try
                                cboCombo.SelectedValue = " "
                            Catch ex As Exception
                            End Try
                        End If
                        If cboCombo.SelectedValue Is Nothing Then
                            Try
                                cboCombo.SelectedValue = "0"
                            Catch ex As Exception
                            End Try
                        End If
                    Case "QSSCheckBox"
                        chkCheckBox = ctlControl
                        chkCheckBox.Checked = False
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets which commands and fields are available for the current mode. In add mode, navigation
    ''' and delete are off and the key boxes are editable. In update mode the key boxes are locked
    ''' so a record's key cannot change. ModeNA is read-only. No branch re-enables controls that
    ''' ModeNA disabled.
    ''' </summary>
    Private Sub EnableDisableFields()
        Dim ctlControl As Control
        Try
            Select Case Mode
                Case QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd
                    tslAudit.Visible = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    qtxtAllocation1.Enabled = True
                    qtxtAllocation2.Enabled = True
                    qtxtAllocation3.Enabled = True
                Case QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeUpdate
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' In update and ModeNA, First and Previous are off on the main grid's first
                    ' row, and Next and Last are off on its last row.
                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    qtxtAllocation1.Enabled = False
                    qtxtAllocation2.Enabled = False
                    qtxtAllocation3.Enabled = False
                Case QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeNA
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow)
                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow)
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow)

                    For Each ctlControl In Controls
                        ' Tool and menu strips are skipped so navigation, print and exit still
                        ' work in read-only mode.
                        If Not TypeOf ctlControl Is ToolStrip AndAlso Not TypeOf ctlControl Is MenuStrip Then
                            ctlControl.Enabled = False
                        End If
                    Next
                    ' Re-enabled but not editable, so the user can still scroll the ranges. The
                    ' sibling combo is re-enabled so the user can jump between records.
                    qgrdFTEAmounts.Enabled = True
                    qgrdFTEAmounts.Editable = False
                    cboSiblings.Enabled = True
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetFormMode(ByVal datamode As QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeNA Then Me.Dirty = False
    End Sub

    ''' <summary>
    ''' The caption combines _MyTitle with the district number and district name, so Title must be
    ''' set before Load.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New QSSSystem.QSSNetBase.QSSStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSStatusStripMode.AllFromTop, Me.Mode)
        Me.ssStatus.BringToFront()
        QSSSystem.QSSNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, QSSSystem.QSSNetBase.QSSClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "QSS/OASIS")
    End Sub

    ''' <summary>
    ''' Sets icons on the paired menu items and toolbar buttons, and tooltips that name each
    ''' command's shortcut key.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoQSSPERSONNEL24")
        Me.mnuSave.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"
        Me.mnuExit.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.mnuClear.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.mnuDelete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.mnuFirst.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.mnuNext.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.mnuPrevious.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.mnuLast.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.mnuPrintScreen.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = QSSSystem.QSSNetBase.QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
    End Sub

    ''' <summary>
    ''' Builds "id-date-time" from the record's audit fields. The time is zero-padded to 8 digits
    ''' before formatting, so 930150 becomes "00930150". Any error returns "".
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim retstring As String = ""
        Try

            retstring = strID.Trim() & "-" & modGlobal.getMMDDYYYYDateFromDate(strDate) & "-" & modGlobal.GetTimeFormatted(CStr(strTime).PadLeft(8, "0"))
        Catch ex As Exception
        End Try
        Return retstring

    End Function

    ''' <summary>
    ''' Shows a message in the status label; "" clears it. Nearly every validation and server result
    ''' is reported through here.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If Me.tslStatus Is Nothing Then Exit Sub
            Me.tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the form's record and returns True or False boxed as Object. It verifies the data,
    ''' checks for duplicates in add mode, rebuilds _FTE from the controls, serialises it and hands
    ''' it to ComplexMasterFileData.SaveRecord with the add, update or delete option. Every exit
    ''' path resets the cursor to Default.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save

        Try
            If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeNA Then Return False
            Dim intRowCount As Integer

            ' A delete skips verification, so a stored record that no longer meets the rules can
            ' still be removed.
            If _boofromDelete = False Then
                Dim verifyMsg As String = ""
                If (Not VerifyData(verifyMsg)) Then
                    Return False
                End If
            End If

            'check for record here and make sure the record being added is not a duplicate
            Dim strKey As String

            If (Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd) Then

                ' The key is the district plus each allocation part padded to 2. For example,
                ' "05", "1", "2" and "" give "051 2   ". This matches the key
                ' GetComplicatedMasterFileRecord builds from the same boxes.
                strKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo & _
                      qtxtAllocation1.Text.PadRight(2, " ") & _
                      qtxtAllocation2.Text.PadRight(2, " ") & _
                      qtxtAllocation3.Text.PadRight(2, " ")

                If DoesRecordExist(strKey) Then
                    DisplayMessage("This record already exists")
                    qtxtAllocation1.Focus()
                    Cursor = System.Windows.Forms.Cursors.Default
                    Return False
                End If
            End If

            Dim myTable As String = ""
            ' A new buffer, so nothing from the record that was read leaks into the saved one.
            _FTE = New QSSSystem.Databases.BENMGT.M_BEN_FTE_TBL


            With _FTE
                .BftBuNo = qtxtAllocation1.Text
                .BftAllocOpt = qtxtAllocation2.Text
                .BftAllocExt = qtxtAllocation3.Text
                .BftPlan = qtxtPlan.Text
                .BftLevel = qtxtLevel.Text
                .BftDist = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .BftType = qcboType.SelectedValue.ToString
                .BftEmpxAmtFlag = qcboAmounts.SelectedValue.ToString
                .BftDateStart = qdateStartDate.DateOnScreen
                ' Arrays declared with upper bound 20 have slots 0 to 20. The grid's 20 rows fill
                ' 0 to 19 and any slot without a row stays 0.
                .BftBenFteLo = New Double(20) {}
                .BftBenFteHi = New Double(20) {}
                .BftBenEmprAmt = New Double(20) {}
                .BftBenEmpeAmt = New Double(20) {}
                ' Blank cells are stored as 0; other cells are parsed as Decimal, so "0.2500"
                ' becomes 0.25. Rows must already be ordered and verified, because the slot number
                ' is the grid row number.
                For intRowCount = 0 To qgrdFTEAmounts.RowCount - 1
                    If qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount).Value.ToString = "" Then


                        .BftBenFteLo(intRowCount) = 0

                    Else
                        .BftBenFteLo(intRowCount) = CType(qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount).Value.ToString, Decimal)
                    End If


                    If qgrdFTEAmounts(_GRD_FTE_HIGH, intRowCount).Value.ToString = "" Then


                        .BftBenFteHi(intRowCount) = 0

                    Else
                        .BftBenFteHi(intRowCount) = CType(qgrdFTEAmounts(_GRD_FTE_HIGH, intRowCount).Value.ToString, Decimal)
                    End If

                    If qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString = "" Then


                        .BftBenEmprAmt(intRowCount) = 0

                    Else
                        .BftBenEmprAmt(intRowCount) = CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString, Decimal)
                    End If

                    If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString = "" Then

                        .BftBenEmpeAmt(intRowCount) = 0

                    Else
                        .BftBenEmpeAmt(intRowCount) = CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString, Decimal)
                    End If
                Next
                ' Serialises the record in the layout that matches the server data type, the same
                ' type used by FromString when reading.
                myTable &= .AsString(EntryPoint._MySocketProxy.ServerDataType)
            End With

            Dim enumOption As GlobalServerCalls.MFOption


            If (Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd) Then
                enumOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                enumOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' Deleting overrides add or update whatever the mode is.
            If _boofromDelete = True Then
                enumOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim CMFD As New ComplexMasterFileData

            With CMFD
                ' Fixed-width identity fields: the master file ID is right-padded to 4, and
                ' district and fiscal year are left-padded with zeros to 2, so "5" becomes "05".
                ' The code is the three allocation parts, each padded to 2.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4)
                .mstrDistrict = QSSSystem.QSSNetBase.QSSClass.UserDiNo.PadLeft(2, "0")
                .mstrFY = QSSSystem.QSSNetBase.QSSClass.UserYear.PadLeft(2, "0")
                .code = qtxtAllocation1.Text.PadRight(2, " ") & _
                        qtxtAllocation2.Text.PadRight(2, " ") & _
                        qtxtAllocation3.Text.PadRight(2, " ")
                .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo & _
                        qtxtAllocation1.Text.PadRight(2, " ") & _
                        qtxtAllocation2.Text.PadRight(2, " ") & _
                        qtxtAllocation3.Text.PadRight(2, " ")
                .mstrRecordToSave = myTable

            End With

            ' On failure Dirty is left set, so closing or navigating still asks whether to abandon
            ' the changes.
            If Not (CMFD.SaveRecord(enumOption, MasterFile, Me)) Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Return False
            Else
                ' The message follows the option sent: add mode reports an add, the delete flag a
                ' delete, and anything else an update.
                If Me.Mode = QSSSystem.ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE.ModeAdd Then
                    DisplayMessage("Add complete.")
                ElseIf _boofromDelete = True Then
                    DisplayMessage("Delete complete.")
                Else
                    DisplayMessage("Update complete.")
                End If
            End If
            ' Cleared only after a successful save.
            Me.Dirty = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Return True

        Catch ex As Exception
            ' Any unexpected error while building or sending the record ends here, with a generic
            ' message.
            DisplayMessage("The record was not saved.")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Checks the form before saving and stops at the first broken rule, showing its message and
    ''' focusing the control. ValidateChildren first commits pending edits, which fires
    ''' CellValidating and qtxtLevel_Validating. OrderRows then sorts the rows and derives each
    ''' High, so the checks below can assume filled rows come first in ascending Low order.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Dim intRowCount As Integer
        Dim dblPlanSum As Double

        Me.ValidateChildren()

        OrderRows()

        ' Plan, level or date may have changed since the last lookup, which clears _booPlanRead,
        ' so the lookup is repeated before the amount rules use its result.
        If _booPlanRead = False Then
            'go read required tables again--in case the user changed the keys
            CheckPlanLevelExists()
        End If

        Try

            'force the entry of the required fields
            If qtxtAllocation1.Text = "" Then
                DisplayMessage("First part of Allocation is required")
                qtxtAllocation1.Focus()
                Return False
            End If

            ' The Employee type is refused when the third allocation part has data.
            If Not qtxtAllocation3.Text = "" Then
                If qcboType.SelectedValue.ToString = "E" Then
                    DisplayMessage("Type Employee can not be used if third part of allocation has data")
                    qcboType.Focus()
                    Return False
                End If
            End If
            ' The Employee type only allows percentages.
            If qcboType.SelectedValue.ToString = "E" AndAlso qcboAmounts.SelectedValue.ToString = "D" Then
                DisplayMessage("Amounts must be Percent if Type is Employee")
                qcboAmounts.Focus()
                Return False
            End If

            ' After OrderRows any filled row sorts to the top, so an empty row 0 means the grid
            ' has no ranges at all.
            If Not DoesRowHaveData(0) Then
                DisplayMessage("At least one FTE Range must be entered.")
                qgrdFTEAmounts.Focus()
                Return False
            End If

            ' Employee records must leave plan, level and start date blank. Plan/Level records
            ' must have all three. Other type values add no rule here.
            Select Case qcboType.SelectedValue.ToString

                Case "E"
                    If Not Trim(qtxtPlan.Text) = "" Then
                        DisplayMessage("When Type is Employee, Plan must be blank")
                        qtxtPlan.Focus()
                        Return False
                    End If

                    If Not Trim(qtxtLevel.Text) = "" Then
                        DisplayMessage("When Type is Employee, Level must be blank")
                        qtxtLevel.Focus()
                        Return False
                    End If

                    If isZeroDate(qdateStartDate.DateOnScreen) = False Then
                        DisplayMessage("When Type is Employee, Start Date must be blank")
                        qdateStartDate.Focus()
                        Return False
                    End If

                Case "L"

                    If Trim(qtxtPlan.Text) = "" Then
                        DisplayMessage("When Type is Plan/Level, Plan must be entered")
                        qtxtPlan.Focus()
                        Return False
                    End If

                    If Trim(qtxtLevel.Text) = "" Then
                        DisplayMessage("When Type is Plan/Level, Level must be entered")
                        qtxtLevel.Focus()
                        Return False
                    End If

                    If isZeroDate(qdateStartDate.DateOnScreen) = True Then
                        DisplayMessage("When Type is Plan/Level, Start Date must be entered")
                        qdateStartDate.Focus()
                        Return False
                    End If

                Case Else

            End Select
            ' When the plan/level was found, the amounts flag must match the plan's
            ' BplEmprAmtFlag: "P" needs Percent and any other value needs Dollars.
            If _booPlanRead = True Then
                If Not _PlanLevel.BplEmprAmtFlag = qcboAmounts.SelectedValue.ToString Then

                    Select Case _PlanLevel.BplEmprAmtFlag

                        Case "P"
                            DisplayMessage("Amounts are must be Percent based on the entered plan/level/start date")

                        Case Else
                            DisplayMessage("Amounts are must be Dollars based on the entered plan/level/start date")

                    End Select
                    qcboAmounts.Focus()
                    Return False

                End If

            Else
                ' A missing plan/level only blocks the save for the Plan/Level type, and only if
                ' the user declines to continue; Employee records are never asked.
                If (qcboType.SelectedValue.ToString = "L") AndAlso (MsgBox("Warning: Plan/Level code not found.  Do you wish to save anyway?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No) Then
                    Return False
                End If
            End If

            ' This is the target total for every row when Type is Plan/Level. If the plan was
            ' found, it is the plan's BplEmprAmount. If not, it is row 0's employee plus employer,
            ' e.g. 100.00 + 400.00 = 500.00, and every other row must then also total 500.00. A
            ' blank side of row 0 counts as 0. If row 0 cannot be read as numbers, the target
            ' stays 0.
            dblPlanSum = 0
            ' The plan's own amount wins over the grid's row 0 sum whenever the lookup succeeded.
            If _booPlanRead Then
                dblPlanSum = _PlanLevel.BplEmprAmount
            Else
                Try
                    If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString <> "" Then dblPlanSum += CType(CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString, Decimal), Double)
                    If qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString <> "" Then dblPlanSum += CType(CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString, Decimal), Double)
                Catch ex As Exception
                End Try
            End If

            ' Blank rows are skipped; every filled row must pass each rule below.
            For intRowCount = 0 To qgrdFTEAmounts.RowCount - 1
                If DoesRowHaveData(intRowCount) Then
                    'If the range is extended gt 0 then it must be filled in
                    If qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount).Value.ToString = "" Then
                        DisplayMessage("FTE Low is required.")
                        qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount)
                        Return (False)
                    End If

                    'FTE Low cannot be a duplicate
                    If intRowCount < qgrdFTEAmounts.RowCount - 1 Then
                        ' Comparing with the next row is enough, because OrderRows has sorted
                        ' filled rows by Low. Two rows of "0.5000" therefore end up next to each
                        ' other.
                        If qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount).Value.ToString = qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount + 1).Value.ToString Then
                            DisplayMessage("Duplicate FTE Low values are not allowed.")
                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount)
                            Return (False)
                        End If
                    End If

                    'check for employee and employer
                    If qcboType.SelectedValue.ToString = "L" Then
                        ' For Plan/Level, one amount per row is enough. The missing side is filled
                        ' with the target total minus the side given, so a row must still name at
                        ' least one.
                        If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString = "" AndAlso qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString = "" Then
                            DisplayMessage("Either Employee Amount or Employer Amount is required.")

                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount)
                            Return (False)
                        End If

                        If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString = "" Then
                            ' With a target of 500.00 and an employer amount of 400.00, the blank
                            ' employee cell becomes 100.00.
                            qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value = (dblPlanSum - CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString, Decimal)).ToString("N2")
                        End If

                        If qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString = "" Then
                            qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value = (dblPlanSum - CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString, Decimal)).ToString("N2")
                        End If

                        ' After the fill above this only fails when the user typed both sides. For
                        ' example, 150.00 + 400.00 against a 500.00 target is rejected.
                        If CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString, Decimal) <> dblPlanSum Then
                            DisplayMessage("Employee amount + employer amount must equal " & dblPlanSum.ToString("N2") & " when Type is Plan/Level")
                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount)
                            Return (False)
                        End If

                    Else
                        ' For Employee, both amounts must be typed on every filled row; nothing is
                        ' derived.
                        If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString = "" Then
                            DisplayMessage("Employee Amount is required.")

                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount)
                            Return (False)
                        End If
                        If qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString = "" Then
                            DisplayMessage("Employer Amount is required.")

                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount)
                            Return (False)
                        End If

                    End If

                    ' Percent rows may total at most 100, so 60 + 50 = 110 is rejected. Dollar
                    ' rows may total at most 9999.99.
                    If qcboAmounts.SelectedValue.ToString = "P" Then
                        If CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString, Decimal) > 100 Then
                            DisplayMessage("Employee percent + employer percent cannot be larger than 100.00")

                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount)
                            Return (False)
                        End If
                    Else
                        If CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, intRowCount).Value.ToString, Decimal) > 9999.99 Then
                            DisplayMessage("Employee dollars + employer dollars cannot be larger than 9999.99")

                            qgrdFTEAmounts.CurrentCell = qgrdFTEAmounts(_GRD_EMPE_AMOUNT, intRowCount)
                            Return (False)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Return False
        End Try

        Return (True)
    End Function

    ''' <summary>
    ''' Commits each grid edit as it is validated and keeps the row order current. For FTE Low, an
    ''' empty value in an empty row changes nothing. Otherwise the value is stored, values below 1
    ''' get a leading "0", the row's null-entry flag is set or cleared, and OrderRows re-sorts the
    ''' rows and recomputes every High at once.
    ''' </summary>
    Private Sub qgrdFTEAmounts_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdFTEAmounts.CellValidating
        Dim temp As QSSSystem.GUI.Controls.QSSMoneyTextBoxEditingControl
        Me.qgrdFTEAmounts.EndEdit()
        Select Case e.ColumnIndex
            Case _GRD_FTE_LOW
                Try
                    ' Reads the value from the editing control rather than from the cell, because
                    ' EndEdit has just been called and the cell may not hold the final formatted
                    ' text yet.
                    temp = CType(sender, QSSSystem.GUI.Controls.QSSGridNET).EditingControl
                    temp.DisplayZeroWhenEmpty = False
                    temp.MoneyPrecision = 4
                    ' An empty Low in a row that holds nothing leaves the grid as it is.
                    If temp.FormattedValue.ToString = "" AndAlso qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, e.RowIndex).Value.ToString = "" Then Exit Select
                    If temp.FormattedValue.ToString <> "" AndAlso CDec(temp.FormattedValue) < 1 Then
                        qgrdFTEAmounts.SetCellValue(e.ColumnIndex, e.RowIndex, "0" & temp.FormattedValue)
                    Else
                        qgrdFTEAmounts.SetCellValue(e.ColumnIndex, e.RowIndex, temp.FormattedValue)
                    End If

                    If DoesRowHaveData(e.RowIndex) Then
                        qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, e.RowIndex).Value = "1"
                    Else
                        qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, e.RowIndex).Value = ""
                    End If
                    OrderRows()
                Catch ex As Exception

                End Try
            ' For either amount column, stores the value and updates the row's null-entry flag.
            ' FTE High is read-only, so it has no case here.
            Case _GRD_EMPE_AMOUNT, _GRD_EMPR_AMOUNT
                Try
                    temp = CType(sender, QSSSystem.GUI.Controls.QSSGridNET).EditingControl
                    temp.DisplayZeroWhenEmpty = False

                    qgrdFTEAmounts.SetCellValue(e.ColumnIndex, e.RowIndex, temp.FormattedValue)
                    If DoesRowHaveData(e.RowIndex) Then
                        qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, e.RowIndex).Value = "1"
                    Else
                        qgrdFTEAmounts(_GRD_NULL_ENTRY_NAME, e.RowIndex).Value = ""
                    End If

                    ' While no plan/level is found, the total label shows row 0's employee plus
                    ' employer, e.g. 100.00 + 400.00 shows "500.00". When a plan was found the
                    ' label keeps the plan's amount.
                    If e.RowIndex = 0 Then
                        If Not _booPlanRead Then
                            If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString <> "" AndAlso qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString <> "" Then
                                qlblTotalPercent.Text = (CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString, Decimal)).ToString("N2")

                            Else
                                qlblTotalPercent.Text = ""
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' A row counts as filled when it has an employee amount, an employer amount or a Low. High is
    ''' not checked because OrderRows derives it. Empty bound cells read as "" through ToString.
    ''' </summary>
    Private Function DoesRowHaveData(ByVal introw As Integer) As Boolean
        With qgrdFTEAmounts
            If .Item(_GRD_EMPE_AMOUNT, introw).Value.ToString.Length > 0 Then
                Return True
            ElseIf .Item(_GRD_EMPR_AMOUNT, introw).Value.ToString.Length > 0 Then
                Return True
            ElseIf .Item(_GRD_FTE_LOW, introw).Value.ToString.Length > 0 Then
                Return True

            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Sorts filled rows ("1" in the null-entry column) ahead of blank ones, then by Low ascending.
    ''' The grid is bound to _FTEGrid, whose DefaultView carries the sort, so the visible rows
    ''' reorder. Low is a text column, but every Low shares one 4-decimal form at most 1, so text
    ''' order equals numeric order.
    ''' </summary>
    Private Function OrderRows() As String
        Dim intRowCount As Integer = 0
        ' Commits pending row edits before the view is re-sorted.
        _FTEGrid.AcceptChanges()
        _FTEGrid.DefaultView.Sort = "NULLENTRY DESC, FTELow ASC"
        _FTEGrid.AcceptChanges()
        ' Each row reads the next row's Low. The last grid row has no next row, so when filled it
        ' gets 1.0000.
        For intRowCount = 0 To qgrdFTEAmounts.RowCount - 1
            If qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount).Value.ToString = "" Then
                qgrdFTEAmounts(_GRD_FTE_HIGH, intRowCount).Value = ""

            ElseIf intRowCount < qgrdFTEAmounts.RowCount - 1 AndAlso qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount + 1).Value.ToString <> "" Then
                ' Each range ends just below the next one's start: Lows of 0.0000 and 0.5000 give
                ' Highs of 0.4999 and 1.0000.
                qgrdFTEAmounts(_GRD_FTE_HIGH, intRowCount).Value = (CType(qgrdFTEAmounts(_GRD_FTE_LOW, intRowCount + 1).Value.ToString, Decimal) - CType(0.0001, Decimal)).ToString("N4")
            Else
                ' Also reached by the last filled row whenever the row after it is blank, so the
                ' highest range always runs to 1.0000.
                qgrdFTEAmounts(_GRD_FTE_HIGH, intRowCount).Value = "1.0000"
            End If

        Next
        Return ""
    End Function

    ''' <summary>
    ''' Writes the field, not the Dirty property; the abandon-changes prompts read this value.
    ''' </summary>
    Private Sub qgrdFTEAmounts_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdFTEAmounts.CellValueChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Any change to the key boxes marks the form dirty.
    ''' </summary>
    Private Sub qtxtAllocation1_TextChanged(sender As System.Object, e As System.EventArgs) Handles qtxtAllocation3.TextChanged, qtxtAllocation2.TextChanged, qtxtAllocation1.TextChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' A new plan or level invalidates the last lookup, so CheckPlanLevelExists and VerifyData
    ''' query the server again instead of reusing _PlanLevel.
    ''' </summary>
    Private Sub qtxtPlan_TextChanged(sender As System.Object, e As EventArgs) Handles qtxtPlan.TextChanged, qtxtLevel.TextChanged
        _booPlanRead = False
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Dollars shows lblPremium and Percent shows lblPercent, so the amount columns are labelled
    ''' for the chosen unit.
    ''' </summary>
    Private Sub qcboAmounts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcboAmounts.SelectedIndexChanged
        Select Case qcboAmounts.SelectedValue.ToString
            Case "D"
                lblPercent.Visible = False
                lblPremium.Visible = True
            Case "P"
                lblPercent.Visible = True
                lblPremium.Visible = False
        End Select
        _Dirty = True
    End Sub

    Private Sub qcboType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles qcboType.SelectedIndexChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Configures the editing control for each column as it opens. FTE columns take up to 4
    ''' decimals, at most 1 and 6 characters ("0.2500" is 6). Amount columns take 2 decimals, at
    ''' most 9999.99 and 7 characters ("9999.99" is 7). Neither accepts negatives. Other columns
    ''' exit before the cast.
    ''' </summary>
    Private Sub qgrdFTEAmounts_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdFTEAmounts.EditingControlShowing
        Select Case qgrdFTEAmounts.CurrentCell.ColumnIndex
            Case _GRD_FTE_LOW, _GRD_FTE_HIGH


            Case _GRD_EMPE_AMOUNT, _GRD_EMPR_AMOUNT

            Case Else
                Exit Sub
        End Select
        Dim temp As QSSSystem.GUI.Controls.QSSMoneyTextBoxEditingControl
        temp = TryCast(e.Control, QSSSystem.GUI.Controls.QSSMoneyTextBoxEditingControl)

        Select Case qgrdFTEAmounts.CurrentCell.ColumnIndex
            Case _GRD_FTE_LOW, _GRD_FTE_HIGH
                With temp
                    .DisplayZeroWhenEmpty = False
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 4
                    .MaxAmount = 1
                    .MaxLength = 6
                    .AllowNegativeNumbers = False
                End With
            Case _GRD_EMPE_AMOUNT, _GRD_EMPR_AMOUNT
                With temp
                    .DisplayZeroWhenEmpty = False
                    .DisplayDollarSign = False
                    .DisplayCommas = False
                    .MoneyPrecision = 2
                    .MaxAmount = 9999.99
                    .MaxLength = 7
                    .AllowNegativeNumbers = False
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Looks up the plan/level once the user leaves the date, so the total label and the VerifyData
    ''' rules follow the new date.
    ''' </summary>
    Private Sub qdateStartDate_Validated(sender As Object, e As EventArgs) Handles qdateStartDate.Validated
        CheckPlanLevelExists()
    End Sub

    ''' <summary>
    ''' A new date invalidates the last lookup in the same way plan and level edits do.
    ''' </summary>
    Private Sub qdateStartDate_ValueChanged(sender As Object, e As EventArgs) Handles qdateStartDate.ValueChanged
        _booPlanRead = False
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Looks up the plan/level record for the plan, level and start date on screen, and sets
    ''' _PlanLevel, _booPlanRead and the total label. It returns at once when the current values
    ''' were already found. Without a plan, a level or a date no lookup is made, and the label falls
    ''' back to row 0's employee plus employer. Always returns "".
    ''' </summary>
    Private Function CheckPlanLevelExists() As String

        Try
            DisplayMessage("")
            If _booPlanRead Then Return ""
            Dim rcCall As New GlobalServerCalls.RecordCall
            Dim strResult As String
            _PlanLevel = New QSSSystem.Databases.BENMGT.D_PLAN_LEVEL

            If ((qtxtPlan.Text = "") OrElse (qtxtLevel.Text = "")) Or isZeroDate(qdateStartDate.DateOnScreen) Then
                If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString <> "" AndAlso qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString <> "" Then
                    qlblTotalPercent.Text = (CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString, Decimal)).ToString("N2")

                Else
                    qlblTotalPercent.Text = ""
                End If
                Return ""
            End If
            With rcCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear
                ' The key is the district, the plan and level each right-padded to 4, then the
                ' date in MM/dd/yyyy form. District "05", plan "MED" and level "A" start the key
                ' with "05MED A   ".
                .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo & qtxtPlan.Text.PadRight(4, " ") & qtxtLevel.Text.PadRight(4, " ") & qdateStartDate.DateOnScreen.ToString("MM/dd/yyyy")
                .MFID = "BMPL"
                .RC_AdditionalData = ""
            End With

            strResult = GlobalServerCalls.CallForMasterfileRecord(rcCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case strResult
                Case "03"
                    Try

                        _PlanLevel = New QSSSystem.Databases.BENMGT.D_PLAN_LEVEL
                        _PlanLevel = _PlanLevel.FromString(GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.BENMGT.D_PLAN_LEVEL.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try

            End Select
            ' A BplDist that is not Nothing means a record was parsed. Its BplEmprAmount then
            ' becomes the target total that VerifyData requires on every Plan/Level row.
            If Not IsNothing(_PlanLevel.BplDist) Then
                _booPlanRead = True
                qlblTotalPercent.Text = _PlanLevel.BplEmprAmount.ToString("N2")
                DisplayMessage("")

            Else
                ' When nothing is found, row 0's sum is shown instead and a warning is displayed.
                ' VerifyData later lets the user choose whether to save anyway.
                If qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString <> "" AndAlso qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString <> "" Then
                    qlblTotalPercent.Text = (CType(qgrdFTEAmounts(_GRD_EMPE_AMOUNT, 0).Value.ToString, Decimal) + CType(qgrdFTEAmounts(_GRD_EMPR_AMOUNT, 0).Value.ToString, Decimal)).ToString("N2")

                Else
                    qlblTotalPercent.Text = ""
                End If
                _booPlanRead = False
                DisplayMessage("Warning: Plan/Level code not found. ")

            End If

        Catch ex As Exception

        End Try

        Return ""
    End Function

#End Region

#Region "Functions for allocations"

    ''' <summary>
    ''' Creates the five grid columns in the order of the index constants and binds the grid to
    ''' _FTEGrid. BuildDT must already have created the table's columns, because each grid column
    ''' binds to the table column of the same name. FTE High is read-only because OrderRows computes
    ''' it. The null-entry column is hidden. The saved layout is applied last so it overrides these
    ''' defaults.
    ''' </summary>
    Private Function BuildGrid() As String
        Dim myGrid As QSSSystem.GUI.Controls.QSSGridNET = Me.qgrdFTEAmounts
        With myGrid
            'First set the overall grid properties.  
            '-- "Set this control to allow the use momey text box"
            .Columns.Clear()
            .AutoGenerateColumns = False
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            'FTE Low
            .Columns.Add(New QSSSystem.GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_FTE_LOW).Name = _GRD_FTE_LOW_NAME
            .Columns(_GRD_FTE_LOW).HeaderText = "FTE Low"
            .Columns(_GRD_FTE_LOW).ReadOnly = False
            .Columns(_GRD_FTE_LOW).Visible = True
            .Columns(_GRD_FTE_LOW).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_FTE_LOW).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_FTE_LOW).Width = 75

            'FTE High
            .Columns.Add(New QSSSystem.GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_FTE_HIGH).Name = _GRD_FTE_HIGH_NAME
            .Columns(_GRD_FTE_HIGH).HeaderText = "FTE High"
            .Columns(_GRD_FTE_HIGH).ReadOnly = True
            .Columns(_GRD_FTE_HIGH).Visible = True
            .Columns(_GRD_FTE_HIGH).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_FTE_HIGH).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_FTE_HIGH).Width = 75

            'Employee amount
            .Columns.Add(New QSSSystem.GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_EMPE_AMOUNT).Name = _GRD_EMPE_AMOUNT_NAME
            .Columns(_GRD_EMPE_AMOUNT).HeaderText = "Employee Amount"
            .Columns(_GRD_EMPE_AMOUNT).ReadOnly = False
            .Columns(_GRD_EMPE_AMOUNT).Visible = True
            .Columns(_GRD_EMPE_AMOUNT).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_EMPE_AMOUNT).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_EMPE_AMOUNT).Width = 150

            'Employer amount
            .Columns.Add(New QSSSystem.GUI.Controls.QSSMoneyTextBoxColumn2)
            .Columns(_GRD_EMPR_AMOUNT).Name = _GRD_EMPR_AMOUNT_NAME
            .Columns(_GRD_EMPR_AMOUNT).HeaderText = "Employer Amount"
            .Columns(_GRD_EMPR_AMOUNT).ReadOnly = False
            .Columns(_GRD_EMPR_AMOUNT).Visible = True
            .Columns(_GRD_EMPR_AMOUNT).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_EMPR_AMOUNT).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_EMPR_AMOUNT).Width = 150

            'Column to identify rows that have data when ordering
            .Columns.Add(New QSSSystem.GUI.Controls.QSSTextBoxColumn())
            .Columns(_GRD_NULL_ENTRY).Name = _GRD_NULL_ENTRY_NAME
            .Columns(_GRD_NULL_ENTRY).Visible = False

            ' Binding to the table means the grid shows its DefaultView, which is why sorting that
            ' view in OrderRows reorders the rows on screen.
            .DataSource = _FTEGrid

            'Bind each grid column to the corresponding column in the data table
            .Columns(_GRD_FTE_LOW_NAME).DataPropertyName = _GRD_FTE_LOW_NAME
            .Columns(_GRD_FTE_HIGH_NAME).DataPropertyName = _GRD_FTE_HIGH_NAME
            .Columns(_GRD_EMPE_AMOUNT_NAME).DataPropertyName = _GRD_EMPE_AMOUNT_NAME
            .Columns(_GRD_EMPR_AMOUNT_NAME).DataPropertyName = _GRD_EMPR_AMOUNT_NAME
            .Columns(_GRD_NULL_ENTRY_NAME).DataPropertyName = _GRD_NULL_ENTRY_NAME
        End With
        QSSSystem.QSSNetBase.SaveCustomSettings.LoadGridSettings(Me.qgrdFTEAmounts, True, True, False, "qgrdFTEAmounts")
        Return ""
    End Function

    ''' <summary>
    ''' Replaces the table rows with 20 empty ones, the fixed number of ranges Setdata and the save
    ''' arrays expect. AcceptChanges marks the new rows as unchanged.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Dim myRow As DataRow
        Dim intRowCount As Integer
        Try
            _FTEGrid.Rows.Clear()
            For intRowCount = 0 To 19
                myRow = _FTEGrid.NewRow
                _FTEGrid.Rows.Add(myRow)

            Next
        Catch ex As Exception
        End Try

        _FTEGrid.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Adds the grid table's columns and fills and binds the two lookup combos. It adds columns to
    ''' fields that are created once per form, so it must run only once, as Load does.
    ''' </summary>
    Private Function BuildDT() As String
        With _FTEGrid
            .Columns.Add(_GRD_FTE_LOW_NAME)
            .Columns.Add(_GRD_FTE_HIGH_NAME)
            .Columns.Add(_GRD_EMPE_AMOUNT_NAME)
            .Columns.Add(_GRD_EMPR_AMOUNT_NAME)
            .Columns.Add(_GRD_NULL_ENTRY_NAME)
        End With

        Dim myTypeRow As DataRow
        With _TypeDT
            .Columns.Add("Value")
            .Columns.Add("Description")

            myTypeRow = .NewRow
            myTypeRow("Value") = "L"
            myTypeRow("Description") = "Plan/Level"
            .Rows.Add(myTypeRow)

            myTypeRow = .NewRow
            myTypeRow("Value") = "E"
            myTypeRow("Description") = "Employee"
            .Rows.Add(myTypeRow)


        End With
        qcboType.DataSource = _TypeDT
        qcboType.DisplayMember = "Description"
        qcboType.ValueMember = "Value"

        Dim myAmountrow As DataRow
        With _AmountDT
            .Columns.Add("Value")
            .Columns.Add("Description")

            myAmountrow = .NewRow
            myAmountrow("Value") = "D"
            myAmountrow("Description") = "Dollars"
            .Rows.Add(myAmountrow)

            myAmountrow = .NewRow
            myAmountrow("Value") = "P"
            myAmountrow("Description") = "Percent"
            .Rows.Add(myAmountrow)
        End With

        qcboAmounts.DataSource = _AmountDT
        qcboAmounts.DisplayMember = "Description"
        qcboAmounts.ValueMember = "Value"

        Return ""
    End Function


#End Region

    ''' <summary>
    ''' Looks up the plan/level when the level box is validated, including during the
    ''' ValidateChildren call in VerifyData.
    ''' </summary>
    Private Sub qtxtLevel_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtxtLevel.Validating
        CheckPlanLevelExists()
    End Sub

End Class
