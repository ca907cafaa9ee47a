' A dialog that collects an effective date, a description and an optional source tax table, then
' hands them to its owner. The owner fills the source list through LoadSiblings, which also
' presets the date and the "add from" checkbox. Saving raises AddTT01 with a ByRef Cancel flag,
' and the form closes only when no handler sets that flag. The _Saved flag links saving to
' closing: any close that did not follow a successful save raises AddTT01Cancelled from
' FormClosing.
Partial Public Class frmAddTT01
    ''' <summary>
    ''' Cancel is passed ByRef, so a handler that sets it True keeps the dialog open for correction.
    ''' </summary>
    Friend Event AddTT01(ByVal EffectiveDate As Date, ByVal Description As String, ByVal SourceTaxTable As String, ByVal AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT01Cancelled()
    Private WithEvents qdpE As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
    ''' <summary>
    ''' Returned by ParseDate when the text before the colon is not a valid date, so the picker is
    ''' left without a date.
    ''' </summary>
    Private zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    Private _OriginalTaxTable As String = ""
    ''' <summary>
    ''' Set only after a save that no handler cancelled; FormClosing reads it to decide whether to
    ''' report a cancel.
    ''' </summary>
    Private _Saved As Boolean

    Friend Property OriginalTaxTable() As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(ByVal value As String)
            ' Setting the property also rewrites the checkbox caption so it names the table.
            _OriginalTaxTable = value
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & value
        End Set
    End Property

    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String)
        ' The blank first entry stands for "no source table"; InitValues and SetSiblingsLabel both
        ' rely on it being at index 0.
        qddSiblings.Items.Clear()
        Dim qli As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Add(qli)
        ' Each item is assigned to a TELTANORListItem variable, so Siblings must hold only that
        ' type. Items whose text is blank are skipped.
        For Each qli In Siblings
            If Not TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(qli.ToString()) Then
                qddSiblings.Items.Add(qli)
            End If
        Next
        If SelectedItem.Trim() <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & SelectedItem
            ' The date is taken from the text before the first colon of the selected entry, so
            ' picking a table also proposes its date.
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' With no preselected table, the effective date defaults to the login software date.
            ' The login software date is fetched first if it is still zero.
            If isZeroDate(GlobalServerCalls.GlobalLoginSoftwareDate) Then GlobalServerCalls.GetSoftwareDateForLogonFY()
            qdpEffDate.Value = GlobalServerCalls.GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' Called with Nothing arguments to bring the checkbox caption and check state into line
        ' with whatever the combo now shows.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    Private Sub mnuFile_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        ' DateOnScreen reads as the zero date when nothing has been entered in the picker.
        If isZeroDate(qdpEffDate.DateOnScreen) Then
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Cancel As Boolean
        ' Cancel starts False, so with no handler attached the save counts as accepted.
        RaiseEvent AddTT01(qdpEffDate.DateOnScreen, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, Cancel)
        If Not Cancel Then
            ' Set before Close so that FormClosing does not also raise AddTT01Cancelled.
            _Saved = True
            Me.Close()
        End If
    End Sub

    Private Sub tsbClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        InitValues()
    End Sub

    Public Sub DisplayMessage(ByVal pstrMessage As String)
        If Not _SSManager Is Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.eFormLevel, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.eDataInquiry)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.eFormLevel, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.eDataInquiry)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.eDataInquiry)

    End Sub

    Private Sub InitValues()
        ' Needs _SSManager from Load and at least one combo item, since SelectedIndex 0 is the
        ' blank entry.
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.eDataInquiry)
        qtbName.Clear()
        qdpEffDate.ClearDate()
        qddSiblings.SelectedIndex = 0
        qckAddFrom.Checked = False
    End Sub

    Private Sub SetupIcons()
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()

        tsbSaveandReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()

        tsbClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()

        btnCopyDescription.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap()
    End Sub

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim RealString As String = SelectedItem
        ' InStr is 1-based: a colon at position 11 leaves the first 10 characters, which are then
        ' trimmed.
        Dim start As Integer = InStr(RealString, ":")
        If start > 0 Then RealString = Strings.Left(RealString, start - 1).Trim()
        If IsDate(RealString) Then
            Return CDate(RealString)
        Else
            Return zerodate
        End If
    End Function

    Private Sub SetSiblingsLabel()
        Dim pluralsingular As String = "s"
        Dim blankoffset As Integer
        ' The leading blank entry is not counted: blank, A and B give "2 records"; blank and A
        ' give "1 record".
        If qddSiblings.Items.Count >= 1 AndAlso qddSiblings.Items(0).ToString().Trim() = "" Then blankoffset = 1
        If qddSiblings.Items.Count - blankoffset = 1 Then pluralsingular = ""
        qlSiblings.Text = CStr(qddSiblings.Items.Count - blankoffset) & " record" & pluralsingular
    End Sub
    
    Private Sub qddSiblings_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles qddSiblings.SelectionChangeCommitted
        ' An empty text means the blank entry is chosen, so there is no table to copy from and the
        ' checkbox is cleared.
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            qckAddFrom.Checked = False
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbCrLf & qddSiblings.Text
            qckAddFrom.Checked = True
        End If
    End Sub

    Private Sub frmAddTT01_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not _Saved Then
            RaiseEvent AddTT01Cancelled()
        End If
    End Sub

    Private Sub frmAddTT01_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        ' Keeps the checkbox consistent with any selection LoadSiblings made before the form was
        ' shown.
        qckAddFrom.Checked = (qddSiblings.Text <> "")
        ' Holds the picker's inner masked text box in a WithEvents field so its key events can be
        ' handled here.
        qdpE = qdpEffDate.MaskedTB
        'idiot-proofing the date control
        qdpEffDate.TabStop = True

    End Sub

    Private Sub btnCopyDescription_Click(sender As Object, e As EventArgs) Handles btnCopyDescription.Click
        Try
            Dim copyDesc As String = qddSiblings.Text.Trim()
            ' IndexOf is 0-based: for "X: Desc" it finds the colon and keeps the trimmed "Desc";
            ' with no colon the whole entry text is copied.
            Dim idx As Integer = copyDesc.IndexOf(":")
            If idx >= 0 AndAlso copyDesc.Length > idx Then copyDesc = copyDesc.Substring(idx + 1).Trim()

            qtbName.Text = copyDesc
        Catch ex As Exception

        End Try
    End Sub

    Private Sub qdpE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        ' Only a forward Tab while the inner box has focus moves focus to Label9; Shift+Tab is
        ' left to normal tab handling.
        If e.KeyCode = Keys.Tab AndAlso Not e.Shift AndAlso qdpE.Focused Then
            Label9.Focus()
        End If
    End Sub


End Class
