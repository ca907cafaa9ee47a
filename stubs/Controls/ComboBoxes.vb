' Stands in for the vendor's combo box: QSSSystem.GUI.Controls.QSSComboBox (the one implementation)
' and TELTANORSystem.GUI.Controls.TELTANORComboBox (the same box under its later name; designers put
' TELTANORComboBox objects into QSSComboBox fields).

Namespace QSSSystem.GUI.Controls

    ''' <summary>
    ''' A combo box filled with strings or TELTANORListItem entries (AddItem/RemoveItem/Clear), that
    ''' gives back an entry's tag (ListItemTag), can be made uneditable, and can widen its list to
    ''' the longest entry.
    ''' </summary>
    Public Class QSSComboBox
        Inherits ComboBox

        Friend ReadOnly Look As ControlLook

        Public Sub New()
            Look = New ControlLook(Me)
        End Sub

        Public Property AssociateLabel As Label
            Get
                Return Look.AssociateLabel
            End Get
            Set(value As Label)
                Look.AssociateLabel = value
                Look.PlaceLabel()
            End Set
        End Property

        Public Property AssociateLabelAutoSize As Boolean
            Get
                Return Look.AssociateLabelAutoSize
            End Get
            Set(value As Boolean)
                Look.AssociateLabelAutoSize = value
            End Set
        End Property

        Public Property AssociateLabelHighlightOnFocus As Boolean
            Get
                Return Look.AssociateLabelHighlightOnFocus
            End Get
            Set(value As Boolean)
                Look.AssociateLabelHighlightOnFocus = value
            End Set
        End Property

        Public Property AssociateLabelPadding As Integer
            Get
                Return Look.AssociateLabelPadding
            End Get
            Set(value As Integer)
                Look.AssociateLabelPadding = value
            End Set
        End Property

        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
            Get
                If Look.AssociateLabelPosition Is Nothing Then Return Nothing
                Return CType(Look.AssociateLabelPosition, TELTANORCaptionlabelPosition)
            End Get
            Set(value As TELTANORCaptionlabelPosition)
                Look.AssociateLabelPosition = value
                Look.PlaceLabel()
            End Set
        End Property

        Public Property AssociateLabelText As String
            Get
                Return Look.AssociateLabelText
            End Get
            Set(value As String)
                Look.AssociateLabelText = value
                Look.PlaceLabel()
            End Set
        End Property

        Public Property BackColorOnUnEditable As Color
            Get
                Return Look.BackColorOnUnEditable
            End Get
            Set(value As Color)
                Look.BackColorOnUnEditable = value
                Look.Apply()
            End Set
        End Property

        ''' <summary>False stops typing, selecting and dropping the list, and shows BackColorOnUnEditable.</summary>
        Public Property Editable As Boolean
            Get
                Return Look.Editable
            End Get
            Set(value As Boolean)
                Look.Editable = value
            End Set
        End Property

        ''' <summary>The list widens to its longest entry when the box gets the focus.</summary>
        Public Property GrowOnGotFocus As Boolean

        Public Property GrowToFit As TELTANORControlGrowToFitSpecs

        Public Property HasAssociateLabel As Boolean
            Get
                Return Look.HasAssociateLabel
            End Get
            Set(value As Boolean)
                Look.HasAssociateLabel = value
                Look.PlaceLabel()
            End Set
        End Property

        Public Property IsMasterFile As Boolean

        ''' <summary>Selects the entry whose value (ValueMember) is the given one. As on .NET, where a box bound to a data
        ''' table finds the value through the table's own comparison, trailing blanks do not count ("F" finds "F   ",
        ''' "" finds " "); Mono's box compares exactly, so an entry is looked for again that way.</summary>
        Public Shadows Property SelectedValue As Object
            Get
                Return MyBase.SelectedValue
            End Get
            Set(value As Object)
                MyBase.SelectedValue = value
                If SelectedIndex <> -1 OrElse Not TypeOf value Is String OrElse String.IsNullOrEmpty(ValueMember) OrElse
                   Not (TypeOf DataSource Is System.Data.DataTable OrElse TypeOf DataSource Is System.Data.DataView) Then Return
                For i As Integer = 0 To Items.Count - 1
                    If Convert.ToString(FilterItemOnProperty(Items(i), ValueMember)).TrimEnd() = CStr(value).TrimEnd() Then
                        SelectedIndex = i
                        Return
                    End If
                Next
            End Set
        End Property

        ''' <summary>Adds an entry; a string becomes a TELTANORListItem that shows it.</summary>
        Public Sub AddItem(ByVal item As Object)
            If TypeOf item Is TELTANORListItem Then
                Items.Add(item)
            Else
                Items.Add(New TELTANORListItem(item))
            End If
        End Sub

        ''' <summary>Removes the entry at index.</summary>
        Public Sub RemoveItem(ByVal index As Integer)
            If index >= 0 AndAlso index < Items.Count Then Items.RemoveAt(index)
        End Sub

        ''' <summary>Removes the given entry.</summary>
        Public Sub RemoveItem(ByVal item As Object)
            If TypeOf item Is Integer OrElse TypeOf item Is Short OrElse TypeOf item Is Long Then
                RemoveItem(CInt(item))
            ElseIf item IsNot Nothing Then
                Items.Remove(item)
            End If
        End Sub

        ''' <summary>Empties the list and the text.</summary>
        Public Sub Clear()
            If DataSource IsNot Nothing Then DataSource = Nothing
            Items.Clear()
            Text = ""
        End Sub

        ''' <summary>The tag of the entry at index (the entry itself when it has no tag); Nothing for no entry.</summary>
        Public Function ListItemTag(ByVal index As Integer) As Object
            If index < 0 OrElse index >= Items.Count Then Return Nothing
            Dim item As Object = Items(index)
            Dim li = TryCast(item, TELTANORListItem)
            If li IsNot Nothing Then Return li.ListItemTag
            Return item
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If GrowOnGotFocus Then WidenList()
            MyBase.OnGotFocus(e)
        End Sub

        Private Sub WidenList()
            Dim widest As Integer = Width
            Using g As Graphics = CreateGraphics()
                For Each item As Object In Items
                    Dim w As Integer = CInt(g.MeasureString(GetItemText(item), Font).Width) + SystemInformation.VerticalScrollBarWidth + 4
                    If w > widest Then widest = w
                Next
            End Using
            DropDownWidth = widest
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Not Editable AndAlso e.KeyCode <> Keys.Tab Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Editable Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            If Not Editable Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_LBUTTONDOWN As Integer = &H201
            Const WM_LBUTTONDBLCLK As Integer = &H203
            Const WM_MOUSEWHEEL As Integer = &H20A
            If Not Editable AndAlso (m.Msg = WM_LBUTTONDOWN OrElse m.Msg = WM_LBUTTONDBLCLK OrElse m.Msg = WM_MOUSEWHEEL) Then
                If m.Msg = WM_LBUTTONDOWN AndAlso CanFocus Then Focus()
                Exit Sub
            End If
            MyBase.WndProc(m)
        End Sub
    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORComboBox
        Inherits QSSSystem.GUI.Controls.QSSComboBox
    End Class

End Namespace
