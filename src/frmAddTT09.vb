' Collects an effective date, a description and an optional source tax table for a new tax table,
' then hands them to the owning code through the AddTT09 event. The owner fills the dropdown with
' LoadSiblings; picking an entry updates the copy-from checkbox caption and sets the effective
' date from the text before the entry's first colon. Save checks that a date is entered, raises
' AddTT09 and closes unless a handler sets Cancel. The _Saved flag then lets FormClosing raise
' AddTT09Cancelled for every other way the form closes.
Imports TELTANORSystem
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public Class frmAddTT09

    ''' <summary>
    ''' Cancel is passed ByRef, so a handler that sets it True keeps the form open and leaves _Saved
    ''' False.
    ''' </summary>
    Friend Event AddTT09(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT09Cancelled()
    ''' <summary>
    ''' Assigned in Load to the date picker's masked text box so that box's PreviewKeyDown can be
    ''' handled here.
    ''' </summary>
    Private WithEvents qdpE As TELTANORTextBox
    Private _SSManager As TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' ParseDate returns this value when an entry's text does not hold a valid date.
    ''' </summary>
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal value As String)
            _OriginalTaxTable = value
            ' Setting the property also rewrites the checkbox caption, putting the table name on a
            ' second line.
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value
        End Set
    End Property
    ''' <summary>
    ''' Becomes True only after AddTT09 returns without Cancel; FormClosing reads it to decide
    ''' whether to raise AddTT09Cancelled.
    ''' </summary>
    Private _Saved As Boolean
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional ByVal reload As Boolean = True)
        If reload Then
            Me.qddSiblings.Items.Clear()
        End If
        ' A blank entry is always added before the siblings so the user can pick no source table.
        ' SetSiblingsLabel leaves it out of the count, and InitValues selects it at index 0.
        Dim NewItem As New TELTANORListItem("")
        Me.qddSiblings.Items.Add(NewItem)
        For Each NewItem In Siblings
            ' Siblings whose text is blank are skipped, so the blank entry above is the only empty
            ' one added.
            If Not BlankStringValue(NewItem.ToString) Then
                Me.qddSiblings.Items.Add(NewItem)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            SelectItemByString(Me.qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' Loads the login software date when it is still zero, before it is
            ' read.
            If isZeroDate(GlobalLoginSoftwareDate) Then
                GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' Calling the handler directly applies the rules for whatever is now selected. If a table
        ' is selected, this also ticks the checkbox.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    Private Sub mnuFile_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub
    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        ' A zero DateOnScreen means no date has been entered.
        If isZeroDate(qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Cancel As Boolean
        ' The dropdown text is passed even when the checkbox is clear; the handler decides how to
        ' use it.
        RaiseEvent AddTT09(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            _Saved = True
            Me.Close()
        End If
    End Sub
    Private Sub tsbClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        InitValues()
    End Sub
    Public Sub DisplayMessage(ByVal pstrMessage As String)
        ' Before Load creates the status strip manager, messages are dropped.
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        Else
            Exit Sub
        End If
    End Sub
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.AddNewRecord, TELTANOREnumerations.DATA_FORM_MODE.Add)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANOREnumerations.TELTANORStatusStripMode.AddNewRecord, TELTANOREnumerations.DATA_FORM_MODE.Add)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.Add)
    End Sub
    Private Sub InitValues()
        ' Relies on Load having created _SSManager, and on LoadSiblings having added the blank
        ' entry at index 0.
        Me._SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.Add)
        Me.qtbName.Clear()
        Me.qdpEffDate.ClearDate()
        Me.qddSiblings.SelectedIndex = 0
        Me.qckAddFrom.Checked = False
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
    ''' For an entry like "&lt;date&gt; : Description", only the part before the first colon is
    ''' trimmed and tested. Text with no colon is tested whole.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim datestring As String = SelectedItem
        Dim intC As Integer
        Dim datein As Date
        intC = InStr(datestring, ":")
        If intC > 0 Then
            datestring = Strings.Left(datestring, intC - 1).Trim
        End If
        If IsDate(datestring) Then
            datein = CDate(datestring)
        Else
            datein = zerodate
        End If
        Return datein
    End Function
    Private Sub SetSiblingsLabel()
        Dim pstrPlural As String = "s"
        Dim intBlankCount As Integer = 0
        ' An empty first item is treated as the blank placeholder and is not counted.
        If Me.qddSiblings.Items.Count >= 1 AndAlso Me.qddSiblings.Items.Item(0).ToString.Trim = "" Then
            intBlankCount = 1
        End If
        ' For example, items blank, A and B give 3 - 1 = 2 and the label reads "2 records". With
        ' only the blank item it reads "0 records", and with one real table it reads "1 record".
        If Me.qddSiblings.Items.Count - intBlankCount = 1 Then
            pstrPlural = ""
        End If
        Me.qlSiblings.Text = (Me.qddSiblings.Items.Count - intBlankCount).ToString & " record" & pstrPlural

    End Sub
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' An empty selection clears the checkbox and uses the login software date, fetching it
        ' first if it is still zero. Otherwise the checkbox is ticked and the date is parsed from
        ' the entry.
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            Me.qckAddFrom.Checked = False
            If isZeroDate(GlobalLoginSoftwareDate) Then
                GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalLoginSoftwareDate
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & qddSiblings.Text
            Me.qckAddFrom.Checked = True
            qdpEffDate.Value = ParseDate(qddSiblings.Text)
        End If
    End Sub
    Private Sub frmAddTT09_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing from the menu, from the window, or after a cancelled save all come here with
        ' _Saved False.
        If Not _Saved Then
            RaiseEvent AddTT09Cancelled()
        End If
    End Sub

    Private Sub frmAddTT09_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' The masked box must be captured here for the WithEvents handler on qdpE to fire.
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub

    Private Sub btnCopyDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyDescription.Click
        Try
            ' For "X : Payroll", the text after the first colon ("Payroll") becomes the
            ' description. Without a colon, the whole trimmed entry is copied. If an exception
            ' occurs, the description is left unchanged.
            Dim s As String = qddSiblings.Text.Trim
            Dim intC As Integer = s.IndexOf(":")
            If intC >= 0 AndAlso s.Length > intC Then
                s = s.Substring(intC + 1).Trim
            End If
            qtbName.Text = s
        Catch ex As Exception

        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' Tab without Shift from the date's masked box moves focus to Label9 instead of following
        ' the normal tab order.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso qdpE.Focused Then
            Me.Label9.Focus()
        End If
    End Sub


End Class
