' Collects an effective date, a description and an optional source tax table for a new TT03
' record, and passes them to the owning form through the AddTT03 event instead of saving anything
' itself. The caller fills the source list with LoadSiblings, which adds a blank first entry and
' takes the default effective date from the text before the colon of the chosen item. Saving
' checks the date, raises AddTT03 and closes only if the handler leaves Cancel False. The _Saved
' flag set on that path tells FormClosing whether to raise AddTT03Cancelled, so every other way of
' closing reports a cancel.
Imports TELTANORAdminServer
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmAddTT03

    ''' <summary>
    ''' Cancel is ByRef so a handler can veto the save by setting it True, which keeps the form open
    ''' with its values intact.
    ''' </summary>
    Friend Event AddTT03(ByVal EffectiveDate As Date, ByVal Description As String, _
                         ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, _
                         ByRef Cancel As Boolean)
    ''' <summary>
    ''' Raised from FormClosing whenever the form closes without a successful save, including File
    ''' Exit and the window close box.
    ''' </summary>
    Friend Event AddTT03Cancelled()

    ''' <summary>
    ''' Assigned in Load to the date picker's masked text box so that its PreviewKeyDown can be
    ''' handled here.
    ''' </summary>
    Private WithEvents qdpE As TELTANORTextBox
	Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
	Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE

    Private _OriginalTaxTable As String = ""
    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal value As String)
            _OriginalTaxTable = value
            ' Only the checkbox caption changes here; the dropdown selection and the effective
            ' date are left as they are.
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & value
        End Set
    End Property

 	
    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional ByVal reload As Boolean = True)

        ' With reload False the existing items stay, and a further blank entry is still appended
        ' below them.
        If reload Then Me.qddSiblings.Items.Clear()

		Dim item As TELTANORListItem

        ' The blank first entry lets the user choose no source table; InitValues selects index 0
        ' to reach it, and SetSiblingsLabel leaves it out of the count.
        item = New TELTANORListItem("")
        Me.qddSiblings.Items.Add(item)

        ' Every entry in Siblings must be a TELTANORListItem, or the loop cast fails. Blank
        ' entries are skipped.
        For Each item In Siblings
            If Not BlankStringValue(item.ToString) Then Me.qddSiblings.Items.Add(item)
        Next

        ' SelectedItem must not be Nothing, because calling Trim on Nothing throws.
        If SelectedItem.Trim <> "" Then
            SelectItemByString(Me.qddSiblings, SelectedItem, True, True, -1)
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & SelectedItem
            ' The date comes from the part of the item text before its first colon; text that does
            ' not parse yields the zero date.
            Me.qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            Me.qckAddFrom.Text = "Use current values from selected Tax Table"
            ' The login software date is fetched only when it is still zero.
            If isZeroDate(GlobalLoginSoftwareDate) Then _
               GetSoftwareDateForLogonFY()
            Me.qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
    End Sub

	Private Sub mnuFile_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
		Me.Close()
	End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, _
      tsbSaveandReturn.Click
        If isZeroDate(Me.qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Dim cancel As Boolean

        ' The source table text is passed even when AddFrom is unchecked, so the handler must test
        ' AddFrom before using it.
        RaiseEvent AddTT03(Me.qdpEffDate.DateOnScreen, Me.qtbName.Text, Me.qddSiblings.Text, Me.qckAddFrom.Checked, cancel)

        If Not cancel Then
            ' Setting _Saved before Close stops FormClosing from also raising AddTT03Cancelled.
            _Saved = True
            Me.Close()
        End If
    End Sub

    Private Sub tsbClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click
        InitValues()
    End Sub

	Public Sub DisplayMessage(ByVal pstrMessage As String)
		If Not _SSManager Is Nothing Then
			_SSManager.setStatusMessage(pstrMessage)
		End If
	End Sub

	Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Siblings, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADDMODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Siblings, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADDMODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADDMODE)
	End Sub

    ''' <summary>
    ''' Needs SetUpStatusStrips to have run first and at least one item in qddSiblings, or setting
    ''' SelectedIndex to 0 throws.
    ''' </summary>
    Private Sub InitValues()

        _SSManager.DataAccessModePanel.Text = ModeString(TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADDMODE)

        Me.qtbName.Clear()
        Me.qdpEffDate.ClearDate()
        Me.qddSiblings.SelectedIndex = 0
        Me.qckAddFrom.Checked = False

    End Sub

	Private Sub SetupIcons()

		Me.mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
		Me.tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
		Me.tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
		Me.mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap

		Me.tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
		Me.tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
		Me.mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

		Me.btnCopyDescription.Image = TELTANORGlobal.GetTELTANORIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap

	End Sub

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim str As String
        Dim i As Integer

        str = SelectedItem
        ' InStr is 1-based, so Left(i - 1) keeps exactly the characters before the colon; with no
        ' colon the whole string is tested.
        i = InStr(str, ":")
        If i > 0 Then
            str = Strings.Left(str, i - 1).Trim
        End If

        If IsDate(str) Then
            Return CDate(str)
        Else
            Return Me.zerodate
        End If
    End Function

    Private Sub SetSiblingsLabel()
        Dim Plural As String = "s"
        Dim extra As Integer
        ' With a blank entry plus 3 tables, extra is 1 and the label shows "3 records"; with a
        ' blank plus 1 it shows "1 record"; with only the blank it shows "0 records".
        If Me.qddSiblings.Items.Count() >= 1 AndAlso Me.qddSiblings.Items(0).ToString.Trim = "" Then extra = 1
        If (Me.qddSiblings.Items.Count() - extra) = 1 Then Plural = ""
        Me.qlSiblings.Text = (Me.qddSiblings.Items.Count() - extra).ToString + " record" + Plural
    End Sub

    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted

        ' This fires only for selections the user commits. Choosing the blank entry unchecks
        ' AddFrom and resets the date to the login software date; choosing a table checks AddFrom
        ' and takes the date from its text.
        If Me.qddSiblings.Text = "" Then
            Me.qckAddFrom.Text = "Use current values from selected Tax Table"
            Me.qckAddFrom.Checked = False

            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            Me.qdpEffDate.Value = GlobalLoginSoftwareDate

        Else
            Me.qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & Me.qddSiblings.Text
            Me.qckAddFrom.Checked = True
            Me.qdpEffDate.Value = ParseDate(Me.qddSiblings.Text)
        End If
    End Sub

    Private _Saved As Boolean

    Private Sub frmAddTT03_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not _Saved Then RaiseEvent AddTT03Cancelled()
    End Sub

	Private Sub frmAddTT03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Saved = False
        Me.Text = "Add OASDI/Medicare (TT03)"
		SetUpStatusStrips()
		SetupIcons()

        Me.qckAddFrom.Checked = True

        ' Hooking the masked box through the WithEvents field routes its key events to
        ' qdpE_PreviewKeyDown.
        Me.qdpE = Me.qdpEffDate.MaskedTB
        Me.qdpEffDate.TabStop = True

	End Sub

	Private Sub btnCopyDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDescription.Click

        Try
            Dim str As String = Me.qddSiblings.Text.Trim

            ' Text after the first colon becomes the description, so "A : B" gives "B". A trailing
            ' colon gives an empty string, and text with no colon is copied whole. Any exception
            ' is swallowed.
            Dim i As Integer = str.IndexOf(":")
            If i >= 0 AndAlso str.Length > i Then
                str = str.Substring(i + 1).Trim
            End If

            Me.qtbName.Text = str
        Catch ex As Exception

        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' A forward Tab out of the masked date box sends focus to Label9 explicitly. Shift+Tab is
        ' left to the normal tab order.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso Me.qdpE.Focused Then
            Me.Label9.Focus()
        End If
    End Sub
End Class
