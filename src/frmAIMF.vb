Imports QSSSystem.QSSNetBase
Imports QSSSystem.GUI.Controls
Imports QSSSystem.ConstantsAndStructures

Partial Public Class frmAIMF
    Implements _IComplicatedMasterFile


#Region "Private objects"
    ''' <summary>
    ''' Master-file descriptor set through the MasterFile property. Its SecurityID is the MFID for
    ''' every absence-indices get, existence check and save. Save pads it to four characters before
    ''' sending it.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load. Until then the Dirty setter stores the flag but
    ''' skips the "*" indicator.
    ''' </summary>
    Private _SSManager As QSSStatusStripManager
    Private _Mode As QSSEnumerations.DATA_FORM_MODE
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared across every instance of the form, so the Shared HandleTimeout routine can clear it
    ''' without a form reference.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As QSSSocketProxy
    ''' <summary>
    ''' Suppression flag: while True, the leave-group and sibling selection handlers return at once.
    ''' Combo changes made by code during binding, navigation or record display then neither reload
    ''' the grid nor move the main grid.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Suppression flag for grid events: while True, CellValueChanged neither marks the form dirty
    ''' nor rebuilds drop-downs, and SetGridDropDowns returns at once. This stops the cell
    ''' assignments those routines make from re-entering them.
    ''' </summary>
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in Add mode, Load starts with an empty grid instead of loading the record under
    ''' the main grid's current row.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
#End Region

    ''' <summary>
    ''' Leave-group record fetched by LoadLeaveGroup. SetLG copies its ten bucket names into the
    ''' grid's bucket column.
    ''' </summary>
    Private _LeaveGroupRec As QSSSystem.Databases.PERPAY.M_ABT_LV_GROUP = Nothing
    ''' <summary>
    ''' Absence-indices record shown and edited by the form. GetComplicatedMasterFileRecord loads
    ''' it, Setdata renders it into the controls, and Save writes the controls back into it before
    ''' sending it.
    ''' </summary>
    Private _AbsenceIndices As QSSSystem.Databases.PERPAY.M_ABT_INDICES = Nothing
    ''' <summary>
    ''' Record of another absence reason in the same leave group, fetched only so SetdataCopy can
    ''' copy its settings into the grid.
    ''' </summary>
    Private _AbsenceIndicesCopy As QSSSystem.Databases.PERPAY.M_ABT_INDICES = Nothing
#Region " Common Data Dictionary Error Handling Routine "
    Dim msmfMasterFile As SimpleMasterFileData
    Dim _LastVerifyError As String = ""

#End Region
    Dim _Siblings As System.Data.DataTable
    ''' <summary>
    ''' Grid data source with one row per bucket. BuildDT creates its twelve text columns, whose
    ''' names must equal the grid columns' DataPropertyName values set in BuildGrid.
    ''' </summary>
    Dim _LeaveBuckets As New System.Data.DataTable("_LeaveBuckets")
    ''' <summary>
    ''' Single-column list of borrow-from choices: a blank entry plus 1-based bucket numbers. It
    ''' holds "1" to "9" after BuildDT and only the named buckets after SetLG. Each borrow cell
    ''' receives its own filtered copy of it.
    ''' </summary>
    Dim _LeaveBucketsValue As New System.Data.DataTable("_LeaveBucketsValue")
    Dim _LeaveGroup As New System.Data.DataTable("_LeaveGroup")
    Dim _AbsenceReasons As New System.Data.DataTable("_AbsenceReasons")
    ''' <summary>
    ''' Same entries as _AbsenceReasons plus a leading blank row, so the Copy From combo can sit
    ''' with nothing chosen.
    ''' </summary>
    Dim _AbsenceReasonsCopy As New System.Data.DataTable("_AbsenceReasonsCopy")
    Dim _SequenceRule As New System.Data.DataTable("_SequenceRule")
    Dim _DockRate As New System.Data.DataTable("_DockRate")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Set by the Delete handler only for the duration of its Save call. Save then sends the record
    ''' with the delete option instead of add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    'Defining table columns
    Const _GRD_LINE_NUMBER As Integer = 0
    ''' <summary>
    ''' Grid column indexes. The nine borrow-from columns are contiguous, so a column index minus
    ''' _GRD_BORROW_FROM1 gives the 0-based slot (0 to 8) within a row's nine borrow values.
    ''' </summary>
    Const _GRD_LEAVE_BUCKET As Integer = 1
    Const _GRD_CHECK_BOX As Integer = 2
    Const _GRD_BORROW_FROM1 As Integer = 3
    Const _GRD_BORROW_FROM2 As Integer = 4
    Const _GRD_BORROW_FROM3 As Integer = 5
    Const _GRD_BORROW_FROM4 As Integer = 6
    Const _GRD_BORROW_FROM5 As Integer = 7
    Const _GRD_BORROW_FROM6 As Integer = 8
    Const _GRD_BORROW_FROM7 As Integer = 9
    Const _GRD_BORROW_FROM8 As Integer = 10
    Const _GRD_BORROW_FROM9 As Integer = 11


#Region " Proerties "


    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In View mode nothing can be edited, so any request to mark the form dirty is
                ' stored as False. SetFormMode relies on this when it enters View.
                If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_View Then Value = False
                _Dirty = Value

                ' The status strip does not exist until SetUpStatusStrips runs in Load. Binding
                ' events before that still set the flag, but the "*" panel is skipped; any
                ' exception here is swallowed.
                If Me._SSManager Is Nothing OrElse Me._SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property

                If _Dirty Then
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If

            Catch ex As Exception

            End Try

        End Set
    End Property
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
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' The title is only rebuilt when SecurityID is present. It reads as the trimmed
            ' description followed by the trimmed ID in parentheses, and is used as the caption
            ' and as the message-box title.
            If Not Value.SecurityID Is Nothing Then

                'MasterFile also should include the description of this file
                Me.Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"

            End If
        End Set
    End Property

    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

#End Region

    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmAIMF_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing with unsaved Add or Edit changes asks for confirmation, and answering No cancels
        ' the close. In View mode Dirty is always False, so no prompt appears.
        If Dirty Then
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit OrElse _
                  Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then e.Cancel = True
                End If
            End If
        End If
        ' Runs even when the close was cancelled above, so window settings are stored on every
        ' close attempt.
        SaveSettings()
    End Sub
    Private Sub frmAIMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BuildDT must run first. It creates the _LeaveBuckets columns that BuildGrid binds, fills
        ' the _LeaveBucketsValue entries that BuildGrid copies into every borrow column, and binds
        ' the fixed sequence-rule and dock-rate combos.
        BuildDT()
        ' Leave groups and absence reasons must be in their combos before SetDropDowns selects a
        ' key in them below.
        LoadMasterFiles()
        BuildGrid()

        LoadSettings()
        ' Status strips are created only after the combos and grid are bound, so Dirty changes
        ' raised by earlier binding events only set the flag.
        SetUpStatusStrips()
        SetupIcons()


        ' Users without the docking right do not see the dock-rate combo. Save still reads its
        ' selected value, which is the first, blank entry unless a loaded or copied record
        ' selected another.
        If UserSecurityManager.USERSEC_ABTSUB.Docking = False Then
            Me.cboDockRate.Enabled = False
            Me.cboDockRate.Visible = False
            Me.lblDocking.Visible = False
        End If

        ' Unless an empty Add was requested, the code in the first cell of the main grid's current
        ' row selects the record to display. Otherwise the grid is blanked and bucket names are
        ' loaded for whichever leave group the combo selected when it was bound.
        If Not (Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add AndAlso Me.ModeAddNoPreload) Then
            Dim holdvalue As String = ""
            holdvalue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
            SetDropDowns(holdvalue)
        Else
            LoadBlankGrid()
            LoadLeaveGroup()
        End If
        ' Runs last so buttons and key combos match the mode after the record or blank grid is in
        ' place.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Fills the leave-group, absence-reason and Copy From combos from two server lists; the string
    ''' return value is always empty.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim codes() As String
        Dim holdCode As String
        Dim intCtr As Integer
        Dim dr As DataRow
        ' Each returned entry is fixed-width. Only entries starting with "D" are used; characters
        ' 4-5 are the code and characters 6-35 the text. An entry whose characters 4-5 are "05"
        ' and whose remaining text is "Annual" becomes Value "05" and Description "05 - Annual".
        codes = GlobalServerCalls.CallForMasterFileData("LG  ", QSSSystem.QSSNetBase.QSSClass.UserDiNo, "", "", "", "", "", True)

        For intCtr = 0 To UBound(codes)
            holdCode = codes(intCtr)
            If Mid(holdCode, 1, 1) = "D" Then
                dr = _LeaveGroup.NewRow()
                dr!Value = Mid(holdCode, 4, 2)
                dr!Description = Mid(holdCode, 4, 2) & " - " & Mid(holdCode, 6, 30)
                _LeaveGroup.Rows.Add(dr)

            End If
        Next

        ' Setting a data source fires SelectedValueChanged. The flag keeps the leave-group handler
        ' from blanking and reloading the grid here, before the grid exists.
        _FormLoading = True
        With cboLeaveGroups
            ' Sorted by Description, which begins with the two-character code, so entries appear
            ' in code order.
            .DataSource = New System.Data.DataView(_LeaveGroup, "", "Description asc", System.Data.DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With
        _FormLoading = False

        codes = GlobalServerCalls.CallForMasterFileData("AR  ", QSSSystem.QSSNetBase.QSSClass.UserDiNo, "", "", "", "", "", True)

        ' Blank first entry of the Copy From list; the handler ignores "", so this entry means no
        ' copy.
        dr = _AbsenceReasonsCopy.NewRow()
        dr!Value = ""
        dr!Description = ""
        _AbsenceReasonsCopy.Rows.Add(dr)


        For intCtr = 0 To UBound(codes)
            holdCode = codes(intCtr)
            If Mid(holdCode, 1, 1) = "D" Then
                dr = _AbsenceReasons.NewRow()
                dr!Value = Mid(holdCode, 4, 2)
                dr!Description = Mid(holdCode, 4, 2) & " - " & Mid(holdCode, 6, 30)
                _AbsenceReasons.Rows.Add(dr)

                dr = _AbsenceReasonsCopy.NewRow()
                dr!Value = Mid(holdCode, 4, 2)
                dr!Description = Mid(holdCode, 4, 2) & " - " & Mid(holdCode, 6, 30)
                _AbsenceReasonsCopy.Rows.Add(dr)

            End If
        Next

        With cboAbsenceReasons
            .DataSource = New System.Data.DataView(_AbsenceReasons, "", "Description asc", System.Data.DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With cboCopyFrom
            .DataSource = New System.Data.DataView(_AbsenceReasonsCopy, "", "Description asc", System.Data.DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
            ' Starts on the blank entry. cboCopyFrom_SelectedValueChanged ignores "" and the
            ' transient binding value, so binding triggers no copy.
            .SelectedValue = ""
        End With

        Return ""
    End Function
    Private Function BuildGrid() As String
        Dim holddatagrid As QSSGridNET

        holddatagrid = Me.qgrdLeaveBuckets

        With holddatagrid

            .Columns.Clear()
            ' Columns are created by hand and tied to table columns through DataPropertyName
            ' below. The grid therefore shows exactly these twelve columns in this order, matching
            ' the _GRD_ constants.
            .AutoGenerateColumns = False
            ' ----------------------------------------------------
            ' Display the Formatted Zero in Grids with the Global Money TextBox.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            '   New options for specifying money grid columns
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            '   Original options for specifying money columns:
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False
            ' ----------------------------------------------------

            ' -------------------
            ' 1. Row Number
            ' -------------------
            .Columns.Add(New DataGridViewTextBoxColumn)
            .Columns(_GRD_LINE_NUMBER).Name = "Row Number"
            .Columns(_GRD_LINE_NUMBER).HeaderText = ""
            .Columns(_GRD_LINE_NUMBER).Visible = True
            .Columns(_GRD_LINE_NUMBER).Width = 25
            .Columns(_GRD_LINE_NUMBER).ReadOnly = True
            .Columns(_GRD_LINE_NUMBER).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 2. Leave Group Bucket
            ' -------------------
            .Columns.Add(New DataGridViewTextBoxColumn)
            .Columns(_GRD_LEAVE_BUCKET).Name = "Leave Buckets"
            .Columns(_GRD_LEAVE_BUCKET).HeaderText = "Leave Group Buckets"
            .Columns(_GRD_LEAVE_BUCKET).Visible = True
            .Columns(_GRD_LEAVE_BUCKET).Width = 200
            .Columns(_GRD_LEAVE_BUCKET).ReadOnly = True
            .Columns(_GRD_LEAVE_BUCKET).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 3. Affected check box
            ' -------------------
            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns(_GRD_CHECK_BOX).Name = "Affected"
            .Columns(_GRD_CHECK_BOX).HeaderText = "Affected"
            .Columns(_GRD_CHECK_BOX).Visible = True
            .Columns(_GRD_CHECK_BOX).Width = 50
            .Columns(_GRD_CHECK_BOX).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 4. Borrow From Column 1
            ' -------------------
            Dim dtable As New System.Data.DataTable
            ' Each combo column gets its own copy of _LeaveBucketsValue as it stands now, holding
            ' "" and "1" to "9". SetGridDropDowns later replaces the lists of individual cells
            ' with narrower ones.
            dtable = _LeaveBucketsValue.Copy

            Dim ct As New DataGridViewComboBoxColumn()

            ct.DataSource = dtable
            ct.ValueMember = "Value"
            ct.DisplayMember = "Value"

            .Columns.Add(ct)
            .Columns(_GRD_BORROW_FROM1).Name = "Borrow From 1"
            .Columns(_GRD_BORROW_FROM1).HeaderText = "Borrow From 1"
            .Columns(_GRD_BORROW_FROM1).Visible = True
            .Columns(_GRD_BORROW_FROM1).Width = 100
            .Columns(_GRD_BORROW_FROM1).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 5. Borrow From Column 2
            ' -------------------
            Dim dtable1 As New System.Data.DataTable
            dtable1 = _LeaveBucketsValue.Copy

            Dim ct1 As New DataGridViewComboBoxColumn()

            ct1.DataSource = dtable1
            ct1.ValueMember = "Value"
            ct1.DisplayMember = "Value"

            .Columns.Add(ct1)
            .Columns(_GRD_BORROW_FROM2).Name = "Borrow From 2"
            ' Only the first borrow column carries a full header; the others show just their slot
            ' number so the narrow columns fit.
            .Columns(_GRD_BORROW_FROM2).HeaderText = "2"
            .Columns(_GRD_BORROW_FROM2).Visible = True
            .Columns(_GRD_BORROW_FROM2).Width = 50
            .Columns(_GRD_BORROW_FROM2).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 6. Borrow From Column 3
            ' -------------------
            Dim dtable2 As New System.Data.DataTable
            dtable2 = _LeaveBucketsValue.Copy

            Dim ct2 As New DataGridViewComboBoxColumn()

            ct2.DataSource = dtable2
            ct2.ValueMember = "Value"
            ct2.DisplayMember = "Value"

            .Columns.Add(ct2)
            .Columns(_GRD_BORROW_FROM3).Name = "Borrow From 3"
            .Columns(_GRD_BORROW_FROM3).HeaderText = "3"
            .Columns(_GRD_BORROW_FROM3).Visible = True
            .Columns(_GRD_BORROW_FROM3).Width = 50
            .Columns(_GRD_BORROW_FROM3).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 7. Borrow From Column 4
            ' -------------------
            Dim dtable3 As New System.Data.DataTable
            dtable3 = _LeaveBucketsValue.Copy

            Dim ct3 As New DataGridViewComboBoxColumn()

            ct3.DataSource = dtable3
            ct3.ValueMember = "Value"
            ct3.DisplayMember = "Value"

            .Columns.Add(ct3)
            .Columns(_GRD_BORROW_FROM4).Name = "Borrow From 4"
            .Columns(_GRD_BORROW_FROM4).HeaderText = "4"
            .Columns(_GRD_BORROW_FROM4).Visible = True
            .Columns(_GRD_BORROW_FROM4).Width = 50
            .Columns(_GRD_BORROW_FROM4).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 8. Borrow From Column 5
            ' -------------------
            Dim dtable4 As New System.Data.DataTable
            dtable4 = _LeaveBucketsValue.Copy

            Dim ct4 As New DataGridViewComboBoxColumn()

            ct4.DataSource = dtable4
            ct4.ValueMember = "Value"
            ct4.DisplayMember = "Value"
            .Columns.Add(ct4)
            .Columns(_GRD_BORROW_FROM5).Name = "Borrow From 5"
            .Columns(_GRD_BORROW_FROM5).HeaderText = "5"
            .Columns(_GRD_BORROW_FROM5).Visible = True
            .Columns(_GRD_BORROW_FROM5).Width = 50
            .Columns(_GRD_BORROW_FROM5).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 9. Borrow From Column 6
            ' -------------------
            Dim dtable5 As New System.Data.DataTable
            dtable5 = _LeaveBucketsValue.Copy

            Dim ct5 As New DataGridViewComboBoxColumn()

            ct5.DataSource = dtable5
            ct5.ValueMember = "Value"
            ct5.DisplayMember = "Value"
            .Columns.Add(ct5)
            .Columns(_GRD_BORROW_FROM6).Name = "Borrow From 6"
            .Columns(_GRD_BORROW_FROM6).HeaderText = "6"
            .Columns(_GRD_BORROW_FROM6).Visible = True
            .Columns(_GRD_BORROW_FROM6).Width = 50
            .Columns(_GRD_BORROW_FROM6).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 10. Borrow From Column 7
            ' -------------------
            Dim dtable6 As New System.Data.DataTable
            dtable6 = _LeaveBucketsValue.Copy

            Dim ct6 As New DataGridViewComboBoxColumn()

            ct6.DataSource = dtable6
            ct6.ValueMember = "Value"
            ct6.DisplayMember = "Value"
            .Columns.Add(ct6)
            .Columns(_GRD_BORROW_FROM7).Name = "Borrow From 7"
            .Columns(_GRD_BORROW_FROM7).HeaderText = "7"
            .Columns(_GRD_BORROW_FROM7).Visible = True
            .Columns(_GRD_BORROW_FROM7).Width = 50
            .Columns(_GRD_BORROW_FROM7).SortMode = DataGridViewColumnSortMode.NotSortable

            ' -------------------
            ' 11. Borrow From Column 8
            ' -------------------
            Dim dtable7 As New System.Data.DataTable
            dtable7 = _LeaveBucketsValue.Copy

            Dim ct7 As New DataGridViewComboBoxColumn()

            ct7.DataSource = dtable7
            ct7.ValueMember = "Value"
            ct7.DisplayMember = "Value"
            .Columns.Add(ct7)
            .Columns(_GRD_BORROW_FROM8).Name = "Borrow From 8"
            .Columns(_GRD_BORROW_FROM8).HeaderText = "8"
            .Columns(_GRD_BORROW_FROM8).Visible = True
            .Columns(_GRD_BORROW_FROM8).Width = 50
            .Columns(_GRD_BORROW_FROM8).SortMode = DataGridViewColumnSortMode.NotSortable


            ' -------------------
            ' 12. Borrow From Column 9
            ' -------------------
            Dim dtable8 As New System.Data.DataTable
            dtable8 = _LeaveBucketsValue.Copy

            Dim ct8 As New DataGridViewComboBoxColumn()

            ct8.DataSource = dtable8
            ct8.ValueMember = "Value"
            ct8.DisplayMember = "Value"
            .Columns.Add(ct8)
            .Columns(_GRD_BORROW_FROM9).Name = "Borrow From 9"
            .Columns(_GRD_BORROW_FROM9).HeaderText = "9"
            .Columns(_GRD_BORROW_FROM9).Visible = True
            .Columns(_GRD_BORROW_FROM9).Width = 50
            .Columns(_GRD_BORROW_FROM9).SortMode = DataGridViewColumnSortMode.NotSortable


            ' ----------------------------------------------------
            .DataSource = _LeaveBuckets


            ' These names must equal the _LeaveBuckets column names from BuildDT, or a column
            ' would not show its bound value.
            .Columns("Row Number").DataPropertyName = "Row Number"
            .Columns("Leave Buckets").DataPropertyName = "Leave Buckets"
            .Columns("Affected").DataPropertyName = "Affected"


            .Columns("Borrow From 1").DataPropertyName = "Borrow From 1"
            .Columns("Borrow From 2").DataPropertyName = "Borrow From 2"
            .Columns("Borrow From 3").DataPropertyName = "Borrow From 3"
            .Columns("Borrow From 4").DataPropertyName = "Borrow From 4"
            .Columns("Borrow From 5").DataPropertyName = "Borrow From 5"
            .Columns("Borrow From 6").DataPropertyName = "Borrow From 6"
            .Columns("Borrow From 7").DataPropertyName = "Borrow From 7"
            .Columns("Borrow From 8").DataPropertyName = "Borrow From 8"
            .Columns("Borrow From 9").DataPropertyName = "Borrow From 9"


        End With
        Return ""
    End Function
    Private Sub LoadBlankGrid()
        Dim dr As DataRow
        Dim X As Integer
        Try
            ' Clears any previously shown record; a failure here is ignored and the ten rows are
            ' still appended.
            _LeaveBuckets.Rows.Clear()
        Catch ex As Exception

        End Try


        ' Always exactly ten rows, indexes 0-9. Every other routine here loops 0 To 9 over the
        ' grid or indexes a row by bucket number minus one.
        For X = 0 To 9
            dr = _LeaveBuckets.NewRow()
            dr.Item("Row Number") = (X + 1).ToString
            dr.Item("Leave Buckets") = ""

            ' Stored as "" in the table. The grid check boxes are then set to False below, and
            ' later code compares the cell text with "True", "False" and "".
            dr.Item("Affected") = ""
            dr.Item("Borrow From 1") = ""
            dr.Item("Borrow From 2") = ""
            dr.Item("Borrow From 3") = ""
            dr.Item("Borrow From 4") = ""
            dr.Item("Borrow From 5") = ""
            dr.Item("Borrow From 6") = ""
            dr.Item("Borrow From 7") = ""
            dr.Item("Borrow From 8") = ""
            dr.Item("Borrow From 9") = ""
            _LeaveBuckets.Rows.Add(dr)

        Next


        Try


            ' Setting each check box cell to False gives the rows a definite unchecked state;
            ' exceptions are swallowed.
            For X = 0 To 9
                Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value = False


            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Function BuildDT() As String
        Dim holdtable As System.Data.DataTable
        Dim holdraw As System.Data.DataRow

        holdtable = _LeaveBuckets
        With holdtable
            .Columns.Add("Row Number")
            .Columns.Add("Leave Buckets")
            .Columns.Add("Affected")
            .Columns.Add("Borrow From 1")
            .Columns.Add("Borrow From 2")
            .Columns.Add("Borrow From 3")
            .Columns.Add("Borrow From 4")
            .Columns.Add("Borrow From 5")
            .Columns.Add("Borrow From 6")
            .Columns.Add("Borrow From 7")
            .Columns.Add("Borrow From 8")
            .Columns.Add("Borrow From 9")

        End With

        holdtable = _LeaveBucketsValue
        With holdtable
            .Columns.Add("Value")


            ' A blank first entry lets any borrow cell be emptied again.
            holdraw = holdtable.NewRow()
            holdraw!Value = ""
            holdtable.Rows.Add(holdraw)
            Dim X As Integer
            ' Until SetLG replaces them from a loaded leave group, all nine bucket numbers are
            ' offered.
            For X = 1 To 9
                holdraw = holdtable.NewRow()
                holdraw!Value = X.ToString
                holdtable.Rows.Add(holdraw)

            Next

        End With
        holdtable = Nothing

        holdtable = _LeaveGroup
        With holdtable
            .Columns.Add("Value")
            .Columns.Add("Description")

        End With

        holdtable = _AbsenceReasons
        With holdtable
            .Columns.Add("Value")
            .Columns.Add("Description")

        End With
        holdtable = _AbsenceReasonsCopy
        With holdtable
            .Columns.Add("Value")
            .Columns.Add("Description")

        End With

        ' The sequence rule is saved into AbiAddlIndFlag(0) and read back by Setdata: blank, "C"
        ' (Chained) or "S" (Sequential).
        holdtable = _SequenceRule
        With holdtable
            .Columns.Add("Value")
            .Columns.Add("Description")

            holdraw = holdtable.NewRow()
            holdraw!Value = ""
            holdraw!Description = ""
            holdtable.Rows.Add(holdraw)

            holdraw = holdtable.NewRow()
            holdraw!Value = "C"
            holdraw!Description = "Chained"
            holdtable.Rows.Add(holdraw)

            holdraw = holdtable.NewRow()
            holdraw!Value = "S"
            holdraw!Description = "Sequential"
            holdtable.Rows.Add(holdraw)

            ' The fixed lists are bound here rather than in LoadMasterFiles. Binding fires the
            ' shared SelectedValueChanged handler, which sets Dirty before any status strip
            ' exists.
            Me.cboSequenceRule.DataSource = _SequenceRule
            Me.cboSequenceRule.DisplayMember = "Description"
            Me.cboSequenceRule.ValueMember = "Value"

        End With

        holdtable = _DockRate
        With holdtable
            .Columns.Add("Value")
            .Columns.Add("Description")


            holdraw = holdtable.NewRow()
            ' The blank dock-rate value is two spaces, unlike the single-empty blanks elsewhere,
            ' so a record whose AbiDockRateSource is two spaces selects this entry.
            holdraw!Value = "  "
            holdraw!Description = ""
            holdtable.Rows.Add(holdraw)

            holdraw = holdtable.NewRow()
            holdraw!Value = "AD"
            holdraw!Description = "Alternate Dock"
            holdtable.Rows.Add(holdraw)

            holdraw = holdtable.NewRow()
            holdraw!Value = "DO"
            holdraw!Description = "Dock"
            holdtable.Rows.Add(holdraw)

            Me.cboDockRate.DataSource = _DockRate
            Me.cboDockRate.DisplayMember = "Description"
            Me.cboDockRate.ValueMember = "Value"

        End With

        Return ""
    End Function
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' The wait cursor doubles as a busy flag: a second click while an operation is running
        ' returns at once. Every toolbar and menu handler starts with the same guard and restores
        ' the cursor in Finally.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Clears the previous status text so that only the outcome of this save is shown.
            If Mode <> QSSEnumerations.DATA_FORM_MODE.QssFormMode_View Then
                DisplayMessage("")
                Save()
            End If


        Catch ex As Exception


        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            Call ClearScreen()

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub
    ''' <summary>
    ''' Delete reuses Save with the flag set, so it runs Verify and builds the same record from the
    ''' controls before sending the delete option. Save catches its own exceptions, so control
    ''' returns here and the flag is cleared.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            Save()
            _boofromDelete = False
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try


    End Sub
#Region " Toolstrip Navigation Button Click Events "

    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Moving away from unsaved Add or Edit changes needs confirmation; answering No leaves
            ' the form untouched.
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add OrElse Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ' Held True while SetDropDowns reselects the combos, so their handlers neither reload
            ' the grid a second time nor move the main grid. The Finally block clears it even if
            ' loading fails.
            _FormLoading = True
            Dim holdString As String = ""
            ' The main form moves its own grid and returns the code of the new current row. A
            ' blank result leaves the form showing the current record.
            holdString = EntryPoint._mainForm.GoToFirstRow(1)
            If holdString.Trim <> "" Then
                SetDropDowns(holdString)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try
    End Sub

    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add OrElse Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim holdString As String = ""
            ' Same flow as moving to the first row, one row back.
            holdString = EntryPoint._mainForm.GoToPreviousRow(1)
            If holdString.Trim <> "" Then
                SetDropDowns(holdString)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add OrElse Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim holdString As String = ""
            ' Same flow as moving to the first row, one row forward.
            holdString = EntryPoint._mainForm.GoToNextRow(1)
            If holdString.Trim <> "" Then
                SetDropDowns(holdString)
            End If


        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add OrElse Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim holdString As String = ""
            ' Same flow as moving to the first row, to the last row.
            holdString = EntryPoint._mainForm.GoToLastRow(1)
            If holdString.Trim <> "" Then
                SetDropDowns(holdString)
            End If

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False

        End Try

    End Sub

#End Region
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            QSSFormPrinter.PrintForm(Me, True, True)

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            ' Ignored while LoadSiblings binds the list or navigation reselects it by code, so
            ' only a user's choice moves the main grid.
            If _FormLoading Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' A record being added has no row in the main grid to navigate to, so Add mode stops
            ' here; the Finally block still restores the cursor.
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then Exit Sub
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit OrElse Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & ControlChars.CrLf & _
                                "Do you wish to abandon your change?", _
                                MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If

            ' Keeps the main grid's current row in step with the chosen code, because
            ' GetComplicatedMasterFileRecord reads its key from that row.
            EntryPoint._mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 0)
            SetDropDowns(Me.cboSiblings.SelectedValue.ToString)

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Function SetDropDowns(ByVal holdValue As String) As String
        ' The code has the leave group in characters 1-2, "-" in character 3 and the absence
        ' reason in characters 4-5. For "05-12" the leave group is "05" and the reason "12", the
        ' same shape Save builds.
        Me.cboSiblings.SelectedValue = holdValue
        Me.cboLeaveGroups.SelectedValue = Mid(holdValue, 1, 2)
        Me.cboAbsenceReasons.SelectedValue = Mid(holdValue, 4, 2)

        ' Order matters. The grid is blanked, then the leave group supplies bucket names and the
        ' borrow value list, and only then does the absence record fill checks and borrow values.
        ' Setdata's drop-down filtering needs both the names and the list. During Load,
        ' _FormLoading is False, so selecting the leave group above also runs its handler; SetLG
        ' and Setdata clear the Dirty flag it sets.
        LoadBlankGrid()
        LoadLeaveGroup()


        GetComplicatedMasterFileRecord()
        Return ""

    End Function
    Private Sub SaveSettings()
        Try
            'Saving the latest changes on the columns and his order.
            SaveCustomSettings.SaveFormSettings(Me, "")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception

        End Try

    End Sub

    Private Function Save() As Object Implements _IComplicatedMasterFile.Save
        Try
            ' View mode cannot save or delete. The Object result is a Boolean telling whether the
            ' server accepted the change.
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_View Then Return False
            ' VerifyData Showstopper
            Dim holdOpt As GlobalServerCalls.MFOption
            Dim holdErrMsg As String = ""

            ' Verify has already shown its own message when it fails, so the save just stops.
            If Verify(holdErrMsg) = False Then
                Return False
            End If
            ' DO NOT WRITE CODE TO CLEAR ALL FIELDS ON CANCEL - STOPS ENTIRE PROCESS
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then
                ' VerifyRecordExistence - MF_STATUS
                If DoesRecordExist() Then
                    ' In Add mode an existing key is refused before anything is sent, since the
                    ' add would otherwise target that key.
                    DisplayMessage("This record already exists")
                    Me.Cursor = Cursors.Default
                    Return False
                End If
                ' A new record starts from Nothing and its arrays are sized here. AbiAddlIndices
                ' gets indexes 0-90, enough for ten rows of nine borrow slots (0-89); AbiIndices
                ' gets 0-10 and AbiAddlIndFlag 0-1. In Edit mode the loaded record is modified in
                ' place, so fields the form does not show keep their values.
                _AbsenceIndices = Nothing
                With _AbsenceIndices
                    ReDim .AbiAddlIndices(90)
                    ReDim .AbiIndices(10)
                    ReDim .AbiAddlIndFlag(1)
                End With

            End If

            'Set each field individually - DataDictionary Definition Check (Showstopper)
            With _AbsenceIndices
                .AbiDiNo = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .AbiLeaveGroup = Me.cboLeaveGroups.SelectedValue.ToString
                .AbiArNo = Me.cboAbsenceReasons.SelectedValue.ToString
                .AbiAddlIndFlag(0) = Me.cboSequenceRule.SelectedValue.ToString
                .AbiDockRateSource = Me.cboDockRate.SelectedValue.ToString
                'Setting addition indices flags according to checked rows in check box column
                Dim X As Integer
                Dim Y As Integer

                Dim intChecks As Integer = 0
                ' Checked rows are packed at the front of AbiIndices as two-digit 1-based row
                ' numbers. With rows 2 and 5 checked, AbiIndices(0) = "02" and AbiIndices(1) =
                ' "05", and the loop after this one fills positions 2-9 with "00".
                For X = 0 To Me.qgrdLeaveBuckets.RowCount - 1

                    If Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value.ToString = "True" Then

                        .AbiIndices(intChecks) = (X + 1).ToString.PadLeft(2, "0"c)
                        intChecks += 1
                    End If

                    ' Each row owns nine consecutive AbiAddlIndices slots, X*9 to X*9+8. Slot Y
                    ' maps to grid column Y - X*9 + _GRD_BORROW_FROM1, so for the third row (X =
                    ' 2) slots 18-26 come from columns 3-11. Empty cells are stored as 0.
                    For Y = X * 9 To X * 9 + 8

                        If Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value.ToString <> "" Then
                            ' Cell values come from the drop-down lists, which hold only bucket
                            ' numbers "1" to "9" besides the blank handled in the Else branch.
                            .AbiAddlIndices(Y) = CInt(Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value.ToString)

                        Else
                            .AbiAddlIndices(Y) = 0
                        End If
                    Next
                Next
                ' Positions after the last checked row are padded with "00", which Setdata reads
                ' back as no row.
                For X = intChecks To 9
                    .AbiIndices(X) = "00"
                Next
            End With

            'Set MF_OPTION and save record - MF_OPTION, DistDIB Save
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then
                holdOpt = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                holdOpt = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            ' The delete option overrides add or update, but the record is still built from the
            ' controls above.
            If _boofromDelete Then
                holdOpt = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If

            Dim ComplicatedRecord As New ComplexMasterFileData
            With ComplicatedRecord
                ' Fixed-width key parts: the master-file ID is padded to four characters, and
                ' district and fiscal year are left-padded with zeros to two.
                .mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, CChar(" "))
                .mstrDistrict = QSSSystem.QSSNetBase.QSSClass.UserDiNo.PadLeft(2, CChar("0"))
                .mstrFY = QSSSystem.QSSNetBase.QSSClass.UserYear.PadLeft(2, CChar("0"))
                .code = Trim(Me.cboLeaveGroups.SelectedValue.ToString.PadRight(2, CChar(" ")) & "-" & Me.cboAbsenceReasons.SelectedValue.ToString)
            End With
            ' With district "07", leave group "05" and reason "12", MFKey is "0705-12" and code is
            ' "05-12". DoesRecordExist and GetCopyFromValues build keys of the same
            ' leave-group-dash-reason shape.
            ComplicatedRecord.MFKey = ComplicatedRecord.mstrDistrict & Me.cboLeaveGroups.SelectedValue.ToString.PadRight(2, CChar(" ")) & "-" & Me.cboAbsenceReasons.SelectedValue.ToString

            ' The record is serialised in the data format the connected server reports, the same
            ' format used to parse records in the Get routines.
            ComplicatedRecord.mstrRecordToSave = _AbsenceIndices.AsString(EntryPoint._MySocketProxy.ServerDataType)


            ' Save Record
            If Not ComplicatedRecord.SaveRecord(holdOpt, MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' Delete is disabled in Add mode, so the delete message is only reached from Edit.
            If Mode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add Then
                DisplayMessage("Add complete.")
            ElseIf _boofromDelete Then
                DisplayMessage("Delete complete.")
            Else
                DisplayMessage("Update complete.")
            End If
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception

            Call DisplayMessage("Save failed: " & ex.Message)
            Me.Cursor = Cursors.Default
            Return False

        End Try
    End Function

    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Commits pending edits in child controls so the grid values read below are current.
        Me.ValidateChildren()
        Try
            With Me.qgrdLeaveBuckets
                Dim X As Integer
                Dim Y As Integer

                Try
                    For X = 0 To .RowCount - 1


                        ' Borrow slots in each row must be filled from the left without gaps: once
                        ' an empty slot is seen, any later filled slot fails. "2", "", "4" fails
                        ' at the third slot, while "2", "4", "" passes.
                        Dim blnFlag As Boolean = False
                        For Y = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                            If Me.qgrdLeaveBuckets.Item(Y, X).Value.ToString <> "" Then
                                If blnFlag Then

                                    Call DisplayMessage("Please select the borrow buckets serially")
                                    .Focus()

                                    Return False
                                End If

                            Else
                                blnFlag = True
                            End If
                        Next
                    Next
                Catch ex As Exception

                End Try

            End With
        Catch ex As Exception
            Return False
        End Try

        ' True when no row has a gap, including when every borrow slot is empty.
        Return True

    End Function


#Region " Clear Screen Data "

    Private Sub ClearScreen()

        Dim Ctrl As Control

        Try

            ' Only direct children of the form are visited, matched by type name. The leave-bucket
            ' grid is not cleared here, and txtFY keeps its text.
            For Each Ctrl In Me.Controls
                Select Case TypeName(Ctrl)
                    Case "QSSTextBox"
                        If Ctrl.Name <> "txtFY" Then Ctrl.Text = ""
                    Case "QSSComboBox"
                        With CType(Ctrl, QSSComboBox)
                            Try
                                ' Setting a value that is not in a combo's list leaves
                                ' SelectedValue Nothing. "", then " ", then "0" are tried in turn
                                ' until one matches an entry.
                                .SelectedValue = ""
                            Catch 'FieldDefault not set may throw error
                            End Try

                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch 'FieldDefault not set may throw error
                                End Try
                            End If

                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch 'FieldDefault not set may throw error
                                End Try
                            End If

                        End With
                    Case "QSSCheckBox"
                        CType(Ctrl, QSSCheckBox).Checked = False

                End Select
            Next

        Catch ex As Exception

        End Try

    End Sub

#End Region

    Private Sub EnableDisableFields()
        ' Controls enabled based on Mode
        Try
            Select Case Mode
                ' Add: navigation and delete are off, clear is on, and both key combos (leave
                ' group and absence reason) are editable so a new key can be chosen.
                Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add
                    '   frmMain Toolstrip:  disable
                    tslAudit.Visible = False
                    '   frmMain Menu:       disable 
                    '       Save Record      - not available in NAV State 1
                    '       Delete Record    - not available in NAV State 2
                    '   Toolbar and Menu Options:   Delete disabled in Add Mode
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    '       Clear Data       - not available in NAV State 2
                    '   Toolbar and Menu Options:   Clear enabled in Add Mode
                    '       GoToFirst        - not available in NAV State 1
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    '       GoToPrevious     - not available in NAV State 1
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    '       GoToNext         - not available in NAV State 1
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    '       GoToLast         - not available in NAV State 1
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    '   Toolbar and Menu Options:   Clear enabled in Add Mode
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True
                    ' Enable Key Fields in Add Mode
                    cboAbsenceReasons.Enabled = True
                    cboLeaveGroups.Enabled = True

                ' Edit: both key combos are locked, so a save updates the loaded record rather
                ' than changing its key. Navigation buttons follow the main grid's first or last
                ' row.
                Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit
                    '   Toolbar and Menu Options:   disable clear in Edit Mode regularly available in Add Mode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    '   Toolbar and Menu Options:   disable first row disabled if first row
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    '   Toolbar and Menu Options:   disable previous row disabled if first row
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    '   Toolbar and Menu Options:   disable next row disabled if last row
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    '   Toolbar and Menu Options:   disable first row disabled if last row
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    ' Disable Key Fields in Edit & View Mode (for Complicated Master Files)
                    cboAbsenceReasons.Enabled = False
                    cboLeaveGroups.Enabled = False

                ' View: save, delete and clear are off, and every control except tool strips and
                ' menu strips is disabled. Navigation still follows the main grid's position.
                Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_View
                    '   frmMain Menu:       disable 
                    '       Save Record      - not available in NAV State 1
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    '       Delete Record    - not available in NAV State 2
                    '   Toolbar and Menu Options:   disable delete in View Mode regularly available in Add Mode
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    '       Clear Data       - not available in NAV State 2
                    '   Toolbar and Menu Options:   clear enabled in Add Mode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    '       GoToFirst        - not available in NAV State 1
                    '   Toolbar and Menu Options:   disable first row disabled if first row
                    mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    '       GoToPrevious     - not available in NAV State 1
                    '   Toolbar and Menu Options:   disable previous row disabled if first row
                    mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
                    '       GoToNext         - not available in NAV State 1
                    '   Toolbar and Menu Options:   disable next row disabled if last row
                    mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
                    '       GoToLast         - not available in NAV State 1
                    '   Toolbar and Menu Options:   disable first row disabled if last row
                    mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow
                    ' Disable Key Fields in Edit & View Mode
                    For Each ctl As Control In Me.Controls
                        If Not TypeOf (ctl) Is System.Windows.Forms.ToolStrip AndAlso Not TypeOf (ctl) Is System.Windows.Forms.MenuStrip Then
                            ctl.Enabled = False
                        End If
                    Next


            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode text in the status strip panel; if the strip is missing, the exception is
    ''' swallowed.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As QSSEnumerations.DATA_FORM_MODE)

        Try

            _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(datamode)

        Catch ex As Exception

        End Try


        ' Entering View clears Dirty, since nothing can be saved from that mode.
        If datamode = QSSEnumerations.DATA_FORM_MODE.QssFormMode_View Then Dirty = False

    End Sub

    Private Sub SetUpStatusStrips()

        ' The manager is built for this form and the current mode. Dirty and SetFormMode read
        ' their panels from it, so it must exist before either updates the display.
        Me._SSManager = New QSSStatusStripManager(Me)

        Me._SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, QSSEnumerations.QSSStatusStripMode.QssStatusStripMode_All, Me.Mode)

        Me.ssStatus.BringToFront()

        '---------------------------------------------
        'Setting up the form caption
        '---------------------------------------------

        Call CoreRoutines.SetupFormCaption(Me, _MyTitle, _
                                           QSSSystem.QSSNetBase.QSSClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "QSS/OASIS")
    End Sub

    Private Sub SetupIcons()
        Me.Icon = QSSGlobal.GetQSSIcon("icoQSSPERSONNEL24")
        'Icons
        Me.mnuSave.Image = QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = QSSGlobal.GetQSSIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = QSSGlobal.GetQSSIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = QSSGlobal.GetQSSIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = QSSGlobal.GetQSSIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F6]"
        Me.tsbNext.Image = QSSGlobal.GetQSSIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F5]"
        Me.tsbPrevious.Image = QSSGlobal.GetQSSIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = QSSGlobal.GetQSSIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = QSSGlobal.GetQSSIcon("icoPRINTSCREEN24").ToBitmap


    End Sub
    Friend Function CreateAuditInfo(ByVal strID As String,
                               ByVal strDate As Date,
                               ByVal strTime As Integer) As String

        Dim holdString As String = ""
        Try
            ' Joins the trimmed ID, the formatted date and the formatted time with "-". The time
            ' is padded to eight digits first, so 93015 becomes "00093015". Any exception leaves
            ' the result "".
            holdString = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, CChar("0")))

        Catch ex As Exception
        End Try

        Return holdString
    End Function
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try

    End Sub


    Public Function LoadLeaveGroup() As String

        Try
            Dim MySearchCall As New GlobalServerCalls.RecordCall

            ' Initialize Key RecordCall values
            _LeaveGroupRec = Nothing
            With MySearchCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear

                ' The key is the district plus the two-character leave-group code, looked up under
                ' the "LG  " master file.
                .MFKey = .District & Me.cboLeaveGroups.SelectedValue.ToString
                .MFID = "LG  "
                .RC_AdditionalData = ""


            End With
            ' Call Server
            Dim status As String
            '  /* get the record */
            status = GlobalServerCalls.CallForMasterfileRecord(MySearchCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)


            ' Status "03" means found and "04" not found. "04" and every other status show the
            ' same message and leave _LeaveGroupRec Nothing.
            Select Case status
                Case "03"
                    'REC_FOUND
                    Try
                        _LeaveGroupRec = Nothing
                        ' Only the first GetSize characters of the last server reply are parsed,
                        ' in the server's data format; a parse failure is ignored.
                        _LeaveGroupRec = _LeaveGroupRec.FromString _
                        (GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.PERPAY.M_ABT_LV_GROUP.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                    Catch ex As Exception

                    End Try

                Case "04"
                    'REC_NOT_FOUND
                    Call DisplayMessage("Server did not respond")

                Case Else
                    Call DisplayMessage("Server did not respond")

            End Select


            ' SetLG runs only when a record was read, so a missing leave group leaves the blank
            ' rows from LoadBlankGrid unchanged.
            If Not IsNothing(_LeaveGroupRec) Then
                SetLG()
            End If


        Catch ex As Exception

        End Try

        Return ""
    End Function


    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' Leave Groups module-wise and MF-wise changes
        Try

            Dim MySearchCall As New GlobalServerCalls.RecordCall

            ' Initialize Key RecordCall values
            _AbsenceIndices = Nothing
            With MySearchCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear
                ' The key is the district plus the code in the first cell of the main grid's
                ' current row. When that cell is Nothing, the sibling combo's trimmed code is
                ' used, with the district zero-padded to two.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = .District & EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = QSSSystem.QSSNetBase.QSSClass.UserDiNo.PadLeft(2, CChar("0")) & Trim(Me.cboSiblings.SelectedValue.ToString)
                End If
                ' The MFID comes from the master-file descriptor, so this form reads whatever
                ' master file it was opened for.
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With
            ' Leave Groups module-wise and MF-wise changes

            ' Call Server
            Dim status As String
            '  /* get the record */

            status = GlobalServerCalls.CallForMasterfileRecord(MySearchCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case status
                Case "03"
                    'REC_FOUND
                    Try
                        _AbsenceIndices = Nothing

                        ' Only the first GetSize characters of the reply are parsed. A parse
                        ' failure is reported and leaves _AbsenceIndices Nothing.
                        _AbsenceIndices = _AbsenceIndices.FromString _
                            (GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.PERPAY.M_ABT_INDICES.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                    Catch ex As Exception
                        Call DisplayMessage("Unable to read the absence indices: " & ex.Message)
                    End Try

                Case "04"
                    'REC_NOT_FOUND
                    Call DisplayMessage("Server did not respond")

                Case Else
                    Call DisplayMessage("Server did not respond")

            End Select


            ' Setdata runs only when a record parsed with its district set, so a not-found key
            ' leaves the grid as LoadBlankGrid and SetLG left it.
            If Not IsNothing(_AbsenceIndices.AbiDiNo) Then
                Setdata(Nothing)
            End If

        Catch ex As Exception

        End Try
        ' Runs after both success and failure, so toolbar state always follows the current mode
        ' and the main grid's position.
        EnableDisableFields()

    End Sub

    Public Function DoesRecordExist() As Boolean

        Try


            Dim MySearchCall As New GlobalServerCalls.RecordCall
            Dim MasterFileRecord As QSSSystem.Databases.PERPAY.M_ABT_INDICES

            MasterFileRecord = Nothing

            With MySearchCall


                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear

                ' Same key shape as Save: district, leave group padded to two, "-", absence
                ' reason.
                .MFKey = .District & Me.cboLeaveGroups.SelectedValue.ToString.PadRight(2, CChar(" ")) & "-" & cboAbsenceReasons.SelectedValue.ToString
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Call Server
            Dim status As String
            '  if in Add Mode, must check MF_STATUS
            status = GlobalServerCalls.CallForMasterfileRecord(MySearchCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)


            ' Only a found status leads to parsing; this is the only lookup that passes the extra
            ' True argument, marked above as the Add-mode status check.
            If status = "03" Then

                Try

                    MasterFileRecord = Nothing

                    MasterFileRecord = MasterFileRecord.FromString _
                    (GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.PERPAY.M_ABT_INDICES.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)

                Catch ex As Exception

                End Try

            End If


            ' True only when a record parsed with AbiDiNo set. Any exception counts as not
            ' existing, so Save then proceeds with the add.
            Return Not IsNothing(MasterFileRecord.AbiDiNo)

        Catch ex As Exception
            Return False
        End Try


    End Function

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Try
            Dim intIndex As Integer
            Dim holddata As String

            ' Binding the sibling combo fires its selection handler. The flag, cleared in Finally,
            ' keeps that from moving the main grid or reloading the form.
            _FormLoading = True
            _Siblings = New System.Data.DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", System.Type.GetType("System.String"))
                .Columns.Add("Description", System.Type.GetType("System.String"))




                For intIndex = 0 To UBound(pstrSibs)
                    holddata = pstrSibs(intIndex)
                    'Add to dropdown.
                    Dim dr As System.Data.DataRow
                    dr = .NewRow
                    ' Key and description are both the first 30 characters, right-trimmed. The key
                    ' can then match the trimmed code from the main grid that is selected below.
                    dr("Key") = RTrim(Mid(holddata, 1, 30))
                    dr("Description") = RTrim(Mid(holddata, 1, 30))
                    .Rows.Add(dr)
                Next
            End With


            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' If the grid has no current row or the code is not in the list, the exception
                    ' is ignored and the combo keeps the selection binding gave it.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch

                End Try
            End With


        Catch ex As Exception

        Finally
            _FormLoading = False

        End Try
    End Sub

    Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord


    End Sub
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            ' Both flags stay True while values are written, so combo and grid events neither
            ' reload the grid nor mark it dirty. The Finally block clears Dirty because the shown
            ' values equal the stored record.
            _FormLoading = True
            _DDLoading = True
            With _AbsenceIndices
                Select Case Mode
                    Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_Add

                    Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_Edit

                    Case QSSEnumerations.DATA_FORM_MODE.QssFormMode_View

                End Select

                ' Selecting values missing from a combo's list leaves that combo without a
                ' selection.
                Me.cboSequenceRule.SelectedValue = .AbiAddlIndFlag(0)
                Me.cboDockRate.SelectedValue = .AbiDockRateSource

                Dim X As Integer
                Dim Y As Integer

                For X = 0 To 9

                    ' AbiIndices holds two-digit 1-based row numbers packed at the front. "00"
                    ' converts to 0 and is skipped, while "05" checks grid row index 4.
                    If CInt(.AbiIndices(X)) > 0 Then
                        Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, CInt(.AbiIndices(X)) - 1).Value = True
                    End If

                    ' Reverse of Save's mapping: slots X*9 to X*9+8 fill row X's nine borrow
                    ' columns, and 0 is shown as blank.
                    For Y = X * 9 To X * 9 + 8
                        If .AbiAddlIndices(Y) <> 0 Then
                            Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value = .AbiAddlIndices(Y)
                        Else
                            Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value = ""
                        End If
                    Next

                Next

                ' The audit line shows who last changed the record and when, built by
                ' CreateAuditInfo.
                tslAudit.Text = CreateAuditInfo(.AbiAuditId, .AbiAuditDate, .AbiAuditTime)


            End With


            ' Cleared before SetGridDropDowns, which returns at once while the flag is set.
            _DDLoading = False
            SetGridDropDowns()
            ' Unchecked rows get locked borrow cells, matching what SetRowEnableDisable does when
            ' a user unchecks a row.
            For X = 0 To 9
                If Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value.ToString = "False" OrElse Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value.ToString = "" Then
                    For Y = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                        Me.qgrdLeaveBuckets.Rows.Item(X).Cells(Y).ReadOnly = True
                    Next
                End If

            Next

        Catch ex As Exception

        Finally
            ' Runs even on error, so a partly shown record is also treated as unchanged.
            Dirty = False
            _FormLoading = False

        End Try

    End Sub


    Private Function SetGridDropDowns() As String

        Dim X As Integer
        Dim Y As Integer

        ' Guards against re-entry: cell assignments below raise CellValueChanged, which returns
        ' while the flag is set.
        If _DDLoading Then Return ""
        _DDLoading = True
        For X = 0 To 9
            ' Only rows with a bucket name are processed; SetLG makes unnamed rows read-only.
            If Me.qgrdLeaveBuckets.Item(_GRD_LEAVE_BUCKET, X).Value.ToString <> "" Then
                For Y = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                    Dim str As String = Me.qgrdLeaveBuckets.Item(Y, X).Value.ToString
                    Dim dt As New System.Data.DataTable("holdtable")
                    Dim dr() As Data.DataRow


                    ' Each cell gets its own filtered copy of the value list. The row's own bucket
                    ' number is removed so a bucket cannot borrow from itself, and so is every
                    ' number chosen in the row's other borrow cells. For the third row with
                    ' buckets 1-5 named and cells "1", "4", "", the first cell offers "", 1, 2, 5
                    ' and the third offers "", 2, 5.
                    dt = _LeaveBucketsValue.Copy

                    dr = dt.Select("Value = '" & (X + 1).ToString & "'")
                    ' Assumes the row's own number and each chosen value are present in the list.
                    ' SetLG adds a number for every named bucket, and chosen values come from
                    ' these same lists.
                    dt.Rows.Remove(dr(0))

                    For X1 As Integer = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                        If X1 <> Y Then
                            If Me.qgrdLeaveBuckets.Item(X1, X).Value.ToString <> "" Then
                                dr = dt.Select("Value = '" & Me.qgrdLeaveBuckets.Item(X1, X).Value.ToString & "'")
                                dt.Rows.Remove(dr(0))

                            End If
                        End If
                    Next


                    With CType(Me.qgrdLeaveBuckets.Rows(X).Cells(Y), DataGridViewComboBoxCell)
                        .DataSource = dt
                        .DisplayMember = "Value"
                        .ValueMember = "Value"
                    End With

                    ' The saved text is written back after the new list is attached, so the cell
                    ' keeps its value even though its data source changed.
                    Me.qgrdLeaveBuckets.Item(Y, X).Value = str
                Next
            End If
        Next
        _DDLoading = False
        Return ""

    End Function

    ''' <summary>
    ''' Single-row version, used after a user edits one row, so only that row's nine lists are
    ''' rebuilt.
    ''' </summary>
    Private Function SetGridDropDowns(ByVal intRow As Integer) As String

        Dim X As Integer

        If _DDLoading Then Return ""
        ' Row index -1 is the header row, which has no cells to filter.
        If intRow < 0 Then Return ""
        ' Rows without a bucket name are read-only and get no filtered lists.
        If Me.qgrdLeaveBuckets.Item(_GRD_LEAVE_BUCKET, intRow).Value.ToString = "" Then Return ""
        _DDLoading = True
        For Y As Integer = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
            Dim str As String = Me.qgrdLeaveBuckets.Item(Y, intRow).Value.ToString
            Dim dt As New System.Data.DataTable("holdtable")
            Dim dr() As Data.DataRow
            Dim holddr() As Data.DataRow


            dt = _LeaveBucketsValue.Copy

            dr = dt.Select("Value = '" & (intRow + 1).ToString & "'")
            dt.Rows.Remove(dr(0))

            For X = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                If X <> Y Then
                    If Me.qgrdLeaveBuckets.Item(X, intRow).Value.ToString <> "" Then
                        Dim Hold As String = "Value = '" & Me.qgrdLeaveBuckets.Item(X, intRow).Value.ToString & "'"
                        holddr = dt.Select("Value = '" & Me.qgrdLeaveBuckets.Item(X, intRow).Value.ToString & "'")
                        dt.Rows.Remove(holddr(0))

                    End If
                End If
            Next


            With CType(Me.qgrdLeaveBuckets.Rows(intRow).Cells(Y), DataGridViewComboBoxCell)
                .DataSource = dt
                .DisplayMember = "Value"
                .ValueMember = "Value"
            End With

            Me.qgrdLeaveBuckets.Item(Y, intRow).Value = str

        Next
        _DDLoading = False
        Return ""

    End Function
    Public Function SetLG() As String
        Dim dr As Data.DataRow
        Try

            _FormLoading = True

            ' The value list is rebuilt from a blank entry plus each named bucket. Names only at
            ' positions 0, 1 and 3 give "", "1", "2", "4". Cell lists built afterwards by
            ' SetGridDropDowns use this table, while the column-level lists keep their BuildGrid
            ' copies.
            With _LeaveBucketsValue
                Try
                    .Rows.Clear()
                Catch ex As Exception

                End Try


                dr = .NewRow()
                dr!Value = ""
                .Rows.Add(dr)

            End With

            With _LeaveGroupRec
                Dim X As Integer
                For X = 0 To 9
                    Me.qgrdLeaveBuckets.Item(_GRD_LEAVE_BUCKET, X).Value = .LvgBucketName(X)
                    ' Unnamed rows become read-only, so nothing can be checked or chosen for a
                    ' bucket the leave group does not define.
                    If .LvgBucketName(X) = "" Then
                        Me.qgrdLeaveBuckets.Rows(X).ReadOnly = True

                    Else
                        Me.qgrdLeaveBuckets.Rows(X).ReadOnly = False
                        dr = _LeaveBucketsValue.NewRow()
                        dr!Value = (X + 1).ToString
                        _LeaveBucketsValue.Rows.Add(dr)

                    End If
                Next
            End With

        Catch ex As Exception

        Finally
            ' Loading a leave group counts as no change; callers such as
            ' cboLeaveGroups_SelectedValueChanged set Dirty afterwards when the user caused it.
            Dirty = False
            _FormLoading = False
        End Try

        Return ""
    End Function


    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        ' Added check within the normaladdbtn_click event so handling the timeout is unecessary.
        ' Leaving this handle incase further development is needed to allow
        ' for a timeout when using Search method.
        Try
            ' Detaches this routine from the server-timeout notification, then clears the shared
            ' processing flag; errors on removal are ignored.
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Catch

        End Try

        _IsProcessing = False

    End Sub

    Private Function GetCurrentCode() As String
        Dim holdstring As String = ""
        Dim X As Integer
        Dim Hold As String
        Dim ctlName As String
        Dim ctl As QSSTextBox

        ' Concatenates txtCode1 to txtCode5, where present among the direct children, each padded
        ' to four characters. Only txtCode1 holding "AB" gives "AB  ".
        For X = 1 To 5
            Hold = X.ToString
            ctlName = "txtCode" & Hold
            If Me.Controls.ContainsKey(ctlName) Then

                ctl = CType(Me.Controls(ctlName), QSSTextBox)
                holdstring += ctl.Text.PadRight(4, CChar(" "))


            End If

        Next

        Return holdstring
    End Function


    Private Sub qgrdLeaveBuckets_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdLeaveBuckets.CellValidated
        ' Reacts to the check box only after validation, when its value has been committed. The
        ' row's borrow cells are then locked or unlocked to match.
        If e.ColumnIndex = _GRD_CHECK_BOX Then
            SetRowEnableDisable(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    Private Sub qgrdLeaveBuckets_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdLeaveBuckets.CellValueChanged

        If _DDLoading Then Exit Sub
        Dirty = True

        ' A borrow change alters which numbers the row's other cells may offer, so that row's
        ' lists are rebuilt.
        If e.ColumnIndex >= _GRD_BORROW_FROM1 AndAlso e.ColumnIndex <= _GRD_BORROW_FROM9 Then
            SetGridDropDowns(e.RowIndex)
        End If


    End Sub

    Private Function SetRowEnableDisable(ByVal intCol As Integer, ByVal intRow As Integer) As String
        Dim X As Integer
        If intRow = -1 Then Return ""
        ' Set while the cells below are cleared, so each assignment neither marks the form dirty
        ' nor rebuilds lists.
        _DDLoading = True
        With Me.qgrdLeaveBuckets
            Dim str As String = Me.qgrdLeaveBuckets.Item(intCol, intRow).Value.ToString




            ' Checked: the bucket is affected, so its borrow cells become editable.
            If Me.qgrdLeaveBuckets.Item(intCol, intRow).Value.ToString = "True" Then

                For X = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                    .Rows.Item(intRow).Cells(X).ReadOnly = False

                Next

            Else
                ' Unchecked: borrow cells are locked and emptied. The flag is cleared first so
                ' SetGridDropDowns can restore the row's full lists, now that no values are taken.
                For X = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                    .Rows.Item(intRow).Cells(X).ReadOnly = True
                    Me.qgrdLeaveBuckets.Item(X, intRow).Value = ""

                Next
                _DDLoading = False
                SetGridDropDowns(intRow)

            End If
            ' Commits the current edit; the flag is reset on both paths.
            Me.qgrdLeaveBuckets.EndEdit()
            _DDLoading = False



        End With
        Return ""
    End Function
    Private Sub cboCopyFrom_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCopyFrom.SelectedValueChanged
        ' Ignores Nothing, the blank entry and "System.Data.DataRowView", which SelectedValue can
        ' report while the combo is being bound, so only a real reason code triggers a copy.
        If Not Me.cboCopyFrom.SelectedValue Is Nothing AndAlso Me.cboCopyFrom.SelectedValue.ToString <> "" AndAlso Me.cboCopyFrom.SelectedValue.ToString <> "System.Data.DataRowView" Then
            GetCopyFromValues()

        End If
    End Sub
    Public Function GetCopyFromValues() As String

        Try

            Dim MySearchCall As New GlobalServerCalls.RecordCall

            _AbsenceIndicesCopy = Nothing

            With MySearchCall
                .District = QSSSystem.QSSNetBase.QSSClass.UserDiNo
                .FY = QSSSystem.QSSNetBase.QSSClass.UserYear

                ' Same leave group as the form, other absence reason: the copy source must share
                ' the current bucket layout.
                .MFKey = .District & Me.cboLeaveGroups.SelectedValue.ToString.PadRight(2, CChar(" ")) & "-" & cboCopyFrom.SelectedValue.ToString
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With

            ' Call Server
            Dim status As String
            status = GlobalServerCalls.CallForMasterfileRecord(MySearchCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            Select Case status
                Case "03"
                    'REC_FOUND
                    Try

                        _AbsenceIndicesCopy = Nothing

                        _AbsenceIndicesCopy = _AbsenceIndicesCopy.FromString _
                            (GlobalServerCalls._LastMFRecord.Substring(0, QSSSystem.Databases.PERPAY.M_ABT_INDICES.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)


                    Catch ex As Exception

                    End Try

                Case "04"
                    'REC_NOT_FOUND
                    Call DisplayMessage("Server did not respond")

                Case Else
                    Call DisplayMessage("Server did not respond")

            End Select
            ' When no record was found, the combo is reset to blank and the routine returns
            ' without marking the form dirty. The reset fires the handler again with "", which it
            ' ignores.
            If Not IsNothing(_AbsenceIndicesCopy.AbiDiNo) Then
                SetdataCopy()
            Else
                Me.cboCopyFrom.SelectedValue = ""
                Return ""
            End If



        Catch ex As Exception

        End Try

        ' Copied values are not yet saved, so the form is marked dirty and needs Save to keep
        ' them.
        EnableDisableFields()
        Dirty = True
        Return ""
    End Function
    Private Function SetdataCopy() As String
        Try
            _FormLoading = True
            _DDLoading = True

            With _AbsenceIndicesCopy
                Dim X As Integer
                Dim Y As Integer

                ' Unlike Setdata, which follows LoadBlankGrid, this writes over a grid that may
                ' already show a record, so all check boxes are cleared first. Every row's borrow
                ' cells are overwritten by the loop below.
                For X = 0 To 9
                    Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value = False
                Next

                For X = 0 To 9

                    If CInt(.AbiIndices(X)) > 0 Then
                        Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, CInt(.AbiIndices(X)) - 1).Value = True
                    End If

                    ' Sequence rule and dock rate are taken from the source record along with the
                    ' rows; they are set on each pass with the same values.
                    Me.cboSequenceRule.SelectedValue = .AbiAddlIndFlag(0)
                    Me.cboDockRate.SelectedValue = .AbiDockRateSource

                    For Y = X * 9 To X * 9 + 8
                        If .AbiAddlIndices(Y) <> 0 Then
                            Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value = .AbiAddlIndices(Y)
                        Else
                            Me.qgrdLeaveBuckets.Item(Y - X * 9 + _GRD_BORROW_FROM1, X).Value = ""
                        End If
                    Next

                Next


            End With


            _DDLoading = False


            SetGridDropDowns()
            For X = 0 To 9

                If Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value.ToString = "False" OrElse Me.qgrdLeaveBuckets.Item(_GRD_CHECK_BOX, X).Value.ToString = "" Then
                    For Y = _GRD_BORROW_FROM1 To _GRD_BORROW_FROM9
                        Me.qgrdLeaveBuckets.Rows.Item(X).Cells(Y).ReadOnly = True
                    Next
                End If

            Next


        Catch ex As Exception

        Finally
            ' The copied values now on the grid are unsaved, so this ends dirty, unlike Setdata.
            Dirty = True
            _FormLoading = False

        End Try
        Return ""

    End Function


    Private Sub cboLeaveGroups_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLeaveGroups.SelectedValueChanged
        If _FormLoading Then Exit Sub


        ' A new leave group has different buckets, so the grid is blanked and refilled with that
        ' group's names, dropping checks and borrow values. This also runs when code sets the
        ' combo while _FormLoading is False, such as SetDropDowns during Load.
        LoadBlankGrid()
        LoadLeaveGroup()
        Dirty = True


    End Sub

    Private Sub cboSequenceRule_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    cboSequenceRule.SelectedValueChanged, cboDockRate.SelectedValueChanged
        ' Handles both combos. It also fires when Setdata or SetdataCopy select values, and their
        ' Finally blocks then set Dirty to the intended state.
        Dirty = True
    End Sub
End Class
