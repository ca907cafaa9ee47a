' Keeps, for each registered Windows Forms form, a list of required controls, and can highlight
' them, restore them and check them for empty values. RegisterForm saves each control's back color
' and each date picker's Style. It also creates two ErrorProviders per form and stores everything
' in shared dictionaries keyed by the form. HighlightRequiredFields and UnHighlightRequiredFields
' read those snapshots by position, and ValidateRequiredFields returns a
' RequiredFieldsValidationInfo listing the empty fields. Every other call does nothing until a
' form is registered, and the form's FormClosed event unregisters it.
Imports System.ComponentModel
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports CommonExceptions
Imports TELTANORSystem.Debugging
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports te = TELTANORSystem.BaseTranslationEntities
Imports TELTANORSystem.BaseTranslationEntities
Imports TELTANORSystem.GUI.Controls
Imports System.Reflection
''' <summary>
''' Every member used by callers is Shared, so one set of dictionaries serves all forms.
''' RegisterForm adds a form to each dictionary together, and UnregisterForm removes it from each
''' together.
''' </summary>
Public NotInheritable Class RequiredFieldsHighlighter

    ''' <summary>
    ''' Pairs a required control with the name shown in error icons and in DetailedErrorMessage.
    ''' </summary>
    Public Class RequiredControlDescPair
        Public theControl As Control
        Public theFieldName As String

        Public Sub New(ByVal c As Control, ByVal desc As String)
            Me.theControl = c
            Me.theFieldName = desc
        End Sub

        ''' <summary>
        ''' Returns Nothing for a Nothing or empty control array, and RegisterForm ignores a Nothing
        ''' array. A missing name array gives every control a Nothing name. A name array of the
        ''' wrong length is cut down or padded with Nothing. For example, 3 controls and the names
        ''' {"Name"} give the names "Name", Nothing and Nothing. Pairs keep the order of the
        ''' controls.
        ''' </summary>
        Public Shared Function ParseMultiple(ByVal c() As Control, ByVal desc() As String) As RequiredControlDescPair()
            If c Is Nothing Then Return Nothing
            If desc Is Nothing Then
                ReDim desc(0 To c.Length - 1)
            End If

            If desc.Length <> c.Length Then
                ReDim Preserve desc(0 To c.Length - 1)
            End If

            Dim ret() As RequiredControlDescPair = Nothing
            For i As Integer = 0 To c.Length - 1
                ' Grows the result by one slot for each control.
                ReDim Preserve ret(0 To i)
                ret(i) = New RequiredControlDescPair(c(i), desc(i))
            Next

            Return ret
        End Function

    End Class

    ''' <summary>
    ''' Result of ValidateRequiredFields. A Nothing array means every field passed, and a non-empty
    ''' array lists the failed pairs in registration order.
    ''' </summary>
    Public Class RequiredFieldsValidationInfo
        Public Sub New(ByVal cdp() As RequiredControlDescPair)
            Me.ControlsThatFailedValidation = cdp
        End Sub

        ''' <summary>
        ''' Success is tested by the array being Nothing, not empty. ValidateRequiredFields only
        ''' creates the array once a field fails.
        ''' </summary>
        Public ReadOnly Property ValidationSucceeded() As Boolean
            Get
                Return (Me.ControlsThatFailedValidation Is Nothing)
            End Get
        End Property

        Public ControlsThatFailedValidation() As RequiredControlDescPair

        Public ReadOnly Property DetailedErrorMessage() As String
            Get
                If Me.ValidationSucceeded Then
                    Return Nothing
                Else
                    Dim ret As String = Nothing

                    ' Only the first failed field is named. With failures "Name", "City" and "Zip"
                    ' the result is "Name and 2 other required field(s) missing."
                    Dim firstSkipped As RequiredControlDescPair = Me.ControlsThatFailedValidation(0)

                    If Me.ControlsThatFailedValidation.Length = 1 Then
                        ret = "Required field " & firstSkipped.theFieldName & " missing."
                    Else
                        ret = firstSkipped.theFieldName & " and " & (Me.ControlsThatFailedValidation.Length - 1).ToString & " other required field(s) missing."
                    End If
                    Return ret
                End If
            End Get
        End Property

        Public ReadOnly Property GenericErrorMessage() As String
            Get
                ' The text is the same whatever the number of failed fields.
                If Me.ValidationSucceeded Then Return Nothing
                Return "Please fill in the indicated required fields."
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Sets one shared color used by every later highlight on every form.
    ''' </summary>
    Public Shared Sub SetHighLightColor(ByVal theColor As Color)
        RequiredFieldsHighlighter.HighlightColor = theColor
    End Sub

    ''' <summary>
    ''' Registers a form for required field highlight services
    ''' </summary>
    ''' <param name="theForm"></param>
    ''' <param name="controlDescPair"></param>
    ''' <remarks></remarks>
    Public Shared Sub RegisterForm(ByVal theForm As Form, ByVal controlDescPair() As RequiredControlDescPair)
        If theForm Is Nothing OrElse controlDescPair Is Nothing Then Exit Sub
        Try
            ' A second registration of the same form is ignored, so the first control list stays
            ' in effect. UpdateRegisteredForm replaces it, and any exception in this method is
            ' swallowed.
            If DataFormReqdFieldsMapDictionaryEx.ContainsKey(theForm) Then Exit Sub

            'now save the initial backcolor
            Dim c(0 To controlDescPair.Length - 1) As Color
            Dim ii As Integer = 0

            'save TELTANORDateTimePicker2 style
            Dim dpStyle As New Dictionary(Of Control, TELTANORDatePickerStyle)


            For Each p As RequiredControlDescPair In controlDescPair
                With p.theControl
                    c(ii) = .BackColor

                    ' Date pickers also have their current Style saved, keyed by control.
                    ' Highlighting and validation may set Style to Nothing, and unhighlighting
                    ' puts the saved Style back.
                    If .GetType Is GetType(TELTANORDateTimePicker2) OrElse _
                       .GetType Is GetType(TELTANORDateTimePicker2) Then

                        Dim dtp As TELTANORDateTimePicker2 = TryCast(p.theControl, TELTANORDateTimePicker2)
                        If dtp IsNot Nothing Then
                            dpStyle.Add(p.theControl, dtp.Style)
                        Else


                            Dim dpLMS As TELTANORDateTimePicker2 = CType(p.theControl, TELTANORDateTimePicker2)

                            dpStyle.Add(p.theControl, dpLMS.Style)

                        End If

                    End If

                End With

                ii += 1
            Next

            ' Provider 0 shows ErrorIcon without blinking and carries the field names set by
            ' highlighting. Provider 1 uses the default icon and carries validation failures.
            ' Other methods rely on this index order.
            Dim ep As New ErrorProvider()
            ep.Icon = RequiredFieldsHighlighter.ErrorIcon
            ep.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Dim iep As New ErrorProvider()      'info provider
            Dim prov() As ErrorProvider = New ErrorProvider() {ep, iep}

            RequiredFieldsHighlighter.OriginalBackColorsDictionary.Add(theForm, c)
            RequiredFieldsHighlighter.OriginalDatePickersStyle.Add(theForm, dpStyle)
            RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Add(theForm, prov)
            DataFormReqdFieldsMapDictionaryEx.Add(theForm, controlDescPair)
            ' Closing the form runs HandleMemberClosed, which removes all of its entries.
            AddHandler theForm.FormClosed, AddressOf HandleMemberClosed
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every control gets the same name, "Required field".
    ''' </summary>
    Public Shared Sub RegisterForm(ByVal theForm As Form, ByVal theControls() As Control)
        If theForm Is Nothing OrElse theControls Is Nothing Then Exit Sub

        Dim controlDescPair(0 To theControls.Length - 1) As RequiredControlDescPair

        For ii As Integer = 0 To theControls.Length - 1
            controlDescPair(ii) = New RequiredControlDescPair(theControls(ii), "Required field")
        Next

        RegisterForm(theForm, controlDescPair)
    End Sub

    ''' <summary>
    ''' ParseMultiple pairs controls with names. A Nothing or empty control array makes the call do
    ''' nothing.
    ''' </summary>
    Public Shared Sub RegisterForm(ByVal theForm As Form, ByVal theControls() As Control, ByVal desc() As String)
        RegisterForm(theForm, RequiredControlDescPair.ParseMultiple(theControls, desc))
    End Sub

    ''' <summary>
    ''' Deregisters a data form
    ''' </summary>
    ''' <param name="theForm"></param>
    ''' <remarks></remarks>
    Public Shared Sub UnregisterForm(ByVal theForm As Form)
        If theForm Is Nothing Then Exit Sub
        Try
            ' Visuals are restored first because UnHighlightRequiredFields needs the saved colors
            ' and styles that are removed below. Both providers are disposed, which removes their
            ' icons.
            If DataFormReqdFieldsMapDictionaryEx.ContainsKey(theForm) Then
                UnHighlightRequiredFields(theForm)

                RemoveHandler theForm.FormClosed, AddressOf HandleMemberClosed

                DataFormReqdFieldsMapDictionaryEx.Remove(theForm)

                RequiredFieldsHighlighter.OriginalBackColorsDictionary.Remove(theForm)
                RequiredFieldsHighlighter.OriginalDatePickersStyle.Remove(theForm)
                Dim provs() As ErrorProvider = Nothing
                If RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.TryGetValue(theForm, provs) Then
                    For Each prov As ErrorProvider In provs
                        prov.Dispose()
                    Next
                End If
                RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Remove(theForm)
                RequiredFieldsHighlighter.OriginalHighlightedStateDictionary.Remove(theForm)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The new controls are registered through the overload that names every field "Required
    ''' field", so earlier custom names are not kept. Back colors and styles are captured again from
    ''' the controls' current state.
    ''' </summary>
    Public Shared Sub UpdateRegisteredForm(ByVal theForm As Form, ByVal ParamArray theControls() As Control)
        UnHighlightRequiredFields(theForm)
        UnregisterForm(theForm)
        RegisterForm(theForm, theControls)

    End Sub

    ''' <summary>
    ''' Highlights required fields that have been registered for a specific form
    ''' </summary>
    ''' <param name="theForm"></param>
    ''' <remarks></remarks>
    Public Shared Sub HighlightRequiredFields(ByVal theForm As Form, ByVal showInfoIcons As Boolean)
        ' Forms that are Nothing or not registered are ignored without error.
        If theForm Is Nothing Then Exit Sub
        If Not DataFormReqdFieldsMapDictionaryEx.ContainsKey(theForm) Then Exit Sub

        Dim reqdFields() As RequiredControlDescPair = DataFormReqdFieldsMapDictionaryEx.Item(theForm)
        Dim originalBackColors() As Color = RequiredFieldsHighlighter.OriginalBackColorsDictionary.Item(theForm)

        Try

            ' When icons are shown, each date picker's Style is set to Nothing. The saved styles
            ' in the dictionary stay untouched for later restoring.
            Dim dicDpStyles = RequiredFieldsHighlighter.OriginalDatePickersStyle.Item(theForm)
            If dicDpStyles.Count > 0 Then

                For Each dpStyle As KeyValuePair(Of System.Windows.Forms.Control, TELTANORDatePickerStyle) In dicDpStyles

                    Dim c As Control = dpStyle.Key

                    Dim dtp As TELTANORDateTimePicker2 = TryCast(c, TELTANORDateTimePicker2)

                    If dtp IsNot Nothing Then

                        If showInfoIcons Then dtp.Style = Nothing

                    Else

                        Dim lmsDtp As TELTANORDateTimePicker2 = CType(c, TELTANORDateTimePicker2)

                        If showInfoIcons Then lmsDtp.Style = Nothing

                        lmsDtp.ChangeBackColorOnFocus = False

                    End If

                Next
            End If


        Catch ex As Exception
        End Try

        ' The names go on provider 0. Provider 1 is cleared so icons left from an earlier
        ' validation do not appear next to the highlight icons.
        Dim eProv As ErrorProvider = RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Item(theForm)(0)
        RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Item(theForm)(1).Clear()

        For Each p As RequiredControlDescPair In reqdFields
            ' Each control has its own Try, so one control that throws does not stop the rest from
            ' being highlighted.
            Try
                Dim c As Control = p.theControl

                c.BackColor = HighlightColor

                ' The exact type is compared, so classes derived from TELTANORTextBox are not
                ' matched. The flag is switched off here and switched back on by
                ' UnHighlightRequiredFields.
                If c.GetType Is GetType(TELTANORTextBox) Then
                    DirectCast(c, TELTANORTextBox).ChangeBackColorOnFocus = False
                End If

                'set the icons
                If showInfoIcons Then
                    With eProv
                        Dim fn As String = p.theFieldName
                        ' An empty or Nothing name falls back to "Required field" as the icon
                        ' text.
                        If String.IsNullOrEmpty(fn) Then
                            .SetError(c, "Required field")
                        Else
                            'set the error
                            .SetError(c, fn)
                        End If
                    End With
                End If
            Catch ex As Exception
            End Try

        Next

        ' Records that the form is highlighted, so ValidateRequiredFields knows to apply the
        ' highlight again.
        With OriginalHighlightedStateDictionary
            If .ContainsKey(theForm) Then
                .Item(theForm) = True
            Else
                .Add(theForm, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Takes the icon choice from SettingsShowInfoIcons.
    ''' </summary>
    Public Shared Sub HighlightRequiredFields(ByVal theForm As Form)
        HighlightRequiredFields(theForm, SettingsShowInfoIcons)
    End Sub

    ''' <summary>
    ''' Is called after the user decides to save a form.
    ''' </summary>
    ''' <param name="theForm"></param>
    ''' <remarks></remarks>
    Public Shared Sub UnHighlightRequiredFields(ByVal theForm As Form)
        If theForm Is Nothing Then Exit Sub
        If Not DataFormReqdFieldsMapDictionaryEx.ContainsKey(theForm) Then Exit Sub

        Dim reqdFields() As RequiredControlDescPair = DataFormReqdFieldsMapDictionaryEx.Item(theForm)
        Dim originalBackColors() As Color = RequiredFieldsHighlighter.OriginalBackColorsDictionary.Item(theForm)

        ' Only provider 0 is cleared. Validation icons on provider 1 stay until the next
        ' validation or ClearValidationErrors.
        RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Item(theForm)(0).Clear()

        Try
            'change the dp's back to their original fonts during this process

            Dim dicDpStyles = RequiredFieldsHighlighter.OriginalDatePickersStyle.Item(theForm)
            If dicDpStyles.Count > 0 Then

                For Each dpStyle As KeyValuePair(Of System.Windows.Forms.Control, TELTANORDatePickerStyle) In dicDpStyles


                    Dim c As Control = dpStyle.Key
                    Dim style As TELTANORDatePickerStyle = dpStyle.Value

                    Dim dtp As TELTANORDateTimePicker2 = TryCast(c, TELTANORDateTimePicker2)

                    If dtp IsNot Nothing Then

                        ' The saved Style is assigned only when it differs from the current one,
                        ' so unchanged pickers are left alone.
                        If dtp.Style <> style Then dtp.Style = style

                    Else

                        Dim dpLMS As TELTANORDateTimePicker2 = CType(c, TELTANORDateTimePicker2)

                        If dpLMS.Style <> style Then dpLMS.Style = style
                        dpLMS.ChangeBackColorOnFocus = True

                    End If


                Next
            End If

        Catch ex As Exception

        End Try

        For Each p As RequiredControlDescPair In reqdFields
            Try
                Dim c As Control = p.theControl

                ' Array.IndexOf gives the pair's position, which picks its saved color. With pairs
                ' A, B and C registered, B gets the second saved color.
                c.BackColor = originalBackColors(Array.IndexOf(reqdFields, p))

                If c.GetType Is GetType(TELTANORTextBox) Then
                    DirectCast(c, TELTANORTextBox).ChangeBackColorOnFocus = True
                End If
            Catch ex As Exception
            End Try
        Next

        ' An explicit False entry and a missing entry are both read as not highlighted by
        ' ValidateRequiredFields.
        With OriginalHighlightedStateDictionary
            If .ContainsKey(theForm) Then
                .Item(theForm) = False
            Else
                .Add(theForm, False)
            End If
        End With
    End Sub

	''' <summary>
	''' Returns Nothing for a Nothing or unregistered form. Otherwise it checks each registered
	''' control, marks empty ones when showErrorIcons is True, and returns the failures.
	''' </summary>
	Public Shared Function ValidateRequiredFields(ByVal theForm As Form, ByVal showErrorIcons As Boolean) As RequiredFieldsValidationInfo
        If theForm Is Nothing Then Return Nothing
        If Not DataFormReqdFieldsMapDictionaryEx.ContainsKey(theForm) Then Return Nothing

        Dim ret As RequiredFieldsValidationInfo = Nothing
        Dim skipped() As RequiredControlDescPair = Nothing

        Dim reqdFields() As RequiredControlDescPair = DataFormReqdFieldsMapDictionaryEx.Item(theForm)
        Dim ctr As Integer = 0

        Dim ep As ErrorProvider = RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Item(theForm)(0)
        Dim iep As ErrorProvider = RequiredFieldsHighlighter.DataFormInfoProviderMapDictionary.Item(theForm)(1)
        ' Old validation icons are cleared first, so only fields that fail this run are marked.
        iep.Clear()
        'reapply the highlight for empty fields
        Dim wasHighlighted As Boolean = False

        If RequiredFieldsHighlighter.OriginalHighlightedStateDictionary.ContainsKey(theForm) Then
            wasHighlighted = RequiredFieldsHighlighter.OriginalHighlightedStateDictionary.Item(theForm)
        End If

        ' When the form was highlighted, the highlight is applied again using the settings-based
        ' icon choice. Its icons are then adjusted per failed field below.
        If wasHighlighted Then
            RequiredFieldsHighlighter.HighlightRequiredFields(theForm)
        End If

        ' Saved date picker styles are restored before checking. Only pickers that fail then have
        ' Style set to Nothing.
        Try
            'change the dp's back to their original fonts during this process

            Dim dicDpStyles = RequiredFieldsHighlighter.OriginalDatePickersStyle.Item(theForm)
            If dicDpStyles.Count > 0 Then

                For Each dpStyle As KeyValuePair(Of System.Windows.Forms.Control, TELTANORDatePickerStyle) In dicDpStyles


                    Dim c As Control = dpStyle.Key
                    Dim style As TELTANORDatePickerStyle = dpStyle.Value

                    Dim dtp As TELTANORDateTimePicker2 = TryCast(c, TELTANORDateTimePicker2)

                    If dtp IsNot Nothing Then

                        If dtp.Style <> style Then dtp.Style = style

                    Else

                        Dim dpLMS As TELTANORDateTimePicker2 = CType(c, TELTANORDateTimePicker2)

                        If dpLMS.Style <> style Then dpLMS.Style = style

                    End If


                Next
            End If

        Catch ex As Exception

        End Try

        ' Types are compared exactly and isValid starts False. A control whose type matches none
        ' of the branches is always reported as missing.
        For Each p As RequiredControlDescPair In reqdFields
            Dim isValid As Boolean = False
            If p.theControl.GetType Is GetType(TELTANORDateTimePicker2) Then

                Dim dtp As TELTANORDateTimePicker2 = CType(p.theControl, TELTANORDateTimePicker2)
                ' A date picker passes unless isZeroDate reports its DateOnScreen as a zero date.
                isValid = Not isZeroDate(dtp.DateOnScreen)

                If Not isValid Then If showErrorIcons Then dtp.Style = Nothing

            ElseIf p.theControl.GetType Is GetType(TELTANORDateTimePicker2) Then

                Dim dtp As TELTANORDateTimePicker2 = CType(p.theControl, TELTANORDateTimePicker2)
                isValid = Not isZeroDate(dtp.DateOnScreen)

                If Not isValid Then If showErrorIcons Then dtp.Style = Nothing

            ElseIf p.theControl.GetType Is GetType(TELTANORTextBox) OrElse p.theControl.GetType Is GetType(TextBox) Then
                ' Text is trimmed first, so a value of "   " counts as empty and fails.
                isValid = Not String.IsNullOrEmpty(Trim(DirectCast(p.theControl, TextBox).Text))
            ElseIf p.theControl.GetType Is GetType(TELTANORComboBox) OrElse p.theControl.GetType Is GetType(ComboBox) Then
                isValid = Not String.IsNullOrEmpty(Trim(DirectCast(p.theControl, ComboBox).Text))
            End If

            If Not isValid Then
                ' Failures are appended in registration order, so the first registered empty field
                ' is the one named by DetailedErrorMessage.
                ReDim Preserve skipped(0 To ctr)
                skipped(ctr) = p

                If showErrorIcons Then
                    'clear the error
                    If wasHighlighted Then
                        ' On a highlighted form, the field-name icon is removed from each failing
                        ' control so only the validation icon shows. Passing controls keep their
                        ' highlight icon.
                        ep.SetError(p.theControl, Nothing)
                    End If
                    iep.SetError(p.theControl, "Required field")
                End If

                ctr += 1
            End If
        Next

        ' If no field failed, skipped is still Nothing, so ValidationSucceeded is True.
        ret = New RequiredFieldsValidationInfo(skipped)
        Return ret

    End Function

	''' <summary>
	''' Clears all the validation errors.
	''' </summary>
	''' <param name="theForm"></param>
	''' <remarks></remarks>
	Public Shared Sub ClearValidationErrors(ByVal theForm As Form)
        ' Only provider 1, the validation icons, is cleared. A Nothing form makes ContainsKey
        ' throw, and that exception is swallowed here.
        Try
            If Not DataFormInfoProviderMapDictionary.ContainsKey(theForm) Then Exit Sub

            DataFormInfoProviderMapDictionary.Item(theForm)(1).Clear()
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Attached by RegisterForm and removed by UnregisterForm, so each registered form is
    ''' unregistered once when it closes.
    ''' </summary>
    Private Shared Sub HandleMemberClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        UnregisterForm(CType(sender, Form))
    End Sub

#Region " Public Vars "
    ''' <summary>
    ''' All five dictionaries are keyed by the same forms. RegisterForm fills four of them, and the
    ''' highlighted-state entry is added on the first highlight or unhighlight.
    ''' </summary>
    Private Shared _DataFormReqdFieldsMapDictionaryEx As New Dictionary(Of Form, RequiredControlDescPair())
    Private Shared _OriginalBackColorsDictionary As New Dictionary(Of Form, Color())
    Private Shared _OriginalHighlightedStateDictionary As New Dictionary(Of Form, Boolean)
    Private Shared _OriginalDatePickersStyle As New Dictionary(Of Form, Dictionary(Of Control, TELTANORDatePickerStyle))
    Private Shared _DataFormInfoProviderMapDictionary As New Dictionary(Of Form, ErrorProvider())

    ''' <summary>
    ''' The getter returns the live dictionary, so outside code that edits it changes the
    ''' highlighter's state directly. Each entry holds two providers: index 0 for highlight names
    ''' and index 1 for validation failures.
    ''' </summary>
    Public Shared Property DataFormInfoProviderMapDictionary() As _
        Dictionary(Of Form, ErrorProvider())
        Get
            Return _DataFormInfoProviderMapDictionary
        End Get
        Private Set(ByVal value As Dictionary(Of Form, ErrorProvider()))
            _DataFormInfoProviderMapDictionary = value
        End Set
    End Property

    ''' <summary>
    ''' Maps each registered form to its required pairs. Whether a form is registered is decided
    ''' only by its presence here.
    ''' </summary>
    Public Shared Property DataFormReqdFieldsMapDictionaryEx() As _
        Dictionary(Of Form, RequiredControlDescPair())
        Get
            Return _DataFormReqdFieldsMapDictionaryEx
        End Get
        Private Set(ByVal value As Dictionary(Of Form, RequiredControlDescPair()))
            _DataFormReqdFieldsMapDictionaryEx = value
        End Set
    End Property

    ''' <summary>
    ''' Read only when RegisterForm builds a form's providers, so a new icon affects only forms
    ''' registered afterwards.
    ''' </summary>
    Public Shared Property ErrorIcon() As Icon = GetTELTANORIcon("icoOASISPALM24")

    ''' <summary>
    ''' Read on each highlight, so a change shows at the next HighlightRequiredFields call on any
    ''' form.
    ''' </summary>
    Public Shared Property HighlightColor() As Color = Color.LightPink

    ''' <summary>
    ''' Holds one color array per form, in the same order as that form's pair array.
    ''' </summary>
    Public Shared Property OriginalBackColorsDictionary As  _
         Dictionary(Of Form, Color())
        Get
            Return _OriginalBackColorsDictionary
        End Get
        Private Set(ByVal value As Dictionary(Of Form, Color()))
            _OriginalBackColorsDictionary = value
        End Set
    End Property

    ''' <summary>
    ''' Holds each form's date pickers with the Style they had when the form was registered.
    ''' </summary>
    Public Shared Property OriginalDatePickersStyle As _
        Dictionary(Of Form, Dictionary(Of Control, TELTANORDatePickerStyle))
        Get
            Return _OriginalDatePickersStyle
        End Get
        Private Set(ByVal value As Dictionary(Of Form, Dictionary(Of Control, TELTANORDatePickerStyle)))
            _OriginalDatePickersStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Read by ValidateRequiredFields to decide whether to apply the highlight again.
    ''' </summary>
    Public Shared Property OriginalHighlightedStateDictionary As _
         Dictionary(Of Form, Boolean)
        Get
            Return _OriginalHighlightedStateDictionary
        End Get
        Private Set(ByVal value As Dictionary(Of Form, Boolean))
            _OriginalHighlightedStateDictionary = value
        End Set
    End Property

#End Region

End Class
