' Collects a range ID, a dollar-or-percent step type, a first step amount and a step delta, then
' passes them to the owner through the AddRange event. The owner can keep the form open by setting
' the event's ByRef Cancel flag. The properties hold the values and push them into the controls.
' SetValues copies the controls back into the properties before each save, and DisplayValues
' pushes the properties into the controls when the form is shown. _MyChange stops a property
' setter and its control's TextChanged handler from feeding each other, and _FormatOnly lets
' StepType reformat the delta box without assigning StepType again.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports System.ComponentModel
Partial Public Class frmAddSSRange
    ''' <summary>
    ''' Closes without raising AddRange, so nothing entered here reaches the owner.
    ''' </summary>
    Private Sub mnuFile_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub


    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click
        Dim myCancel As Boolean

        ' Copies each masked box's formatted value into its Text so SetValues parses the committed
        ' number; the first step box is only touched when it is editable, and any failure is
        ' ignored so the save still runs.
        Try
            qmbStepDeltaForRange.Text = qmbStepDeltaForRange.FormattedValue
            If qmbFirstStepAmount.Editable Then qmbFirstStepAmount.Text = qmbFirstStepAmount.FormattedValue
        Catch ex As Exception
        End Try

        SetValues()

        ' The getter trims, and in numeric mode the setter turns non-numeric input into "", so
        ' both blank and non-numeric IDs stop here.
        If RangeNo = "" Then
            MessageBox.Show("Please enter a range ID", "Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' myCancel starts False; a handler that sets it True keeps the form open with its values
        ' intact.
        RaiseEvent AddRange(RangeNo, StepType, FirstStepAmount, StepDeltaAmount, myCancel)

        If Not myCancel Then
            Me.Close()
        End If

    End Sub

    Private Sub mnuOptions_SaveAndStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndStay.Click
        Dim myCancel As Boolean

        ' Moving focus to the range box and pumping messages lets whichever control had focus
        ' finish leaving, including qtbRangeNo_Validating, before SetValues reads the controls;
        ' unlike Save and Return, the form stays open whatever Cancel comes back as.
        qtbRangeNo.Focus()
        Application.DoEvents()

        SetValues()

        If RangeNo = "" Then
            MessageBox.Show("Please enter a range ID", "Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        RaiseEvent AddRange(RangeNo, StepType, FirstStepAmount, StepDeltaAmount, myCancel)
    End Sub

    Private Sub tsbSaveandReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click
        ' The toolbar buttons route through the menu items so both share one save path.
        mnuOptions_SaveAndReturn.PerformClick()
    End Sub

    Private Sub tsbSaveandStay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click
        mnuOptions_SaveAndStay.PerformClick()
    End Sub

    Private Sub tsbClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click
        ' Both option buttons use this handler, so one toggle can run it twice: once for the
        ' button being unchecked and once for the one being checked.
        InitValues()
    End Sub

    Private Sub optStepDeltaDollarForRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStepDeltaDollarForRange.CheckedChanged, optStepDeltaPercentForRange.CheckedChanged
        ' This local shadows the StepDeltaAmount property, so it only carries the current box
        ' value across the reformat.
        Dim StepDeltaAmount As Double

        ' Appending "0" keeps CDbl from failing on an empty box: "" becomes "0", which parses as
        ' 0.
        StepDeltaAmount = CDbl(qmbStepDeltaForRange.Text & "0")

        ' Dollar mode allows 2 decimals up to 9999.99 in 8 characters; percent mode allows 4
        ' decimals up to 99.9999 in 7 characters. When the StepType setter calls this, _FormatOnly
        ' is True, so StepType is not assigned again and the setter does not recurse.
        If optStepDeltaDollarForRange.Checked Then
            If Not _FormatOnly Then StepType = "D"
            qmbStepDeltaForRange.DisplayDollarSign = True
            qmbStepDeltaForRange.MoneyPrecision = 2
            qmbStepDeltaForRange.MaxLength = 8
            qmbStepDeltaForRange.MaxAmount = 9999.99
        ElseIf optStepDeltaPercentForRange.Checked Then
            If Not _FormatOnly Then StepType = "P"
            qmbStepDeltaForRange.DisplayDollarSign = False
            qmbStepDeltaForRange.MoneyPrecision = 4
            qmbStepDeltaForRange.MaxAmount = 99.9999
            qmbStepDeltaForRange.MaxLength = 7
        End If
        ' Writing the value back makes the box redisplay it with the precision just chosen.
        qmbStepDeltaForRange.ClipText = StepDeltaAmount.ToString
    End Sub

    Private Sub qtbRangeNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles qtbRangeNo.Enter
        qtbRangeNo.SelectAll()
    End Sub

    Private Sub qtbRangeNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qtbRangeNo.KeyDown
        '  Make sure that the user has entered only Numbers
        ' If desired

        If (Not e.Alt) And (Not e.Control) Then
            ' In numeric mode every key except number-row or keypad digits, Delete, Backspace, the
            ' four arrows and Space is suppressed; Alt and Ctrl combinations are never filtered.
            If RangeTypeNumeric Then
                If Not ((e.KeyCode = Keys.NumPad0) Or (e.KeyCode = Keys.NumPad1) Or (e.KeyCode = Keys.NumPad2) _
                Or (e.KeyCode = Keys.NumPad3) Or (e.KeyCode = Keys.NumPad4) Or (e.KeyCode = Keys.NumPad5) _
                Or (e.KeyCode = Keys.NumPad6) Or (e.KeyCode = Keys.NumPad7) Or (e.KeyCode = Keys.NumPad8) _
                Or (e.KeyCode = Keys.NumPad9)) Then

                    If Not ((e.KeyCode = Keys.D0) Or (e.KeyCode = Keys.D1) Or (e.KeyCode = Keys.D2) _
                    Or (e.KeyCode = Keys.D3) Or (e.KeyCode = Keys.D4) Or (e.KeyCode = Keys.D5) _
                    Or (e.KeyCode = Keys.D6) Or (e.KeyCode = Keys.D7) Or (e.KeyCode = Keys.D8) _
                    Or (e.KeyCode = Keys.D9)) Then

                        If Not ((e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back)) Then  ' Delete or Backspace
                            If Not ((e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Right)) Then  ' Cursor Left or Right
                                If Not ((e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down)) Then
                                    If Not ((e.KeyCode = Keys.Space)) Then
                                        e.SuppressKeyPress = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub qtbRangeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qtbRangeNo.TextChanged

    End Sub

    Private Sub qmbStepDeltaForRange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qmbStepDeltaForRange.TextChanged
        ' The guard stops the StepDeltaAmount setter from writing into the box while the box
        ' itself is raising TextChanged.
        If Not _MyChange Then
            _MyChange = True
            Me.StepDeltaAmount = CDbl(qmbStepDeltaForRange.FormattedValue)
            _MyChange = False
        End If
    End Sub

    Private Sub qmbFirstStepAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qmbFirstStepAmount.TextChanged
        ' The same guard keeps FirstStepAmount from rewriting qmbFirstStepAmount during its own
        ' TextChanged.
        If Not _MyChange Then
            _MyChange = True
            Me.FirstStepAmount = CDbl(qmbFirstStepAmount.FormattedValue)
            _MyChange = False
        End If

    End Sub

    ''' <summary>
    ''' Restores dollar mode with zero amounts; RangeNo is read back from the cleared box, so it
    ''' becomes an empty ID.
    ''' </summary>
    Private Sub InitValues()
        qtbRangeNo.Clear()
        optStepDeltaPercentForRange.Checked = False
        optStepDeltaDollarForRange.Checked = True
        qmbStepDeltaForRange.DisplayDollarSign = True
        qmbStepDeltaForRange.MoneyPrecision = 2
        qmbStepDeltaForRange.MaxLength = 8
        qmbStepDeltaForRange.MaxAmount = 9999.99
        qmbStepDeltaForRange.ClipText = "0.00"
        qmbFirstStepAmount.ClipText = "0.00"
        RangeNo = qtbRangeNo.Text
        StepDeltaAmount = 0.0
        FirstStepAmount = 0.0
        StepType = "D"
    End Sub

    ''' <summary>
    ''' Cancel is ByRef so a handler can report back whether the form should stay open.
    ''' </summary>
    Friend Event AddRange(ByVal RangeNo As String, ByVal StepType As String, ByVal FirstStepAmount As Double, ByVal StepDeltaAmount As Double, ByRef Cancel As Boolean)

    Friend Property AllowAmountToBeChanged() As Boolean
        Get
            Return _AllowAmountToBeChanged
        End Get
        Set(ByVal value As Boolean)
            _AllowAmountToBeChanged = value
        End Set
    End Property
    Friend Property RangeTypeNumeric() As Boolean
        Get
            Return _RangeTypeNumeric
        End Get
        Set(ByVal value As Boolean)
            _RangeTypeNumeric = value
            If _RangeTypeNumeric Then
                ' In numeric mode, a stored ID that would change when zero-padded to 4 characters
                ' is discarded and the box cleared; an ID that already matches is shown unchanged.
                If _RangeNo <> GetFixedLengthString(_RangeNo.Trim, 4, "0"c, False) Then ' Display is corrupt if will not fit. this compares for a match (means it will fix)
                    _RangeNo = ""
                    qtbRangeNo.Clear()
                Else
                    qtbRangeNo.Text = _RangeNo
                End If
            Else
                qtbRangeNo.Text = _RangeNo
            End If
            qlNumeric.Visible = _RangeTypeNumeric
        End Set
    End Property
    Private Sub SetupIcons()
        ' Each save command gets the same icon on the toolbar and in the menu, and the tooltips
        ' name the shortcut keys.
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"

        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save and Stay [F9]"

        mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"

        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
    End Sub
    Private Sub frmAddSSRange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupIcons()
        ' Applies a numeric mode that was set before the form loaded to the label.
        qlNumeric.Visible = _RangeTypeNumeric
    End Sub

    Private _RangeTypeNumeric As Boolean
    Private _RangeNo As String = ""
    Friend Property RangeNo() As String
        Get
            ' Trimmed on read, so IDs padded with spaces in non-numeric mode compare without the
            ' padding.
            Return _RangeNo.Trim
        End Get
        Set(ByVal value As String)
            ' Numeric mode stores a numeric value zero-padded to 4 characters and anything else as
            ' ""; otherwise the value is stored as given. Either way the box is updated.
            If _RangeTypeNumeric Then
                If IsNumeric(value) Then
                    _RangeNo = GetFixedLengthString(value.Trim, 4, "0"c, False)
                Else
                    _RangeNo = ""
                End If
            Else
                _RangeNo = value
            End If

            qtbRangeNo.Text = _RangeNo
        End Set
    End Property


    Private _StepType As String = "D"
    Friend Property StepType() As String
        Get
            Return _StepType.Trim
        End Get
        Set(ByVal value As String)
            ' The raw value is stored, but anything other than "P" selects the dollar option.
            _StepType = value  '  (D)ollar amount or (P)ercent

            If value = "P" Then
                optStepDeltaDollarForRange.Checked = False
                optStepDeltaPercentForRange.Checked = True
            Else
                optStepDeltaPercentForRange.Checked = False
                optStepDeltaDollarForRange.Checked = True
            End If
            ' Setting the options has already raised CheckedChanged with _FormatOnly False; this
            ' extra call reformats the delta box once both options are in their final state,
            ' without reassigning StepType.
            Me._FormatOnly = True
            optStepDeltaDollarForRange_CheckedChanged(Nothing, New System.EventArgs)
            Me._FormatOnly = False
        End Set
    End Property

    Private _FirstStepAmount As Double
    Friend Property FirstStepAmount() As Double
        Get
            Return _FirstStepAmount
        End Get
        Set(ByVal value As Double)
            _FirstStepAmount = value
            ' When the change comes from the box's own TextChanged, the box is not rewritten,
            ' which avoids a feedback loop.
            If _MyChange = False Then
                _MyChange = True
                qmbFirstStepAmount.ClipText = value.ToString
                _MyChange = False
            End If
        End Set
    End Property

    Private _StepDeltaAmount As Double
    Friend Property StepDeltaAmount() As Double
        Get
            Return _StepDeltaAmount
        End Get
        Set(ByVal value As Double)
            _StepDeltaAmount = value
            If _MyChange = False Then
                _MyChange = True
                qmbStepDeltaForRange.ClipText = value.ToString
                _MyChange = False
            End If
        End Set
    End Property


    Private _MyChange As Boolean
    Private _AllowAmountToBeChanged As Boolean = True
    Private _FormatOnly As Boolean

    ''' <summary>
    ''' The order matters: StepType is set before the delta is read because its setter reformats the
    ''' delta box; a blank amount box becomes 0.
    ''' </summary>
    Private Sub SetValues()
        Me.RangeNo = qtbRangeNo.Text

        If optStepDeltaDollarForRange.Checked Then
            Me.StepType = "D"
        Else
            Me.StepType = "P"
        End If

        If qmbFirstStepAmount.Text.BlankStringValue Then
            FirstStepAmount = 0.0
        Else
            Me.FirstStepAmount = CDbl(qmbFirstStepAmount.Text)
        End If


        If qmbStepDeltaForRange.Editable Then
            ' If the delta box still has focus, focus moves to the option that matches the step
            ' type before the box's Text is parsed.
            If qmbStepDeltaForRange.Focused Then
                If Me.StepType = "P" Then
                    optStepDeltaPercentForRange.Focus()
                Else
                    optStepDeltaDollarForRange.Focus()
                End If
            End If
        End If

        If qmbStepDeltaForRange.Text.BlankStringValue Then
            StepDeltaAmount = 0.0
        Else
            Me.StepDeltaAmount = CDbl(qmbStepDeltaForRange.Text)
        End If
    End Sub
    ''' <summary>
    ''' Runs from the Shown handler, after the owner has set the properties.
    ''' </summary>
    Private Sub DisplayValues()
        qtbRangeNo.Text = Me.RangeNo

        If Me.StepType = "D" Then
            optStepDeltaPercentForRange.Checked = False
            optStepDeltaDollarForRange.Checked = True
        Else
            optStepDeltaDollarForRange.Checked = False
            optStepDeltaPercentForRange.Checked = True
        End If
        qmbFirstStepAmount.Editable = AllowAmountToBeChanged
        ' Clearing _MyChange and then assigning each amount to itself makes the setters write the
        ' stored amounts into the masked boxes.
        _MyChange = False
        FirstStepAmount = FirstStepAmount
        StepDeltaAmount = StepDeltaAmount
    End Sub

    Private Sub qtbRangeNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qtbRangeNo.Validating
        ' In numeric mode non-numeric text clears the box, and text that padding would change is
        ' rewritten; both paths return early, so _RangeNo is only updated here when the text
        ' already has its 4-character zero-padded form.
        If RangeTypeNumeric Then
            If Not IsNumeric(qtbRangeNo.Text) Then
                qtbRangeNo.Text = ""
                Return
            Else
                If qtbRangeNo.Text <> GetFixedLengthString(qtbRangeNo.Text.Trim, 4, "0"c, False) Then
                    qtbRangeNo.Text = GetFixedLengthString(qtbRangeNo.Text.Trim, 4, "0"c, False)
                    Return
                End If
            End If
        Else
            ' Non-numeric mode pads the ID to 4 characters with spaces.
            qtbRangeNo.Text = GetFixedLengthString(qtbRangeNo.Text.Trim, 4, " "c, True)
        End If

        _RangeNo = qtbRangeNo.Text
    End Sub


    Private Sub frmAddSSRange_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Any exception from DisplayValues is swallowed, so the form still appears with whatever
        ' was displayed before the failure.
        Try
            DisplayValues()
        Catch ex As Exception

        End Try
    End Sub
End Class
