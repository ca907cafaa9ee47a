' Collects an effective date, a description and an optional source tax table for a new table, then
' hands them to the owning code through the AddTT23 event rather than saving anything itself. The
' owner calls LoadSiblings to fill the dropdown with existing tables. Choosing an entry prefills
' the effective date from the text before its colon and ticks the copy-from box. Save raises
' AddTT23 and closes only if no handler sets Cancel. Any other close raises AddTT23Cancelled, and
' _Saved tells the two cases apart.
#Region " namespace imports "
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines.DateValues
Imports ConstantsAndStructures = TELTANORSystem.ConstantsAndStructures
#End Region

Partial Public Class frmAddTT23

#Region " Events "
    ''' <summary>
    ''' Cancel is passed ByRef so a handler can veto the save and keep the form open.
    ''' </summary>
    Friend Event AddTT23(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT23Cancelled()
    ''' <summary>
    ''' Assigned in Load to the date picker's inner masked text box so its key events can be handled
    ''' here.
    ''' </summary>
    Private WithEvents qdpE As TELTANORSystem.GUI.Controls.TELTANORTextBox
#End Region

#Region " Variables "
    Private _SSManager As TELTANORStatusStripManager
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    ''' <summary>
    ''' Set only after a save that was not cancelled; FormClosing reads it to decide whether to
    ''' report cancellation.
    ''' </summary>
    Private _Saved As Boolean
#End Region

#Region " Properties "
    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(value As String)
            _OriginalTaxTable = value
            ' The setter also rewrites the check box caption so it names the table.
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value
        End Set
    End Property
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' With reload False the existing items are kept and the new ones appended. A blank first item
    ''' is added only when the list is empty, giving a "no source" choice that SetSiblingsLabel and
    ''' InitValues rely on. Blank entries in Siblings are skipped.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional ByVal reload As Boolean = True)
        Dim li As TELTANORListItem
        If reload Then
            qddSiblings.Items.Clear()
        End If
        If qddSiblings.Items.Count = 0 Then
            li = New TELTANORListItem("")
            qddSiblings.Items.Add(li)
        End If
        For Each li In Siblings
            If Not BlankStringValue(li.ToString) Then
                qddSiblings.Items.Add(li)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            ' The date comes from the item text before its colon; see ParseDate.
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' Falls back to the login software date, fetching it first if it is still zero.
            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' Calling the handler directly brings the check box state and date into line with whatever
        ' the dropdown now shows.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
#End Region

#Region " Procedures "
    Private Sub mnuFile_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        Dim Cancel As Boolean
        ' A zero date means no date was entered, so the event is never raised without one.
        If isZeroDate(qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The dropdown text is passed even when it is blank, and the owner receives the check box
        ' state alongside it.
        RaiseEvent AddTT23(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            _Saved = True
            Me.Close()
        End If
    End Sub

    Private Sub tsbClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click
        InitValues()
    End Sub

    Public Sub DisplayMessage(ByVal pstrMessage As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.TELTANORStatusStripModeData, ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_INITIAL_STATE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.TELTANORStatusStripModeData, ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_INITIAL_STATE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_INITIAL_STATE)
    End Sub

    Private Sub InitValues()
        _SSManager.DataAccessModePanel.Text = ModeString(ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.MODE_INITIAL_STATE)
        qtbName.Clear()
        qdpEffDate.ClearDate()
        ' Index 0 is the blank entry that LoadSiblings puts first, so clearing means no source
        ' table.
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
    ''' Takes the text before the first colon, or the whole string if there is none. If that text
    ''' parses as a date it is returned. Otherwise the zero date is returned, which the save check
    ''' treats as unset.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim Index As Integer
        Dim Temp As String
        Temp = SelectedItem
        Index = InStr(Temp, ":")
        If Index > 0 Then Temp = Strings.Left(Temp, Index - 1).Trim
        If IsDate(Temp) Then
            ParseDate = CDate(Temp)
        Else
            ParseDate = zerodate
        End If
    End Function

    Private Sub SetSiblingsLabel()
        Dim dashs As String = "s"
        Dim AdjustCount As Integer
        ' A blank leading item is not counted. For example, three items with a blank first give "2
        ' records", and two such items give "1 record".
        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items(0).ToString.Trim = "" Then AdjustCount = 1
        If qddSiblings.Items.Count - AdjustCount = 1 Then dashs = ""
        qlSiblings.Text = (qddSiblings.Items.Count - AdjustCount).ToString & " record" & dashs
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' The blank entry clears the source: it unticks the copy box and resets the date to the
        ' login date.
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

    Private Sub frmAddTT23_FormClosing(sender As System.Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing by any path other than a completed save counts as a cancellation.
        If Not _Saved Then
            RaiseEvent AddTT23Cancelled()
        End If
    End Sub

    Private Sub frmAddTT23_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' Must run in Load, after the designer controls exist, or the PreviewKeyDown handler has
        ' nothing to attach to.
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub

    Private Sub btnCopyDescription_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyDescription.Click
        Try
            Dim strDescription As String = qddSiblings.Text.Trim
            Dim iPos As Integer = strDescription.IndexOf(":")
            ' Copies only the description after the first colon. With no colon the whole trimmed
            ' text is copied.
            If iPos >= 0 AndAlso strDescription.Length > iPos Then
                strDescription = strDescription.Substring(iPos + 1).Trim
            End If
            qtbName.Text = strDescription     'Copy the Tax Table Description to the name field
        Catch ex As Exception

        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' Only a plain Tab, not Shift+Tab, out of the date box moves focus to Label9.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso qdpE.Focused Then
            Label9.Focus()
        End If
    End Sub
#End Region

End Class
