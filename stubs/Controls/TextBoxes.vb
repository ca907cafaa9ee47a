' Stands in for the vendor's text box controls: TELTANORControls.TELTANORTextBox (the one
' implementation), TELTANORSystem.GUI.Controls.TELTANORTextBox and QSSSystem.GUI.Controls.QSSTextBox
' (the same box under its other names; a QSSTextBox is put into TELTANORTextBox fields).

Namespace TELTANORControls

    ''' <summary>
    ''' A text box that filters what may be typed or pasted (ContentSpec, case rules, clipboard
    ''' stripping), can be made uneditable and changes colour with focus and editability.
    ''' </summary>
    Public Class TELTANORTextBox
        Inherits TextBox

        Friend ReadOnly Look As Global.TELTANORSystem.GUI.Controls.ControlLook
        Private _contentSpec As Object
        Private _enforceLowerCase As Boolean
        Private _enforceNormalCase As Boolean
        Private _enforceUpperCase As Boolean
        Private _settingText As Boolean

        Public Sub New()
            Look = New Global.TELTANORSystem.GUI.Controls.ControlLook(Me)
        End Sub

        Public Property AllowNegativeNumbers As Boolean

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

        Public Property BackColorOnFocus As Color
            Get
                Return Look.BackColorOnFocus
            End Get
            Set(value As Color)
                Look.BackColorOnFocus = value
                Look.Apply()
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

        Public Property ChangeBackColorOnFocus As Boolean
            Get
                Return Look.ChangeBackColorOnFocus
            End Get
            Set(value As Boolean)
                Look.ChangeBackColorOnFocus = value
            End Set
        End Property

        ''' <summary>
        ''' What may be typed: a TELTANORTextSpec or QSSTextSpec value (or its number). The value's
        ''' name decides: numbers, money (numbers with decimals), time, or any text.
        ''' </summary>
        Public Property ContentSpec As Object
            Get
                Return _contentSpec
            End Get
            Set(value As Object)
                _contentSpec = value
            End Set
        End Property

        ''' <summary>False makes the box read-only and shows BackColorOnUnEditable.</summary>
        Public Property Editable As Boolean
            Get
                Return Look.Editable
            End Get
            Set(value As Boolean)
                Look.Editable = value
                MyBase.ReadOnly = Not value
            End Set
        End Property

        Public Property EnforceLowerCase As Boolean
            Get
                Return _enforceLowerCase
            End Get
            Set(value As Boolean)
                _enforceLowerCase = value
                ApplyCase()
            End Set
        End Property

        ''' <summary>Each word starts with a capital letter, the rest is lower case.</summary>
        Public Property EnforceNormalCase As Boolean
            Get
                Return _enforceNormalCase
            End Get
            Set(value As Boolean)
                _enforceNormalCase = value
                ApplyCase()
            End Set
        End Property

        Public Property EnforceUpperCase As Boolean
            Get
                Return _enforceUpperCase
            End Get
            Set(value As Boolean)
                _enforceUpperCase = value
                ApplyCase()
            End Set
        End Property

        Public Property HasAssociateLabel As Boolean
            Get
                Return Look.HasAssociateLabel
            End Get
            Set(value As Boolean)
                Look.HasAssociateLabel = value
                Look.PlaceLabel()
            End Set
        End Property

        ''' <summary>Decimals allowed when the content is money.</summary>
        Public Property MoneyPrecision As Integer = 2

        Public Property StripTabsAndNewlinesFromClipboardText As Boolean

        Public Property StripTabsFromClipboardText As Boolean

        ''' <summary>The kind of content the ContentSpec value names.</summary>
        Friend Function ContentKind() As TextContentKind
            Return TextRules.KindOf(_contentSpec)
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Editable Then
                e.Handled = True
            ElseIf Not Char.IsControl(e.KeyChar) AndAlso Not TextRules.Accepts(ContentKind, e.KeyChar, AllowNegativeNumbers) Then
                e.Handled = True
            ElseIf Not Char.IsControl(e.KeyChar) AndAlso ContentKind() = TextContentKind.Money AndAlso e.KeyChar = "."c AndAlso (MoneyPrecision <= 0 OrElse (Text.Remove(SelectionStart, SelectionLength)).Contains(".")) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
            ' A typed line break is CR LF, as Windows' box writes it (Mono's puts a line feed alone).
            If Not e.Handled AndAlso Multiline AndAlso e.KeyChar = vbCr Then
                SelectedText = vbCrLf
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _settingText Then ApplyCase()
            MyBase.OnTextChanged(e)
        End Sub

        Private Sub ApplyCase()
            Dim wanted As String = TextRules.ApplyCase(Text, _enforceUpperCase, _enforceLowerCase, _enforceNormalCase)
            If wanted <> Text Then
                Dim pos As Integer = SelectionStart
                _settingText = True
                Try
                    Text = wanted
                Finally
                    _settingText = False
                End Try
                SelectionStart = Math.Min(pos, TextLength)
            End If
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_PASTE As Integer = &H302
            If m.Msg = WM_PASTE Then
                If Editable AndAlso Clipboard.ContainsText Then
                    Dim pasted As String = TextRules.CleanPaste(Clipboard.GetText, StripTabsFromClipboardText, StripTabsAndNewlinesFromClipboardText, ContentKind, AllowNegativeNumbers)
                    SelectedText = pasted
                End If
                Exit Sub
            End If
            MyBase.WndProc(m)
        End Sub
    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORTextBox
        Inherits Global.TELTANORControls.TELTANORTextBox
    End Class

    Friend Enum TextContentKind
        Any
        Digits
        Money
        Time
    End Enum

    ''' <summary>Input rules shared by the text, money and grid editing boxes.</summary>
    Friend Module TextRules

        ''' <summary>Reads the kind of content from the name of a TextSpec value (either family).</summary>
        Public Function KindOf(spec As Object) As TextContentKind
            If spec Is Nothing Then Return TextContentKind.Any
            Dim name As String
            If TypeOf spec Is [Enum] Then
                name = spec.ToString
            Else
                Dim number As Integer
                If Not Integer.TryParse(spec.ToString, number) Then Return TextContentKind.Any
                name = [Enum].GetName(GetType(TELTANORTextSpec), number)
                If name Is Nothing Then Return TextContentKind.Any
            End If
            name = name.ToUpperInvariant
            If name.Contains("MONEY") OrElse name.Contains("CURRENCY") OrElse name.Contains("FLOAT") OrElse name.Contains("DECIMAL") Then Return TextContentKind.Money
            If name = "TIME" Then Return TextContentKind.Time
            ' Letters (alphanumeric, text ...) are free text: names and addresses hold punctuation too.
            If name.Contains("ALPHA") OrElse name.Contains("LETTERS") Then Return TextContentKind.Any
            If (name.Contains("NUMBER") OrElse name.Contains("NUMERIC") OrElse name.Contains("DIGIT") OrElse name = "INTEGER") AndAlso Not name.Contains("ALLOW") Then Return TextContentKind.Digits
            Return TextContentKind.Any
        End Function

        Public Function Accepts(kind As TextContentKind, c As Char, allowNegative As Boolean) As Boolean
            Select Case kind
                Case TextContentKind.Digits
                    Return Char.IsDigit(c) OrElse (allowNegative AndAlso c = "-"c)
                Case TextContentKind.Money
                    Return Char.IsDigit(c) OrElse c = "."c OrElse c = ","c OrElse c = "$"c OrElse (allowNegative AndAlso c = "-"c)
                Case TextContentKind.Time
                    Return Char.IsDigit(c) OrElse c = ":"c OrElse c = " "c OrElse "AaPpMm".IndexOf(c) >= 0
                Case Else
                    Return True
            End Select
        End Function

        Public Function ApplyCase(text As String, upper As Boolean, lower As Boolean, normal As Boolean) As String
            If String.IsNullOrEmpty(text) Then Return text
            If upper Then Return text.ToUpper
            If lower Then Return text.ToLower
            If normal Then
                Dim chars() As Char = text.ToLower.ToCharArray
                For i As Integer = 0 To chars.Length - 1
                    If i = 0 OrElse Char.IsWhiteSpace(chars(i - 1)) Then chars(i) = Char.ToUpper(chars(i))
                Next
                Return New String(chars)
            End If
            Return text
        End Function

        ''' <summary>Pasted text with tabs (and new lines) taken out and refused characters dropped.</summary>
        Public Function CleanPaste(text As String, stripTabs As Boolean, stripTabsAndNewLines As Boolean, kind As TextContentKind, allowNegative As Boolean) As String
            If stripTabs OrElse stripTabsAndNewLines Then text = text.Replace(vbTab, "")
            If stripTabsAndNewLines Then text = text.Replace(vbCr, "").Replace(vbLf, "")
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In text
                If Char.IsControl(c) OrElse Accepts(kind, c, allowNegative) Then sb.Append(c)
            Next
            Return sb.ToString
        End Function

    End Module

End Namespace

Namespace QSSSystem.GUI.Controls

    Public Class QSSTextBox
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORTextBox
    End Class

End Namespace
