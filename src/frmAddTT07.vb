' Collects an effective date, a description, a source tax table from a list of siblings and a
' copy-from flag, then hands them to the owner through the AddTT07 event. The owner calls
' LoadSiblings to fill the list and preset the date, and picking a list entry later updates the
' checkbox caption, its check state and the date the same way. Saving raises AddTT07, and the form
' closes only if no handler sets Cancel. Any other close raises AddTT07Cancelled from FormClosing,
' because _Saved stays False.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmAddTT07
    Inherits System.Windows.Forms.Form

#Region " Event Definitions "
    ''' <summary>
    ''' Cancel is ByRef so a handler can veto the save; if it comes back True the form stays open
    ''' with the user's entries intact.
    ''' </summary>
    Friend Event AddTT07(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT07Cancelled()
#End Region

#Region " Property Variables "
    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal value As String)
            _OriginalTaxTable = value
            ' The caption shows the table name on a second line under the fixed prompt.
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value
        End Set
    End Property
#End Region

#Region " Public Subs "
    ''' <summary>
    ''' Sibling texts are expected as "date: description", and the part before the first colon
    ''' becomes the effective date when SelectedItem is given.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional ByVal reload As Boolean = True)

        If reload Then qddSiblings.Items.Clear()
        ' This blank row lets the user pick no source table, and InitValues relies on it being at
        ' index 0.
        Dim tmplstitem As New TELTANORListItem("") 'create empty for 1st row
        qddSiblings.Items.Add(tmplstitem)

        ' Each item is cast to TELTANORListItem. Items with blank text are skipped, so row 0 is
        ' the only blank row.
        For Each tmplstitem In Siblings
            If Not BlankStringValue(tmplstitem.ToString()) Then qddSiblings.Items.Add(tmplstitem)
        Next


        'set the selected item
        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            ' A SelectedItem with no readable date before its colon yields zerodate, which Save
            ' then rejects.
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' GlobalLoginSoftwareDate is loaded when it is still zero, before it
            ' is read.
            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
    End Sub
#End Region

#Region " Private Subs and Functions "

    Private Sub mnuFile_Cancel_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()

    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(sender As Object, e As EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        ' A cleared or unparsed date is refused here before any event is raised.
        If isZeroDate(qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim Cancel As Boolean
        ' qddSiblings.Text is blank when the empty first row is selected.
        RaiseEvent AddTT07(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            ' _Saved must be set before Close so FormClosing does not also raise AddTT07Cancelled.
            _Saved = True
            Me.Close()
        End If
    End Sub

    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) Handles mnuOptions_ClearForm.Click, tsbClearForm.Click
        InitValues()
    End Sub
    Private WithEvents qdpE As GUI.Controls.TELTANORTextBox

    Public Sub DisplayMessage(ByVal pstrMessage As String)

        If Not (_SSManager Is Nothing) Then
            _SSManager.setStatusMessage(pstrMessage)
        End If

    End Sub

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORStatusStripMode.FORMMODE, DATA_FORM_MODE.ADD_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.FORMMODE, DATA_FORM_MODE.ADD_MODE)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.ADD_MODE)

    End Sub
    ''' <summary>
    ''' Depends on _SSManager from the Load handler and on at least one list item, since
    ''' SelectedIndex is set to 0.
    ''' </summary>
    Private Sub InitValues()

        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.ADD_MODE)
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
    ''' InStr is 1-based, so for "A : B" n is 3 and Left keeps two characters, trimmed to "A". Text
    ''' with no colon is tested whole, and anything IsDate rejects returns zerodate.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim dStr As String = SelectedItem
        Dim n As Integer = InStr(dStr, ":", CompareMethod.Binary)
        If n > 0 Then
            dStr = Strings.Left(dStr, n - 1).Trim()
        End If
        If IsDate(dStr) Then
            Return CDate(dStr)
        Else
            Return zerodate
        End If

    End Function

    ''' <summary>
    ''' A leading blank row is not counted. For example, a blank row plus three tables gives "3
    ''' records", a blank row plus one gives "1 record", and a lone blank row gives "0 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim plural As String = "s"
        Dim i4blanks As Integer = 0
        If qddSiblings.Items.Count >= 1 Then
            If qddSiblings.Items(0).ToString().Trim() = "" Then i4blanks = 1
        End If
        If qddSiblings.Items.Count - i4blanks = 1 Then plural = ""
        qlSiblings.Text = (qddSiblings.Items.Count - i4blanks).ToString() & " record" & plural
    End Sub

    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    Private zerodate As Date = GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    Private _Saved As Boolean
    Private Sub qddSiblings_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' Choosing the blank row unticks copy-from and falls back to the login software date,
        ' loading it first if it is still zero.
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            qckAddFrom.Checked = False
            If isZeroDate(GlobalLoginSoftwareDate) Then GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalLoginSoftwareDate
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & qddSiblings.Text
            ' Choosing a table ticks copy-from and takes the date from the text before its colon.
            qckAddFrom.Checked = True
            qdpEffDate.Value = ParseDate(qddSiblings.Text)
        End If
    End Sub


#End Region

    Private Sub frmAddTT07_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, including the menu exit and the window's close box.
        If Not _Saved Then RaiseEvent AddTT07Cancelled()
    End Sub


    Private Sub frmAddTT07_Load(sender As Object, e As EventArgs) Handles Me.Load
        'set up the status strip manager
        _Saved = False
        Call SetUpStatusStrips()
        Call SetupIcons()
        ' The form opens with copy-from ticked even before an item is selected.
        qckAddFrom.Checked = True
        ' Assigning the date picker's inner masked box to the WithEvents field is what wires
        ' qdpE_PreviewKeyDown.
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub

    Private Sub btnCopyDescription_Click(sender As Object, e As EventArgs) Handles btnCopyDescription.Click

        Try
            Dim sdesc As String = qddSiblings.Text.Trim
            Dim [iN] As Integer = sdesc.IndexOf(":")
            ' For "A: B" the description becomes "B", and text without a colon is copied whole.
            If [iN] >= 0 AndAlso sdesc.Length > [iN] Then sdesc = sdesc.Substring([iN] + 1).Trim
            qtbName.Text = sdesc
        Catch ex As Exception

        End Try


    End Sub

    Private Sub qdpE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' A plain Tab inside the masked date box sends focus to Label9, while Shift+Tab keeps its
        ' normal behaviour.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso qdpE.Focused Then
            Label9.Focus()
        End If
    End Sub
End Class
