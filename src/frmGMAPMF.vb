' A Windows form for maintaining one master-file record, keyed by an 8-character code, whose body
' is a grid of numbered lines; each line holds a group code plus Dr and Cr object and sub-object
' codes. On load, the form asks the server whether the user's district uses sub-objects and hides
' the sub-object columns if not. It then loads the record highlighted on the main form's grid, or,
' when adding without preload, 120 blank lines. Saving checks the grid locally, has the server
' validate every object code, then sends all lines as fixed 66-character segments; reading parses
' the same layout plus a 20-character audit trailer. Each server exchange blocks by pumping
' DoEvents until a one-shot NotifyReceiveComplete handler, or HandleTimeout, clears the shared
' _IsProcessing flag.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports System.Globalization
Imports TELTANORSystem.TELTANORNetDatabases

Partial Public Class frmGMAPMF
    Implements _IComplicatedMasterFile
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Supplies the SecurityID sent as the master-file ID on every read and save, and the
    ''' description used for the window title.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Chooses which controls EnableDisableFields turns on, whether Dirty can become True, and
    ''' whether a save is an add or an update.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared by every instance of this form: set before each server command and cleared by the
    ''' reply handler or HandleTimeout, which ends the DoEvents wait loop.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    ''' <summary>
    ''' While True, cboSiblings_SelectedIndexChanged ignores selection changes, so programmatic
    ''' changes made by navigation, LoadSiblings or Setdata do not trigger a second record load.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' Together with AddMode, decides in Load whether the form starts with 120 blank lines instead
    ''' of loading the main form's current record.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    Private _VolDed As PERPAY.VOL_DEDS
    Private _GlobalSubj As String
    Private _LastVerifyError As String = ""

    ' initialization of audit-related form variables
    Private mDGRec As GLDSYS.DISTRICT = Nothing
    ''' <summary>
    ''' These audit fields are filled from the last 20 characters of a fetched record in
    ''' GetComplicatedMasterFileRecord and read later by Setdata to build the audit label.
    ''' </summary>
    Private strAuditID As String
    Private strAuditDate As Date
    Private strAuditTime As Integer
    ''' <summary>
    ''' Starts True for each CheckObjectCodes call and is set False by ProcessObjectCodes at the
    ''' first code the server flags.
    ''' </summary>
    Private booObjectValid As Boolean

    ''' <summary>
    ''' Rebuilt on every LoadSiblings call; its Key column is the value member of cboSiblings.
    ''' </summary>
    Private _Siblings As DataTable
    ''' <summary>
    ''' Backs qgrdGMAP through data binding; its columns are created once in BuildDatatables, and
    ''' its rows are replaced on each record load.
    ''' </summary>
    Private _GMAPGridDT As DataTable = New DataTable("_GMAPGridDT")
    ''' <summary>
    ''' Value/Description pairs bound to qcmbDistrict; the district value selected there prefixes
    ''' both sub-object and object-code server requests.
    ''' </summary>
    Private _Districts As DataTable = New DataTable("_Districts")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only for the duration of the SaveData call made by tsbDelete_Click; it switches
    ''' SaveData to skip verification and to send the delete option.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ' constants of column names to be used at commit time
    Private Const _GRD_LINE_NUM As Integer = 0
    ''' <summary>
    ''' These indices must match the order in which BuildGrid adds the columns, because each column
    ''' is configured through Columns(index) right after it is added.
    ''' </summary>
    Private Const _GRD_GROUP As Integer = 1
    Private Const _GRD_DR As Integer = 2
    Private Const _GRD_DR_SUB_OBJ As Integer = 3
    Private Const _GRD_CR As Integer = 4
    Private Const _GRD_CR_SUB_OBJ As Integer = 5
    ''' <summary>
    ''' Each name is used three ways: as the DataTable column name, as the grid column Name, and as
    ''' its DataPropertyName; changing one without the others breaks the binding.
    ''' </summary>
    Private Const _GRD_LINE_NUM_NAME As String = "No"
    Private Const _GRD_GROUP_NAME As String = "Group"
    Private Const _GRD_DR_NAME As String = "Dr"
    Private Const _GRD_DR_SUB_OBJ_NAME As String = "DrSubObj"
    Private Const _GRD_CR_NAME As String = "Cr"
    Private Const _GRD_CR_SUB_OBJ_NAME As String = "CrSubObj"


    ''' <summary>
    ''' Setting True in SelectMode is coerced to False. The status strip shows "*" while dirty, and
    ''' the update is skipped silently when the strip manager or its DirtyPanel item does not exist
    ''' yet.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                'If we're in Select Mode then nothing can be changed
                If Mode = DATA_FORM_MODE.SelectMode Then
                    Value = False
                End If
                _Dirty = Value

                'Set the Status Panel to the appropriate text
                If _SSManager Is Nothing Then Exit Property
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property
                ' Any failure while updating the panel is swallowed, so _Dirty is still assigned
                ' even if the status strip cannot be written.
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' Read in frmGMAPMF_Load; only the combination of AddMode with this set to True gives a blank
    ''' grid instead of a fetched record.
    ''' </summary>
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' The caller must set this before the form loads, since the title built here is used by
    ''' SetUpStatusStrips and by every confirmation box.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' The title becomes the trimmed description followed by the trimmed SecurityID in
            ' parentheses; it is left unchanged when SecurityID is Nothing.
            If Value.SecurityID Is Nothing = False Then Me.Title = Trim(Value.Description) _
                                                           & " (" & Trim(Value.SecurityID) & ")"

        End Set
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

    ''' <summary>
    ''' Closing is cancelled only when the form is dirty, in Add or Edit mode, and the user answers
    ''' No to abandoning changes; every close that proceeds saves the window placement.
    ''' </summary>
    Private Sub frmGMAPMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.Dirty Then
            If Me.Mode = DATA_FORM_MODE.AddMode Or Me.Mode = DATA_FORM_MODE.EditMode Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs after the prompt, so a cancelled close does not save settings.
        SaveSettings()

    End Sub
    ''' <summary>
    ''' The order of calls matters: the tables must have columns before the district combo and grid
    ''' bind to them, the district must be selected before the sub-object query reads it, and that
    ''' query must finish before BuildGrid reads mDGRec.
    ''' </summary>
    Private Sub frmGMAPMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' Creates the columns of both DataTables; LoadHardcodedDropDowns and BuildGrid bind to
        ' them next.
        BuildDatatables()
        LoadHardcodedDropDowns()
        ' Blocks until the server answers or times out, leaving mDGRec filled so BuildGrid can
        ' decide the visibility of the sub-object columns.
        CheckSubObjects(EntryPoint._MySocketProxy)
        BuildGrid()


        ' The Else branch runs only when Mode is AddMode and ModeAddNoPreload is True; every other
        ' combination loads the main form's current record.
        If Not Me.Mode = DATA_FORM_MODE.AddMode Or Not Me.ModeAddNoPreload Then
            ' Column 0 of the main grid's current row is the record key; SetDropDowns selects it
            ' in cboSiblings and fetches the record from the server.
            SetDropDowns(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString)
        Else
            ' A new record starts as 120 empty lines, and the district combo is set to the user's
            ' own district.
            LoadBlankGrid()
            qcmbDistrict.SelectedValue = TELTANORClass.UserDiNo
        End If

        ' Runs last so that button states reflect both the mode and the main grid's position after
        ' loading.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Adds rows to the existing table without clearing it, numbering them 1 to 120; the empty
    ''' strings keep later Value.ToString calls on the grid from meeting DBNull or Nothing.
    ''' </summary>
    Private Function LoadBlankGrid() As String

        ' Currently, all we want to do is set up 120 rows to be blank

        Dim i As Integer
        For i = 0 To 119
            Dim newrow As DataRow
            newrow = _GMAPGridDT.NewRow
            newrow(_GRD_LINE_NUM_NAME) = (i + 1)
            newrow(_GRD_GROUP_NAME) = ""
            newrow(_GRD_DR_NAME) = ""
            newrow(_GRD_DR_SUB_OBJ_NAME) = ""
            newrow(_GRD_CR_NAME) = ""
            newrow(_GRD_CR_SUB_OBJ_NAME) = ""

            _GMAPGridDT.Rows.Add(newrow)
        Next

        Return ""

    End Function

    ''' <summary>
    ''' Rebuilds qgrdGMAP's columns from scratch and binds them to _GMAPGridDT; only the six named
    ''' columns are shown, so the audit columns of the table stay hidden because AutoGenerateColumns
    ''' is off.
    ''' </summary>
    Private Function BuildGrid() As String

        With qgrdGMAP
            ' Clear columns
            .Columns.Clear()
            ' With auto-generation off, the three audit columns of _GMAPGridDT get no grid column,
            ' and only the columns added below appear.
            .AutoGenerateColumns = False
            'create text columns
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4

            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            'Line No Column
            .Columns.Add(New TELTANORTextBoxColumn)
            ' Columns(_GRD_LINE_NUM) refers to the column added just above; this works only while
            ' the constant equals that column's position.
            .Columns(_GRD_LINE_NUM).Name = _GRD_LINE_NUM_NAME
            .Columns(_GRD_LINE_NUM).HeaderText = _GRD_LINE_NUM_NAME
            .Columns(_GRD_LINE_NUM).Visible = True
            .Columns(_GRD_LINE_NUM).Width = 25
            .Columns(_GRD_LINE_NUM).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Line numbers come from the data rows (i + 1) and cannot be edited.
            .Columns(_GRD_LINE_NUM).ReadOnly = True


            'Group Column
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_GROUP).Name = _GRD_GROUP_NAME
            .Columns(_GRD_GROUP).HeaderText = _GRD_GROUP_NAME
            .Columns(_GRD_GROUP).Visible = True
            .Columns(_GRD_GROUP).Width = 100
            .Columns(_GRD_GROUP).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_GROUP).ReadOnly = False

            ' Dr Obj Column
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DR).Name = _GRD_DR_NAME
            .Columns(_GRD_DR).HeaderText = _GRD_DR_NAME
            .Columns(_GRD_DR).Visible = True
            .Columns(_GRD_DR).Width = 100
            .Columns(_GRD_DR).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DR).ReadOnly = False

            ' Dr Sub Obj Column
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_DR_SUB_OBJ).Name = _GRD_DR_SUB_OBJ_NAME
            .Columns(_GRD_DR_SUB_OBJ).HeaderText = "Dr Sub Obj"
            ' The district record's SubobjectLoc decides visibility: 0 hides the Dr sub-object
            ' column, and any other value shows it. GetAllObjects and VerifyData later check this
            ' visibility.
            .Columns(_GRD_DR_SUB_OBJ).Visible = IIf(mDGRec.SubobjectLoc = 0, False, True)
            .Columns(_GRD_DR_SUB_OBJ).Width = 100
            .Columns(_GRD_DR_SUB_OBJ).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DR_SUB_OBJ).ReadOnly = False

            ' Cr Obj Column
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_CR).Name = _GRD_CR_NAME
            .Columns(_GRD_CR).HeaderText = _GRD_CR_NAME
            .Columns(_GRD_CR).Visible = True
            .Columns(_GRD_CR).Width = 100
            .Columns(_GRD_CR).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CR).ReadOnly = False

            ' Cr Sub Obj Column
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_CR_SUB_OBJ).Name = _GRD_CR_SUB_OBJ_NAME
            .Columns(_GRD_CR_SUB_OBJ).HeaderText = "Cr Sub Obj"
            .Columns(_GRD_CR_SUB_OBJ).Visible = IIf(mDGRec.SubobjectLoc = 0, False, True)
            .Columns(_GRD_CR_SUB_OBJ).Width = 100
            .Columns(_GRD_CR_SUB_OBJ).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CR_SUB_OBJ).ReadOnly = False


            ' Bind every column in the grid to the datatable
            .DataSource = _GMAPGridDT
            .Columns(_GRD_LINE_NUM).DataPropertyName = _GRD_LINE_NUM_NAME
            .Columns(_GRD_GROUP).DataPropertyName = _GRD_GROUP_NAME
            .Columns(_GRD_DR).DataPropertyName = _GRD_DR_NAME
            .Columns(_GRD_DR_SUB_OBJ).DataPropertyName = _GRD_DR_SUB_OBJ_NAME
            .Columns(_GRD_CR).DataPropertyName = _GRD_CR_NAME
            .Columns(_GRD_CR_SUB_OBJ).DataPropertyName = _GRD_CR_SUB_OBJ_NAME


        End With

        Return ""

    End Function

    ''' <summary>
    ''' Sends command "14" with option "01", passing the selected district followed by the user's
    ''' year, and waits synchronously for the reply that fills mDGRec.
    ''' </summary>
    Private Function CheckSubObjects(ByRef SearchSocket As TELTANORSocketProxy) As String
        '****************************************************************************************
        ' Desc : This procedure will check to see if this GLDSYS is setup to use Sub objects
        '****************************************************************************************

        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True


        Dim strOut As String = ""
        Dim ServerCommandInfo As ServerCommandInfo
        ' Setup SCB to receive the information
        Dim myTaskInfo As ServerTaskInfo
        Try
            ' If no district is selected yet, SelectedValue is Nothing, the exception is
            ' swallowed, and the request is sent with an empty payload.
            strOut = qcmbDistrict.SelectedValue.ToString + TELTANORClass.UserYear

        Catch ex As Exception
        End Try

        ' The handler is attached before sending so a fast reply cannot be missed;
        ' ProcessSubObjects detaches itself when its reply arrives.
        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessSubObjects

        ' The flag is set before SendCommand; the reply handler or HandleTimeout must clear it, or
        ' the loop below never exits.
        _IsProcessing = True
        myTaskInfo = New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        SearchSocket.SendCommand(myTaskInfo, New ServerCommandInfo(myTaskInfo, "14", "01", "00", "N", strOut))
        ' DoEvents keeps the UI and socket events running while waiting, which is why the toolbar
        ' handlers guard against re-entry with the wait cursor.
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        Return ""
    End Function

    ''' <summary>
    ''' Handles replies on the shared callback and acts only on command "14" with option "01". It
    ''' stores the district record on status "03" and always clears _IsProcessing when it acts, even
    ''' on an empty or unexpected reply.
    ''' </summary>
    Private Sub ProcessSubObjects(ByVal sender As Object, _
    ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, _
    ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Other replies on the same callback are ignored, and the handler stays attached until its
        ' own reply comes.
        If MH.strCmd = "14" And MH.strOption = "01" Then
            ' Detached first, so each CheckSubObjects call processes exactly one reply.
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessSubObjects

            Dim records() As String = EntryPoint._SCB.Records
            ' An empty cache ends the wait with mDGRec unchanged, so the sub-object columns stay
            ' hidden if SubobjectLoc is still 0.
            If records(LBound(records)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If
            SplitRecords(records, MH.strRec_Size, False)

            Try
                Select Case MH.strStatus
                    Case "03" ' all done processing 
                        ' Only the first cached record is parsed; for statuses "04" and "05",
                        ' mDGRec keeps its previous value.
                        mDGRec = mDGRec.FromString(records(0), EntryPoint._MySocketProxy.ServerDataType)
                    Case "04"
                    Case "05" ' empty list

                End Select


            Catch ex As Exception
            End Try
            ' Any parse exception is swallowed above, so the wait always ends here.
            _IsProcessing = False
        End If
        

    End Sub

    ''' <summary>
    ''' Fills qcmbDistrict with one "No - Name" row per district in _DistrictsDictionary, and
    ''' guarantees that district "00" is present.
    ''' </summary>
    Private Function LoadHardcodedDropDowns() As String

        Dim dist As PERPAY.DISTRICT
        dist = New PERPAY.DISTRICT
        Dim newrow As DataRow
        Dim boo00Found As Boolean = False


        With _Districts
            .Rows.Clear()

            ' Put districts into dropdown
            For Each dist In _DistrictsDictionary.Values
                ' For example, district "05" named "North" becomes value "05" with description "05
                ' - North".
                newrow = _Districts.NewRow
                newrow("Value") = dist.No
                newrow("Description") = dist.No & " - " & dist.Name
                _Districts.Rows.Add(newrow)

                If dist.No = "00" Then
                    boo00Found = True
                End If

                
            Next

            ' When the dictionary has no district "00", a "00 - Global District" row is appended
            ' at the end of the list.
            If boo00Found = False Then
                newrow = _Districts.NewRow
                newrow("Value") = "00"
                newrow("Description") = "00 - Global District"
                _Districts.Rows.Add(newrow)
            End If

        End With


        With qcmbDistrict
            ' Binds after the rows are in place; Value is what SelectedValue returns to
            ' CheckSubObjects, CheckObjectCodes and Setdata.
            .DataSource = _Districts
            .DisplayMember = "Description"
            .ValueMember = "Value"
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Must run only once per form, because calling Columns.Add again with the same names would
    ''' throw a duplicate-column error.
    ''' </summary>
    Private Function BuildDatatables() As String


        With _GMAPGridDT
            .Columns.Add(_GRD_LINE_NUM_NAME, System.Type.GetType("System.String"))
            .Columns.Add(_GRD_GROUP_NAME, System.Type.GetType("System.String"))
            .Columns.Add(_GRD_DR_NAME, System.Type.GetType("System.String"))
            .Columns.Add(_GRD_DR_SUB_OBJ_NAME, System.Type.GetType("System.String"))
            .Columns.Add(_GRD_CR_NAME, System.Type.GetType("System.String"))
            .Columns.Add(_GRD_CR_SUB_OBJ_NAME, System.Type.GetType("System.String"))
            ' The audit columns exist in the table but are never shown or filled by the code here.
            .Columns.Add("AuditID", System.Type.GetType("System.String"))
            .Columns.Add("AuditDate", System.Type.GetType("System.String"))
            .Columns.Add("AuditTime", System.Type.GetType("System.String"))
        End With

        ' set up datatables
        With _Districts
            ' These untyped columns default to String, which matches the district numbers assigned
            ' as values.
            .Columns.Add("Value")
            .Columns.Add("Description")
        End With
        Return ""
    End Function

#Region " Toolbar "
    ''' <summary>
    ''' The wait cursor doubles as a re-entry guard: a second click while a save is pumping DoEvents
    ''' finds WaitCursor and returns at once. Finally restores the default cursor on every path,
    ''' including a failed save.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click

        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        Try
            ' Verify Mode 
            If Me.Mode <> DATA_FORM_MODE.SelectMode Then
                ' Clears any earlier status message so the text left afterwards belongs to this
                ' save attempt.
                DisplayMessage("")
                SaveData()
            End If
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same wait-cursor guard as the other toolbar handlers.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        Try
            ' Close raises FormClosing, where unsaved Add or Edit changes can still cancel the
            ' close.
            Me.Close()

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the top-level text boxes, combos and check boxes; the GMAP grid rows are not
    ''' touched by ClearScreen.
    ''' </summary>
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        Try
            ClearScreen()
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current record through SaveData after an OK/Cancel confirmation; choosing Cancel
    ''' still passes through Finally, so the cursor is restored.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        '************************************************************************************************
        ' Desc: This gets called when the delete button is clicked
        '************************************************************************************************
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        Try
            If MessageBox.Show("Are you sure you want to delete this record?", _
                TELTANORGlobal.ApplicationFriendlyName, _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub

            ' The flag makes SaveData skip VerifyData and send the delete option; it is reset
            ' right after the call, but if SaveData throws, control jumps to Catch and this line
            ' is skipped.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the main form's grid to its first row and loads that record. _FormLoading stays True
    ''' for the whole move, so the cboSiblings change made by SetDropDowns does not start a second
    ''' load.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        ' Set before the Try so that Finally resets it on every exit path, including the user
        ' declining to abandon changes.
        _FormLoading = True

        Try
            'Get the current row value from the grid
            'Check to see if any data has been changed
            If Me.Mode = DATA_FORM_MODE.EditMode Or Me.Mode = DATA_FORM_MODE.AddMode Then
                ' Declining to abandon unsaved changes exits inside the Try, so Finally still
                ' restores the cursor and clears _FormLoading.
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' GoToFirstRow returns the key of the row it moved to; a blank key means there is
            ' nothing to load, and the form keeps its current data.
            Dim strholdvalue As String = EntryPoint._mainForm.GoToFirstRow(0)

            If strholdvalue.Trim <> "" Then SetDropDowns(strholdvalue)


        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but steps the main grid back one row.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        _FormLoading = True

        Try
            'Get the current row value from the grid
            'Check to see if any data has been changed
            If Me.Mode = DATA_FORM_MODE.EditMode Or Me.Mode = DATA_FORM_MODE.AddMode Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim strholdvalue As String = EntryPoint._mainForm.GoToPreviousRow(0)

            If strholdvalue.Trim <> "" Then SetDropDowns(strholdvalue)


        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but steps the main grid forward one row.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        _FormLoading = True

        Try
            'Get the current row value from the grid
            'Check to see if any data has been changed
            If Me.Mode = DATA_FORM_MODE.EditMode Or Me.Mode = DATA_FORM_MODE.AddMode Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim strholdvalue As String = EntryPoint._mainForm.GoToNextRow(0)

            If strholdvalue.Trim <> "" Then SetDropDowns(strholdvalue)


        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but jumps the main grid to its last row.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        _FormLoading = True

        Try
            'Get the current row value from the grid
            'Check to see if any data has been changed
            If Me.Mode = DATA_FORM_MODE.EditMode Or Me.Mode = DATA_FORM_MODE.AddMode Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim strholdvalue As String = EntryPoint._mainForm.GoToLastRow(0)

            If strholdvalue.Trim <> "" Then SetDropDowns(strholdvalue)


        Catch
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Prints an image of the form through TELTANORFormPrinter, guarded by the same wait-cursor
    ''' check as the other toolbar handlers.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        Try
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' A user choice in the sibling combo moves the main grid to that key and loads the record. The
    ''' handler does nothing when a toolbar handler already holds the wait cursor, while
    ''' _FormLoading is set, or in AddMode.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        ' Display Hourglass cursor

        If Me.Cursor = Cursors.WaitCursor Then : Exit Sub
        Else : Me.Cursor = Cursors.WaitCursor
        End If
        ' The early exits inside the Try still run Finally, which resets the cursor; the
        ' wait-cursor exit above happens before the Try and leaves the cursor to its owner.
        Try
            'Exit if form is loading
            If _FormLoading = True Then Exit Sub

            ' Verify data has been changed
            If _Mode = DATA_FORM_MODE.AddMode Then Exit Sub
            If Me.Mode = DATA_FORM_MODE.EditMode Or Me.Mode = DATA_FORM_MODE.AddMode Then
                If Me.Dirty AndAlso MsgBox("The data on the form has been changed." + ControlChars.NewLine + "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The main grid must be moved first, because GetComplicatedMasterFileRecord reads the
            ' record key from the main grid's current row, not from the combo.
            EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(cboSiblings.SelectedValue.ToString)

        Catch
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


#Region " Drop Down Selection "
    ''' <summary>
    ''' Syncs the sibling combo to the given key, then fetches and displays the record; the fetched
    ''' key comes from the main grid's current row, so callers position that row first.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String

        cboSiblings.SelectedValue = holdValue

        GetComplicatedMasterFileRecord()

        Return ""
    End Function
#End Region

#Region " Settings "
    ''' <summary>
    ''' Stores the window's position and size; any failure is ignored so the close still proceeds.
    ''' </summary>
    Private Sub SaveSettings()
        'Save the screen location and size
        Try
            Call SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the stored position and size, ignoring any failure so the form still opens.
    ''' </summary>
    Private Sub LoadSettings()
        'Restore the last position and size of the screen
        Try
            Call SaveCustomSettings.LoadFormSettings(Me, 750, 421, "")
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Save/Verify "
    ''' <summary>
    ''' Returns True only when the server accepted the add, update or delete. Adds and updates first
    ''' pass VerifyData, and an add is refused if a record with the same zero-padded key exists.
    ''' Every line of the grid is serialized, including blank ones.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' Make sure user is in add or edit mode.
            ' If in select mode then no save should occur.
            If Mode = DATA_FORM_MODE.SelectMode Then Return False
            Dim strMessage As String
            ' The delete path skips all grid and object-code checks and sends the current grid
            ' as-is.
            If _boofromDelete = False Then
                ' added this to verify the data berofe saving it
                strMessage = ""
                If VerifyData(strMessage) = False Then Return False
            End If
            Dim strBusLine As String
            Dim strBusLine2 As String
            Dim strLine As String
            Dim strTotalValue As String
            Dim strDrVal As String
            Dim strCrVal As String
            Dim strSubDrVal As String
            Dim strSubCrVal As String

            ' Check to see if Record exists before we write it
            If Mode = DATA_FORM_MODE.AddMode Then
                Dim strKey As String
                ' The key is left-padded with zeros to 8 characters, for example "123" becomes
                ' "00000123", the same form that txtCode_Validated produces and that SaveRecord
                ' receives.
                strKey = Trim(txtCode.Text.PadLeft(8, "0"c))
                If DoesRecordExist(strKey) = True Then
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            End If

            ' do some setup that will cause the string to be filled right away
            strBusLine = ""
            ' Each grid row becomes a 66-character segment: group (4), 30 spaces, Dr (8), Dr
            ' sub-object (8), Cr (8), Cr sub-object (8). PadRight never truncates, so the widths
            ' hold only while the editing control's MaxLength (4 and 8) keeps cell text within
            ' them. With 120 rows, the body is 7,920 characters.
            With qgrdGMAP
                For i = 0 To .RowCount - 1
                    ' Hidden sub-object columns are still written, as their stored values padded
                    ' to 8 characters.
                    strBusLine &= .Item(_GRD_GROUP, i).Value.ToString.PadRight(4, " "c)
                    strBusLine &= Space(30)
                    strBusLine &= .Item(_GRD_DR, i).Value.ToString.PadRight(8, " "c)
                    strBusLine &= .Item(_GRD_DR_SUB_OBJ, i).Value.ToString.PadRight(8, " "c)
                    strBusLine &= .Item(_GRD_CR, i).Value.ToString.PadRight(8, " "c)
                    strBusLine &= .Item(_GRD_CR_SUB_OBJ, i).Value.ToString.PadRight(8, " "c)
                Next
            End With

            Dim eOption As GlobalServerCalls.MFOption
            ' A delete overrides add or update, whatever the mode.
            If Mode = DATA_FORM_MODE.AddMode Then
                eOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                eOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            If _boofromDelete = True Then
                eOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim myComplexMFD As ComplexMasterFileData
            myComplexMFD = New ComplexMasterFileData()
            ' The district and year come from the signed-in user, not from qcmbDistrict, and the
            ' code is sent both as the code and as the master-file key.
            myComplexMFD.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            myComplexMFD.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            myComplexMFD.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
            myComplexMFD.code = txtCode.Text.PadLeft(8, "0"c)
            myComplexMFD.MFKey = txtCode.Text.PadLeft(8, "0"c)
            myComplexMFD.mstrRecordToSave = strBusLine

            ' When SaveRecord reports failure, no status message is set here, and the form stays
            ' dirty.
            If Not myComplexMFD.SaveRecord(eOption, MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False ' Let noone know
            End If


            ' AddMode is checked before the delete flag, so the add message wins if both apply.
            If Mode = DATA_FORM_MODE.AddMode Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If

            ' Assigned through the property so the "*" on the status strip is cleared as well.
            Dirty = False

            Me.Cursor = Cursors.Default


            Return True


        Catch
            ' Any exception during serialization or the server call lands here and reports that
            ' nothing was saved.
            DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Runs local row checks in grid order and stops at the first failure, which it reports through
    ''' DisplayMessage and shows by moving the current cell. Only when every row passes does it ask
    ''' the server about the object codes. Any exception returns False.
    ''' </summary>
    Private Function VerifyData( _
            Optional ByRef msg As String = "" _
                        ) As Boolean Implements _IComplicatedMasterFile.Verify
        Dim strGroup As String
        Dim strCrObj As String
        Dim strCrSubObj As String
        Dim strDrObj As String
        Dim strDrSubObj As String
        Dim strLineKey As String
        Dim strBusLine2 As String

        ' Forces pending cell and text box validation first, so the zero-padding done in
        ' CellValidated and txtCode_Validated is applied before the checks compare values.
        Me.ValidateChildren()
        Try
            ' Seperate lines on the grid
            If txtCode.Text = "" Then
                ' Only an empty code is rejected; any non-empty text passes this check.
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If
            With qgrdGMAP
                ' Rule per row: a row with no group must also have no Dr and no Cr and is then
                ' skipped, while a row with a group needs both Dr and Cr. For example, a row with
                ' group "0010", Dr filled and Cr empty fails at the Cr check.
                For row = 0 To .RowCount - 1
                    strGroup = .Item(_GRD_GROUP, row).Value.ToString
                    strCrObj = .Item(_GRD_CR, row).Value.ToString
                    strCrSubObj = .Item(_GRD_CR_SUB_OBJ, row).Value.ToString
                    strDrObj = .Item(_GRD_DR, row).Value.ToString
                    strDrSubObj = .Item(_GRD_DR_SUB_OBJ, row).Value.ToString

                    ' ensure that a group is entered if the associated group / object is entered
                    If .Item(_GRD_GROUP, row).Value Is Nothing OrElse .Item(_GRD_GROUP, row).Value.ToString = "" Then
                        ' A row with only sub-objects and no group, Dr or Cr is treated as blank
                        ' and skipped.
                        If (.Item(_GRD_CR, row).Value Is Nothing OrElse .Item(_GRD_CR, row).Value.ToString = "") AndAlso _
                            (.Item(_GRD_DR, row).Value Is Nothing OrElse .Item(_GRD_DR, row).Value.ToString = "") Then
                            Continue For
                        Else
                            DisplayMessage("Group must be entered if any objects are entered.")
                            .Focus()
                            qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_GROUP)
                            Return False
                        End If
                    End If

                    ' ensure that Cr Object is entered if the associated group entered
                    If .Item(_GRD_CR, row).Value Is Nothing OrElse .Item(_GRD_CR, row).Value.ToString = "" Then
                        ' This point is reached only for rows that have a group, since group-less
                        ' rows were skipped or rejected above.
                        DisplayMessage("Cr Object must be entered if any Group is entered.")
                        .Focus()
                        qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_CR)
                        Return False
                    End If

                    ' ensure that Dr Object is entered if the associated group entered
                    If .Item(_GRD_DR, row).Value Is Nothing OrElse .Item(_GRD_DR, row).Value.ToString = "" Then
                        DisplayMessage("Dr Object must be entered if any Group is entered.")
                        .Focus()
                        qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_DR)
                        Return False
                    End If
                    ' ensure that data in the new grid columns are proper
                    If .Columns.Item(_GRD_CR_SUB_OBJ_NAME).Visible = True Then
                        ' ensure that cr object is entered if the associated sub object entered
                        If .Item(_GRD_CR_SUB_OBJ, row).Value IsNot Nothing AndAlso .Item(_GRD_CR_SUB_OBJ, row).Value.ToString <> "" Then
                            ' These sub-object checks run only when the Cr sub-object column is
                            ' visible, which follows mDGRec.SubobjectLoc.
                            If .Item(_GRD_CR, row).Value Is Nothing OrElse .Item(_GRD_CR, row).Value.ToString = "" Then
                                DisplayMessage("Cr Object is required when the Sub Object is entered.")
                                .Focus()
                                qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_CR)
                                Return False
                            End If
                        End If

                        ' ensure that dr object is entered if the associated sub object entered
                        If .Item(_GRD_DR_SUB_OBJ, row).Value IsNot Nothing AndAlso .Item(_GRD_DR_SUB_OBJ, row).Value.ToString <> "" Then
                            If .Item(_GRD_DR, row).Value Is Nothing OrElse .Item(_GRD_DR, row).Value.ToString = "" Then
                                DisplayMessage("Dr Object is required when the Sub Object is entered.")
                                .Focus()
                                qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_DR)
                                Return False
                            End If
                        End If

                    End If

                    ' ensure that the group is not 0000 if objects are entered
                    If .Item(_GRD_GROUP, row).Value IsNot Nothing AndAlso .Item(_GRD_GROUP, row).Value.ToString <> "" Then
                        ' Padding first means "0", "00" and "0000" are all rejected as zero
                        ' groups.
                        If .Item(_GRD_GROUP, row).Value.ToString.PadLeft(4, "0"c) = "0000" Then
                            DisplayMessage("Group may not be zero.")
                            .Focus()
                            qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_GROUP)
                            Return False
                        End If
                    End If

                    ' now we need to look at the data values
                    If .Item(_GRD_GROUP, row).Value IsNot Nothing AndAlso Trim(.Item(_GRD_GROUP, row).Value.ToString) <> "" Then
                        ' ok, we have a group value in this particular row
                        ' now, let's validate that no other row has that group value
                        ' if we have, STOP the update and refer the user to
                        ' the duplicate lines
                        strLineKey = .Item(_GRD_GROUP, row).Value.ToString
                        ' Compares this row only with the rows after it, after zero-padding, so
                        ' "12" and "0012" count as duplicates; the message names both 1-based line
                        ' numbers and moves to the first of them.
                        For secondRow As Integer = row + 1 To .RowCount - 1
                            strBusLine2 = .Item(_GRD_GROUP, secondRow).Value.ToString

                            If .Item(_GRD_GROUP, secondRow).Value IsNot Nothing AndAlso Trim(.Item(_GRD_GROUP, secondRow).Value.ToString) <> "" Then
                                ' determine if the group in this line matches the group of the original line
                                If .Item(_GRD_GROUP, secondRow).Value.ToString.PadLeft(4, "0"c) = .Item(_GRD_GROUP, row).Value.ToString.PadLeft(4, "0"c) Then
                                    ' we found it
                                    ' display a message to the user
                                    DisplayMessage("Duplicate Groups exist on lines " & (row + 1).ToString & " and " & (secondRow + 1).ToString & ".")
                                    .Focus()
                                    qgrdGMAP.CurrentCell = qgrdGMAP.Rows(row).Cells(_GRD_GROUP)
                                    Return False
                                End If
                            End If
                        Next
                    End If
                Next

            End With

            ' Reached only when every row passed; the server's verdict on the object codes becomes
            ' the result of VerifyData.
            Return CheckObjectCodes(EntryPoint._MySocketProxy)


        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends command "14" with option "03", carrying district, user year and all grid object codes,
    ''' and blocks until ProcessObjectCodes or HandleTimeout clears _IsProcessing. If the wait ends
    ''' without a reply being processed, booObjectValid keeps the True set at the start, and the
    ''' result is True.
    ''' </summary>
    Private Function CheckObjectCodes(ByRef SearchSocket As TELTANORSocketProxy) As Boolean
        '****************************************************************************************
        ' Desc : This procedure will have the server validate the object / sub object codes on the grid
        '****************************************************************************************
        booObjectValid = True
        EntryPoint._SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        EntryPoint._SCB.ResetRecords()
        EntryPoint._SCB.SuppressStatus = True

        Dim strOut As String = ""
        Dim ServerCommandInfo As ServerCommandInfo
        ' Setup SCB to receive the information
        Dim myTaskInfo As ServerTaskInfo
        Try
            ' If no district is selected, the exception is swallowed and the payload is empty,
            ' with no object codes at all.
            strOut = qcmbDistrict.SelectedValue.ToString + TELTANORClass.UserYear + GetAllObjects()
        Catch ex As Exception
        End Try

        AddHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessObjectCodes

        _IsProcessing = True
        myTaskInfo = New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
        ' The handler was attached just above, before the send, and detaches itself when the
        ' matching reply arrives.
        SearchSocket.SendCommand(myTaskInfo, New ServerCommandInfo(myTaskInfo, "14", "03", "00", "N", strOut))
        While _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While


        ' The result is read only after the wait loop ends, so it reflects the handler's update.
        Return booObjectValid
    End Function

    ''' <summary>
    ''' Maps each server verdict back to a grid cell. After its first four characters are dropped,
    ''' the reply is split into 17-character records: two per grid row, first the Dr pair, then the
    ''' Cr pair, mirroring GetAllObjects. Only the first failing record is reported.
    ''' </summary>
    Private Sub ProcessObjectCodes(ByVal sender As Object, _
                ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
                ByVal strInfo As String, _
                ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Other replies on the shared callback are ignored until this command and option arrive.
        If MH.strCmd = "14" And MH.strOption = "03" Then
            RemoveHandler EntryPoint._SCB.NotifyReceiveComplete, AddressOf ProcessObjectCodes

            Dim records() As String = EntryPoint._SCB.Records
            If records(LBound(records)) Is Nothing Then
                _IsProcessing = False
                Exit Sub
            End If
            ' strip the GOBJECT stuff off the front
            records(0) = Mid(records(0), 5)
            ' The 17-character width matches one half of a GetAllObjects row: 8 object, 8
            ' sub-object and 1 separator character, whose position here holds the verdict.
            Dim records2() As String = SplitRecords(records, 17, True)
            Dim ReceivedRecord As ServerSecurity
            Try
                Select Case MH.strStatus
                    Case "03" ' all done processing 
                        For r As Integer = LBound(records2) To UBound(records2)
                            ' An "N" in position 17 marks the pair as failing; any other character
                            ' passes.
                            If Mid(records2(r), 17, 1) = "N" Then
                                Dim z As Integer
                                Dim y As Integer
                                ' compute the line
                                z = Int(r / 2)

                                y = (r + 1) Mod 2
                                If y = 0 Then
                                    y = 4
                                Else
                                    y = 2
                                End If
                                DisplayMessage("The highlighted Object/Subobject combination failed validation. Please check the value(s) and try again.")
                                ' The focus lands on the object cell even when only its sub-object
                                ' failed.
                                qgrdGMAP.CurrentCell = qgrdGMAP.Rows(z).Cells(y)
                                booObjectValid = False
                                ' Stopping here means only the first failing pair is highlighted,
                                ' even if later pairs also fail.
                                Exit For
                            End If

                        Next

                    Case "04"
                    Case "05" ' empty list

                End Select
            Catch ex As Exception
            End Try
            _IsProcessing = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the object-code payload: 34 characters per grid row, made of Dr (8), Dr sub-object
    ''' (8), a space, Cr (8), Cr sub-object (8), another space. Codes are zero-padded to 8, and
    ''' blank or all-zero codes become 8 spaces, so with 120 rows the payload is 4,080 characters.
    ''' </summary>
    Private Function GetAllObjects() As String
        Dim objectBuf As New Text.StringBuilder

        With qgrdGMAP
            For i = 0 To .RowCount - 1

                ' A value of "0", which pads to "00000000", is sent as blanks, the same as an
                ' empty cell.
                If .Item(_GRD_DR, i).Value Is Nothing OrElse .Item(_GRD_DR, i).Value.ToString.PadLeft(8, "0"c) = "00000000" Then
                    objectBuf.Append(Space(8))
                Else
                    objectBuf.Append(.Item(_GRD_DR, i).Value.ToString.PadLeft(8, "0"c))
                End If

                ' When the sub-object column is hidden, its stored value is ignored and 8 blanks
                ' keep the fixed layout.
                If .Columns(_GRD_DR_SUB_OBJ).Visible Then
                    If .Item(_GRD_DR_SUB_OBJ, i).Value Is Nothing OrElse .Item(_GRD_DR_SUB_OBJ, i).Value.ToString.PadLeft(8, "0"c) = "00000000" Then
                        objectBuf.Append(Space(8))
                    Else
                        objectBuf.Append(.Item(_GRD_DR_SUB_OBJ, i).Value.ToString.PadLeft(8, "0"c))
                    End If
                Else
                    ' since sub object is not in use, put 8 blanks in
                    objectBuf.Append(Space(8))
                End If

                ' plus one more space
                objectBuf.Append(Space(1))


                ' The Cr half repeats the Dr rules, so both halves stay exactly 17 characters.
                If .Item(_GRD_CR, i).Value Is Nothing OrElse .Item(_GRD_CR, i).Value.ToString.PadLeft(8, "0"c) = "00000000" Then
                    objectBuf.Append(Space(8))
                Else
                    objectBuf.Append(.Item(_GRD_CR, i).Value.ToString.PadLeft(8, "0"c))
                End If

                If .Columns(_GRD_CR_SUB_OBJ).Visible Then
                    If .Item(_GRD_CR_SUB_OBJ, i).Value Is Nothing OrElse .Item(_GRD_CR_SUB_OBJ, i).Value.ToString.PadLeft(8, "0"c) = "00000000" Then
                        objectBuf.Append(Space(8))
                    Else
                        objectBuf.Append(.Item(_GRD_CR_SUB_OBJ, i).Value.ToString.PadLeft(8, "0"c))
                    End If
                Else
                    ' since sub object is not in use, put 8 blanks in
                    objectBuf.Append(Space(8))
                End If
                ' plus one more space
                objectBuf.Append(Space(1))
            Next

        End With

        ' Row order in this string fixes how ProcessObjectCodes maps reply records back to grid
        ' rows.
        Return objectBuf.ToString

    End Function
#End Region

#Region " Search "

#End Region

#Region " Clear Data "
    ''' <summary>
    ''' Resets the form's direct child controls by type name; controls nested inside containers and
    ''' the GMAP grid are not reached. Any exception stops the loop silently.
    ''' </summary>
    Private Sub ClearScreen()

        Dim cntrl As Control
        Try
            ' MyBase.Controls holds only the top-level controls of the form.
            For Each cntrl In MyBase.Controls

                'Select the way to clear according to the object name
                Select Case TypeName(cntrl)
                    Case "TELTANORTextBox"
                        ' A control named txtFY keeps its text; every other TELTANORTextBox is
                        ' emptied.
                        If cntrl.Name = "txtFY" Then
                        Else : cntrl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim myCombo As TELTANORComboBox
                        myCombo = cntrl
                        ' A combo is set to "", then to " ", then to "0", stopping at the first
                        ' value the list accepts; if none of them matches, SelectedValue is left
                        ' as Nothing.
                        Try
                            myCombo.SelectedValue = ""
                        Catch ex As Exception
                        End Try

                        ' Try to set to a blank value
                        If myCombo.SelectedValue Is Nothing Then
                            Try
                                myCombo.SelectedValue = " "
                            Catch ex As Exception
                            End Try

                            ' If no blank, set to 0, else do nothing
                            If myCombo.SelectedValue Is Nothing Then
                                Try
                                    myCombo.SelectedValue = "0"
                                Catch ex As Exception
                                End Try
                            End If

                        End If
                    ' The cast relies on the type name; only TELTANORCheckBox controls reach this
                    ' branch.
                    Case "TELTANORCheckBox"
                        Dim myCheckBox As TELTANORCheckBox
                        myCheckBox = cntrl
                        myCheckBox.Checked = False
                End Select
            Next cntrl
        Catch
        End Try

    End Sub
#End Region

#Region " Form Functionality "
    ''' <summary>
    ''' Sets menu and toolbar states by mode: AddMode disables delete and navigation, while Edit and
    ''' Select enable First/Previous and Next/Last according to the main grid's position. SelectMode
    ''' also disables every top-level control except the tool and menu strips and cboSiblings.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                ' AddMode hides the audit label, because a new record has no audit trail.
                Case DATA_FORM_MODE.AddMode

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
                    txtCode.Enabled = True
                ' The code cannot be edited in EditMode, so an update always goes to the key that
                ' was loaded.
                Case DATA_FORM_MODE.EditMode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

                    txtCode.Enabled = False
                   
                ' SelectMode is read-only: save, delete and clear are disabled, and only
                ' navigation stays available.
                Case DATA_FORM_MODE.SelectMode
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow

                    '----- Disable all fields -----
                    Dim c As System.Windows.Forms.Control
                    ' Disabling is done per top-level control, so children of a disabled container
                    ' are disabled with it.
                    For Each c In Me.Controls
                        If TypeOf (c) Is ToolStrip = False AndAlso TypeOf (c) Is MenuStrip = False Then
                            c.Enabled = False
                        End If
                    Next
                    ' Re-enabled after the loop so the user can still jump between sibling
                    ' records.
                    cboSiblings.Enabled = True
            End Select

        Catch
        End Try
    End Sub

    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)

        Catch
        End Try
        If datamode = DATA_FORM_MODE.SelectMode Then Dirty = False
    End Sub

    ''' <summary>
    ''' Creates the status strip manager that the Dirty property and SetFormMode write to; until
    ''' this runs, setting Dirty updates only the field.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        'Setup The upper status strip to display *_global status information
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips( _
            True, _
            True, _
            True, _
            False, _
            True, _
            True, _
            True, _
            True, _
            True, _
            TELTANORSystem.TELTANORNetBase.TELTANORStatusStripMode.QSUpperStatusStripOnly, _
            Me.Mode)
        ' Keeps the status strip above any overlapping controls.
        ssStatus.BringToFront()

        'Set the caption of the form
        Call TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo + " - " + modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Each menu item and its toolbar button share the same icon; the tooltips only describe
    ''' shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        '----Save----
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        '----Close/ Cancel----
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        '----Clear Screen----
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        '----Delete----
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        '----First----
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        '----Next----
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        '----Previous----
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        '----Last----
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        '----Print Screen----
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub
#End Region

#Region " Audit "
    ''' <summary>
    ''' Joins the audit ID, the date and the time with hyphens. The time is zero-padded to 8 digits
    ''' before formatting, so 93015 becomes "00093015"; if any step throws, an empty string is
    ''' returned.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        '****************************************************************************************
        'Creates the audit info to display on a screen from the audit ID, date and time.
        '****************************************************************************************

        Dim strRet As String = ""
        Try

            ' strID is trimmed, so a padded 4-character ID loses its trailing spaces.
            strRet = strID.Trim & "-" & _
                     getMMDDYYYYDateFromDate(strDate) & "-" & _
                     GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch
        End Try
        Return strRet
    End Function
#End Region

#Region " Master file implementation "
    ''' <summary>
    ''' Writes to the status label and does nothing when it is not created; an empty message clears
    ''' the label.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the record named by the main grid's current row and rebuilds the GMAP grid from it.
    ''' A record of 7,940 characters splits into a 20-character audit trailer and a 7,920-character
    ''' body holding 120 lines of 66 characters. Setdata then fills the header fields, and
    ''' EnableDisableFields refreshes the buttons.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        ' this function gets current gmap record and displays on screen
        Try
            Dim myRecCall As GlobalServerCalls.RecordCall
            myRecCall = New GlobalServerCalls.RecordCall
            With myRecCall
                .District = TELTANORClass.UserDiNo ' or 00 for globals
                .FY = TELTANORClass.UserYear
                ' Falls back to the code typed in txtCode when the main grid has no current key
                ' value.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
                Else
                    .MFKey = ""
                    .MFKey = txtCode.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

          
            Dim getResult As String
            ' The result is a status string; the record text itself is read afterwards from
            ' GlobalServerCalls._LastMFRecord.
            getResult = GlobalServerCalls.CallForMasterfileRecord(myRecCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            ' Only "03" parses a record; every other status shows the same message and leaves the
            ' grid as it was.
            Select Case getResult
                Case "03"
                    Try
                        Dim strArr(0) As String
                        Dim strHoldIt As String
                        ' Ok, parse got to be done here
                        ' first of all, the audit stuff comes off of the end

                        strHoldIt = Mid(GlobalServerCalls._LastMFRecord, GlobalServerCalls._LastMFRecord.Length - 19)
                        ' that is in the form: audit ID (4), date yyyymmdd (8), time (8)
                        strAuditID = Mid(strHoldIt, 1, 4)
                        ' ParseExact throws on a malformed date; the exception is caught before
                        ' the rows are cleared, so the grid keeps the previous record.
                        strAuditDate = Date.ParseExact(Mid(strHoldIt, 5, 8), "yyyyMMdd", CultureInfo.InvariantCulture)
                        ' The 8-character time text is converted implicitly to Integer, so leading
                        ' zeros are dropped, for example "00093015" becomes 93015.
                        strAuditTime = Mid(strHoldIt, 13, 8)

                        ' now take the rest of the string and parse it into the array
                        strArr(0) = Mid(GlobalServerCalls._LastMFRecord, 1, GlobalServerCalls._LastMFRecord.Length - 20)
                        Dim strRet() As String
                        ' The 66-character width is the same segment size SaveData writes, so the
                        ' lines come back in the order they were saved.
                        strRet = SplitRecords(strArr, 66, True)
                        ' ok, now strArr has been parsed into the pieces that we display

                        ' reset grid data table
                        _GMAPGridDT.Rows.Clear()

                        Dim newrow As DataRow
                        For i As Integer = LBound(strRet) To UBound(strRet)
                            newrow = _GMAPGridDT.NewRow
                            ' Line numbers restart at 1 from the array index, regardless of what
                            ' was stored.
                            newrow(_GRD_LINE_NUM_NAME) = (i + 1)
                            newrow(_GRD_GROUP_NAME) = Trim(Mid(strRet(i), 1, 4))
                            ' Characters 5 to 34 of each segment are the 30 spaces SaveData
                            ' inserts; Dr starts at 35, Dr sub-object at 43, Cr at 51 and Cr
                            ' sub-object at 59, each 8 long and trimmed.
                            newrow(_GRD_DR_NAME) = Trim(Mid(strRet(i), 35, 8))
                            newrow(_GRD_DR_SUB_OBJ_NAME) = Trim(Mid(strRet(i), 43, 8))
                            newrow(_GRD_CR_NAME) = Trim(Mid(strRet(i), 51, 8))
                            newrow(_GRD_CR_SUB_OBJ_NAME) = Trim(Mid(strRet(i), 59, 8))
                            _GMAPGridDT.Rows.Add(newrow)
                            ' this triggers the creation of a row, makes the state of the db identical to the state of the screen
                        Next
                      
                    Catch
                    End Try
                ' A server failure leaves the earlier grid rows in place; if any exist, Setdata
                ' still refreshes the header from the main grid.
                Case "04"
                    DisplayMessage("Server did not respond")
                Case Else
                    DisplayMessage("Server did not respond")
            End Select
            ' Execute following code regardless of 'MF_RETURN_RECORD' or 'MF_NO_MORE_RECORDS' response
            If _GMAPGridDT.Rows.Count <> 0 Then Setdata(Nothing)

        Catch
        End Try
        ' Runs even after a swallowed exception, so button states always follow the main grid's
        ' position.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Returns True only when the server answers "03" and a record text is present; every other
    ''' status, or any exception, returns False, which lets SaveData go ahead with the add.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim myRecCall As GlobalServerCalls.RecordCall
            myRecCall = New GlobalServerCalls.RecordCall
            With myRecCall
                .District = TELTANORClass.UserDiNo ' or 00 for globals
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            Dim getResult As String
            getResult = GlobalServerCalls.CallForMasterfileRecord(myRecCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            Select Case getResult
                Case "03"
                    Try

                        ' A record text of Nothing with status "03" still counts as not existing.
                        If GlobalServerCalls._LastMFRecord IsNot Nothing Then
                            Return True
                        Else
                            Return False
                        End If


                    Catch
                    End Try
                Case "04"
                    Return False
                Case Else
            End Select
        Catch
        End Try
        ' Reached for statuses other than "03" and "04", and whenever an exception was swallowed.
        Return False
    End Function

    ''' <summary>
    ''' Each sibling string holds a key in characters 1 to 30 and a name in characters 31 to 60. The
    ''' combo is rebound to a fresh table, and its selection is synced to the main grid's current
    ''' key. _FormLoading stays set throughout, so rebinding does not load a record.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Try
            ' Set first so the SelectedIndexChanged events raised by rebinding return before
            ' loading anything.
            _FormLoading = True
            Dim newrow As DataRow
            Dim i As Integer

            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))

                For i = 0 To UBound(pstrSibs)
                    Dim str As String

                    str = pstrSibs(i)
                    newrow = _Siblings.NewRow
                    ' For example, key "ABC" padded to 30 characters with name "Main" gives Key
                    ' "ABC" and Description "ABC - Main".
                    newrow("Key") = RTrim(Mid$(str, 1, 30))
                    newrow("Description") = RTrim(Mid$(str, 1, 30)) & " - " & RTrim(Mid$(str, 31, 30))

                    _Siblings.Rows.Add(newrow)
                Next

            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' The main grid's key is trimmed to match the trimmed Key column; if no key is
                    ' current, the exception is swallowed and the combo keeps its default
                    ' selection.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch
                End Try
            End With
        Catch
        Finally
            _FormLoading = False
        End Try
    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        '********************************************************************************************************
        'Purpose:       Implementation of the interface method Setdata().  It is  called from a function in
        '               in frmsearch to repopulate the form after adding a new record or to populate the form
        '               with the results of a search

        '*********************************************************************************************************
        Try
            ' Both flags are raised before fields are assigned, so change handlers that check them
            ' do not react.
            _FormLoading = True   ' to prevent retrieve from being performed on these field changes.
            _DDLoading = True
            ' Outside AddMode, the code is the first 8 characters of the main grid's current key,
            ' and the audit label comes from the fields set by the last
            ' GetComplicatedMasterFileRecord, so that fetch must run first.
            If Me.Mode <> DATA_FORM_MODE.AddMode Then
                ' handles for SelectMode, EditMode, or NoDataPendingMode
                txtCode.Text = Mid(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString, 1, 8)


                tslAudit.Text = CreateAuditInfo(strAuditID, strAuditDate, strAuditTime)

            End If

            qcmbDistrict.SelectedValue = TELTANORClass.UserDiNo

        Catch
        Finally
            ' Assigning txtCode.Text fires TextChanged, which sets _Dirty; resetting it here keeps
            ' a freshly loaded record from looking edited.
            Dirty = False ' to reset Dirty mode to false after clear the screen
            _FormLoading = False
        End Try
    End Sub


#End Region

#Region " Socket Callback Subroutines "
    ''' <summary>
    ''' Shared so it can be attached without a form instance; clearing the shared _IsProcessing ends
    ''' whichever DoEvents wait loop is running, and the handler detaches itself so it fires once.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        '****************************************************************************************
        'Desc:  Called when the socket time out event occurs.
        '       Stops waiting for the server response.
        '****************************************************************************************

        'Unsubscribe
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch
        End Try

        ' The reply handler stays attached in this case, so a late reply can still run it.
        _IsProcessing = False

    End Sub
#End Region

    Private Function GetCurrentCode() As String
        '****************************************************************************************
        'Desc:  This procedure will concatenate all five codes together into one
        '       contiguous string and return it.
        '****************************************************************************************
        Dim strDest As String = ""
        For iCnt As Integer = 1 To 5
            Dim strControlName As String = "txtCode" & iCnt.ToString
            If Me.Controls.ContainsKey(strControlName) Then
                Dim txtCode As TELTANORTextBox = Me.Controls(strControlName)
                strDest &= txtCode.Text.PadRight(4, " "c)
            End If
        Next

        Return strDest

    End Function

    ''' <summary>
    ''' Sets the field directly instead of the Dirty property, so the status strip's "*" is not
    ''' updated here and the SelectMode override does not apply.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        '****************************************************************************
        'Desc: This sub is evoked when the user changes a value in the key text box
        '       and thus should mark the screen as dirty
        '****************************************************************************
        Me._Dirty = True
    End Sub

    ''' <summary>
    ''' Blank cells stay blank; other values are left-padded with zeros, for example group "12"
    ''' becomes "0012" and object "345" becomes "00000345". Values already at or above the width are
    ''' unchanged.
    ''' </summary>
    Private Sub qgrdGMAP_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdGMAP.CellValidated
        '**********************************************************************************************
        'Desc: This sub is called when anything in the datagridnet has been validated.  It pads
        '      the group to 4 characters and the objects to 8 characters with leading zeros.
        '**********************************************************************************************

        Select Case e.ColumnIndex
            Case _GRD_GROUP
                If Trim(qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value.ToString) = "" Then
                    Exit Select
                End If
                ' Setting Value here raises CellValueChanged, which marks the form dirty.
                qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value = qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value.ToString.PadLeft(4, "0")
            Case _GRD_DR, _GRD_DR_SUB_OBJ, _GRD_CR, _GRD_CR_SUB_OBJ
                ' extract that column from the proper row, skip it when it is blank
                If Trim(qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value.ToString) = "" Then
                    Exit Select
                End If
                qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value = qgrdGMAP.Item(e.ColumnIndex, e.RowIndex).Value.ToString.PadLeft(8, "0")
        End Select
    End Sub

    ''' <summary>
    ''' Like txtCode_TextChanged, this writes the field and not the Dirty property, so the status
    ''' panel is not refreshed.
    ''' </summary>
    Private Sub qgrdGMAP_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdGMAP.CellValueChanged
        '**********************************************************************************************
        'Desc: This sub is evoked when the value in a cell in the datagridview
        '       is changed and thus should mark the screen as dirty
        '**********************************************************************************************
        Me._Dirty = True

    End Sub

    ''' <summary>
    ''' Limits in-cell editing to 4 alphanumeric characters for the group and 8 for the objects,
    ''' which keeps SaveData's fixed-width layout intact. The line-number column is read-only and
    ''' gets no limits.
    ''' </summary>
    Private Sub qgrdGMAP_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdGMAP.EditingControlShowing
        '**********************************************************************************************
        'Desc: Set the length and content rules of the editing text box for the current column
        '**********************************************************************************************
        Dim strVal As String

        Dim colIndex As Integer = qgrdGMAP.CurrentCell.ColumnIndex
        Select Case colIndex
            Case _GRD_GROUP
                Dim myTELTANORTextBox As New TELTANORTextBox
                ' The instance created on the line above is discarded; the editing control
                ' supplied by the grid is the one that gets configured.
                myTELTANORTextBox = TryCast(e.Control, TELTANORTextBox)
                myTELTANORTextBox.MaxLength = 4
                myTELTANORTextBox.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
            Case _GRD_DR, _GRD_DR_SUB_OBJ, _GRD_CR, _GRD_CR_SUB_OBJ
                Dim myTELTANORTextBox As New TELTANORTextBox
                myTELTANORTextBox = TryCast(e.Control, TELTANORTextBox)
                myTELTANORTextBox.MaxLength = 8
                myTELTANORTextBox.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        End Select
    End Sub

    ''' <summary>
    ''' Left-pads a code of 1 to 7 characters to 8 zeros, for example "123" becomes "00000123"; an
    ''' empty or 8-character code is left alone. Changing the text raises TextChanged, which marks
    ''' the form dirty.
    ''' </summary>
    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        '****************************************************************************************
        'Desc:  Pad the user entered code with zeros to 8 characters.
        '****************************************************************************************
        If txtCode.Text.Length = 0 Or txtCode.Text.Length = 8 Then Exit Sub
        txtCode.Text = txtCode.Text.PadLeft(8, CChar("0"))
    End Sub

End Class
