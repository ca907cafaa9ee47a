' Stands in for the vendor's grid columns and their editing controls: money
' (TELTANORMoneyTextBoxColumn2, QSSMoneyTextBoxColumn2), text (TELTANORTextBoxColumn,
' QSSTextBoxColumn), date (TELTANORDateTimePicker2Column, QSSDateTimePicker2Column,
' TELTANORNullableCalendarColumn), account (TELTANORAccountClassColumn), and, in
' TELTANORSystem.TELTANORNetBase, time (DataGridViewTimePickerCellColumn) and grid-in-a-cell
' (DataGridViewGridCellColumn, edited with TELTANORSystem.GUI.Controls.DataGridViewGridEditingControl).

Namespace TELTANORSystem.GUI.Controls

#Region "Cells"

    ''' <summary>A text cell edited with a given editing control type.</summary>
    Friend Class EditorCell
        Inherits DataGridViewTextBoxCell

        Friend Editor As Type = GetType(DataGridViewTextBoxEditingControl)

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return Editor
            End Get
        End Property

        Public Overrides Function Clone() As Object
            Dim copy = DirectCast(MyBase.Clone(), EditorCell)
            copy.Editor = Editor
            Return copy
        End Function

        ''' <summary>Runs under Mono, where the text cell's own set-up would put a plain text box in place of the editor.</summary>
        Friend Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
            Dim grid = TryCast(DataGridView, QSSSystem.GUI.Controls.QSSGridNET)
            Dim money = TryCast(DataGridView.EditingControl, QSSSystem.GUI.Controls.QSSMoneyTextBoxControl)
            If money IsNot Nothing AndAlso grid IsNot Nothing Then money.CopySettingsFrom(grid.GlobalMoneyTextBox)
            Dim account = TryCast(DataGridView.EditingControl, TELTANORAccountClass)
            If account IsNot Nothing AndAlso grid IsNot Nothing Then account.CopyLayoutFrom(grid.GlobalAccountClass)
            If Not OnMono Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            SetUpEditor(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        End Sub

        ''' <summary>Shows the cell's value in the editor.</summary>
        Friend Overridable Sub SetUpEditor(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
            Dim editor As Control = DataGridView.EditingControl
            If TypeOf editor Is TELTANORAccountClass OrElse (OnMono AndAlso TypeOf editor Is TextBoxBase) Then
                editor.Text = If(initialFormattedValue Is Nothing, "", initialFormattedValue.ToString)
            End If
        End Sub

        ''' <summary>Money cells show their value as the grid's GlobalMoneyTextBox shows amounts; account cells formatted.</summary>
        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As DataGridViewDataErrorContexts) As Object
            Dim grid = TryCast(DataGridView, QSSSystem.GUI.Controls.QSSGridNET)
            If grid IsNot Nothing AndAlso GetType(QSSSystem.GUI.Controls.QSSMoneyTextBoxControl).IsAssignableFrom(Editor) Then
                Return grid.GlobalMoneyTextBox.FormatForCell(value)
            End If
            If grid IsNot Nothing AndAlso GetType(TELTANORAccountClass).IsAssignableFrom(Editor) AndAlso value IsNot Nothing AndAlso value IsNot DBNull.Value Then
                Return grid.GlobalAccountClass.FormatAcct(value.ToString)
            End If
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function
    End Class

    ''' <summary>A date (or time) cell: shows MM/dd/yyyy (or the time), blank for no date or the zero date.</summary>
    Friend Class PickerCell
        Inherits EditorCell

        Friend TimeOnly As Boolean

        Public Overrides Function Clone() As Object
            Dim copy = DirectCast(MyBase.Clone(), PickerCell)
            copy.TimeOnly = TimeOnly
            Return copy
        End Function

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As DataGridViewDataErrorContexts) As Object
            Dim d As Date
            If Not PickerDates.TryRead(value, d) Then
                If value Is Nothing OrElse value Is DBNull.Value Then Return ""
                Return value.ToString
            End If
            If PickerDates.IsEmpty(d) AndAlso Not TimeOnly Then Return ""
            If TimeOnly Then
                If d = Date.MinValue Then Return ""
                Return d.ToString("h:mm tt", CultureInfo.InvariantCulture)
            End If
            Return d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A blank date editor gives the style's null value for the data (DBNull), not Mono's Date.MinValue.</summary>
        Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As System.ComponentModel.TypeConverter, valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            If Not TimeOnly AndAlso Equals(formattedValue, cellStyle.NullValue) Then Return cellStyle.DataSourceNullValue
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function

        Friend Overrides Sub SetUpEditor(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
            Dim picker = TryCast(DataGridView.EditingControl, TELTANORDateTimePickerEditingControl)
            If picker Is Nothing Then
                MyBase.SetUpEditor(rowIndex, initialFormattedValue, dataGridViewCellStyle)
                Exit Sub
            End If
            picker.Font = dataGridViewCellStyle.Font
            Dim d As Date
            If PickerDates.TryRead(GetValue(rowIndex), d) AndAlso Not (PickerDates.IsEmpty(d) AndAlso Not TimeOnly) AndAlso Not (TimeOnly AndAlso d = Date.MinValue) Then
                picker.SetDate(d)
            Else
                picker.SetDate(Nothing)
            End If
        End Sub
    End Class

    ''' <summary>Reading dates out of cell values.</summary>
    Friend Module PickerDates
        Public Function TryRead(value As Object, ByRef d As Date) As Boolean
            If value Is Nothing OrElse value Is DBNull.Value Then Return False
            If TypeOf value Is Date Then
                d = CDate(value)
                Return True
            End If
            Dim text As String = value.ToString.Trim
            If text = "" Then Return False
            Return Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d)
        End Function

        Public Function IsEmpty(d As Date) As Boolean
            Return d.Date = TELTANORDateTimePicker2.ZERO_DATE OrElse d = Date.MinValue
        End Function
    End Module

#End Region

#Region "Columns"

    Public Class TELTANORMoneyTextBoxColumn2
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New EditorCell With {.Editor = GetType(TELTANORMoneyTextBoxEditingControl)})
            DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End Sub
    End Class

    Public Class TELTANORTextBoxColumn
        Inherits DataGridViewTextBoxColumn

        Public Sub New()
            CellTemplate = New EditorCell With {.Editor = GetType(TELTANORTextBoxEditingControl)}
        End Sub
    End Class

    Public Class TELTANORDateTimePicker2Column
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New PickerCell With {.Editor = GetType(TELTANORDateTimePickerEditingControl)})
        End Sub
    End Class

    ''' <summary>A date column whose cells may stay empty.</summary>
    Public Class TELTANORNullableCalendarColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New PickerCell With {.Editor = GetType(TELTANORDateTimePickerEditingControl)})
        End Sub
    End Class

    Public Class TELTANORAccountClassColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New EditorCell With {.Editor = GetType(TELTANORAccountClassEditingControl)})
        End Sub
    End Class

#End Region

#Region "Editing controls"

    ''' <summary>The money box as the editor of a money cell.</summary>
    Public Class TELTANORMoneyTextBoxEditingControl
        Inherits TELTANORMoneyTextBoxControl
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.None
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        ''' <summary>What goes back into the cell: UnformattedValue when GridReturnUnformatted, else FormattedValue.</summary>
        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return If(GridReturnUnformatted, UnformattedValue, FormattedValue)
            End Get
            Set(value As Object)
                FormattedValue = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.IBeam
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            ForeColor = dataGridViewCellStyle.ForeColor
            If dataGridViewCellStyle.BackColor.A = 255 Then BackColor = dataGridViewCellStyle.BackColor
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Return EditorKeys.TextWants(Me, keyData, dataGridViewWantsInputKey)
        End Function

        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then Me.SelectAll() Else SelectionStart = TextLength
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _grid IsNot Nothing AndAlso Focused Then
                _changed = True
                _grid.NotifyCurrentCellDirty(True)
            End If
        End Sub
    End Class

    ''' <summary>The text box as the editor of a text cell.</summary>
    Public Class TELTANORTextBoxEditingControl
        Inherits TELTANORTextBox
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.None
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.IBeam
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            ForeColor = dataGridViewCellStyle.ForeColor
            If dataGridViewCellStyle.BackColor.A = 255 Then BackColor = dataGridViewCellStyle.BackColor
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Return EditorKeys.TextWants(Me, keyData, dataGridViewWantsInputKey)
        End Function

        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return Text
        End Function

        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then Me.SelectAll() Else SelectionStart = TextLength
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _grid IsNot Nothing AndAlso Focused Then
                _changed = True
                _grid.NotifyCurrentCellDirty(True)
            End If
        End Sub
    End Class

    ''' <summary>The account box as the editor of an account cell.</summary>
    Public Class TELTANORAccountClassEditingControl
        Inherits TELTANORAccountClass
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return FormattedText
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString)
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.IBeam
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            ForeColor = dataGridViewCellStyle.ForeColor
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                    Return True
                Case Keys.Up, Keys.Down
                    Return DroppedDown
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return FormattedText
        End Function

        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then Me.SelectAll()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _grid IsNot Nothing AndAlso Focused Then
                _changed = True
                _grid.NotifyCurrentCellDirty(True)
            End If
        End Sub
    End Class

    ''' <summary>A date picker as the editor of a date cell; Delete empties the cell. A date is also typed, as the date box
    ''' takes it: digits and slashes are shown as typed and read (TELTANORDateTimePicker2.ReadTyped) as the cell is left or saved, a
    ''' text that is no date keeps the cell's date; Backspace takes back the last one typed.</summary>
    Public Class TELTANORDateTimePickerEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean
        Private _empty As Boolean
        Private _setting As Boolean
        Private _typed As String

        Public Sub New()
            Format = DateTimePickerFormat.Custom
            CustomFormat = "MM/dd/yyyy"
            ' Mono raises no CloseUp: its drop-down calendar (month_calendar) closes itself on a pick (DateSelected).
            Dim calendar = TryCast(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Me), MonthCalendar)
            If calendar IsNot Nothing Then AddHandler calendar.DateSelected, Sub(sender, e) OnCloseUp(e)
        End Sub

        ''' <summary>Shows a date, or nothing.</summary>
        Friend Sub SetDate(d As Date?)
            _setting = True
            Try
                _empty = Not d.HasValue
                _typed = Nothing
                If d.HasValue Then
                    Dim shown As Date = d.Value
                    If ForTime Then shown = Date.Today + shown.TimeOfDay
                    If shown < MinDate Then shown = MinDate
                    If shown > MaxDate Then shown = MaxDate
                    Value = shown
                End If
                ShowFormat()
            Finally
                _setting = False
            End Try
        End Sub

        Protected Overridable Sub ShowFormat()
            CustomFormat = If(_typed IsNot Nothing, "'" & _typed & "'", If(_empty, " ", "MM/dd/yyyy"))
            Invalidate() ' Mono's CustomFormat does not repaint the box (typing, a pick of the hidden date, Delete)
        End Sub

        ''' <summary>True for an editor of times (the date part is not kept).</summary>
        Protected Overridable ReadOnly Property ForTime As Boolean
            Get
                Return False
            End Get
        End Property

        Friend ReadOnly Property IsEmpty As Boolean
            Get
                Return _empty
            End Get
        End Property

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                If _empty Then Return ""
                Return If(ForTime, Value.ToString("h:mm tt", CultureInfo.InvariantCulture), Value.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture))
            End Get
            Set(value As Object)
                Dim d As Date
                If PickerDates.TryRead(value, d) Then SetDate(d) Else SetDate(Nothing)
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.Default
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
            CalendarForeColor = dataGridViewCellStyle.ForeColor
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp, Keys.Delete, Keys.Back
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        ''' <summary>A typed text becomes the date shown as the grid takes the value (a text that is no date, the date before).</summary>
        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Dim typed As Date
            If _typed IsNot Nothing Then SetDate(If(TELTANORDateTimePicker2.ReadTyped(_typed, typed), typed, If(_empty, Nothing, New Date?(Value))))
            Return EditingControlFormattedValue
        End Function

        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Private Sub Changed()
            If _setting Then Exit Sub
            _changed = True
            If _grid IsNot Nothing Then _grid.NotifyCurrentCellDirty(True)
            OnTextChanged(EventArgs.Empty) ' the grid's sign of an edit, which a save commits (Mono's shows a typed text with no TextChanged)
        End Sub

        Protected Overrides Sub OnValueChanged(eventargs As EventArgs)
            MyBase.OnValueChanged(eventargs)
            If Not _setting AndAlso (_empty OrElse _typed IsNot Nothing) Then
                _empty = False
                _typed = Nothing
                ShowFormat()
            End If
            Changed()
        End Sub

        ''' <summary>A pick from the calendar fills an empty or typed cell, also a pick of the date its hidden Value holds (no ValueChanged).</summary>
        Protected Overrides Sub OnCloseUp(eventargs As EventArgs)
            If _empty OrElse _typed IsNot Nothing Then OnValueChanged(eventargs)
            MyBase.OnCloseUp(eventargs)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Back AndAlso _typed IsNot Nothing Then
                _typed = If(_typed.Length > 1, _typed.Remove(_typed.Length - 1), Nothing)
                ShowFormat()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then
                SetDate(Nothing)
                Changed()
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>Digits and slashes of a date editor are typed text, not Mono's date parts.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If ForTime OrElse Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "/"c) Then
                MyBase.OnKeyPress(e)
                Exit Sub
            End If
            _typed &= e.KeyChar
            ShowFormat()
            Changed()
            e.Handled = True
        End Sub
    End Class

    ''' <summary>A grid shown in a cell, as the editor of a grid-in-a-cell column; the cell keeps its text.</summary>
    Public Class DataGridViewGridEditingControl
        Inherits DataGridView
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean
        Private _value As Object = ""

        Public Sub New()
            RowHeadersVisible = False
            AllowUserToResizeRows = False
            BorderStyle = Windows.Forms.BorderStyle.None
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.Default
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            DefaultCellStyle.Font = dataGridViewCellStyle.Font
        End Sub

        Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp, Keys.Space, Keys.F2
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return _value
        End Function

        Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex >= 0 AndAlso _grid IsNot Nothing AndAlso ContainsFocus Then
                _changed = True
                _grid.NotifyCurrentCellDirty(True)
            End If
        End Sub
    End Class

    ''' <summary>Which keys a text editor in a cell keeps for itself.</summary>
    Friend Module EditorKeys
        Public Function TextWants(box As TextBoxBase, keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Left
                    Return Not (box.SelectionLength = 0 AndAlso box.SelectionStart = 0)
                Case Keys.Right
                    Return Not (box.SelectionLength = 0 AndAlso box.SelectionStart = box.TextLength)
                Case Keys.Home, Keys.End, Keys.Delete
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function
    End Module

#End Region

End Namespace

Namespace QSSSystem.GUI.Controls

    Public Class QSSMoneyTextBoxColumn2
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxColumn2

        Public Sub New()
            CellTemplate = New EditorCell With {.Editor = GetType(QSSMoneyTextBoxEditingControl)}
        End Sub
    End Class

    Public Class QSSMoneyTextBoxEditingControl
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxEditingControl
    End Class

    Public Class QSSTextBoxColumn
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORTextBoxColumn

        Public Sub New()
            CellTemplate = New EditorCell With {.Editor = GetType(QSSTextBoxEditingControl)}
        End Sub
    End Class

    Public Class QSSTextBoxEditingControl
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORTextBoxEditingControl
    End Class

    Public Class QSSDateTimePicker2Column
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2Column
    End Class

End Namespace

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>A column of times, edited with a time picker.</summary>
    Public Class DataGridViewTimePickerCellColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New PickerCell With {.Editor = GetType(DataGridViewTimePickerEditingControl), .TimeOnly = True})
        End Sub
    End Class

    Public Class DataGridViewTimePickerEditingControl
        Inherits TELTANORDateTimePickerEditingControl

        Public Sub New()
            Format = DateTimePickerFormat.Time
            ShowUpDown = True
        End Sub

        Protected Overrides ReadOnly Property ForTime As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub ShowFormat()
            If IsEmpty Then
                Format = DateTimePickerFormat.Custom
                CustomFormat = " "
            Else
                Format = DateTimePickerFormat.Time
            End If
        End Sub
    End Class

    ''' <summary>A column whose cells show text and are edited in a grid of their own (DataGridViewGridEditingControl).</summary>
    Public Class DataGridViewGridCellColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New EditorCell With {.Editor = GetType(DataGridViewGridEditingControl)})
        End Sub
    End Class

End Namespace
