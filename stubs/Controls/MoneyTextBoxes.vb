' Stands in for the vendor's money text box: QSSSystem.GUI.Controls.QSSMoneyTextBoxControl (the one
' implementation), TELTANORControls.TELTANORMoneyTextBox and
' TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl (the same box under its later names; the
' designers put TELTANORMoneyTextBoxControl objects into fields of both other types).

Namespace QSSSystem.GUI.Controls

    ''' <summary>
    ''' A text box holding an amount. Text shows it formatted (commas, dollar sign, MoneyPrecision
    ''' decimals); FormattedValue, UnformattedValue (digits with implied decimals, zero-filled to
    ''' UnformattedLength) and ClipText (the plain number) are the same amount in other forms.
    ''' Every amount set or typed is kept within MinAmount and MaxAmount.
    ''' </summary>
    Public Class QSSMoneyTextBoxControl
        Inherits TextBox

        Friend ReadOnly Look As ControlLook
        Private _amount As Decimal
        Private _empty As Boolean = True
        Private _precision As Integer = 2
        Private _displayCommas As Boolean
        Private _displayDollarSign As Boolean
        Private _displayZeroWhenEmpty As Boolean
        Private _settingText As Boolean
        Private _typed As Boolean
        Private _quiet As Boolean

        Public Sub New()
            Look = New ControlLook(Me)
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property AllowNegativeNumbers As Boolean

        ''' <summary>Kept for the designer, which sets it as a Boolean.</summary>
        Public Shadows Property AutoCompleteCustomSource As Boolean

        ''' <summary>Kept for the designer, which sets it as a Boolean (False, which is no AutoCompleteSource value).</summary>
        Public Shadows Property AutoCompleteSource As Boolean

        ''' <summary>Kept for the designer, which sets it as a Boolean.</summary>
        Public Shadows Property Lines As Boolean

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

        Public Property DisplayCommas As Boolean
            Get
                Return _displayCommas
            End Get
            Set(value As Boolean)
                _displayCommas = value
                ShowAmount()
            End Set
        End Property

        Public Property DisplayDollarSign As Boolean
            Get
                Return _displayDollarSign
            End Get
            Set(value As Boolean)
                _displayDollarSign = value
                ShowAmount()
            End Set
        End Property

        ''' <summary>An empty box shows (and returns) zero.</summary>
        Public Property DisplayZeroWhenEmpty As Boolean
            Get
                Return _displayZeroWhenEmpty
            End Get
            Set(value As Boolean)
                _displayZeroWhenEmpty = value
                ShowAmount()
            End Set
        End Property

        ''' <summary>In a grid cell the box gives back UnformattedValue instead of FormattedValue.</summary>
        Public Property GridReturnUnformatted As Boolean

        Public Property MaxAmount As Double = 999999999999.99

        Public Property MinAmount As Double = -999999999999.99

        ''' <summary>Number of decimals of the amount.</summary>
        Public Property MoneyPrecision As Integer
            Get
                Return _precision
            End Get
            Set(value As Integer)
                _precision = Math.Max(0, Math.Min(value, 10))
                If Not _empty Then _amount = Math.Round(_amount, _precision, MidpointRounding.AwayFromZero)
                ShowAmount()
            End Set
        End Property

        Public Property StripTabsAndNewlinesFromClipboardText As Boolean

        Public Property StripTabsFromClipboardText As Boolean

        ''' <summary>Length of UnformattedValue (digits, zero-filled on the left).</summary>
        Public Property UnformattedLength As Integer = 10

        ''' <summary>The amount as a plain number ("1234.50"), or "" when empty.</summary>
        Public Property ClipText As String
            Get
                CommitTyped()
                If _empty AndAlso Not _displayZeroWhenEmpty Then Return ""
                Return CurrentAmount.ToString("F" & _precision, CultureInfo.InvariantCulture)
            End Get
            Set(value As String)
                SetAmountText(value)
            End Set
        End Property

        ''' <summary>The amount as shown: sign, optional dollar sign and commas, MoneyPrecision decimals; without commas no 0 before the point (".50").</summary>
        Public Property FormattedValue As String
            Get
                CommitTyped()
                Return Format(_empty, CurrentAmount)
            End Get
            Set(value As String)
                SetAmountText(value)
            End Set
        End Property

        ''' <summary>The amount without point or separators, zero-filled to UnformattedLength ("0000005678" is 56.78 at two decimals).</summary>
        Public Property UnformattedValue As String
            Get
                CommitTyped()
                Dim scaled As Decimal = Math.Abs(Decimal.Round(CurrentAmount * Pow10(_precision)))
                Dim digits As String = scaled.ToString("F0", CultureInfo.InvariantCulture)
                If CurrentAmount < 0 Then Return "-" & digits.PadLeft(Math.Max(UnformattedLength - 1, 0), "0"c)
                Return digits.PadLeft(UnformattedLength, "0"c)
            End Get
            Set(value As String)
                If value Is Nothing OrElse value.Trim = "" Then
                    SetAmount(0D, True)
                    Exit Property
                End If
                Dim raw As String = value.Trim
                Dim negative As Boolean = raw.StartsWith("-") OrElse raw.EndsWith("-")
                Dim digits As New System.Text.StringBuilder
                For Each c As Char In raw
                    If Char.IsDigit(c) Then digits.Append(c)
                Next
                Dim number As Decimal
                If digits.Length = 0 OrElse Not Decimal.TryParse(digits.ToString, NumberStyles.None, CultureInfo.InvariantCulture, number) Then
                    SetAmount(0D, True)
                Else
                    number = number / Pow10(_precision)
                    SetAmount(If(negative, -number, number), False)
                End If
            End Set
        End Property

        ''' <summary>Setting Text sets the amount; the box then shows it formatted.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If _settingText Then
                    MyBase.Text = value
                Else
                    SetAmountText(value)
                End If
            End Set
        End Property

        Private ReadOnly Property CurrentAmount As Decimal
            Get
                Return If(_empty, 0D, _amount)
            End Get
        End Property

        Private Shared Function Pow10(n As Integer) As Decimal
            Dim result As Decimal = 1D
            For i As Integer = 1 To n
                result *= 10D
            Next
            Return result
        End Function

        ''' <summary>Reads an amount written with or without "$", commas, sign or parentheses.</summary>
        Friend Shared Function TryReadAmount(text As String, ByRef amount As Decimal) As Boolean
            If text Is Nothing Then Return False
            Dim raw As String = text.Trim.Replace("$", "").Replace(",", "").Replace(" ", "")
            Dim negative As Boolean = False
            If raw.StartsWith("(") AndAlso raw.EndsWith(")") Then
                negative = True
                raw = raw.Substring(1, raw.Length - 2)
            End If
            If raw.EndsWith("-") Then
                negative = True
                raw = raw.Substring(0, raw.Length - 1)
            End If
            If raw.StartsWith("-") Then
                negative = Not negative
                raw = raw.Substring(1)
            End If
            If raw = "" OrElse raw = "." Then Return False
            If Not Decimal.TryParse(raw, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowExponent, CultureInfo.InvariantCulture, amount) Then Return False
            If negative Then amount = -amount
            Return True
        End Function

        ''' <summary>A grid cell value shown the way this box shows amounts; text that is no amount stays as it is.</summary>
        Friend Function FormatForCell(value As Object) As String
            If value Is Nothing OrElse value Is DBNull.Value Then Return Format(True, 0D)
            Dim amount As Decimal
            If TypeOf value Is String AndAlso GridReturnUnformatted AndAlso CStr(value).Trim <> "" AndAlso Not CStr(value).Contains(".") Then
                Dim digits As String = CStr(value).Trim
                If Decimal.TryParse(digits, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, amount) Then Return Format(False, amount / Pow10(_precision))
            End If
            If TryReadAmount(Convert.ToString(value, CultureInfo.InvariantCulture), amount) Then Return Format(False, Math.Round(amount, _precision, MidpointRounding.AwayFromZero))
            If Convert.ToString(value).Trim = "" Then Return Format(True, 0D)
            Return Convert.ToString(value)
        End Function

        ''' <summary>Takes the display settings of another box (the grid's GlobalMoneyTextBox).</summary>
        Friend Sub CopySettingsFrom(other As QSSMoneyTextBoxControl)
            If other Is Nothing Then Exit Sub
            AllowNegativeNumbers = other.AllowNegativeNumbers
            _displayCommas = other._displayCommas
            _displayDollarSign = other._displayDollarSign
            _displayZeroWhenEmpty = other._displayZeroWhenEmpty
            GridReturnUnformatted = other.GridReturnUnformatted
            MaxAmount = other.MaxAmount
            MinAmount = other.MinAmount
            _precision = other._precision
            UnformattedLength = other.UnformattedLength
            ShowAmount()
        End Sub

        Private Sub SetAmountText(value As String)
            Dim amount As Decimal
            If TryReadAmount(value, amount) Then
                SetAmount(amount, False)
            Else
                SetAmount(0D, True)
            End If
        End Sub

        ''' <summary>Keeps the amount within the limits and decimals, then shows it.</summary>
        Private Sub SetAmount(amount As Decimal, empty As Boolean)
            _typed = False
            _empty = empty
            If Not empty Then _amount = Limit(amount) Else _amount = 0D
            ShowAmount()
        End Sub

        Private Function Limit(amount As Decimal) As Decimal
            Dim upper As Decimal = ToDecimal(MaxAmount)
            Dim lower As Decimal = ToDecimal(MinAmount)
            If amount > upper Then amount = upper
            If amount < lower Then amount = lower
            Return Math.Round(amount, _precision, MidpointRounding.AwayFromZero)
        End Function

        Private Shared Function ToDecimal(d As Double) As Decimal
            If d >= CDbl(Decimal.MaxValue) Then Return Decimal.MaxValue
            If d <= CDbl(Decimal.MinValue) Then Return Decimal.MinValue
            Return CDec(d)
        End Function

        Private Function Format(empty As Boolean, amount As Decimal) As String
            If empty AndAlso Not _displayZeroWhenEmpty Then Return ""
            Dim nfi As NumberFormatInfo = CType(CultureInfo.InvariantCulture.NumberFormat.Clone, NumberFormatInfo)
            Dim body As String = Math.Abs(amount).ToString(If(_displayCommas, "N", "F") & _precision, nfi)
            If Not _displayCommas AndAlso body.StartsWith("0.") Then body = body.Substring(1)
            If _displayDollarSign Then body = "$" & body
            If amount < 0 Then body = "-" & body
            Return body
        End Function

        ''' <summary>Shows the amount formatted, unless the user is typing in the box.</summary>
        ''' <remarks>Before the box is created (while the designer sets it up) this raises no TextChanged.</remarks>
        Private Sub ShowAmount()
            If _typed Then Exit Sub
            _settingText = True
            _quiet = Not IsHandleCreated
            Try
                MyBase.Text = Format(_empty, CurrentAmount)
            Finally
                _settingText = False
                _quiet = False
            End Try
        End Sub

        ''' <summary>Takes what the user typed as the amount.</summary>
        Private Sub CommitTyped()
            If Not _typed Then Exit Sub
            _typed = False
            Dim amount As Decimal
            If TryReadAmount(MyBase.Text, amount) Then
                _empty = False
                _amount = Limit(amount)
            Else
                _empty = True
                _amount = 0D
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _settingText Then _typed = True
            If _quiet Then Exit Sub
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Editable Then
                e.Handled = True
            ElseIf Not Char.IsControl(e.KeyChar) Then
                Dim afterTyping As String = MyBase.Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                If Not TextRules.Accepts(TextContentKind.Money, e.KeyChar, AllowNegativeNumbers OrElse MinAmount < 0) Then
                    e.Handled = True
                ElseIf e.KeyChar = "."c AndAlso (_precision = 0 OrElse afterTyping.IndexOf("."c) <> afterTyping.LastIndexOf("."c)) Then
                    e.Handled = True
                    ' A point typed where the text holds one goes past it; the decimals typed next replace the old ones.
                    If _precision > 0 Then [Select](MyBase.Text.IndexOf("."c) + 1, MyBase.Text.Length - MyBase.Text.IndexOf("."c) - 1)
                ElseIf Char.IsDigit(e.KeyChar) AndAlso afterTyping.Contains(".") AndAlso afterTyping.Length - afterTyping.IndexOf("."c) - 1 > _precision Then
                    e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            If _typed Then
                CommitTyped()
                ShowAmount()
            End If
            MyBase.OnValidating(e)
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_PASTE As Integer = &H302
            If m.Msg = WM_PASTE Then
                If Editable AndAlso Clipboard.ContainsText Then
                    SelectedText = TextRules.CleanPaste(Clipboard.GetText, StripTabsFromClipboardText, StripTabsAndNewlinesFromClipboardText, TextContentKind.Money, AllowNegativeNumbers OrElse MinAmount < 0)
                End If
                Exit Sub
            End If
            MyBase.WndProc(m)
        End Sub
    End Class

End Namespace

Namespace TELTANORControls

    Public Class TELTANORMoneyTextBox
        Inherits QSSSystem.GUI.Controls.QSSMoneyTextBoxControl
    End Class

End Namespace

Namespace TELTANORSystem.GUI.Controls

    Public Class TELTANORMoneyTextBoxControl
        Inherits Global.TELTANORControls.TELTANORMoneyTextBox
    End Class

End Namespace
