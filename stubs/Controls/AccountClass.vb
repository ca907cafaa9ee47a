' Stands in for the vendor's account class box (TELTANORSystem.GUI.Controls.TELTANORAccountClass): a
' combo box for a district's account number, laid out in fields of given lengths joined by
' delimiters, with a pseudo mode in which a pseudo code is typed instead.

Namespace TELTANORSystem.GUI.Controls

    ''' <summary>
    ''' An account number box. FldLen/FldDelimiter/FldNumeric describe the fields (0 to FldCount);
    ''' FormatAcct joins the fields of an account with their delimiters, ClipText is the account
    ''' without delimiters and FormattedText the account with them. The list holds recent accounts.
    ''' </summary>
    Public Class TELTANORAccountClass
        Inherits ComboBox

        Public Event PseudoModeChanged(ByVal sender As Object, ByVal pseudo As Boolean)

        Private _fldCount As Integer
        Private ReadOnly _len As New Dictionary(Of Integer, Integer)
        Private ReadOnly _delimiter As New Dictionary(Of Integer, Char)
        Private ReadOnly _fill As New Dictionary(Of Integer, String)
        Private ReadOnly _numeric As New Dictionary(Of Integer, Boolean)
        Private _pseudoMode As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
        End Sub

        ''' <summary>The list of recent accounts drops down.</summary>
        Public Property AllowDropList As Boolean = True

        Public Property AllowLookUp As Boolean

        ''' <summary>"?" may stand for any character of an account.</summary>
        Public Property AllowQuestionMark As Boolean

        Public Property FldCount As Integer
            Get
                Return _fldCount
            End Get
            Set(value As Integer)
                _fldCount = Math.Max(value, 0)
            End Set
        End Property

        Public Property FldDefaultFillChar(ByVal Index As Integer) As String
            Get
                Dim fill As String = Nothing
                If _fill.TryGetValue(Index, fill) Then Return fill
                Return " "
            End Get
            Set(value As String)
                _fill(Index) = If(String.IsNullOrEmpty(value), " ", value.Substring(0, 1))
            End Set
        End Property

        Public Property FldDelimiter(ByVal Index As Integer) As Char
            Get
                Dim d As Char
                If _delimiter.TryGetValue(Index, d) Then Return d
                Return ControlChars.NullChar
            End Get
            Set(value As Char)
                _delimiter(Index) = value
            End Set
        End Property

        Public Property FldLen(ByVal Index As Integer) As Integer
            Get
                Dim n As Integer
                If _len.TryGetValue(Index, n) Then Return n
                Return 0
            End Get
            Set(value As Integer)
                _len(Index) = Math.Max(value, 0)
            End Set
        End Property

        Public Property FldNumeric(ByVal Index As Integer) As Boolean
            Get
                Dim b As Boolean
                Return _numeric.TryGetValue(Index, b) AndAlso b
            End Get
            Set(value As Boolean)
                _numeric(Index) = value
            End Set
        End Property

        ''' <summary>The account shown when the box is set up empty (e.g. all "?").</summary>
        Public Property FldPresetAllFields As String

        ''' <summary>True while a pseudo code (not an account) is typed.</summary>
        Public ReadOnly Property PseudoMode As Boolean
            Get
                Return _pseudoMode
            End Get
        End Property

        Public Sub ToggleAccountMode()
            _pseudoMode = Not _pseudoMode
            RaiseEvent PseudoModeChanged(Me, _pseudoMode)
        End Sub

        ''' <summary>Forgets the field layout.</summary>
        Public Sub ClearAcctInfo()
            _fldCount = 0
            _len.Clear()
            _delimiter.Clear()
            _fill.Clear()
            _numeric.Clear()
            FldPresetAllFields = Nothing
        End Sub

        ''' <summary>Applies the layout: the box takes the length of a formatted account and shows the preset.</summary>
        Public Sub Setup()
            If FormattedLength() > 0 Then MaxLength = FormattedLength()
            If Text = "" AndAlso Not String.IsNullOrEmpty(FldPresetAllFields) Then Text = FormatAcct(FldPresetAllFields)
        End Sub

        Friend Sub CopyLayoutFrom(other As TELTANORAccountClass)
            If other Is Nothing OrElse other Is Me Then Exit Sub
            ClearAcctInfo()
            _fldCount = other._fldCount
            For Each kv In other._len : _len(kv.Key) = kv.Value : Next
            For Each kv In other._delimiter : _delimiter(kv.Key) = kv.Value : Next
            For Each kv In other._fill : _fill(kv.Key) = kv.Value : Next
            For Each kv In other._numeric : _numeric(kv.Key) = kv.Value : Next
            FldPresetAllFields = other.FldPresetAllFields
            AllowQuestionMark = other.AllowQuestionMark
            AllowLookUp = other.AllowLookUp
            AllowDropList = other.AllowDropList
        End Sub

        Private Function FieldIndexes() As List(Of Integer)
            Dim result As New List(Of Integer)
            For i As Integer = 0 To _fldCount
                If FldLen(i) > 0 Then result.Add(i)
            Next
            Return result
        End Function

        Private Function UnformattedLength() As Integer
            Return FieldIndexes.Sum(Function(i) FldLen(i))
        End Function

        Private Function FormattedLength() As Integer
            Dim fields = FieldIndexes()
            If fields.Count = 0 Then Return 0
            Dim length As Integer = UnformattedLength()
            For n As Integer = 0 To fields.Count - 2
                length += Separator(fields(n)).Length
            Next
            Return length
        End Function

        ''' <summary>What follows a field in the formatted account: its delimiter, or nothing when it has none.</summary>
        Private Function Separator(index As Integer) As String
            Dim d As Char = FldDelimiter(index)
            If d = ControlChars.NullChar Then Return ""
            Return d.ToString
        End Function

        ''' <summary>
        ''' An account laid out in its fields with their delimiters ("010203" with fields 2,2,2 and
        ''' "-" gives "01-02-03"). An account that already has its delimiters, text in pseudo mode and
        ''' text of a box without layout come back as they are.
        ''' </summary>
        Public Function FormatAcct(ByVal Account As String) As String
            If Account Is Nothing Then Return ""
            Dim fields = FieldIndexes()
            If _pseudoMode OrElse fields.Count = 0 Then Return Account
            If Account.Length = FormattedLength() AndAlso IsFormatted(Account) Then Return Account
            Dim raw As String = Account
            If raw.Length > UnformattedLength() Then raw = raw.Substring(0, UnformattedLength())
            Dim sb As New System.Text.StringBuilder
            Dim pos As Integer = 0
            For n As Integer = 0 To fields.Count - 1
                Dim i As Integer = fields(n)
                Dim part As String = If(pos < raw.Length, raw.Substring(pos, Math.Min(FldLen(i), raw.Length - pos)), "")
                sb.Append(part.PadRight(FldLen(i), FldDefaultFillChar(i)(0)))
                pos += FldLen(i)
                If n < fields.Count - 1 Then sb.Append(Separator(i))
            Next
            Return sb.ToString
        End Function

        Private Function IsFormatted(text As String) As Boolean
            Dim fields = FieldIndexes()
            Dim pos As Integer = 0
            For n As Integer = 0 To fields.Count - 2
                pos += FldLen(fields(n))
                Dim sep As String = Separator(fields(n))
                If sep = "" Then Continue For
                If pos >= text.Length OrElse text(pos) <> sep(0) Then Return False
                pos += 1
            Next
            Return True
        End Function

        ''' <summary>The account without delimiters ("" when the box is empty or only holds the preset).</summary>
        Public Property ClipText As String
            Get
                Dim shown As String = Text
                If shown.Trim = "" Then Return ""
                If _pseudoMode OrElse FieldIndexes.Count = 0 Then Return shown.Trim
                Dim formatted As String = FormatAcct(shown)
                Dim fields = FieldIndexes()
                Dim sb As New System.Text.StringBuilder
                Dim pos As Integer = 0
                For n As Integer = 0 To fields.Count - 1
                    Dim length As Integer = FldLen(fields(n))
                    If pos < formatted.Length Then sb.Append(formatted.Substring(pos, Math.Min(length, formatted.Length - pos)))
                    pos += length + Separator(fields(n)).Length
                Next
                Dim result As String = sb.ToString
                If Not String.IsNullOrEmpty(FldPresetAllFields) AndAlso result = FldPresetAllFields Then Return ""
                Return result
            End Get
            Set(value As String)
                Text = FormatAcct(value)
            End Set
        End Property

        ''' <summary>The account with its delimiters.</summary>
        Public Property FormattedText As String
            Get
                If Text.Trim = "" Then Return ""
                Return FormatAcct(Text)
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>Adds an account (a string or TELTANORListItem) to the list.</summary>
        Public Sub AddItem(ByVal Item As Object)
            If TypeOf Item Is TELTANORListItem Then
                Items.Add(Item)
            Else
                Items.Add(New TELTANORListItem(Item))
            End If
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            If Not AllowDropList Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not _pseudoMode AndAlso FieldIndexes.Count > 0 Then
                Dim fieldIndex As Integer = FieldAt(SelectionStart)
                If e.KeyChar = "?"c Then
                    If Not AllowQuestionMark Then e.Handled = True
                ElseIf fieldIndex >= 0 AndAlso FldNumeric(fieldIndex) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not IsDelimiter(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Private Function IsDelimiter(c As Char) As Boolean
            For Each i As Integer In FieldIndexes()
                If Separator(i) = c.ToString Then Return True
            Next
            Return False
        End Function

        ''' <summary>The field a position of the formatted account lies in.</summary>
        Private Function FieldAt(position As Integer) As Integer
            Dim pos As Integer = 0
            For Each i As Integer In FieldIndexes()
                Dim width As Integer = FldLen(i) + Separator(i).Length
                If position < pos + Math.Max(width, 1) Then Return i
                pos += width
            Next
            Return -1
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not _pseudoMode AndAlso Text.Trim <> "" Then Text = FormatAcct(Text)
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace
