' Stands in for the vendor's grid: QSSSystem.GUI.Controls.QSSGridNET (the one implementation) and
' TELTANORSystem.GUI.Controls.TELTANORGridNET (the same grid under its later name; a TELTANORGridNET
' is passed where a QSSGridNET is wanted). There is no printer here: OutputGrid and PrintGrid write
' the rows as CSV into the folder named by VELRILIA_PRINT_DIR (else the temp folder).

Namespace QSSSystem.GUI.Controls

    ''' <summary>
    ''' A DataGridView addressed by (column, row) through GetCellValue/SetCellValue, that raises
    ''' BeforeColumSort/AfterColumnSort around sorting, Dirty when the user changes it,
    ''' ValidateCell/ValidateRow while validating, FetchCellValue when a column is shown, writes its
    ''' rows out (OutputGrid), and reads rows from a delimited file (ImportUserData).
    ''' </summary>
    Public Class QSSGridNET
        Inherits DataGridView

        Public Enum GridColumnType
            Standard
            User
            COMBOBOX
            ComboTextBox
            GridTextBoxColumn
            HomeBound
        End Enum

        Public Event AfterColumnSort(ByVal sender As Object, ByVal e As EventArgs)
        Public Event BeforeColumSort(ByVal ColumnNumber As Integer, ByRef Cancel As Boolean)
        Public Event Dirty(ByVal Reason As String)
        Public Event FetchCellValue(ByVal ColumnNumber As Integer)
        Public Event ValidateCell(ByVal Row As Integer, ByVal Column As Integer, ByVal Value As String, ByVal Cancel As Boolean)
        Public Event ValidateRow(ByVal Row As Integer)

        Private ReadOnly _moneyTextBox As New Global.TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Private ReadOnly _accountClass As New Global.TELTANORSystem.GUI.Controls.TELTANORAccountClass
        Private _editing As Boolean
        Private _gridBold As Boolean
        Private _headerBold As Boolean

        Public Property AllowAddNew As Boolean
            Get
                Return AllowUserToAddRows
            End Get
            Set(value As Boolean)
                AllowUserToAddRows = value
            End Set
        End Property

        ''' <summary>Tab moves past read-only cells.</summary>
        Public Property AutoTabInReadOnlyCell As Boolean

        ''' <summary>A right click makes the clicked cell current.</summary>
        Public Property ChangeCellOnRightClick As Boolean

        ''' <summary>Kind of the columns SetUpColumns makes.</summary>
        Public Property ColumnType As Global.TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType

        ''' <summary>False makes the whole grid read-only.</summary>
        Public Property Editable As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        ''' <summary>Folder the program keeps its own files in; also where ImportUserData starts looking.</summary>
        Public Property FileSaveLocation As String

        Public Property GlobalGLDSYSDistrict As Object

        ''' <summary>Settings of the grid's money columns.</summary>
        Public ReadOnly Property GlobalMoneyTextBox As Global.TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
            Get
                Return _moneyTextBox
            End Get
        End Property

        ''' <summary>Field layout of the grid's account columns.</summary>
        Public ReadOnly Property GlobalAccountClass As Global.TELTANORSystem.GUI.Controls.TELTANORAccountClass
            Get
                Return _accountClass
            End Get
        End Property

        Public Property GridBold As Boolean
            Get
                Return _gridBold
            End Get
            Set(value As Boolean)
                _gridBold = value
                GridFont = GridFont
            End Set
        End Property

        Public Property GridFont As Font
            Get
                Return DefaultCellStyle.Font
            End Get
            Set(value As Font)
                If value Is Nothing Then Exit Property
                DefaultCellStyle.Font = If(_gridBold, New Font(value, value.Style Or FontStyle.Bold), value)
            End Set
        End Property

        Public Property GrowingCombo As Boolean

        Public Property HeaderBold As Boolean
            Get
                Return _headerBold
            End Get
            Set(value As Boolean)
                _headerBold = value
                HeaderFont = HeaderFont
            End Set
        End Property

        Public Property HeaderFont As Font
            Get
                Return ColumnHeadersDefaultCellStyle.Font
            End Get
            Set(value As Font)
                If value Is Nothing Then Exit Property
                ColumnHeadersDefaultCellStyle.Font = If(_headerBold, New Font(value, value.Style Or FontStyle.Bold), value)
            End Set
        End Property

        ''' <summary>Tab moves between cells instead of leaving the grid.</summary>
        Public Property InterceptTabs As Boolean
            Get
                Return Not StandardTab
            End Get
            Set(value As Boolean)
                StandardTab = Not value
            End Set
        End Property

        Public Property JustCalculateNoOfPages As Boolean

        Public Property Persistence As Boolean

        Public Property PresetNewAccountClassColumnWithWildCards As Boolean

        Public Property ProcessBackTabKeyPressed As Boolean

        Public Property RowHeight As Integer
            Get
                Return RowTemplate.Height
            End Get
            Set(value As Integer)
                If value > 0 Then RowTemplate.Height = value
            End Set
        End Property

        Public Property SmartCombo As Boolean

        Public Property WordWrap As Boolean
            Get
                Return DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End Get
            Set(value As Boolean)
                DefaultCellStyle.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
            End Set
        End Property

#Region "Rows and cells"

        ''' <summary>Index of the current column (-1 for none).</summary>
        Public ReadOnly Property ColIndex As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.ColumnIndex
            End Get
        End Property

        ''' <summary>Index of the current row (-1 for none).</summary>
        Public ReadOnly Property RowIndex As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex
            End Get
        End Property

        Public Function GetCurrentColumn() As Integer
            Return ColIndex
        End Function

        Public Function GetCurrentRow() As Integer
            Return RowIndex
        End Function

        Public Function GetTotalColumns() As Integer
            Return Columns.Count
        End Function

        ''' <summary>Rows holding data (the empty row for new entries not counted).</summary>
        Public Function GetTotalRows() As Integer
            If AllowUserToAddRows AndAlso NewRowIndex >= 0 Then Return Rows.Count - 1
            Return Rows.Count
        End Function

        Public Function GetCellValue(ByVal Column As Integer, ByVal Row As Integer) As Object
            If Column < 0 OrElse Column >= Columns.Count OrElse Row < 0 OrElse Row >= Rows.Count Then Return Nothing
            Return Rows(Row).Cells(Column).Value
        End Function

        ''' <summary>Sets a cell; rows missing up to Row are added first.</summary>
        Public Sub SetCellValue(ByVal Column As Integer, ByVal Row As Integer, ByVal Value As Object)
            If Column < 0 OrElse Column >= Columns.Count OrElse Row < 0 Then Exit Sub
            If Row >= GetTotalRows() Then
                If DataSource IsNot Nothing Then Exit Sub
                AddRow(Row - GetTotalRows() + 1)
            End If
            Dim cell As DataGridViewCell = Rows(Row).Cells(Column)
            If IsCurrentCellInEditMode AndAlso CurrentCell Is cell AndAlso EditingControl IsNot Nothing Then
                EditingControl.Text = If(Value Is Nothing, "", Value.ToString)
            End If
            cell.Value = CellValueFor(cell, Value)
        End Sub

        ''' <summary>A value turned into what the cell's column holds (text for text cells, Boolean for check boxes).</summary>
        Private Shared Function CellValueFor(cell As DataGridViewCell, value As Object) As Object
            If value Is Nothing OrElse value Is DBNull.Value Then Return value
            If TypeOf value Is Control Then value = DirectCast(value, Control).Text
            If TypeOf cell Is DataGridViewCheckBoxCell Then
                If TypeOf value Is Boolean Then Return value
                Dim s As String = value.ToString.Trim.ToUpperInvariant
                Return s = "TRUE" OrElse s = "Y" OrElse s = "YES" OrElse s = "1" OrElse s = "X"
            End If
            Dim valueType As Type = cell.ValueType
            If valueType Is Nothing OrElse valueType Is GetType(Object) OrElse valueType.IsInstanceOfType(value) Then Return value
            If valueType Is GetType(String) Then Return value.ToString
            Try
                Return Convert.ChangeType(value, valueType, CultureInfo.CurrentCulture)
            Catch ex As Exception
                Return value
            End Try
        End Function

        ''' <summary>Adds one row, or Count rows, at the end.</summary>
        Public Sub AddRow(Optional ByVal Count As Integer = 1)
            If Count <= 0 Then Exit Sub
            Dim table As DataTable = BoundTable()
            If table IsNot Nothing Then
                For i As Integer = 1 To Count
                    table.Rows.Add(table.NewRow)
                Next
            ElseIf DataSource Is Nothing Then
                If Columns.Count = 0 Then Exit Sub
                Rows.Add(Count)
            End If
        End Sub

        Public Sub RemoveRow(ByVal Row As Integer)
            If Row < 0 OrElse Row >= Rows.Count OrElse Rows(Row).IsNewRow Then Exit Sub
            Dim view = TryCast(Rows(Row).DataBoundItem, DataRowView)
            If view IsNot Nothing Then
                view.Delete()
            ElseIf DataSource Is Nothing Then
                Rows.RemoveAt(Row)
            End If
        End Sub

        ''' <summary>Removes every row (and the binding to a data source).</summary>
        Public Sub ClearGrid()
            If DataSource IsNot Nothing Then
                DataSource = Nothing
            End If
            Rows.Clear()
        End Sub

        ''' <summary>Makes Columns columns and Rows rows, all empty.</summary>
        Public Sub SetUpColumns(ByVal Columns As Integer, ByVal Rows As Integer)
            If DataSource IsNot Nothing Then DataSource = Nothing
            Me.Rows.Clear()
            Me.Columns.Clear()
            For i As Integer = 0 To Columns - 1
                Dim column As New DataGridViewTextBoxColumn
                column.Name = "Column" & i.ToString(CultureInfo.InvariantCulture)
                column.HeaderText = ""
                Me.Columns.Add(column)
            Next
            If Columns > 0 AndAlso Rows > 0 Then Me.Rows.Add(Rows)
        End Sub

        Public Sub ChangeARowsBackColor(ByVal Row As Integer, ByVal Color As Color)
            If Row < 0 OrElse Row >= Rows.Count Then Exit Sub
            Rows(Row).DefaultCellStyle.BackColor = Color
        End Sub

        ''' <summary>Makes the cell current; Edit starts editing it.</summary>
        Public Sub GotoCell(ByVal Row As Integer, ByVal Column As Integer, ByVal Edit As Boolean)
            If Row < 0 OrElse Row >= Rows.Count OrElse Column < 0 OrElse Column >= Columns.Count Then Exit Sub
            Dim cell As DataGridViewCell = Rows(Row).Cells(Column)
            If Not cell.Visible Then Exit Sub
            CurrentCell = cell
            If Edit AndAlso Not cell.ReadOnly Then BeginEdit(True)
        End Sub

        ''' <summary>Makes the row current and scrolls it into view.</summary>
        Public Sub GoToRow(ByVal Row As Integer)
            If Row < 0 OrElse Row >= Rows.Count Then Exit Sub
            For Each cell As DataGridViewCell In Rows(Row).Cells
                If cell.Visible Then
                    CurrentCell = cell
                    Exit For
                End If
            Next
            If Rows(Row).Visible Then
                Try
                    FirstDisplayedScrollingRowIndex = Row
                Catch ex As InvalidOperationException
                End Try
            End If
        End Sub

        Private Function BoundTable() As DataTable
            Dim source As Object = DataSource
            Dim bs = TryCast(source, BindingSource)
            If bs IsNot Nothing Then source = bs.DataSource
            If TypeOf source Is DataView Then Return DirectCast(source, DataView).Table
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable)
            Dim ds = TryCast(source, DataSet)
            If ds IsNot Nothing AndAlso Not String.IsNullOrEmpty(DataMember) AndAlso ds.Tables.Contains(DataMember) Then Return ds.Tables(DataMember)
            Return Nothing
        End Function

#End Region

#Region "Sorting and events"

        ''' <summary>
        ''' Sorts by the column in the order that follows Order: None or Descending sorts
        ''' ascending, Ascending sorts descending.
        ''' </summary>
        Public Sub SortByColumn(ByVal Column As Integer, ByVal Order As SortOrder)
            If Column < 0 OrElse Column >= Columns.Count Then Exit Sub
            RaiseEvent BeforeColumSort(Column, False)
            Dim direction As ListSortDirection = If(Order = SortOrder.Ascending, ListSortDirection.Descending, ListSortDirection.Ascending)
            Try
                Sort(Columns(Column), direction)
            Catch ex As InvalidOperationException
                RaiseEvent AfterColumnSort(Me, EventArgs.Empty)
            Catch ex As ArgumentException
                RaiseEvent AfterColumnSort(Me, EventArgs.Empty)
            End Try
        End Sub

        ''' <summary>A cell click, header cells included (RowIndex -1), as the forms' CellClick handlers expect.</summary>
        Public Shadows Event CellClick As DataGridViewCellEventHandler

        Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 OrElse Not IsMono Then MyBase.OnCellClick(e)
            RaiseEvent CellClick(Me, e)
        End Sub

        Private Shared ReadOnly IsMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        ''' <summary>Remaking the binding (DataMember) under Mono moves the current cell off first and raises CellLeave for
        ''' a cell of the grid's own columns before the bound ones exist, which .NET does not; the forms' CellLeave
        ''' handlers read bound columns by name. Mono only: no CellLeave while the binding is remade.</summary>
        Public Shadows Property DataMember As String
            Get
                Return MyBase.DataMember
            End Get
            Set(value As String)
                _remakingBinding = True
                Try
                    MyBase.DataMember = value
                Finally
                    _remakingBinding = False
                End Try
            End Set
        End Property

        Private _remakingBinding As Boolean

        ''' <summary>Mono only: no CellLeave while the binding is remade, nor for a cell its bound grid dropped while rebuilding
        ''' its rows (column -1; leaving it would index the row's cells with -1).</summary>
        Protected Overrides Sub OnCellLeave(e As DataGridViewCellEventArgs)
            If Not (IsMono AndAlso (_remakingBinding OrElse e.ColumnIndex < 0)) Then MyBase.OnCellLeave(e)
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            Dim cancel As Boolean
            If e.ColumnIndex >= 0 AndAlso e.Button = MouseButtons.Left AndAlso Columns(e.ColumnIndex).SortMode = DataGridViewColumnSortMode.Automatic Then
                RaiseEvent BeforeColumSort(e.ColumnIndex, cancel)
            End If
            If Not cancel Then MyBase.OnColumnHeaderMouseClick(e)
            ' Mono raises no cell click for a header cell; the forms sort in their CellClick handler.
            If IsMono AndAlso e.Button = MouseButtons.Left Then RaiseEvent CellClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, -1))
        End Sub

        Protected Overrides Sub OnSorted(e As EventArgs)
            MyBase.OnSorted(e)
            RaiseEvent AfterColumnSort(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A column added to a grid that has rows asks for its values.</summary>
        ' A column named to a data field after the data source is set is bound at once (Mono binds columns
        ' only when the data source is set).
        Protected Overrides Sub OnColumnDataPropertyNameChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDataPropertyNameChanged(e)
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso DataSource IsNot Nothing AndAlso Not _rebinding Then
                Dim source As Object = DataSource
                _rebinding = True
                Try
                    DataSource = Nothing
                    DataSource = source
                Finally
                    _rebinding = False
                End Try
            End If
        End Sub
        Private _rebinding As Boolean

        ''' <summary>Mono's grid binds again as its window is made (a tab page first shown) and makes its generated columns anew,
        ''' with none of the settings the program gave them; .NET's does not bind again. Mono only: each new column takes the
        ''' settings of the one it replaces (bound to the same field), and every column its place. A read-only grid's columns all
        ''' read read-only, so theirs is kept only when the grid is not.</summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            Dim order = Columns.Cast(Of DataGridViewColumn).ToDictionary(Function(c) c, Function(c) c.DisplayIndex)
            MyBase.OnHandleCreated(e)
            If Not IsMono Then Exit Sub
            For Each kept In order.OrderBy(Function(x) x.Value)
                Dim old As DataGridViewColumn = kept.Key
                Dim c As DataGridViewColumn = If(Columns.Contains(old), old, Columns.Cast(Of DataGridViewColumn).Except(order.Keys).FirstOrDefault(Function(x) x.DataPropertyName = old.DataPropertyName))
                If c Is Nothing Then Continue For
                If c IsNot old Then
                    c.HeaderText = old.HeaderText
                    c.HeaderCell.Style = old.HeaderCell.Style
                    c.Width = old.Width
                    c.Visible = old.Visible
                    If Not [ReadOnly] Then c.ReadOnly = old.ReadOnly
                    c.DefaultCellStyle = old.DefaultCellStyle
                    c.SortMode = old.SortMode
                    c.Frozen = old.Frozen
                End If
                c.DisplayIndex = Math.Min(kept.Value, Columns.Count - 1)
            Next
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            If GetTotalRows() > 0 AndAlso e.Column.Visible Then RaiseEvent FetchCellValue(e.Column.Index)
        End Sub

        ''' <summary>A column shown again asks for its values.</summary>
        Protected Overrides Sub OnColumnStateChanged(e As DataGridViewColumnStateChangedEventArgs)
            MyBase.OnColumnStateChanged(e)
            If e.StateChanged = DataGridViewElementStates.Visible AndAlso e.Column.Visible AndAlso GetTotalRows() > 0 Then
                RaiseEvent FetchCellValue(e.Column.Index)
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If (IsCurrentCellDirty OrElse _cellDirty) AndAlso CurrentCell IsNot Nothing Then
                RaiseEvent Dirty("Cell " & CurrentCell.ColumnIndex.ToString(CultureInfo.InvariantCulture) & "," & CurrentCell.RowIndex.ToString(CultureInfo.InvariantCulture) & " edited")
            End If
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            _editing = Not e.Cancel
            _editColumn = e.ColumnIndex
        End Sub
        Private _editColumn As Integer = -1

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            _editing = False
            If _cellDirty Then CellDirty(False)
        End Sub

        ''' <summary>.NET edits a bound row as a whole (IEditableObject), and a sorted view moves the row once its edit ends as the
        ''' user leaves the row; Mono's view moves it at each value. Mono only: the row of a cell validated is edited so until the
        ''' current cell leaves the row (SetCurrentCellAddressCore); none is begun while the grid's rows go (its table reset).</summary>
        Private Sub EditRow(index As Integer)
            If Not IsMono OrElse index < 0 OrElse index >= Rows.Count OrElse _rowsGoing Then Exit Sub
            _rowEdit = TryCast(Rows(index).DataBoundItem, IEditableObject)
            _rowEdit?.BeginEdit()
        End Sub
        Private _rowEdit As IEditableObject
        Private _rowsGoing As Boolean

        ''' <summary>A value the user has edited makes the grid dirty.</summary>
        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            ' The text picked from a drop-down cell's list is kept as the item's value (setting it raises this again).
            Dim picked As Object = If(e.ColumnIndex < 0 OrElse e.RowIndex < 0, Nothing, ListMatch(e.ColumnIndex, e.RowIndex, Me(e.ColumnIndex, e.RowIndex).Value, True))
            If picked IsNot Nothing Then
                Me(e.ColumnIndex, e.RowIndex).Value = picked
                Return
            End If
            MyBase.OnCellValueChanged(e)
            ' A new value of the cell being edited shows in its editor, as .NET's bound grid shows it. Mono's, rebuilding its
            ' rows for the value, leaves the editor on show as it was (empty) and later commits that.
            If IsMono AndAlso DataSource IsNot Nothing AndAlso EditingControl IsNot Nothing AndAlso e.ColumnIndex = _editColumn AndAlso e.RowIndex = CurrentCellAddress.Y AndAlso Not IsCurrentCellDirty Then
                _fillingEditor = True
                EditingControl.Text = Convert.ToString(Me(e.ColumnIndex, e.RowIndex).FormattedValue)
                _fillingEditor = False
            End If
            If _editing AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                RaiseEvent Dirty("Cell " & e.ColumnIndex.ToString(CultureInfo.InvariantCulture) & "," & e.RowIndex.ToString(CultureInfo.InvariantCulture) & " changed")
            End If
        End Sub

        ''' <summary>Mono's drop-down cell with a list (DataSource, DisplayMember, ValueMember) shows and keeps the text of the item
        ''' picked and opens on no item; .NET's shows the text of its value, opens on that item and keeps the item's value. Mono
        ''' only: the value of the item whose text is key (toValue, when key is no item's value), else the text of the item whose
        ''' value is key; Nothing for none, or for another cell.</summary>
        Private Function ListMatch(column As Integer, row As Integer, key As Object, toValue As Boolean) As Object
            Dim cell = TryCast(Me(column, row), DataGridViewComboBoxCell)
            If Not IsMono OrElse key Is Nothing OrElse cell Is Nothing OrElse cell.DataSource Is Nothing OrElse String.IsNullOrEmpty(cell.ValueMember) OrElse String.IsNullOrEmpty(cell.DisplayMember) Then Return Nothing
            Dim items = TryCast(ListBindingHelper.GetList(cell.DataSource), IList)
            If items Is Nothing Then Return Nothing
            Dim properties = ListBindingHelper.GetListItemProperties(items)
            Dim valueOf = properties.Find(cell.ValueMember, True)
            Dim textOf = properties.Find(cell.DisplayMember, True)
            If valueOf Is Nothing OrElse textOf Is Nothing Then Return Nothing
            Dim withValue = items.Cast(Of Object).FirstOrDefault(Function(item) Equals(valueOf.GetValue(item), key))
            If withValue IsNot Nothing Then Return If(toValue, Nothing, textOf.GetValue(withValue))
            If Not toValue Then Return Nothing
            Dim withText = items.Cast(Of Object).FirstOrDefault(Function(item) Convert.ToString(textOf.GetValue(item)) = Convert.ToString(key))
            Return If(withText Is Nothing, Nothing, valueOf.GetValue(withText))
        End Function

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            Dim text As Object = If(e.FormattingApplied OrElse e.ColumnIndex < 0 OrElse e.RowIndex < 0, Nothing, ListMatch(e.ColumnIndex, e.RowIndex, e.Value, False))
            If text Is Nothing Then Exit Sub
            e.Value = text
            e.FormattingApplied = True
        End Sub

        ''' <summary>Mono's check box cell draws a tick only for a Boolean value; .NET's draws its value converted, so a cell
        ''' bound to text shows "True" ticked. Mono only: such a cell (not being ticked) is drawn as its text says.</summary>
        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            Dim ticked As Boolean
            If e.Handled OrElse TextCheckBox(e.ColumnIndex, e.RowIndex, e.Value, ticked) Is Nothing Then Exit Sub
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            Dim at As New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2)
            If (e.PaintParts And DataGridViewPaintParts.ContentForeground) <> 0 Then CheckBoxRenderer.DrawCheckBox(e.Graphics, at, If(ticked, VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
            e.Handled = True
        End Sub

        ''' <summary>Mono toggles a check box from a Boolean value only, so a box over the text "True" stays ticked; here its
        ''' toggle (a click, Space) starts from the tick its text gives, as .NET's does.</summary>
        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            Dim ticked As Boolean
            Dim box = TextCheckBox(e.ColumnIndex, e.RowIndex, If(e.RowIndex < 0 OrElse e.ColumnIndex < 0, Nothing, Me(e.ColumnIndex, e.RowIndex).Value), ticked)
            If box IsNot Nothing AndAlso Not box.ReadOnly AndAlso ticked Then
                box.EditingCellFormattedValue = True
                box.EditingCellValueChanged = True
            End If
            MyBase.OnCellContentClick(e)
        End Sub

        ''' <summary>Mono only: the check box cell whose value is the text "True" or "False" (ticked as it says) and that is not
        ''' being ticked; Nothing for any other cell.</summary>
        Private Function TextCheckBox(column As Integer, row As Integer, value As Object, ByRef ticked As Boolean) As DataGridViewCheckBoxCell
            Dim box = TryCast(If(row < 0 OrElse column < 0, Nothing, Me(column, row)), DataGridViewCheckBoxCell)
            If Not IsMono OrElse box Is Nothing OrElse TypeOf value IsNot String OrElse box.EditingCellValueChanged OrElse Not Boolean.TryParse(CStr(value), ticked) Then Return Nothing
            Return box
        End Function

        ''' <summary>Mono's list of a drop-down cell opens on the item last picked from the same list (in any line), and leaving
        ''' the cell stores it; .NET's opens on the cell's item, on none for an empty cell. Mono only: the list opens on the
        ''' cell's item or on none.</summary>
        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            Dim combo = TryCast(e.Control, ComboBox)
            If combo IsNot Nothing AndAlso ListMatch(CurrentCell.ColumnIndex, CurrentCell.RowIndex, CurrentCell.Value, False) IsNot Nothing Then
                combo.SelectedValue = CurrentCell.Value
            ElseIf combo IsNot Nothing AndAlso IsMono AndAlso combo.DataSource IsNot Nothing AndAlso Not String.IsNullOrEmpty(combo.ValueMember) Then
                combo.SelectedIndex = -1
            End If
            MyBase.OnEditingControlShowing(e)
        End Sub

        ''' <summary>Mono hands each key to the editor of the cell being edited and also moves the current cell for it while
        ''' the grid keeps the focus (an edit begun by a click), twice for a key the editor hands back (the grid's key preview);
        ''' .NET's editor has the focus and keeps the keys it wants (asked before it takes them), an open list the keys that
        ''' move in it. Mono only: such a key stays in the cell, another moves the cell once; Mono's list editor counts only
        ''' while open (it wants the moving keys closed too, and Up and Down go to another row there).</summary>
        Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
            If Not IsMono Then Return MyBase.ProcessKeyEventArgs(m)
            Dim editor = TryCast(EditingControl, IDataGridViewEditingControl)
            _editorKey = editor IsNot Nothing AndAlso (TypeOf editor IsNot DataGridViewComboBoxEditingControl OrElse CType(editor, ComboBox).DroppedDown) AndAlso editor.EditingControlWantsInputKey(CType(m.WParam.ToInt32, Keys) Or ModifierKeys, True)
            Try
                Return MyBase.ProcessKeyEventArgs(m)
            Finally
                _editorKey = Nothing
            End Try
        End Function
        Private _editorKey As Boolean?

        Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
            Return _editorKey Is Nothing AndAlso MyBase.ProcessKeyPreview(m)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If _editorKey.GetValueOrDefault Then Return
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnUserAddedRow(e As DataGridViewRowEventArgs)
            MyBase.OnUserAddedRow(e)
            RaiseEvent Dirty("Row added")
        End Sub

        Protected Overrides Sub OnUserDeletedRow(e As DataGridViewRowEventArgs)
            MyBase.OnUserDeletedRow(e)
            RaiseEvent Dirty("Row deleted")
        End Sub

        ' A validating or validated handler that ends the edit (EndEdit) does not validate the cell again (Mono would, and
        ' a validated handler's EndEdit would raise it again without end).
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            If _validating Then Return
            _validating = True
            _validCell = New KeyValuePair(Of Integer, Object)(e.ColumnIndex, BoundRow(e.RowIndex))
            EditRow(e.RowIndex)
            Try
                MyBase.OnCellValidating(e)
            Finally
                _validating = False
                _validCell = Nothing
            End Try
            _validValue = e.FormattedValue
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                RaiseEvent ValidateCell(e.RowIndex, e.ColumnIndex, If(e.FormattedValue Is Nothing, "", e.FormattedValue.ToString), e.Cancel)
            End If
        End Sub
        Private _validating As Boolean
        Private _validValue As Object

        ''' <summary>In EditOnEnter mode .NET's EndEdit only commits the value and keeps the editor; Mono's removes it. Mono only: a
        ''' validation handler's EndEdit there keeps the editor (the validation going on commits its value).</summary>
        Public Overloads Function EndEdit() As Boolean
            Return (IsMono AndAlso _validating AndAlso EditMode = DataGridViewEditMode.EditOnEnter) OrElse MyBase.EndEdit()
        End Function
        Private _validCell As KeyValuePair(Of Integer, Object)

        Private Function BoundRow(index As Integer) As Object
            If index < 0 OrElse index >= Rows.Count Then Return Nothing
            Dim item As Object = Rows(index).DataBoundItem
            Return If(CObj(TryCast(item, DataRowView)?.Row), item)
        End Function

        Protected Overrides Sub OnCellValidated(e As DataGridViewCellEventArgs)
            If _validating Then Return
            ' Mono raises this before it stores the value edited (parsed, as it passes it to CellValidating), .NET after.
            If IsMono AndAlso IsCurrentCellInEditMode Then
                EditRow(CurrentCellAddress.Y)
                CurrentCell.Value = _validValue
            End If
            _validating = True
            Try
                MyBase.OnCellValidated(e)
            Finally
                _validating = False
            End Try
        End Sub

        ''' <summary>Validating the grid (a form's ValidateChildren before it saves) ends an edit the user made, as .NET does;
        ''' Mono ends it only when the grid is left.</summary>
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            Dim box = TryCast(CurrentCell, IDataGridViewEditingCell)
            Dim edited As Boolean = IsCurrentCellDirty OrElse _editorChanged OrElse (box IsNot Nothing AndAlso box.EditingCellValueChanged)
            If IsMono AndAlso edited AndAlso Not MyBase.EndEdit(DataGridViewDataErrorContexts.LeaveControl) Then e.Cancel = True
            MyBase.OnValidating(e)
        End Sub

        ''' <summary>Mono's grid never marks its cell dirty (its editors tell it of no typing or pick), so a form's ValidateChildren
        ''' before it saves did not take the cell the user was typing into or had picked, and CurrentCellDirtyStateChanged (a
        ''' form's mark of a change) was never raised; .NET's editors mark it. Mono only: a change of the editor's text after
        ''' its edit began (typed, picked) is an edit, and makes the cell dirty until its edit ends.</summary>
        Public Overrides Function BeginEdit(selectAll As Boolean) As Boolean
            Dim wasEditing As Boolean = IsCurrentCellInEditMode
            _fillingEditor = True
            Dim began As Boolean = MyBase.BeginEdit(selectAll)
            _fillingEditor = False
            If Not wasEditing Then _editorChanged = False : _cellDirty = False
            Return began
        End Function
        Private _editorChanged As Boolean
        Private _fillingEditor As Boolean
        Private _cellDirty As Boolean

        ''' <summary>Mono only: the current cell's dirty state, raised as .NET raises it.</summary>
        Private Sub CellDirty(dirty As Boolean)
            _cellDirty = dirty
            OnCurrentCellDirtyStateChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If Not TypeOf e.Control Is IDataGridViewEditingControl Then Exit Sub
            AddHandler e.Control.TextChanged, AddressOf EditorChanged
            If TypeOf e.Control Is ComboBox Then AddHandler DirectCast(e.Control, ComboBox).SelectedIndexChanged, AddressOf EditorChanged
        End Sub

        Private Sub EditorChanged(sender As Object, e As EventArgs)
            If sender IsNot EditingControl Then Exit Sub
            _editorChanged = True
            If IsMono AndAlso Not _cellDirty AndAlso Not _fillingEditor Then CellDirty(True)
        End Sub

        Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
            MyBase.OnRowValidating(e)
            If e.RowIndex >= 0 Then RaiseEvent ValidateRow(e.RowIndex)
        End Sub

        ''' <summary>A left click focuses the grid, as .NET's does. Mono's only makes the grid its form's active control, which
        ''' takes no focus while a control of another form has it (the main window's tree, after a save refreshed its list), and
        ''' what the user types next is lost. Mono only.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If IsMono AndAlso e.Button = MouseButtons.Left AndAlso Not ContainsFocus AndAlso CanFocus Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            If ChangeCellOnRightClick AndAlso e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim cell As DataGridViewCell = Rows(e.RowIndex).Cells(e.ColumnIndex)
                If cell.Visible Then CurrentCell = cell
            End If
            MyBase.OnCellMouseDown(e)
        End Sub

        ''' <summary>Mono takes the cell to move to (Tab, a click) before it ends the edit of the current one; a validating handler
        ''' that rebuilds a bound grid's rows (AcceptChanges, a sorted view) leaves that cell in a row no longer there, and the
        ''' move ends in ArgumentOutOfRangeException. .NET moves by index: here the edit ends first.</summary>
        Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            ' A validating handler that makes a bound grid rebuild its rows (AcceptChanges, a sorted view) has Mono's grid make
            ' the first column of the binding's row current, and store the value edited there; .NET keeps the cell.
            If IsMono AndAlso _validCell.Value IsNot Nothing Then
                rowIndex = Enumerable.Range(0, Rows.Count).Where(Function(i) BoundRow(i) Is _validCell.Value).DefaultIfEmpty(rowIndex).First
                columnIndex = _validCell.Key
            End If
            If IsMono AndAlso (IsCurrentCellInEditMode OrElse _rowEdit IsNot Nothing) AndAlso Not _endingEdit AndAlso CurrentCellAddress <> New Point(columnIndex, rowIndex) Then
                _endingEdit = True
                _rowsGoing = rowIndex < 0
                Try
                    If IsCurrentCellInEditMode AndAlso Not MyBase.EndEdit() Then Return False
                    ' Leaving the row ends its edit, and the row may move. Rows going (a table reset: the table's AcceptChanges or
                    ' Clear ends the edit itself) drop it; ending it amid the table's index rebuild would corrupt the table.
                    Dim edited As IEditableObject = _rowEdit
                    If rowIndex < 0 OrElse rowIndex >= Rows.Count OrElse Rows(rowIndex).DataBoundItem IsNot edited Then _rowEdit = Nothing
                    If rowIndex >= 0 AndAlso _rowEdit Is Nothing Then edited?.EndEdit()
                    ' The row moved as its edit ended has Mono's rebuilt grid edit its current cell again; nothing is edited there.
                    If IsCurrentCellInEditMode Then MyBase.CancelEdit()
                Finally
                    _endingEdit = False
                    _rowsGoing = False
                End Try
                If rowIndex >= Rows.Count OrElse columnIndex >= Columns.Count Then Return False
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function
        Private _endingEdit As Boolean

        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            ' Tab from the last column shown goes on to the next row (Mono's grid counts hidden columns and loses the cell).
            If keyData = Keys.Tab AndAlso Not StandardTab AndAlso CurrentCell IsNot Nothing AndAlso CurrentCellAddress.Y < Rows.Count - 1 Then
                Dim shown = Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
                If shown.Last.Index = CurrentCellAddress.X Then
                    CurrentCell = Me(shown(0).Index, CurrentCellAddress.Y + 1)
                    Return True
                End If
            End If
            If AutoTabInReadOnlyCell AndAlso (keyData And Keys.KeyCode) = Keys.Tab AndAlso Not StandardTab AndAlso CurrentCell IsNot Nothing Then
                Dim back As Boolean = (keyData And Keys.Shift) = Keys.Shift
                Dim result As Boolean = MyBase.ProcessDialogKey(keyData)
                Dim guard As Integer = Columns.Count * Math.Max(Rows.Count, 1)
                While CurrentCell IsNot Nothing AndAlso CurrentCell.ReadOnly AndAlso guard > 0
                    guard -= 1
                    Dim before As DataGridViewCell = CurrentCell
                    MyBase.ProcessDialogKey(If(back, Keys.Tab Or Keys.Shift, Keys.Tab))
                    If CurrentCell Is before Then Exit While
                End While
                Return result
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

#End Region

#Region "Output"

        ''' <summary>Writes the visible columns and rows as CSV into the print folder; returns the file.</summary>
        Public Function OutputGrid() As String
            Dim file As String = PrintFolder.NewFile(If(String.IsNullOrEmpty(Name), "Grid", Name), ".csv")
            Dim visible As New List(Of DataGridViewColumn)
            For Each column As DataGridViewColumn In Columns
                If column.Visible Then visible.Add(column)
            Next
            visible.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            Using writer As New StreamWriter(file, False, System.Text.Encoding.UTF8)
                writer.WriteLine(String.Join(",", visible.Select(Function(c) Csv(c.HeaderText))))
                For Each row As DataGridViewRow In Rows
                    If row.IsNewRow OrElse Not row.Visible Then Continue For
                    writer.WriteLine(String.Join(",", visible.Select(Function(c) Csv(CellText(row.Cells(c.Index))))))
                Next
            End Using
            Return file
        End Function

        ''' <summary>No printer here: the rows go to a file, as OutputGrid writes them.</summary>
        Public Function PrintGrid() As String
            Return OutputGrid()
        End Function

        Private Shared Function CellText(cell As DataGridViewCell) As String
            Dim shown As Object = cell.FormattedValue
            If shown Is Nothing Then shown = cell.Value
            If shown Is Nothing OrElse shown Is DBNull.Value Then Return ""
            Return shown.ToString
        End Function

        Private Shared Function Csv(text As String) As String
            If text Is Nothing Then Return ""
            If text.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & text.Replace("""", """""") & """"
            Return text
        End Function

#End Region

#Region "Import"

        Private _importColumns As Integer
        Private _importHeader() As String = {}
        Private _importRequired() As Boolean = {}
        Private _importType() As Global.TELTANORSystem.GUI.Controls.TELTANORGridNET.ColumnImportType = {}
        Private _importMaxLen() As Integer = {}
        Private _importMinLen() As Integer = {}
        Private _importFormat() As String = {}
        Private _importDataName() As String = {}
        Private ReadOnly _importedRows As New List(Of String())

        Public Property ImportAllowFixedLengthFile As Boolean
        Public Property ImportAppendData As Boolean
        Public Property ImportBypassRowsWithDuplicateData As Boolean
        ''' <summary>The file to read; when it is not an existing file the user is asked for one.</summary>
        Public Property ImportFileLocation As String
        Public Property ImportFixedLengthFileFilter As String = ""
        Public Property ImportFixedLengthFileFilterCol As Integer = -1
        Public Property ImportMaximumRows As Integer = 10000
        Public Property ImportProcessEveryAcctLine As Boolean
        Public Property ImportRemoveHeader As Boolean
        Public Property ImportReturnFixedLengthFileRow As Boolean

        ''' <summary>Number of columns a row of the import file has.</summary>
        Public Property ImportColumns As Integer
            Get
                Return _importColumns
            End Get
            Set(value As Integer)
                _importColumns = Math.Max(value, 0)
                ReDim Preserve _importHeader(_importColumns - 1)
                ReDim Preserve _importRequired(_importColumns - 1)
                ReDim Preserve _importType(_importColumns - 1)
                ReDim Preserve _importMaxLen(_importColumns - 1)
                ReDim Preserve _importMinLen(_importColumns - 1)
                ReDim Preserve _importFormat(_importColumns - 1)
                ReDim Preserve _importDataName(_importColumns - 1)
            End Set
        End Property

        Private Sub EnsureImportColumn(index As Integer)
            If index >= _importColumns Then ImportColumns = index + 1
        End Sub

        Public Property ImportColumnHeader(ByVal Index As Integer) As String
            Get
                Return If(Index < _importColumns, _importHeader(Index), Nothing)
            End Get
            Set(value As String)
                EnsureImportColumn(Index)
                _importHeader(Index) = value
            End Set
        End Property

        Public Property ImportColumnRequired(ByVal Index As Integer) As Boolean
            Get
                Return Index < _importColumns AndAlso _importRequired(Index)
            End Get
            Set(value As Boolean)
                EnsureImportColumn(Index)
                _importRequired(Index) = value
            End Set
        End Property

        Public Property ImportColumnType(ByVal Index As Integer) As Global.TELTANORSystem.GUI.Controls.TELTANORGridNET.ColumnImportType
            Get
                Return If(Index < _importColumns, _importType(Index), Nothing)
            End Get
            Set(value As Global.TELTANORSystem.GUI.Controls.TELTANORGridNET.ColumnImportType)
                EnsureImportColumn(Index)
                _importType(Index) = value
            End Set
        End Property

        Public Property ImportColumnMaxLen(ByVal Index As Integer) As Integer
            Get
                Return If(Index < _importColumns, _importMaxLen(Index), 0)
            End Get
            Set(value As Integer)
                EnsureImportColumn(Index)
                _importMaxLen(Index) = value
            End Set
        End Property

        Public Property ImportColumnMinLen(ByVal Index As Integer) As Integer
            Get
                Return If(Index < _importColumns, _importMinLen(Index), 0)
            End Get
            Set(value As Integer)
                EnsureImportColumn(Index)
                _importMinLen(Index) = value
            End Set
        End Property

        ''' <summary>A mask of zeros pads numeric values on the left to its length.</summary>
        Public Property ImportColumnFormat(ByVal Index As Integer) As String
            Get
                Return If(Index < _importColumns, _importFormat(Index), Nothing)
            End Get
            Set(value As String)
                EnsureImportColumn(Index)
                _importFormat(Index) = value
            End Set
        End Property

        Public Property ImportColumnDataName(ByVal Index As Integer) As String
            Get
                Return If(Index < _importColumns, _importDataName(Index), Nothing)
            End Get
            Set(value As String)
                EnsureImportColumn(Index)
                _importDataName(Index) = value
            End Set
        End Property

        ''' <summary>Rows read by the last ImportUserData.</summary>
        Public ReadOnly Property ImportRows As Integer
            Get
                Return _importedRows.Count
            End Get
        End Property

        ''' <summary>The value of the column named DataName (its data name or header) in an imported row.</summary>
        Public Function ImportGetCellData(ByVal Row As Integer, ByVal DataName As String) As String
            If Row < 0 OrElse Row >= _importedRows.Count Then Return ""
            For i As Integer = 0 To _importColumns - 1
                If String.Equals(_importDataName(i), DataName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(_importHeader(i), DataName, StringComparison.OrdinalIgnoreCase) Then
                    Dim values() As String = _importedRows(Row)
                    Return If(i < values.Length, values(i), "")
                End If
            Next
            Return ""
        End Function

        ''' <summary>
        ''' Reads the import file (tab or comma separated, or fixed length when allowed): skips the
        ''' header row when asked, keeps rows whose required columns are filled and whose values fit
        ''' their minimum length, pads numbers to their zero mask. False when no file was chosen or
        ''' it could not be read.
        ''' </summary>
        Public Function ImportUserData() As Boolean
            Dim file As String = ImportFileLocation
            If String.IsNullOrEmpty(file) OrElse Not System.IO.File.Exists(file) Then
                Using dialog As New OpenFileDialog
                    dialog.Filter = "Text files (*.txt;*.csv)|*.txt;*.csv|All files (*.*)|*.*"
                    If Not String.IsNullOrEmpty(FileSaveLocation) AndAlso Directory.Exists(PrintFolder.Local(FileSaveLocation)) Then dialog.InitialDirectory = PrintFolder.Local(FileSaveLocation)
                    If dialog.ShowDialog(FindForm) <> DialogResult.OK Then Return False
                    file = dialog.FileName
                End Using
            End If
            Dim lines() As String
            Try
                lines = System.IO.File.ReadAllLines(file)
            Catch ex As IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            End Try
            If Not ImportAppendData Then _importedRows.Clear()
            Dim seen As New HashSet(Of String)
            For i As Integer = If(ImportRemoveHeader, 1, 0) To lines.Length - 1
                If _importedRows.Count >= ImportMaximumRows AndAlso ImportMaximumRows > 0 Then Exit For
                Dim line As String = lines(i)
                If line.Trim = "" Then Continue For
                If ImportBypassRowsWithDuplicateData AndAlso Not seen.Add(line) Then Continue For
                Dim values() As String = SplitImportLine(line)
                If values Is Nothing Then Continue For
                If ImportRowFits(values) Then _importedRows.Add(values)
            Next
            Return True
        End Function

        Private Function SplitImportLine(line As String) As String()
            Dim values As New List(Of String)
            If line.Contains(vbTab) Then
                values.AddRange(line.Split(ControlChars.Tab))
            ElseIf line.Contains(",") OrElse Not ImportAllowFixedLengthFile Then
                Dim field As New System.Text.StringBuilder
                Dim quoted As Boolean = False
                For pos As Integer = 0 To line.Length - 1
                    Dim c As Char = line(pos)
                    If c = """"c Then
                        If quoted AndAlso pos + 1 < line.Length AndAlso line(pos + 1) = """"c Then
                            field.Append(c)
                            pos += 1
                        Else
                            quoted = Not quoted
                        End If
                    ElseIf c = ","c AndAlso Not quoted Then
                        values.Add(field.ToString)
                        field.Clear()
                    Else
                        field.Append(c)
                    End If
                Next
                values.Add(field.ToString)
            Else
                If ImportFixedLengthFileFilter <> "" AndAlso ImportFixedLengthFileFilterCol >= 0 AndAlso (line.Length <= ImportFixedLengthFileFilterCol OrElse Not line.Substring(ImportFixedLengthFileFilterCol).StartsWith(ImportFixedLengthFileFilter)) Then Return Nothing
                Dim start As Integer = 0
                For col As Integer = 0 To _importColumns - 1
                    Dim width As Integer = _importMaxLen(col)
                    If start >= line.Length OrElse width <= 0 Then
                        values.Add("")
                    Else
                        values.Add(line.Substring(start, Math.Min(width, line.Length - start)))
                    End If
                    start += width
                Next
            End If
            For col As Integer = 0 To values.Count - 1
                values(col) = values(col).Trim
                If col < _importColumns AndAlso _importType(col) = Global.TELTANORSystem.GUI.Controls.TELTANORGridNET.ColumnImportType.gxctNumeric Then
                    Dim mask As String = _importFormat(col)
                    If Not String.IsNullOrEmpty(mask) AndAlso values(col) <> "" AndAlso values(col).All(Function(ch) Char.IsDigit(ch)) Then values(col) = values(col).PadLeft(mask.Length, "0"c)
                End If
            Next
            Return values.ToArray
        End Function

        Private Function ImportRowFits(values() As String) As Boolean
            For col As Integer = 0 To _importColumns - 1
                Dim value As String = If(col < values.Length, values(col), "")
                If _importRequired(col) AndAlso value = "" Then Return False
                If value.Length < _importMinLen(col) AndAlso (_importRequired(col) OrElse value <> "") Then Return False
            Next
            Return True
        End Function

#End Region

    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORGridNET
        Inherits QSSSystem.GUI.Controls.QSSGridNET

        Public Shadows Enum GridColumnType
            [DEFAULT]
            AllColumns
            ApproveList
            ColumnType_None
            DefinedContent
            NoColumns
            None
            NoRestrictions
            Normal
            NormalColumn
            NotSet
            NotSpecified
            Ordinary
            QSSGRID_MULTIFIELD
            QSSGRIDTEXT
            Standard
            STRING_COLUMN
            teltaNorTextBox
            TEXTBOX
            Typical
            User
        End Enum

        ''' <summary>What an import column holds.</summary>
        Public Enum ColumnImportType
            gxctText
            gxctNumeric
        End Enum
    End Class


End Namespace
