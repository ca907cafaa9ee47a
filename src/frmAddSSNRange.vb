' Edits one range entry (ID, name, abbreviation, step type, first step amount and step delta) and
' hands it to the owner through the AddRange event. Properties hold the values: their setters push
' values into the controls, and the TextChanged handlers push edits back, with _MyChange stopping
' the two from feeding each other in a loop. On Shown, DisplayValues copies the preset properties
' into the controls, so callers set them before showing the form. Both save paths call SetValues
' to reread the controls, reject an empty range ID, then raise AddRange; Save and Return also
' closes the form unless a handler sets Cancel.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase


Partial Public Class frmAddSSNRange

    ''' <summary>
    ''' Raised by both save commands with the trimmed property values. Cancel starts False; a
    ''' handler sets it True to keep the form open after Save and Return, and Save and Stay ignores
    ''' it.
    ''' </summary>
    Friend Event AddRange(RangeNo As String, RangeName As String, RangeAbbrev As String, StepType As String, FirstStepAmount As Double, StepDeltaAmount As Double, ByRef Cancel As Boolean)
    ''' <summary>
    ''' Read only in DisplayValues at Shown, where it sets whether the first step amount box is
    ''' editable. It must be set before the form is shown to take effect.
    ''' </summary>
    Friend Property AllowAmountToBeChanged As Boolean = True

    ''' <summary>
    ''' Switching to numeric mode keeps the current ID only if it already equals its four-character
    ''' '0'-filled form; otherwise the ID and its box are emptied. Either way, the numeric marker
    ''' label follows the flag.
    ''' </summary>
    Friend Property RangeTypeNumeric() As Boolean
        Get
            Return _RangeTypeNumeric
        End Get
        Set(value As Boolean)
            _RangeTypeNumeric = value
            If _RangeTypeNumeric Then
                ' The comparison uses the untrimmed _RangeNo, so an ID with surrounding spaces
                ' fails it and is cleared.
                If _RangeNo <> CoreRoutines.GetFixedLengthString(_RangeNo.Trim(), 4, "0"c, False) Then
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
    Dim _RangeTypeNumeric As Boolean

    Friend Property RangeNo As String
        Get
            ' The getter trims, so a space-filled ID from qtbRangeNo_Validating comes out without
            ' its filler. An all-space ID therefore reads as "" and fails the save check.
            Return _RangeNo.Trim()
        End Get
        Set
            ' In numeric mode, a non-numeric value is dropped to "" instead of being stored, and
            ' the box is then rewritten to match.
            If _RangeTypeNumeric Then
                If IsNumeric(value) Then
                    _RangeNo = CoreRoutines.GetFixedLengthString(value.Trim(), 4, "0"c, False)
                Else
                    _RangeNo = ""
                End If
            Else
                _RangeNo = value
            End If
            qtbRangeNo.Text = _RangeNo
        End Set
    End Property
    Dim _RangeNo As String = ""

    Friend Property RangeName As String
        Get
            Return _RangeName.Trim()
        End Get
        Set
            _RangeName = value
        End Set
    End Property
    Dim _RangeName As String = ""

    Friend Property RangeAbbrev As String
        Get
            Return _RangeAbbrev.Trim()
        End Get
        Set
            _RangeAbbrev = value
        End Set
    End Property
    Dim _RangeAbbrev As String = ""

    ''' <summary>
    ''' Holds "D" for a dollar delta and "P" for a percent delta. Any value other than "P" selects
    ''' the dollar option.
    ''' </summary>
    Friend Property StepType As String
        Get
            Return _StepType.Trim()
        End Get
        Set
            _StepType = value
            If value = "P" Then
                optStepDeltaDollarForRange.Checked = False
                optStepDeltaPercentForRange.Checked = True
            Else
                optStepDeltaPercentForRange.Checked = False
                optStepDeltaDollarForRange.Checked = True
            End If
            ' _FormatOnly makes the handler only reformat the delta box, without assigning
            ' StepType again from inside its own setter.
            _FormatOnly = True
            optStepDeltaDollarForRange_CheckedChanged(Nothing, New EventArgs())
            _FormatOnly = False
        End Set
    End Property
    Dim _StepType As String = "D"

    Friend Property FirstStepAmount As Double
        Get
            Return _FirstStepAmount
        End Get
        Set
            _FirstStepAmount = value
            ' The control is written only when the change did not come from the box's own
            ' TextChanged handler, which already has _MyChange set.
            If Not _MyChange Then
                _MyChange = True
                qmbFirstStepAmount.ClipText = value.ToString()
                _MyChange = False
            End If
        End Set
    End Property
    Dim _FirstStepAmount As Double
    Friend Property StepDeltaAmount As Double
        Get
            Return _StepDeltaAmount
        End Get
        Set
            _StepDeltaAmount = value
            If Not _MyChange Then
                _MyChange = True
                qmbStepDeltaForRange.ClipText = value.ToString
                _MyChange = False
            End If
        End Set
    End Property
    Dim _StepDeltaAmount As Double

    ''' <summary>
    ''' Wired to mnuFile_Exit, whatever its name says. It closes the form without raising AddRange.
    ''' </summary>
    Private Sub mnuFile_Cancel_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(sender As Object, e As EventArgs) Handles mnuOptions_SaveAndReturn.Click

        Try
            ' Copies each box's formatted value into its Text so that SetValues, which parses
            ' Text, sees the committed amount. The first step amount box is only touched when it
            ' is editable.
            qmbStepDeltaForRange.Text = qmbStepDeltaForRange.FormattedValue
            If qmbFirstStepAmount.Editable Then
                qmbFirstStepAmount.Text = qmbFirstStepAmount.FormattedValue
            End If
        Catch ex As Exception
            'Mostly this happens in design because Teltanor system not initialized fully
        End Try

        SetValues()
        ' RangeNo trims, so blank or all-space input counts as missing.
        If RangeNo = "" Then
            MessageBox.Show("Please enter a range ID", "Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim Cancel As Boolean
        RaiseEvent AddRange(Me.RangeNo, Me.RangeName, Me.RangeAbbrev, Me.StepType, Me.FirstStepAmount, Me.StepDeltaAmount, Cancel)
        ' The form closes only when no handler set Cancel; otherwise the user stays on the form
        ' with the entered values.
        If Not Cancel Then Me.Close() 'If cancelled back to form, otherwise, exit.
    End Sub

    Private Sub mnuOptions_SaveAndStay_Click(sender As Object, e As EventArgs) Handles mnuOptions_SaveAndStay.Click
        ' Unlike Save and Return, this path does not first copy FormattedValue into Text, and it
        ' never closes the form.
        SetValues()
        If RangeNo = "" Then
            MessageBox.Show("Please enter a range ID", "Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim Cancel As Boolean
        RaiseEvent AddRange(Me.RangeNo, Me.RangeName, Me.RangeAbbrev, Me.StepType, Me.FirstStepAmount, Me.StepDeltaAmount, Cancel)
    End Sub

    Private Sub tsbSaveandReturn_Click(sender As Object, e As EventArgs) Handles tsbSaveandReturn.Click
        ' The toolbar buttons go through the menu items, so both share one save path.
        mnuOptions_SaveAndReturn.PerformClick()
    End Sub

    Private Sub tsbSaveandStay_Click(sender As Object, e As EventArgs) Handles tsbSaveandStay.Click
        mnuOptions_SaveAndStay.PerformClick()
    End Sub

    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        ' Both the toolbar button and the menu item reset every field to its empty dollar-mode
        ' default.
        InitValues()
    End Sub

    ''' <summary>
    ''' Temp captures the current amount before precision and limits change and is written back at
    ''' the end, so the number survives a switch between dollar and percent formats. In percent mode
    ''' the limit 99.9999 is seven characters, matching MaxLength 7.
    ''' </summary>
    Private Sub optStepDeltaDollarForRange_CheckedChanged(sender As Object, e As EventArgs) Handles optStepDeltaDollarForRange.CheckedChanged, optStepDeltaPercentForRange.CheckedChanged
        ' An empty box counts as zero instead of making CDbl throw.
        Dim Temp As Double = If(CoreRoutines.BlankStringValue(qmbStepDeltaForRange.Text), 0, CDbl(qmbStepDeltaForRange.Text))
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
        qmbStepDeltaForRange.ClipText = Temp.ToString
    End Sub

    Private Sub qtbRangeNo_Enter(sender As Object, e As EventArgs) Handles qtbRangeNo.Enter
        qtbRangeNo.SelectAll()
    End Sub

    Private Sub qtbRangeNo_KeyDown(sender As Object, e As KeyEventArgs) Handles qtbRangeNo.KeyDown
        ' In numeric mode, only top-row and keypad digits, Backspace, Delete, the four arrows and
        ' Space pass. Other keys are suppressed, but only when neither Alt nor Ctrl is held.
        If Not e.Alt And Not e.Control Then  'Ignore whatever keys are held down
            If RangeTypeNumeric Then
                If Not ((e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.NumPad3 Or e.KeyCode = Keys.NumPad4 Or
                    e.KeyCode = Keys.NumPad5 Or e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.NumPad7 Or e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.NumPad9) Or
                    (e.KeyCode = Keys.D0 Or e.KeyCode = Keys.D1 Or e.KeyCode = Keys.D2 Or e.KeyCode = Keys.D3 Or e.KeyCode = Keys.D4 Or
                    e.KeyCode = Keys.D5 Or e.KeyCode = Keys.D6 Or e.KeyCode = Keys.D7 Or e.KeyCode = Keys.D8 Or e.KeyCode = Keys.D9) Or
                    (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete) Or
                    (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right) Or
                    (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Or
                    (e.KeyCode = Keys.Space)) Then e.SuppressKeyPress = True
            End If
        End If
    End Sub
    Private Sub qtbRangeNo_TextChanged(sender As Object, e As EventArgs) Handles qtbRangeNo.TextChanged
    End Sub

    Private Sub qtbRangeName_Enter(sender As Object, e As EventArgs) Handles qtbRangeName.Enter
        qtbRangeName.SelectAll()
    End Sub

    Private Sub qtbRangeName_TextChanged(sender As Object, e As EventArgs) Handles qtbRangeName.TextChanged
        RangeName = qtbRangeName.Text
    End Sub

    Private Sub qtbRangeAbbrev_Enter(sender As Object, e As EventArgs) Handles qtbRangeAbbrev.Enter
        qtbRangeAbbrev.SelectAll()
    End Sub

    Private Sub qtbRangeAbbrev_TextChanged(sender As Object, e As EventArgs) Handles qtbRangeAbbrev.TextChanged
        RangeAbbrev = qtbRangeAbbrev.Text
    End Sub

    ''' <summary>
    ''' _MyChange stops the StepDeltaAmount setter from writing ClipText back into the box that
    ''' raised this event.
    ''' </summary>
    Private Sub qmbStepDeltaForRange_TextChanged(sender As Object, e As EventArgs) Handles qmbStepDeltaForRange.TextChanged
        If Not _MyChange Then
            _MyChange = True
            StepDeltaAmount = CDbl(qmbStepDeltaForRange.FormattedValue)
            _MyChange = False

        End If
    End Sub

    ''' <summary>
    ''' This is the same guard as for the step delta box. CDbl parses the box's FormattedValue.
    ''' </summary>
    Private Sub qmbFirstStepAmount_TextChanged(sender As Object, e As EventArgs) Handles qmbFirstStepAmount.TextChanged
        If Not _MyChange Then
            _MyChange = True
            FirstStepAmount = CDbl(qmbFirstStepAmount.FormattedValue)
            _MyChange = False
        End If
    End Sub

    ''' <summary>
    ''' Called only by Clear Form. The controls are reset first, then the properties are synced from
    ''' them. RangeNo becomes "" even in numeric mode because IsNumeric("") is False. StepType = "D"
    ''' goes last so its setter reformats the delta box for dollars.
    ''' </summary>
    Private Sub InitValues()
        qtbRangeNo.Clear()
        qtbRangeName.Clear()
        qtbRangeAbbrev.Clear()
        optStepDeltaPercentForRange.Checked = False
        optStepDeltaDollarForRange.Checked = True
        qmbStepDeltaForRange.DisplayDollarSign = True
        qmbStepDeltaForRange.MoneyPrecision = 2
        qmbStepDeltaForRange.MaxLength = 8
        qmbStepDeltaForRange.MaxAmount = 9999.99
        qmbStepDeltaForRange.ClipText = "0.00"
        qmbFirstStepAmount.ClipText = "0.00"

        RangeNo = qtbRangeNo.Text
        RangeName = qtbRangeName.Text
        RangeAbbrev = qtbRangeAbbrev.Text
        StepDeltaAmount = 0
        FirstStepAmount = 0
        StepType = "D"
    End Sub

    Private Sub SetupIcons()
        ' Icons are looked up by name through TELTANORGlobal. Each toolbar button and its matching
        ' menu item get the same image.
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save and Stay [F9]"
        mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap()
        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
    End Sub

    Private Sub frmAddSSNRange_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetupIcons()
        ' Reapplies the marker visibility in case RangeTypeNumeric was set before the form loaded.
        qlNumeric.Visible = _RangeTypeNumeric
    End Sub

    ''' <summary>
    ''' Rereads every control into the properties before a save. Blank amount boxes become 0 rather
    ''' than making CDbl throw.
    ''' </summary>
    Private Sub SetValues()
        Me.RangeNo = qtbRangeNo.Text
        Me.RangeName = qtbRangeName.Text
        Me.RangeAbbrev = qtbRangeAbbrev.Text
        If optStepDeltaDollarForRange.Checked Then
            Me.StepType = "D"
        Else
            Me.StepType = "P"
        End If
        If CoreRoutines.BlankStringValue(qmbFirstStepAmount.Text) Then
            Me.FirstStepAmount = 0
        Else
            Me.FirstStepAmount = CDbl(qmbFirstStepAmount.Text)
        End If
        ' The focus moves off the delta box before its Text is read below, so the read happens
        ' after the box has lost focus.
        If qmbStepDeltaForRange.Editable AndAlso qmbStepDeltaForRange.Focused Then
            'Workaround for bug when mouseclicking the save and return menu
            If Me.StepType = "P" Then
                optStepDeltaPercentForRange.Focus()
            Else
                optStepDeltaDollarForRange.Focus()
            End If
        End If
        If CoreRoutines.BlankStringValue(qmbStepDeltaForRange.Text) Then
            Me.StepDeltaAmount = 0
        Else
            Me.StepDeltaAmount = CDbl(qmbStepDeltaForRange.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs at Shown to push values preset by the caller into the controls. Clearing _MyChange and
    ''' assigning each amount to itself makes both setters write their value into the boxes.
    ''' </summary>
    Private Sub DisplayValues()
        Me.qtbRangeNo.Text = Me.RangeNo
        If Me.StepType = "D" Then
            optStepDeltaPercentForRange.Checked = False
            optStepDeltaDollarForRange.Checked = True

        Else
            optStepDeltaDollarForRange.Checked = False
            optStepDeltaPercentForRange.Checked = True
        End If

        Me.qmbFirstStepAmount.Editable = Me.AllowAmountToBeChanged
        _MyChange = False
        Me.FirstStepAmount = Me.FirstStepAmount
        Me.StepDeltaAmount = Me.StepDeltaAmount
    End Sub

    ''' <summary>
    ''' When the text has to be cleared or padded, the handler exits before storing it in _RangeNo.
    ''' On those paths, SetValues picks up the box's text at save time instead. In non-numeric mode,
    ''' the ID is filled with spaces to four characters.
    ''' </summary>
    Private Sub qtbRangeNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbRangeNo.Validating
        If _RangeTypeNumeric Then
            If Not IsNumeric(qtbRangeNo.Text) Then
                qtbRangeNo.Text = ""
                Exit Sub
            Else
                If qtbRangeNo.Text = CoreRoutines.GetFixedLengthString(qtbRangeNo.Text.Trim(), 4, "0"c, False) Then
                    'OK
                Else
                    qtbRangeNo.Text = CoreRoutines.GetFixedLengthString(qtbRangeNo.Text.Trim(), 4, "0"c, False)
                    Exit Sub
                End If
            End If
        Else
            qtbRangeNo.Text = CoreRoutines.GetFixedLengthString(qtbRangeNo.Text.Trim(), 4, " "c, True)
        End If
        _RangeNo = qtbRangeNo.Text
    End Sub

    Private Sub frmAddSSNRange_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            DisplayValues()
        Catch ex As Exception
            'Ignore, mostly happens in design
        End Try
    End Sub

    ''' <summary>
    ''' Set only inside the StepType setter, so the CheckedChanged handler reformats the box without
    ''' assigning StepType.
    ''' </summary>
    Private _FormatOnly As Boolean
    ''' <summary>
    ''' Reentrancy guard shared by the amount setters and the amount boxes' TextChanged handlers.
    ''' While it is True, neither side writes to the other.
    ''' </summary>
    Private _MyChange As Boolean
End Class
