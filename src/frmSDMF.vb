' Windows form that edits one complicated masterfile record made up of to thirty code, name and
' ref entries, shown as a ten-row grid with three Code/Name/Ref column groups. On load it builds a
' nine-column DataTable with ten blank rows and binds the grid to it. It then sets up the status
' strips and icons, fetches the record from the server, cuts the reply into three fixed-size
' segments of ten entries each, and writes them into the grid row by row. Saving, except for
' delete, first runs VerifyData, which checks each filled code and packs the entries into shared
' arrays. SaveData then rebuilds the three segments from those arrays and sends them as an add,
' update or delete. The current mode decides which toolbar and menu commands stay enabled and
' whether unsaved-change prompts appear; a dirty flag tracks unsaved edits.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY

Partial Public Class frmSDMF
    Implements _IComplicatedMasterFile
    '-------------------------------------------------------------------------------
    '   frmSDMF - designed to handle complicated masterfile records. This 
    '   form contains controls with the same, relative placement & name that are
    '           used by the complicated masterfile maintenance (system routine), so it
    '           can appear like that form.
    '-------------------------------------------------------------------------------
    Private WithEvents _selectform As frmMasterFileSelect
    ''' <summary>
    ''' The master file definition this form edits. Its SecurityID is the record ID sent on every
    ''' fetch and save, so it must be assigned before the form loads.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Current data mode. Add, Update and Query change which commands EnableDisableFields leaves
    ''' on, whether closing and navigation prompt about unsaved edits, and whether Dirty can become
    ''' True. SaveData may switch Add to Update when the record already exists.
    ''' </summary>
    Private _Mode As TELTANOREnumerations.DATA_FORM_MODE

    '*****************************************************************************************
    ' Class specific
    '*****************************************************************************************
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared across all instances of this form; HandleTimeout clears it.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False
    Private _InitialRow As Integer
    ''' <summary>
    ''' Holds the three segment records of the masterfile entry, ten entries each. The array has
    ''' four slots, but only indexes 0 to 2 are filled, read or sent.
    ''' </summary>
    Private _StaDeds(3) As M_STA_DEDUCTIONS
    Private _LastVerifyError As String = ""
    Dim booPayScheduleEntered As Boolean = False
    Dim booDefPayScheduleEntered As Boolean = False
    ''' <summary>
    ''' Packed buffers filled by VerifyData and read by SaveData, so VerifyData must run before
    ''' SaveData builds a record. Index k holds the k-th non-blank code found scanning the grid row
    ''' by row and, within a row, group by group from left to right. The 31 slots cover the 30 grid
    ''' cells.
    ''' </summary>
    Dim strCodes(30), strDesc(30), strRef(30) As String
    ''' <summary>
    ''' Backing table for the grid: nine string columns named by the _GRD_*_NAME constants and ten
    ''' rows. That gives 30 entry slots, matching three records of ten entries.
    ''' </summary>
    Private _StaDedCodes As New DataTable("_StaDedCodes")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' True only while tsbDelete_Click runs SaveData. It makes SaveData skip verification and send
    ''' a delete instead of an add or update.
    ''' </summary>
    Private _boofromDelete As Boolean = False

    ''' <summary>
    ''' Grid column indexes. Group g (0 to 2) uses column g*3 for Code, g*3+1 for Name and g*3+2 for
    ''' Ref. VerifyData and Setdata find cells with that arithmetic, so the columns must stay in
    ''' this order.
    ''' </summary>
    Private Const _GRD_CODE1 As Integer = 0
    Private Const _GRD_NAME1 As Integer = 1
    Private Const _GRD_REF1 As Integer = 2
    Private Const _GRD_CODE2 As Integer = 3
    Private Const _GRD_NAME2 As Integer = 4
    Private Const _GRD_REF2 As Integer = 5
    Private Const _GRD_CODE3 As Integer = 6
    Private Const _GRD_NAME3 As Integer = 7
    Private Const _GRD_REF3 As Integer = 8
    ''' <summary>
    ''' Each constant names both a grid column and the DataTable column bound to it through
    ''' DataPropertyName in BuildGrid.
    ''' </summary>
    Private Const _GRD_CODE1_NAME As String = "Code1"
    Private Const _GRD_NAME1_NAME As String = "Name1"
    Private Const _GRD_REF1_NAME As String = "Ref1"
    Private Const _GRD_CODE2_NAME As String = "Code2"
    Private Const _GRD_NAME2_NAME As String = "Name2"
    Private Const _GRD_REF2_NAME As String = "Ref2"
    Private Const _GRD_CODE3_NAME As String = "Code3"
    Private Const _GRD_NAME3_NAME As String = "Name3"
    Private Const _GRD_REF3_NAME As String = "Ref3"
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get

        Set(ByVal Value As Boolean)
            ' _Dirty is assigned before the status strip is touched, so a failure updating the
            ' marker is swallowed and the new value still stands.
            Try
                ' In Query mode the flag is forced to False, so a read-only view never reports
                ' unsaved changes.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Query Then Value = False
                _Dirty = Value
                ' The marker panel exists only after SetUpStatusStrips has created _SSManager;
                ' before that, only the field changes.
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
    Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value

            ' The title becomes the trimmed description followed by the trimmed ID in parentheses;
            ' for example, "ABC " and "X1" give "ABC (X1)". When SecurityID is Nothing the title
            ' is left unchanged. Value itself must not be Nothing, since SecurityID is read from
            ' it.
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & _
                        Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            ' Setting Mode does not call EnableDisableFields or SetFormMode, so the command state
            ' and status panel are refreshed only where those are called.
            _Mode = Value
        End Set
    End Property
    Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property
    Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property
    ''' <summary>
    ''' Prompts only in Add or Update mode with unsaved edits, and answering No cancels the close.
    ''' Grid and form settings are saved even when the close is cancelled.
    ''' </summary>
    Private Sub frmSDMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Order matters here. The table needs its columns before LoadBlankGrid adds rows, and the grid
    ''' binds to the filled table. The status strip must exist before Dirty can show its marker. The
    ''' record is fetched after the grid is bound because Setdata writes straight into the grid
    ''' cells.
    ''' </summary>
    Private Sub frmSDMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BuildDT()
        LoadBlankGrid()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        GetComplicatedMasterFileRecord()
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Adds the nine editable text columns in index order, so each column's position equals its
    ''' _GRD_ constant, then binds them by name to _StaDedCodes. AutoGenerateColumns is off, so the
    ''' bound table adds no columns of its own. Always returns an empty string.
    ''' </summary>
    Private Function BuildGrid() As String
        With qgrdStatDeds
            .Columns.Clear()
            .AutoGenerateColumns = False
            With .GlobalMoneyTextBox
                .DisplayZeroWhenEmpty = False
                .DisplayDollarSign = True
                .DisplayCommas = True
                .MoneyPrecision = 4
                .GridReturnUnformatted = False
                .UnformattedLength = 15
                .AllowNegativeNumbers = False
            End With

            Dim tcDropDown As New DataGridViewComboBoxColumn()

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_CODE1).Name = _GRD_CODE1_NAME
            .Columns(_GRD_CODE1).HeaderText = "Code"
            .Columns(_GRD_CODE1).ReadOnly = False
            .Columns(_GRD_CODE1).Visible = True
            .Columns(_GRD_CODE1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_CODE1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CODE1).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_NAME1).Name = _GRD_NAME1_NAME
            .Columns(_GRD_NAME1).HeaderText = "Name"
            .Columns(_GRD_NAME1).ReadOnly = False
            .Columns(_GRD_NAME1).Visible = True
            .Columns(_GRD_NAME1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_NAME1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_NAME1).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_REF1).Name = _GRD_REF1_NAME
            .Columns(_GRD_REF1).HeaderText = "Ref"
            .Columns(_GRD_REF1).ReadOnly = False
            .Columns(_GRD_REF1).Visible = True
            .Columns(_GRD_REF1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_REF1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_REF1).Width = 50
            ' The wider divider after the Ref columns of the first two groups visually separates
            ' the three Code/Name/Ref groups.
            .Columns(_GRD_REF1).DividerWidth = 10

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_CODE2).Name = _GRD_CODE2_NAME
            .Columns(_GRD_CODE2).HeaderText = "Code"
            .Columns(_GRD_CODE2).ReadOnly = False
            .Columns(_GRD_CODE2).Visible = True
            .Columns(_GRD_CODE2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_CODE2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CODE2).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_NAME2).Name = _GRD_NAME2_NAME
            .Columns(_GRD_NAME2).HeaderText = "Name"
            .Columns(_GRD_NAME2).ReadOnly = False
            .Columns(_GRD_NAME2).Visible = True
            .Columns(_GRD_NAME2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_NAME2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_NAME2).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_REF2).Name = _GRD_REF2_NAME
            .Columns(_GRD_REF2).HeaderText = "Ref"
            .Columns(_GRD_REF2).ReadOnly = False
            .Columns(_GRD_REF2).Visible = True
            .Columns(_GRD_REF2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_REF2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_REF2).Width = 50
            .Columns(_GRD_REF2).DividerWidth = 10

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_CODE3).Name = _GRD_CODE3_NAME
            .Columns(_GRD_CODE3).HeaderText = "Code"
            .Columns(_GRD_CODE3).ReadOnly = False
            .Columns(_GRD_CODE3).Visible = True
            .Columns(_GRD_CODE3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_CODE3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_CODE3).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_NAME3).Name = _GRD_NAME3_NAME
            .Columns(_GRD_NAME3).HeaderText = "Name"
            .Columns(_GRD_NAME3).ReadOnly = False
            .Columns(_GRD_NAME3).Visible = True
            .Columns(_GRD_NAME3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_NAME3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_NAME3).Width = 150

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_REF3).Name = _GRD_REF3_NAME
            .Columns(_GRD_REF3).HeaderText = "Ref"
            .Columns(_GRD_REF3).ReadOnly = False
            .Columns(_GRD_REF3).Visible = True
            .Columns(_GRD_REF3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_REF3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_REF3).Width = 50

            .DataSource = _StaDedCodes

            .Columns(_GRD_CODE1_NAME).DataPropertyName = _GRD_CODE1_NAME
            .Columns(_GRD_NAME1_NAME).DataPropertyName = _GRD_NAME1_NAME
            .Columns(_GRD_REF1_NAME).DataPropertyName = _GRD_REF1_NAME

            .Columns(_GRD_CODE2_NAME).DataPropertyName = _GRD_CODE2_NAME
            .Columns(_GRD_NAME2_NAME).DataPropertyName = _GRD_NAME2_NAME
            .Columns(_GRD_REF2_NAME).DataPropertyName = _GRD_REF2_NAME

            .Columns(_GRD_CODE3_NAME).DataPropertyName = _GRD_CODE3_NAME
            .Columns(_GRD_NAME3_NAME).DataPropertyName = _GRD_NAME3_NAME
            .Columns(_GRD_REF3_NAME).DataPropertyName = _GRD_REF3_NAME
            ' Restores the saved layout under the same key SaveSettings writes. It runs after the
            ' columns exist so the layout has columns to apply to.
            SaveCustomSettings.LoadGridSettings(qgrdStatDeds, True, True, False, "qgrdStatDedCodes")
        End With
        Return ""
    End Function
    ''' <summary>
    ''' Resets the table to ten empty rows, which is exactly the 30 cells that three records of ten
    ''' entries fill. AcceptChanges marks the new rows as unchanged.
    ''' </summary>
    Private Sub LoadBlankGrid()
        Try
            _StaDedCodes.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim tmprow As DataRow
        Dim index As Integer
        For index = 0 To 9
            tmprow = _StaDedCodes.NewRow
            _StaDedCodes.Rows.Add(tmprow)
        Next
        _StaDedCodes.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Adds the nine columns by name; DataColumnCollection.Add with only a name creates a String
    ''' column. Adding the same names again throws, so this runs once per form, from Load.
    ''' </summary>
    Private Function BuildDT() As String

        With _StaDedCodes
            .Columns.Add(_GRD_CODE1_NAME)
            .Columns.Add(_GRD_NAME1_NAME)
            .Columns.Add(_GRD_REF1_NAME)

            .Columns.Add(_GRD_CODE2_NAME)
            .Columns.Add(_GRD_NAME2_NAME)
            .Columns.Add(_GRD_REF2_NAME)

            .Columns.Add(_GRD_CODE3_NAME)
            .Columns.Add(_GRD_NAME3_NAME)
            .Columns.Add(_GRD_REF3_NAME)
        End With
        Return ""
    End Function
    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' The wait cursor doubles as a re-entry guard: a second click while a command is running
        ' returns at once. Each click handler here uses the same check.
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exit Try still runs Finally, so the cursor is restored even when Query mode skips
            ' the save.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Query Then Exit Try
            ' Clears any earlier status message, so only the result of this save or a verification
            ' message shows.
            DisplayMessage("")
            SaveData()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Close raises FormClosing, which may cancel the close and which saves the settings.
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Call ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation first; Cancel leaves before the cursor changes.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            If MessageBox.Show("Are you sure you want to delete this record?", _
                   TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OKCancel, _
                   MessageBoxIcon.Question) = DialogResult.Cancel Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' SaveData catches its own exceptions, so the flag is reset after it returns.
            _boofromDelete = True
            SaveData()
            _boofromDelete = False
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' First, Previous, Next and Last share one pattern. In Add or Update mode they first confirm
    ''' abandoning edits. They set _FormLoading while _mainForm moves to a row, and reload the grid
    ''' when the returned value is not blank. _FormLoading is cleared in Finally even if the move
    ''' fails.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        Dim holdValue As String
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Try
                End If
            End If
            _FormLoading = True
            holdValue = _mainForm.GoToFirstRow(1)
            ' A blank value leaves the grid as it was.
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        Dim holdValue As String
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Try
                End If
            End If
            _FormLoading = True
            holdValue = _mainForm.GoToPreviousRow(1)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        Dim holdValue As String
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Try
                End If
            End If
            _FormLoading = True


            holdValue = _mainForm.GoToNextRow(1)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        Dim holdValue As String
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update Then
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    Exit Try
                End If
            End If
            _FormLoading = True
            holdValue = _mainForm.GoToLastRow(1)
            If holdValue.Trim <> "" Then
                SetDropDowns(holdValue)
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    Private Sub tsbPrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Me.Cursor Is Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The argument is not used. The grid is blanked, then the record is fetched again for the
    ''' current master file and written back in. Always returns an empty string.
    ''' </summary>
    Private Function SetDropDowns(ByVal holdValue As String) As String
        LoadBlankGrid()
        GetComplicatedMasterFileRecord()
        Return ""
    End Function
    ''' <summary>
    ''' Saving and loading both use the grid key "qgrdStatDedCodes". Errors are ignored, so settings
    ''' never block closing.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            SaveCustomSettings.SaveGridSettings(Me.qgrdStatDeds, True, True, True, "qgrdStatDedCodes")
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception

        End Try

    End Sub
    Private Sub LoadSettings()
        Try
            SaveCustomSettings.LoadFormSettings(Me, 800, 500, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True on a completed save. Returns False in Query mode, when verification fails, when
    ''' the server save fails, or on any exception. The return type is Object, but only Booleans are
    ''' returned.
    ''' </summary>
    Private Function SaveData() As Object Implements _IComplicatedMasterFile.Save
        Try
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Query Then Return False

            ' Delete skips VerifyData. The record sent is then built from whatever strCodes,
            ' strDesc and strRef held after the last verification, or from blank entries if none
            ' has run.
            If Not _boofromDelete Then
                If Not VerifyData() Then
                    Return False
                End If
            End If
            ' An Add for a record that already exists on the server becomes an Update, and the
            ' mode stays Update afterwards.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add Then

                If DoesRecordExist("") Then
                    Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Update
                End If
            End If

            ' Rebuilds all three records from the packed buffers: entry i of record r takes packed
            ' index r*10+i. For example, the twelfth non-blank code (packed index 11) becomes
            ' record 1, entry 1. A Nothing slot becomes an empty code and name with ref 0.
            ReDim _StaDeds(3)
            Dim strData As String = ""
            Dim index As Integer
            Dim intTemp As Integer
            For index = 0 To 2
                With _StaDeds(index)
                    ' Sequence numbers are 1-based and zero-padded to four characters: "0001",
                    ' "0002", "0003".
                    .MsdSeqNo = (index + 1).ToString.PadLeft(4, "0"c)
                    ' Each array gets eleven slots (0 to 10); the loop below fills 0 to 9.
                    ReDim .MsdStaDedCode(10)
                    ReDim .MsdStaDedName(10)
                    ReDim .MsdStaDedRefNo(10)
                    For intTemp = 0 To 9
                        If strCodes((index) * 10 + intTemp) IsNot Nothing Then
                            ' Codes are stored in upper case, matching the case-insensitive
                            ' duplicate check; names are stored as typed.
                            .MsdStaDedCode(intTemp) = strCodes((index) * 10 + intTemp).ToUpper
                            .MsdStaDedName(intTemp) = strDesc((index) * 10 + intTemp)
                            ' The ref goes through CInt, so it must be numeric, and the padding
                            ' does not change its value. VerifyData rejects a non-numeric ref
                            ' with a message before this point.
                            .MsdStaDedRefNo(intTemp) = CInt(strRef((index) * 10 + intTemp).PadLeft(4, "0"c))

                        Else
                            .MsdStaDedCode(intTemp) = ""
                            .MsdStaDedName(intTemp) = ""
                            .MsdStaDedRefNo(intTemp) = 0

                        End If
                    Next
                    ' The three serialised records are joined in order into one string, in the
                    ' server's data format.
                    strData = strData & _StaDeds(index).AsString(_MySocketProxy.ServerDataType)
                End With
            Next index

            ' Delete overrides the Add or Update choice.
            Dim lngMFOption As GlobalServerCalls.MFOption
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add Then
                lngMFOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                lngMFOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If
            If _boofromDelete Then
                lngMFOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
            End If
            Dim cstruct As New ComplexMasterFileData
            ' The key fields are padded to fixed widths. The ID is padded on the right with spaces
            ' to four characters; district and year are padded on the left with zeros to two, so
            ' district "5" becomes "05".
            cstruct.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
            cstruct.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            cstruct.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
            cstruct.code = ""
            cstruct.MFKey = ""
            cstruct.mstrRecordToSave = strData

            ' On a failed save this method sets no message of its own and leaves the dirty flag as
            ' it was.
            If Not cstruct.SaveRecord(lngMFOption, MasterFile, Me) Then
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The message follows the mode after any Add-to-Update switch, so an Add of an
            ' existing record reports "Update complete."
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.v_Add Then
                Call DisplayMessage("Add complete.")
            Else
                If _boofromDelete Then
                    Call DisplayMessage("Delete complete.")
                Else
                    Call DisplayMessage("Update complete.")
                End If

            End If
            ' Clearing Dirty after success is what stops the close and navigation prompts.
            Dirty = False
            Me.Cursor = Cursors.Default
            Return True

        Catch ex As Exception
            ' Any exception shows a generic failure message and returns False.
            Call DisplayMessage("The record was not saved.")
            Me.Cursor = Cursors.Default
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns True when every filled Code cell has a Name and a numeric Ref and no code repeats.
    ''' On the first failure it shows a message, moves to the offending cell and returns False. As a
    ''' side effect it fills strCodes, strDesc and strRef for SaveData. The msg argument is never
    ''' set.
    ''' </summary>
    Private Function VerifyData(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

        ' Commits pending edits in child controls so the cell values read below are current.
        Me.ValidateChildren()
        Try
            Dim index As Integer
            Dim intIndex2 As Integer
            Dim inArrayIndex As Integer = 0
            Dim intCellRow(30), intCellCol(30) As Integer
            ReDim strCodes(30)
            ReDim strDesc(30)
            ReDim strRef(30)
            ' Scans row by row and, within a row, group by group from left to right. For example,
            ' row 4, group 2 reads Code from column 6, Name from 7 and Ref from 8.
            For index = 0 To 9
                For intIndex2 = 0 To 2

                    With qgrdStatDeds
                        ' A row group with an empty Code is skipped whatever its Name or Ref hold.
                        ' The Code text is compared untrimmed, while Name and Ref are trimmed
                        ' before their checks. Blank table cells hold DBNull, whose ToString gives
                        ' an empty string.
                        If .Item((intIndex2 * 3), index).Value.ToString <> "" Then
                            If Trim(.Item(intIndex2 * 3 + 1, index).Value.ToString) = "" Then
                                DisplayMessage("Name is required")
                                qgrdStatDeds.CurrentCell = .Item(intIndex2 * 3 + 1, index)
                                Return False
                            End If
                            If Trim(.Item(intIndex2 * 3 + 2, index).Value.ToString) = "" Then
                                DisplayMessage("Ref is required")
                                qgrdStatDeds.CurrentCell = .Item(intIndex2 * 3 + 2, index)
                                Return False
                            End If
                            If Not IsNumeric(Trim(.Item(intIndex2 * 3 + 2, index).Value.ToString)) Then
                                DisplayMessage("Ref must be numeric")
                                qgrdStatDeds.CurrentCell = .Item(intIndex2 * 3 + 2, index)
                                Return False
                            End If
                            ' Non-blank entries are packed with no gaps, and each one's grid row
                            ' and Code column are recorded. For example, codes only in row 0 group
                            ' 0 and row 1 group 2 go to slots 0 and 1. After saving and reloading,
                            ' they appear in row 0, groups 0 and 1.
                            strCodes(inArrayIndex) = .Item(intIndex2 * 3, index).Value.ToString
                            strDesc(inArrayIndex) = .Item(intIndex2 * 3 + 1, index).Value.ToString
                            strRef(inArrayIndex) = .Item(intIndex2 * 3 + 2, index).Value.ToString
                            intCellRow(inArrayIndex) = index
                            intCellCol(inArrayIndex) = intIndex2 * 3
                            inArrayIndex = inArrayIndex + 1
                        End If
                    End With
                Next

            Next
            Dim intNext As Integer
            ' Compares each non-blank code with every later one, 0 to 29. Both codes are
            ' trimmed and compared in upper case, the way SaveData stores them.
            For index = 0 To 28
                For intNext = index + 1 To 29
                    If Trim(strCodes(index)) <> "" Then
                        ' For example, "ab" in row 0 group 0 and "AB " in row 2 group 1 match
                        ' after trimming and upper-casing. The later one is reported, and the
                        ' cursor moves to row 2, column 3.
                        If UCase(Trim(strCodes(index))) = UCase(Trim(strCodes(intNext))) Then
                            DisplayMessage("Duplicate codes are not allowed")
                            Dim intRow As Integer
                            Dim intColumn As Integer
                            ' Maps the packed index back to the grid cell it was read from, using
                            ' the row and Code column recorded while packing.
                            intRow = intCellRow(intNext)
                            intColumn = intCellCol(intNext)
                            Me.qgrdStatDeds.GotoCell(intRow, intColumn, True)
                            Return False
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' An exception fails verification without setting a message.
            Return False
        End Try
        Return True
    End Function

    '*****************************************************************************************
    ' Class specific routine(s)
    '*****************************************************************************************
    Private Sub ClearScreen()
        Try
            Dim ctlTemp As Control
            ' Only direct children of the form are visited. The grid is none of the three types,
            ' so it is blanked after the loop.
            For Each ctlTemp In Me.Controls
                Select Case TypeName(ctlTemp)
                    Case "TELTANORTextBox"

                        With CType(ctlTemp, TELTANORTextBox)
                            ' The FY text box keeps its value.
                            If ctlTemp.Name = "txtFY" Then Continue For
                            .Text = ""
                        End With

                    Case "TELTANORComboBox"

                        With CType(ctlTemp, TELTANORComboBox)
                            ' Each combo box is tried with "", then " ", then "0", stopping at the
                            ' first value that leaves SelectedValue set. Failed assignments are
                            ' ignored, so a list that takes none of them ends with SelectedValue
                            ' Nothing.
                            Try
                                .SelectedValue = ""
                            Catch ex As Exception

                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception

                                End Try
                                If .SelectedValue Is Nothing Then
                                    Try
                                        .SelectedValue = "0"
                                    Catch ex As Exception

                                    End Try
                                End If

                            End If
                        End With

                    Case "TELTANORCheckBox"

                        With CType(ctlTemp, TELTANORCheckBox)
                            .Checked = False
                        End With

                End Select
            Next
            ' Clearing does not change Dirty.
            LoadBlankGrid()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets command state from the mode. Apart from Clear in Add mode and the grid, it only
    ''' disables controls, so a later call after a mode change does not re-enable what an earlier
    ''' call turned off. Record navigation is disabled in all three modes. In Query mode the grid
    ''' stays enabled but is not editable.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case TELTANOREnumerations.DATA_FORM_MODE.v_Add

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
                    qgrdStatDeds.Enabled = True
                    qgrdStatDeds.Editable = True
                Case TELTANOREnumerations.DATA_FORM_MODE.v_Update

                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    qgrdStatDeds.Enabled = True
                    qgrdStatDeds.Editable = True
                Case TELTANOREnumerations.DATA_FORM_MODE.v_Query
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    qgrdStatDeds.Enabled = True
                    qgrdStatDeds.Editable = False
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the mode's text in the status strip's mode panel, ignoring errors, and clears Dirty
    ''' when the new mode is Query.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As TELTANOREnumerations.DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try
        If datamode = TELTANOREnumerations.DATA_FORM_MODE.v_Query Then
            Dirty = False
        End If

    End Sub
    ''' <summary>
    ''' Creates the status strip manager that Dirty and SetFormMode write to. It sets the caption
    ''' from _MyTitle and the user's district number and name, so MasterFile must be assigned before
    ''' Load for the caption to carry the title.
    ''' </summary>
    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, _
                                     True, True, True, True, _
                                     TELTANOREnumerations.TELTANORStatusStripMode.v_StandardOpening, Mode)

        Me.ssStatus.BringToFront()
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Loads the form and command icons and sets tooltips naming the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F6]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F5]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub
    ''' <summary>
    ''' Builds "ID-date-time" from the trimmed ID, the date through getMMDDYYYYDateFromDate, and the
    ''' time padded to eight digits before GetTimeFormatted. For example, time 93015 first becomes
    ''' "00093015". Returns an empty string if any step throws.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strAudit As String = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception

        End Try
        Return strAudit
    End Function
    ''' <summary>
    ''' Writes to the status label; does nothing if the label is missing, and ignores errors.
    ''' </summary>
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Try
            tslStatus.Text = pstrMessage

        Catch ex As Exception

        End Try
    End Sub
    '*****************************************************************************************
    ' Class specific routine(s)
    '*****************************************************************************************
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim cRC As New GlobalServerCalls.RecordCall
            ' Reset first, so a failed or empty fetch leaves no old record behind and Setdata is
            ' skipped below.
            ReDim _StaDeds(3)

            With cRC
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = ""
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' Reply "03" carries the record; "04" and every other reply show the same message. The
            ' record string is cut into three consecutive slices of the segment size S, with slice
            ' i starting at i*S. For example, if S were 100, the second record would be characters
            ' 100 to 199. A parse error stops the remaining slices and is ignored.
            Select Case GlobalServerCalls.CallForMasterfileRecord(cRC, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
                Case "03"

                    Try
                        Dim intIndex As Integer
                        For intIndex = 0 To 2
                            _StaDeds(intIndex) = _StaDeds(intIndex).FromString(GlobalServerCalls._LastMFRecord.Substring(intIndex * M_STA_DEDUCTIONS.GetSize(_MySocketProxy.ServerDataType), M_STA_DEDUCTIONS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                        Next

                    Catch ex As Exception
                    End Try
                Case "04"

                    Call DisplayMessage("Server did not respond")
                Case Else

                    Call DisplayMessage("Server did not respond")
            End Select
            ' The grid is written only when the first record has a sequence number; otherwise it
            ' is left as it is.
            If Not IsNothing(_StaDeds(0).MsdSeqNo) Then
                Setdata(Nothing)
            End If

        Catch ex As Exception
        End Try
        ' Reapplied after every fetch attempt, even a failed one.
        EnableDisableFields()
    End Sub
    Public Function BuildFieldData(ByVal strData As String) As String
        Dim intIndex As Integer
        Dim strTemp() As String
        strTemp = SplitStringIntoFixedSizeStringArray(strData, 68)
        For intIndex = LBound(strTemp) To UBound(strTemp)

        Next

        Return ""
    End Function
    ''' <summary>
    ''' Asks the server for the record with the given key. It counts as existing when a reply "03"
    ''' parses into M_PAY_NAME with a Yr value that is not Nothing. Any exception gives False.
    ''' SaveData passes an empty key.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim cRC As New GlobalServerCalls.RecordCall
            Dim _LastStaDeds As New M_PAY_NAME

            With cRC
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            Select Case GlobalServerCalls.CallForMasterfileRecord(cRC, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
                Case "03"
                    Try
                        _LastStaDeds = New M_PAY_NAME
                        _LastStaDeds = _LastStaDeds.FromString(GlobalServerCalls._LastMFRecord.Substring(0, M_PAY_NAME.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select
            If Not IsNothing(_LastStaDeds.Yr) Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
    End Sub
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
    End Sub
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        ' 	Function Name:	setData - transfer data from the _StaDeds() array into the grid

        Try
            ' _FormLoading and _DDLoading are raised while cells are written. pvarData is not
            ' used.
            _FormLoading = True
            _DDLoading = True

            Dim index As Integer
            Dim inArrayindex As Integer
            Dim intArray2 As Integer
            inArrayindex = 0
            intArray2 = 0
            With _StaDeds(0)
                ' The audit label is taken from the first record only.
                tslAudit.Text = CreateAuditInfo(.MsdAuditId, .MsdAuditDate, .MsdAuditTime)
            End With
            ' Entry k of record r goes to overall slot n = r*10+k, shown at row n\3 in group n mod
            ' 3. inArrayindex counts groups and wraps every three, moving intArray2 down a row,
            ' and neither counter resets between records. For example, record 1, entry 2 is slot
            ' 12: row 4, group 0, columns 0 to 2. Slot 29 lands in row 9, group 2, the last cell.
            For index = 0 To 2
                With _StaDeds(index)
                    ' Stops at the first record with no sequence number; the later cells stay as
                    ' they were.
                    If .MsdSeqNo Is Nothing OrElse .MsdSeqNo = "" Then Exit For
                    Dim intTemp As Integer
                    For intTemp = 0 To 9

                        qgrdStatDeds.Item(inArrayindex * 3, intArray2).Value = .MsdStaDedCode(intTemp)
                        qgrdStatDeds.Item(inArrayindex * 3 + 1, intArray2).Value = .MsdStaDedName(intTemp)
                        If .MsdStaDedCode(intTemp) = "" Then
                            qgrdStatDeds.Item(inArrayindex * 3 + 2, intArray2).Value = ""
                        Else
                            ' Refs are shown four digits wide, so 12 appears as "0012". A blank
                            ' code gets a blank ref rather than "0000".
                            qgrdStatDeds.Item(inArrayindex * 3 + 2, intArray2).Value = .MsdStaDedRefNo(intTemp).ToString.PadLeft(4, "0"c)
                        End If
                        inArrayindex = inArrayindex + 1
                        If inArrayindex = 3 Then
                            inArrayindex = 0
                            intArray2 = intArray2 + 1
                        End If
                    Next
                End With
            Next index


        Catch ex As Exception
        Finally
            ' Writing cells raises CellValueChanged, which marks the form dirty. Resetting here
            ' keeps a freshly loaded record clean.
            Dirty = False
            _FormLoading = False
        End Try

    End Sub
    ''' <summary>
    ''' Shared timeout handler: it unhooks itself from _SCB.NotifyServerTimeout and clears
    ''' _IsProcessing. A failure to unhook is ignored.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Catch
        End Try
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' For Ref columns, pads the typed text to four characters with leading zeros, so "7" becomes
    ''' "0007". An empty text or a missing editing control leaves the value unchanged. SetCellValue
    ''' takes the column first, unlike GotoCell in VerifyData. Other columns get only the EndEdit.
    ''' </summary>
    Private Sub qgrdStatDeds_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdStatDeds.CellValidating
        qgrdStatDeds.EndEdit()

        Select Case e.ColumnIndex
            Case _GRD_REF1, _GRD_REF2, _GRD_REF3

                Dim ctlGrid As TELTANORGridNET
                Dim ctlText As TELTANORTextBoxEditingControl
                ctlGrid = CType(sender, TELTANORGridNET)
                ctlText = CType(ctlGrid.EditingControl, TELTANORTextBoxEditingControl)
                If ctlText Is Nothing Then
                    Exit Sub
                End If
                If ctlText.Text = "" Then Exit Sub
                qgrdStatDeds.SetCellValue(e.ColumnIndex, e.RowIndex, ctlText.Text.PadLeft(4, "0"c))

        End Select
    End Sub
    Private Sub qgrdStatDeds_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdStatDeds.CellValueChanged
        ' Writes the field, not the Dirty property. The status marker is therefore not updated,
        ' and the setter's Query-mode rule does not apply here.
        _Dirty = True
    End Sub
    ''' <summary>
    ''' Sets input limits on the editor each time a cell enters edit mode. Code and Ref accept four
    ''' characters and Name twelve. Ref uses the alphanumeric content spec, while Code and Name use
    ''' the alpha spec. Negative numbers are turned off for all nine columns.
    ''' </summary>
    Private Sub qgrdStatDeds_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdStatDeds.EditingControlShowing
        Select Case qgrdStatDeds.CurrentCell.ColumnIndex
            Case _GRD_REF1, _GRD_REF2, _GRD_REF3


                Dim tb As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)

                tb.MaxLength = 4
                tb.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.v_AlphaNumbers
                tb.AllowNegativeNumbers = False
            Case _GRD_NAME1, _GRD_NAME2, _GRD_NAME3

                Dim tb As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)

                tb.MaxLength = 12
                tb.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.v_Alpha
                tb.AllowNegativeNumbers = False
            Case _GRD_CODE1, _GRD_CODE2, _GRD_CODE3


                Dim tb As TELTANORTextBoxEditingControl = TryCast(e.Control, TELTANORTextBoxEditingControl)

                tb.MaxLength = 4
                tb.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.v_Alpha
                tb.AllowNegativeNumbers = False
        End Select
    End Sub
End Class
