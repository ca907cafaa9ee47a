' Gathers an effective date, a description and an optional source tax table, then hands them to
' the owning code through the AddTT11 event, whose ByRef Cancel can keep the form open. The owner
' fills the source list with LoadSiblings. Picking an entry, or LoadSiblings itself, ticks the
' copy checkbox and takes the effective date from the entry text before its first colon. The
' _Saved flag links the save path to FormClosing, which raises AddTT11Cancelled whenever the form
' closes without a successful save.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class frmAddTT11

    ''' <summary>
    ''' A handler sets Cancel to True to reject the values and keep the form open; otherwise the
    ''' save handler marks the form saved and closes it.
    ''' </summary>
    Friend Event AddTT11(ByVal EffectiveDate As Date, ByVal Description As String, _
                                ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)

    Friend Event AddTT11Cancelled()

    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal value As String)
            _OriginalTaxTable = value

            ' LoadSiblings and the selection handler overwrite this caption later, so its value
            ' only lasts until one of them runs.
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value

        End Set
    End Property
    ''' <summary>
    ''' A blank entry is always added first, so InitValues can select index 0 for "no source table".
    ''' Each sibling must be a TELTANORListItem, or the typed loop variable fails the cast.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional ByVal reload As Boolean = True)
        ' With reload False the existing items stay and another blank entry is appended after
        ' them.
        If reload Then qddSiblings.Items.Clear()

        Dim msg As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")

        qddSiblings.Items.Add(msg)

        ' Siblings whose text is blank are skipped, so the only blank entry is the one added at
        ' index 0.
        For Each msg In Siblings
            If Not CoreRoutines.BlankStringValue(msg.ToString) Then qddSiblings.Items.Add(msg)
        Next

        If (SelectedItem.Trim <> "") Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            ' The date comes from the text before the first colon; if that text is not a date,
            ' ParseDate returns the zero date.
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' The login software date is loaded on demand when it is still the zero date, so the
            ' picker never gets an unloaded value.
            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalLoginSoftwareDate

        End If

        SetSiblingsLabel()

        ' The handler is called directly so it applies the same checkbox and date logic from the
        ' combo's current text, overriding the values just set above.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)


    End Sub

    Private Sub mnuFile_Cancel_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(sender As Object, e As EventArgs) _
                                        Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click

        'Test for condition to handle
        If (isZeroDate(qdpEffDate.DateOnScreen)) Then
            MessageBox.Show("Effective Date must be selected.", "Save", _
               MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Cancel As Boolean

        RaiseEvent AddTT11(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)

        If Not Cancel Then
            ' _Saved must be set before Close so the FormClosing handler does not also raise
            ' AddTT11Cancelled.
            _Saved = True
            Close()
        End If

    End Sub

    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) _
             Handles tsbClearForm.Click

        InitValues()

    End Sub

    ''' <summary>
    ''' Holds the date picker's inner masked text box, assigned in Load, so its PreviewKeyDown can
    ''' be handled.
    ''' </summary>
    Dim WithEvents qdpE As TELTANORTextBox

    Private _SSManager As TELTANORStatusStripManager

    Public Sub DisplayMessage(ByVal pstrMessage As String)

        If Not _SSManager Is Nothing Then _SSManager.setStatusMessage(pstrMessage)

    End Sub

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.DataEntry,
                TELTANOREnumerations.DATA_FORM_MODE.Add_Mode)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True,
                                    TELTANOREnumerations.TELTANORStatusStripMode.DataEntry, TELTANOREnumerations.DATA_FORM_MODE.Add_Mode)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.Add_Mode)
    End Sub


    ''' <summary>
    ''' This needs _SSManager from Load and at least one item in qddSiblings. Setting SelectedIndex
    ''' in code does not raise SelectionChangeCommitted, so the checkbox caption keeps its last
    ''' text.
    ''' </summary>
    Private Sub InitValues()

        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.Add_Mode)

        qtbName.Clear()

        qdpEffDate.ClearDate()

        qddSiblings.SelectedIndex = 0

        qckAddFrom.Checked = False


    End Sub

    Private Sub SetupIcons()

        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"

        mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"

        mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        btnCopyDescription.Image = TELTANORGlobal.GetTELTANORIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap

    End Sub


    ''' <summary>
    ''' For "abc : xyz" the text tested is "abc". With no colon, the whole string is tested. Text
    ''' that is not a date gives zerodate.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date

        Dim SourceDate As String = SelectedItem

        Dim Pos As Integer = InStr(SourceDate, ":")

        If Pos > 0 Then SourceDate = Microsoft.VisualBasic.Left(SourceDate, Pos - 1).Trim

        'See if this is a valid date
        If IsDate(SourceDate) Then
            ParseDate = CDate(SourceDate)

        Else    ' No dates so set this to zero date
            ParseDate = zerodate

        End If

    End Function

    ''' <summary>
    ''' The leading blank entry is not counted. A blank plus three tables shows "3 records", a blank
    ''' plus one shows "1 record", and only the blank shows "0 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()

        Dim SuffixToUse As String = "s"

        Dim CountBlank As Integer

        If qddSiblings.Items.Count >= 1 Then

            If qddSiblings.Items.Item(0).ToString.Trim = "" Then
                CountBlank = 1
            Else
                CountBlank = 0
            End If

        Else
            CountBlank = 0

        End If

        If qddSiblings.Items.Count - CountBlank = 1 Then SuffixToUse = ""

        qlSiblings.Text = CStr(qddSiblings.Items.Count - CountBlank) & " record" & SuffixToUse

    End Sub

    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    Private _Saved As Boolean

    Private Sub qddSiblings_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles qddSiblings.SelectionChangeCommitted

        ' Empty text is the blank "no source table" entry, so copying is turned off and the
        ' effective date falls back to the login software date.
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            qckAddFrom.Checked = False

            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalLoginSoftwareDate

        Else

            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & qddSiblings.Text
            qckAddFrom.Checked = True
            qdpEffDate.Value = ParseDate(qddSiblings.Text)

        End If

    End Sub

    Private Sub frmAddTT11_FormClosing(sender As Object, e As FormClosingEventArgs) _
                        Handles Me.FormClosing
        If Not _Saved Then RaiseEvent AddTT11Cancelled()
    End Sub

    Private Sub frmAddTT11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' Wiring the inner text box here lets a Tab key press leave the date picker through
        ' qdpE_PreviewKeyDown.
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub

    Private Sub btnCopyDescription_Click(sender As Object, e As EventArgs) Handles btnCopyDescription.Click
        ' Copy only text after ":" in the combo box selection.
        Try
            Dim txt As String = qddSiblings.Text.Trim
            ' IndexOf finds the first colon, so for "A : B : C" the description becomes "B : C".
            ' Text with no colon is copied whole.
            Dim lastColon As Integer = txt.IndexOf(":")
            If lastColon >= 0 AndAlso txt.Length > lastColon Then
                txt = txt.Substring(lastColon + 1).Trim
            End If
            qtbName.Text = txt
        Catch ex As Exception
        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' Only a forward Tab while the masked box has focus moves focus to Label9; Shift+Tab keeps
        ' its normal behaviour.
        If (e.KeyCode = Keys.Tab) _
            AndAlso Not e.Shift _
            AndAlso qdpE.Focused Then
            Label9.Focus()
        End If
    End Sub
End Class
