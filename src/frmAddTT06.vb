' A dialog that collects an effective date, a description and an optional source tax table for a
' new tax table, and hands them to whoever handles its events. The caller fills the source list
' through LoadSiblings, which also sets the starting date and the "add from" checkbox. Saving
' raises AddTT06 and closes only if no handler set Cancel. Any close without a successful save
' raises AddTT06Cancelled from FormClosing. The _Saved flag links these: Load resets it and only
' an uncancelled save sets it.
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports Microsoft.Win32

Partial Public Class frmAddTT06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel is passed ByRef, so a handler can set it True to keep the form open; the save handler
    ''' reads it after RaiseEvent returns.
    ''' </summary>
    Friend Event AddTT06(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT06Cancelled()

    ' ** This property stores a description of the original Tax Table from which to create a new one.
    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal Value As String)
            _OriginalTaxTable = Value
            ' The checkbox caption shows the table on a second line; LoadSiblings and the
            ' selection handler also rewrite this caption, so the last writer wins.
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & Value
        End Set
    End Property
    Private _OriginalTaxTable As String = ""
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        Me.qddSiblings.Items.Clear()
        ' A blank first item acts as a "no source" header at index 0; InitValues and
        ' SetSiblingsLabel both depend on it being there.
        Dim qli As TELTANORListItem = New TELTANORListItem("")
        Me.qddSiblings.Items.Add(qli)
        ' Every item in Siblings must be a TELTANORListItem. Items whose text is blank are
        ' skipped, so only the header entry is blank.
        For Each qli In Siblings
            If Not BlankStringValue(qli.ToString) Then
                Me.qddSiblings.Items.Add(qli)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            SelectItemByString(Me.qddSiblings, SelectedItem, True, True, -1)
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & SelectedItem
            ' ParseDate reads the text before the first colon, so an item that starts with a date
            ' and then a colon starts the picker at that date. Any other text gives the zero date.
            Me.qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            Me.qckAddFrom.Text = "Use current values from selected Tax Table"
            ' The login software date is fetched only while it is still zero, then used as the
            ' default effective date.
            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            Me.qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' Called with Nothing to bring the checkbox text and state into line with whatever the
        ' combo now shows, as a user pick would.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    Private Sub mnuFile_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        If isZeroDate(Me.qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Cancel As Boolean
        ' The full combo text goes out, date prefix included, with the checkbox state. The handler
        ' decides whether to copy from the source.
        RaiseEvent AddTT06(Me.qdpEffDate.DateOnScreen, Me.qtbName.Text, Me.qddSiblings.Text, Me.qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            ' Set before Close so FormClosing does not also raise AddTT06Cancelled.
            _Saved = True
            Me.Close()
        End If
    End Sub
    Private Sub tsbClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        InitValues()
    End Sub
    Private WithEvents qdpE As TELTANORSystem.GUI.Controls.TELTANORTextBox

    Private _SSManager As TELTANORStatusStripManager
    Public Sub DisplayMessage(ByVal pstrMessage As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.SingleField, TELTANOREnumerations.DATA_FORM_MODE.DF_ADD)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.SingleField, TELTANOREnumerations.DATA_FORM_MODE.DF_ADD)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.DF_ADD)
    End Sub
    Private Sub InitValues()
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.DF_ADD)
        Me.qtbName.Clear()
        Me.qdpEffDate.ClearDate()
        ' Index 0 is the blank header, so this returns to "no source". Setting SelectedIndex in
        ' code does not raise SelectionChangeCommitted, so only Checked is reset below, not the
        ' caption.
        Me.qddSiblings.SelectedIndex = 0
        Me.qckAddFrom.Checked = False
    End Sub
    Private Sub SetupIcons()
        mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        btnCopyDescription.Image = GetTELTANORIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap
    End Sub
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim Conv As String
        Dim I As Integer
        Conv = SelectedItem
        ' InStr is 1-based, so I - 1 characters are exactly the text before the colon.
        I = InStr(Conv, ":")
        If I > 0 Then
            Conv = Microsoft.VisualBasic.Left(Conv, I - 1).Trim
        End If
        If IsDate(Conv) Then
            Return CDate(Conv)
        Else
            Return Me.zerodate
        End If
    End Function
    Private Sub SetSiblingsLabel()
        Dim suffix As String = "s"
        Dim header As Integer
        ' The header is excluded from the count only when the first item is blank. For example,
        ' header plus one table gives Count 2 minus 1, shown as "1 record".
        If Me.qddSiblings.Items.Count >= 1 AndAlso Me.qddSiblings.Items(0).ToString.Trim = "" Then header = 1
        If Me.qddSiblings.Items.Count - header = 1 Then suffix = ""
        Me.qlSiblings.Text = Me.qddSiblings.Items.Count - header & " record" & suffix
    End Sub
    Private Sub btnCopyDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDescription.Click
        Try
            Dim conv As String = Me.qddSiblings.Text.Trim
            ' The text after the first colon becomes the description. Without a colon, the whole
            ' trimmed item text is used.
            Dim idx As Integer = conv.IndexOf(":")
            If idx >= 0 AndAlso conv.Length > idx Then
                conv = conv.Substring(idx + 1).Trim
            End If
            Me.qtbName.Text = conv
        Catch ex As Exception
            ' ** Do nothing.
        End Try
    End Sub

    Private zerodate As DateTime = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    Private _Saved As Boolean
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If Me.qddSiblings.Text = "" Then
            Me.qckAddFrom.Text = "Use current values from selected Tax Table"
            Me.qckAddFrom.Checked = False
        Else
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & Me.qddSiblings.Text
            Me.qckAddFrom.Checked = True
        End If
    End Sub
    Private Sub qdpE_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' A forward Tab from the date picker's masked box sends focus to Label9 while that box has
        ' focus; Shift+Tab is left to default handling.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift Then
            If Me.qdpE.Focused Then
                Me.Label9.Focus()
            End If
        End If
    End Sub
    Private Sub frmAddTT06_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ** If the form is being closed but hasn't been saved, clean up.
        If Not _Saved Then
            ' This fires on every close that did not pass through a successful save. That includes
            ' the user closing after a handler cancelled a save.
            RaiseEvent AddTT06Cancelled()
        End If
    End Sub
    Private Sub frmAddTT06_Load(sender As Object, e As EventArgs) Handles Me.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' The checkbox starts checked only when a source table is already shown.
        Me.qckAddFrom.Checked = Me.qddSiblings.Text <> ""

        ' Assigning the WithEvents field attaches qdpE_PreviewKeyDown to the picker's inner masked
        ' text box.
        qdpE = Me.qdpEffDate.MaskedTB
        Me.qdpEffDate.TabStop = True

    End Sub


End Class
