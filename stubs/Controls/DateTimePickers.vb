' Stands in for the vendor's date picker: TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2 (the one
' implementation) and QSSSystem.GUI.Controls.QSSDateTimePicker2 (the same picker under its older
' name; designers put QSSDateTimePicker2 objects into TELTANORDateTimePicker2 fields).

Namespace TELTANORSystem.GUI.Controls

    ''' <summary>
    ''' A date picker whose date is typed in a text box laid over it (MaskedTB) or picked from the
    ''' calendar. DateOnScreen is the date shown; ZERO_DATE stands for "no date" and shows as a blank
    ''' box. A typed text that is no date is handled as DateOnError says (today, blank, or kept).
    ''' </summary>
    Public Class TELTANORDateTimePicker2
        Inherits DateTimePicker

        ''' <summary>The date that means "no date".</summary>
        Public Const ZERO_DATE As Date = #12/31/1899#

        Private ReadOnly _look As ControlLook
        Private ReadOnly _maskedTB As QSSSystem.GUI.Controls.QSSTextBox
        Private _date As Date = ZERO_DATE
        Private _setting As Boolean
        Private _dateTimeFormat As TELTANORDateTimeFormat

        Public Sub New()
            _look = New ControlLook(Me)
            Format = DateTimePickerFormat.Custom
            CustomFormat = " "
            _maskedTB = New QSSSystem.GUI.Controls.QSSTextBox
            _maskedTB.BorderStyle = Windows.Forms.BorderStyle.None
            _maskedTB.MaxLength = 10
            _maskedTB.ContentSpec = TELTANORTextSpec.Any
            AddHandler _maskedTB.Validated, AddressOf MaskedTBValidated
            AddHandler _maskedTB.KeyDown, AddressOf MaskedTBKeyDown
            Controls.Add(_maskedTB)
            PlaceMaskedTB()
        End Sub

        ''' <summary>The text box the date is typed in.</summary>
        Public ReadOnly Property MaskedTB As QSSSystem.GUI.Controls.QSSTextBox
            Get
                Return _maskedTB
            End Get
        End Property

        Private Sub PlaceMaskedTB()
            Dim button As Integer = SystemInformation.VerticalScrollBarWidth + 2
            _maskedTB.Location = New Point(3, Math.Max((ClientSize.Height - _maskedTB.Height) \ 2, 1))
            _maskedTB.Width = Math.Max(ClientSize.Width - button - 5, 10)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            PlaceMaskedTB()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            _maskedTB.Font = Font
            PlaceMaskedTB()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If _maskedTB.CanFocus Then _maskedTB.Focus()
        End Sub

#Region "Date"

        ''' <summary>The date shown (ZERO_DATE when the box is blank).</summary>
        Public Property DateOnScreen As Date
            Get
                If _maskedTB.Focused Then
                    Dim typed As Date
                    If ReadTyped(_maskedTB.Text, typed) Then Return typed
                End If
                Return _date
            End Get
            Set(value As Date)
                ShowDate(value)
            End Set
        End Property

        ''' <summary>The text in the box, as typed or shown.</summary>
        Public ReadOnly Property ValueOnScreen As String
            Get
                Return _maskedTB.Text
            End Get
        End Property

        ''' <summary>Blanks the box (DateOnScreen becomes ZERO_DATE).</summary>
        Public Sub ClearDate()
            ShowDate(ZERO_DATE)
        End Sub

        Private Function DisplayFormat() As String
            Dim name As String = [Enum].GetName(GetType(TELTANORDateTimeFormat), _dateTimeFormat)
            If name IsNot Nothing AndAlso name.ToUpperInvariant.StartsWith("YYYY") Then Return "yyyy-MM-dd"
            Return "MM/dd/yyyy"
        End Function

        ''' <summary>Shows a date (blank for the zero date); raises ValueChanged when the date on screen changes.</summary>
        Private Sub ShowDate(value As Date)
            Dim before As Date = _date
            _setting = True
            Try
                If value = Date.MinValue OrElse value.Date = ZERO_DATE Then
                    _date = ZERO_DATE
                    _maskedTB.Text = ""
                    ' So that a Value set later, even the date shown before, raises ValueChanged and is shown.
                    Me.Value = MinDate
                Else
                    _date = value
                    _maskedTB.Text = value.ToString(DisplayFormat, CultureInfo.InvariantCulture)
                    If value >= MinDate AndAlso value <= MaxDate Then Me.Value = value
                End If
            Finally
                _setting = False
            End Try
            If before <> _date Then MyBase.OnValueChanged(EventArgs.Empty)
        End Sub

        ''' <summary>Reads a typed date (M/D/YY, M/D/YYYY, MDDYY, MMDDYY, MDDYYYY, MMDDYYYY and the like; a blank text is ZERO_DATE), for the
        ''' box and the grid's date editor alike.</summary>
        Friend Shared Function ReadTyped(typed As String, ByRef d As Date) As Boolean
            Dim text As String = typed.Trim
            If text = "" Then
                d = ZERO_DATE
                Return True
            End If
            If text Like "#####" OrElse text Like "#######" Then text = "0" & text ' MDDYY, MDDYYYY
            Dim formats() As String = {"MM/dd/yyyy", "M/d/yyyy", "MM/dd/yy", "M/d/yy", "MMddyyyy", "MMddyy", "yyyy-MM-dd", "yyyyMMdd"}
            If Date.TryParseExact(text, formats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
            Return Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d)
        End Function

        ''' <summary>Takes the typed text as the date, or handles it as DateOnError says.</summary>
        Private Sub CommitTyped()
            Dim typed As Date
            If ReadTyped(_maskedTB.Text, typed) Then
                ShowDate(typed)
                Exit Sub
            End If
            Dim onError As String = If([Enum].GetName(GetType(TELTANORDateOnErrorSpecs), DateOnError), "").ToUpperInvariant
            If onError.Contains("CURRENT") OrElse onError.Contains("TODAY") OrElse onError.Contains("NOW") OrElse onError.Contains("SYSTEMDATE") Then
                ShowDate(Date.Today)
            ElseIf onError.Contains("LEAVE") OrElse onError.Contains("PRESERVE") OrElse onError.Contains("NOACTION") Then
                Exit Sub
            Else
                ShowDate(ZERO_DATE)
            End If
        End Sub

        Private Sub MaskedTBValidated(sender As Object, e As EventArgs)
            CommitTyped()
        End Sub

        Private Sub MaskedTBKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then CommitTyped()
        End Sub

        ''' <summary>
        ''' A Value set in code (also on a picker not shown yet, e.g. in a hidden group) or picked from
        ''' the calendar becomes the date on screen. The value the designer sets is not a date on screen.
        ''' </summary>
        Protected Overrides Sub OnValueChanged(eventargs As EventArgs)
            If _setting OrElse (Not IsHandleCreated AndAlso New Diagnostics.StackTrace().GetFrames().Any(Function(f) f.GetMethod().Name.StartsWith("InitializeComponent"))) Then Exit Sub
            ShowDate(Value)
        End Sub

        Protected Overrides Sub OnCloseUp(eventargs As EventArgs)
            If Editable Then ShowDate(Value)
            MyBase.OnCloseUp(eventargs)
        End Sub

#End Region

#Region "Look"

        Public Property DateOnError As TELTANORDateOnErrorSpecs

        Public Property DateTimeFormat As TELTANORDateTimeFormat
            Get
                Return _dateTimeFormat
            End Get
            Set(value As TELTANORDateTimeFormat)
                _dateTimeFormat = value
                ShowDate(_date)
            End Set
        End Property

        Public Property Style As TELTANORDatePickerStyle

        ''' <summary>False stops typing and picking, and shows BackColorOnUnEditable.</summary>
        Public Property Editable As Boolean
            Get
                Return _look.Editable
            End Get
            Set(value As Boolean)
                _look.Editable = value
                _maskedTB.Editable = value
            End Set
        End Property

        Public Property BackColorOnUnEditable As Color
            Get
                Return _look.BackColorOnUnEditable
            End Get
            Set(value As Color)
                _look.BackColorOnUnEditable = value
                _maskedTB.BackColorOnUnEditable = value
                _look.Apply()
            End Set
        End Property

        Public Property ChangeBackColorOnFocus As Boolean
            Get
                Return _maskedTB.ChangeBackColorOnFocus
            End Get
            Set(value As Boolean)
                _maskedTB.ChangeBackColorOnFocus = value
            End Set
        End Property

        Public Property AssociateLabel As Label
            Get
                Return _look.AssociateLabel
            End Get
            Set(value As Label)
                _look.AssociateLabel = value
                _look.PlaceLabel()
            End Set
        End Property

        Public Property AssociateLabelAutoSize As Boolean
            Get
                Return _look.AssociateLabelAutoSize
            End Get
            Set(value As Boolean)
                _look.AssociateLabelAutoSize = value
            End Set
        End Property

        Public Property AssociateLabelHighlightOnFocus As Boolean
            Get
                Return _look.AssociateLabelHighlightOnFocus
            End Get
            Set(value As Boolean)
                _look.AssociateLabelHighlightOnFocus = value
            End Set
        End Property

        Public Property AssociateLabelPadding As Integer
            Get
                Return _look.AssociateLabelPadding
            End Get
            Set(value As Integer)
                _look.AssociateLabelPadding = value
            End Set
        End Property

        Public Property AssociateLabelPosition As TELTANORCaptionlabelPosition
            Get
                If _look.AssociateLabelPosition Is Nothing Then Return Nothing
                Return CType(_look.AssociateLabelPosition, TELTANORCaptionlabelPosition)
            End Get
            Set(value As TELTANORCaptionlabelPosition)
                _look.AssociateLabelPosition = value
                _look.PlaceLabel()
            End Set
        End Property

        Public Property AssociateLabelText As String
            Get
                Return _look.AssociateLabelText
            End Get
            Set(value As String)
                _look.AssociateLabelText = value
                _look.PlaceLabel()
            End Set
        End Property

        Public Property HasAssociateLabel As Boolean
            Get
                Return _look.HasAssociateLabel
            End Get
            Set(value As Boolean)
                _look.HasAssociateLabel = value
                _look.PlaceLabel()
            End Set
        End Property

        Protected Overrides Sub WndProc(ByRef m As Message)
            Const WM_LBUTTONDOWN As Integer = &H201
            Const WM_LBUTTONDBLCLK As Integer = &H203
            Const WM_KEYDOWN As Integer = &H100
            If Not Editable AndAlso (m.Msg = WM_LBUTTONDOWN OrElse m.Msg = WM_LBUTTONDBLCLK OrElse m.Msg = WM_KEYDOWN) Then Exit Sub
            MyBase.WndProc(m)
        End Sub

#End Region

    End Class

End Namespace

Namespace QSSSystem.GUI.Controls

    Public Class QSSDateTimePicker2
        Inherits Global.TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    End Class

End Namespace
