' Collects an effective date, a description and an optional source tax table for a new tax table,
' then hands them to the owner through the AddTT08 event instead of saving anything itself. The
' caller fills the drop-down through LoadSiblings, which also presets the date from the leading
' date text of the selected entry or from the login software date. Save and Return checks the
' date, raises AddTT08 and closes only if no handler sets Cancel. Closing without that successful
' save raises AddTT08Cancelled from FormClosing.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmAddTT08
    Private zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    ''' <summary>
    ''' Cancel is ByRef so a handler can veto the save; when it comes back True the form stays open
    ''' with its values intact.
    ''' </summary>
    Friend Event AddTT08(EffectiveDate As Date, Description As String, SourceTaxTable As String, AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT08Cancelled()
    ''' <summary>
    ''' Reset to False on Load and set True only after an uncancelled save; FormClosing reads it to
    ''' decide whether to report cancellation.
    ''' </summary>
    Dim _Saved As Boolean

    Friend Property OriginalTaxTable As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(value As String)
            _OriginalTaxTable = value
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value
        End Set
    End Property

    ''' <summary>
    ''' Index 0 is always a blank item, so selecting it means "no source table"; InitValues relies
    ''' on that. With reload False the existing items stay and another blank item is appended after
    ''' them.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, SelectedItem As String, Optional reload As Boolean = True)
        If reload Then
            qddSiblings.Items.Clear()
        End If
        Dim itm As New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Add(itm)
        ' itm is reused as the loop variable, so each sibling is converted to TELTANORListItem as
        ' it is read; blank-looking entries are skipped.
        For Each itm In Siblings
            If Not CoreRoutines.BlankStringValue(itm.ToString) Then
                qddSiblings.Items.Add(itm)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            Call SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            If isZeroDate(GlobalServerCalls.GlobalLoginSoftwareDate) Then
                Call GlobalServerCalls.GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalServerCalls.GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' Replaying the selection handler sets the checkbox state and date as if the user had
        ' picked the item, overwriting the caption and date set just above.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    Private Sub mnuFile_Cancel_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(sender As Object, e As EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        ' A zero date means nothing was entered; the owner is not notified and the form stays
        ' open.
        If isZeroDate(qdpEffDate.DateOnScreen) Then
            Dim mssg As String = "Effective Date must be selected."
            MessageBox.Show(mssg, "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Cancel As Boolean
        ' The drop-down text is passed even when AddFrom is unchecked, so the handler must check
        ' AddFrom before using it.
        RaiseEvent AddTT08(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            _Saved = True
            Me.Close()
        End If
    End Sub

    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        Call InitValues()
    End Sub

    Private WithEvents qdpE As TELTANORSystem.GUI.Controls.TELTANORTextBox

#Region "Form2 Template Modules"
    Dim _SSManager As TELTANORStatusStripManager
    Public Sub DisplayMessage(ByVal pstrMessage As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub 'DisplayMessage 

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.UI, DATA_FORM_MODE.DataEntryMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.UI, DATA_FORM_MODE.DataEntryMode)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(DATA_FORM_MODE.DataEntryMode)
    End Sub

    Private Sub InitValues()
        _SSManager.DataAccessModePanel.Text = modGlobal.ModeString(DATA_FORM_MODE.DataEntryMode)
        qtbName.Clear()
        qdpEffDate.ClearDate()
        ' Selects the blank first item added by LoadSiblings, which means no source table.
        qddSiblings.SelectedIndex = 0
        qckAddFrom.Checked = False
    End Sub

    Private Sub SetupIcons()
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap

        tsbSaveandReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        btnCopyDescription.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap
    End Sub

    ''' <summary>
    ''' Takes the text before the first colon, trimmed; for "abc : x" that is "abc", which is not a
    ''' date, so zerodate is returned. Text with no colon is tested whole.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim temp As String = SelectedItem
        Dim ChopPoint As Integer = InStr(temp, ":")
        If ChopPoint > 0 Then
            temp = Strings.Left(temp, ChopPoint - 1).Trim
        End If
        If IsDate(temp) Then
            Return CDate(temp)
        End If
        Return zerodate
    End Function

    ''' <summary>
    ''' The leading blank item is not counted: blank plus three items gives "3 records", blank plus
    ''' one gives "1 record", blank alone gives "0 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim suffix As String = "s"
        Dim zeroindex As Integer = 0
        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items.Item(0).ToString.Trim = "" Then
            zeroindex = 1
        End If
        If qddSiblings.Items.Count - zeroindex = 1 Then
            suffix = ""
        End If
        qlSiblings.Text = (qddSiblings.Items.Count - zeroindex).ToString & " record" & suffix
    End Sub
#End Region

    Private Sub qddSiblings_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' A blank selection unchecks AddFrom and falls back to the login software date; any other
        ' entry checks AddFrom and takes its date through ParseDate.
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            qckAddFrom.Checked = False
            ' The login software date is fetched first if it is still zero.
            If isZeroDate(GlobalServerCalls.GlobalLoginSoftwareDate) Then
                Call GlobalServerCalls.GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalServerCalls.GlobalLoginSoftwareDate
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & qddSiblings.Text
            qckAddFrom.Checked = True
            qdpEffDate.Value = ParseDate(qddSiblings.Text)
        End If
    End Sub

    Private Sub frmAddTT08_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not _Saved Then
            RaiseEvent AddTT08Cancelled()
        End If
    End Sub

    Private Sub frmAddTT08_Load(sender As Object, e As EventArgs) Handles Me.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' Keeps a WithEvents reference to the picker's inner masked textbox so its PreviewKeyDown
        ' can be handled below.
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub

    ''' <summary>
    ''' Copies the part after the first colon into the description; without a colon the whole text
    ''' is copied, and a trailing colon yields an empty description.
    ''' </summary>
    Private Sub btnCopyDescription_Click(sender As Object, e As EventArgs) Handles btnCopyDescription.Click
        Try
            Dim positionOfColon As Integer
            Dim sourceTaxtable As String
            sourceTaxtable = qddSiblings.Text.Trim
            positionOfColon = sourceTaxtable.IndexOf(":")
            ' IndexOf is never past the last character, so the length test always passes once a
            ' colon is found.
            If (positionOfColon >= 0 And sourceTaxtable.Length > positionOfColon) Then
                sourceTaxtable = sourceTaxtable.Substring(positionOfColon + 1).Trim
            End If
            qtbName.Text = sourceTaxtable

        Catch ex As Exception

        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' Only a forward Tab from the date box is redirected to Label9; Shift+Tab keeps the normal
        ' focus order.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso qdpE.Focused Then
            Label9.Focus()
        End If
    End Sub
End Class
