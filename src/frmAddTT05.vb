' A dialog for adding a TT05 record. It collects a district, effective date and description, plus
' an optional existing record of the same district to copy values from. The dropdown of existing
' records is filled in one of two ways. The caller can pass a list to LoadSiblings, or search()
' can read the district's master file rows and feed them to the string-array LoadSiblings
' overload. Picking an entry drives the copy checkbox and the effective date. Save raises AddTT05,
' and a handler may veto the close through its ByRef Cancel; any close without a completed save
' raises AddTT05Cancelled.
Imports System.ComponentModel
Imports QSSSystem.GUI
Imports QSSSystem.QSSNetBase
Imports QSSSystem.ConstantsAndStructures

Partial Public Class frmAddTT05
    ''' <summary>
    ''' A handler sets Cancel to True to keep the dialog open, for example when the add fails.
    ''' SourceTaxTable receives the dropdown's display text and AddFrom the copy checkbox state.
    ''' </summary>
    Friend Event AddTT05(ByVal EffectiveDate As Date, ByVal District As String, ByVal Description As String, SourceTaxTable As String, AddFrom As Boolean, ByRef Cancel As Boolean)
    Friend Event AddTT05Cancelled()
    Private _OriginalTaxTable As String = ""
    Private _OriginalDistrict As String = ""
    ''' <summary>
    ''' Setting this also rewrites the copy checkbox caption so the source table name appears on its
    ''' second line.
    ''' </summary>
    Friend Property OriginalTaxTable As String
        Get
            Return _OriginalTaxTable
        End Get
        Set(value As String)
            _OriginalTaxTable = value
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & value
        End Set
    End Property
    ''' <summary>
    ''' Setting this also fills the district box; search() writes the backing field directly so the
    ''' box text the user typed is left alone.
    ''' </summary>
    Friend Property OriginalDistrict As String
        Get
            Return _OriginalDistrict
        End Get
        Set(value As String)
            _OriginalDistrict = value
            qtbDiNo.Text = value
        End Set
    End Property
    ''' <summary>
    ''' If the collection is empty, the list is rebuilt from the master file through search(). With
    ''' reload False the existing items are kept and the new ones are appended. Each call adds a
    ''' blank entry meaning "no source table", and blank incoming items are skipped.
    ''' </summary>
    Friend Sub LoadSiblings(Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String, Optional reload As Boolean = True)
        If Siblings.Count = 0 Then
            search()
            Exit Sub
        End If
        If reload Then
            qddSiblings.Items.Clear()
        End If
        Dim tempListItem As New QSSSystem.GUI.Controls.SharedClasses.QSSListItem("")
        qddSiblings.Items.Add(tempListItem)
        For Each item As QSSSystem.GUI.Controls.SharedClasses.QSSListItem In Siblings
            If Not BlankStringValue(item.ToString) Then
                qddSiblings.Items.Add(item)
            End If
        Next
        'set combo to show what user selected before initiating an add
        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & SelectedItem
            qdpEffDate.Value = ParseDate(SelectedItem)
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table"
            ' The login software date is fetched lazily, only while it is still the zero date.
            If isZeroDate(GlobalLoginSoftwareDate) Then
                GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalLoginSoftwareDate
        End If
        SetSiblingsLabel()
        ' The handler ignores its arguments, so calling it directly resyncs the checkbox and
        ' effective date with whatever the dropdown now shows.
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Each entry is fixed width: the first 30 characters hold a date and the rest a description,
    ''' the layout search() builds. Entries whose date part is not a date are dropped. The
    ''' SortedDictionary lists the rest in ascending date order, and Add throws if two entries share
    ''' a date.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As String(), ByVal SelectedItem As String)
        Dim tempListItem As New QSSSystem.GUI.Controls.SharedClasses.QSSListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(tempListItem)
            Dim SortedListObj As New SortedDictionary(Of Date, String)
            For t As Integer = 0 To UBound(Siblings)
                If IsDate(Trim(Mid(Siblings(t), 1, 30))) Then
                    SortedListObj.Add(CDate(Trim(Mid(Siblings(t), 1, 30))), Trim(Mid(Siblings(t), 31)))
                End If
            Next
            Dim effdate As Date
            Dim descrip As String
            For Each effdate In SortedListObj.Keys
                descrip = SortedListObj(effdate)
                tempListItem = New QSSSystem.GUI.Controls.SharedClasses.QSSListItem(FormatQSSDate(CObj(effdate)) & " : " & descrip.ToString)
                .Items.Add(tempListItem)
            Next
            ' The blank entry makes the count at least 1, so the width is always recomputed: the
            ' longest item measure plus 64, with 470 as the floor. A measure of 500 gives 564.
            If .Items.Count > 0 Then
                Dim intSiblingDialogLongestItemLength As Integer = GetLongestItem(qddSiblings) + 20
                Dim intSiblingDialogMinWidth As Integer
                intSiblingDialogMinWidth = Math.Max(470, intSiblingDialogLongestItemLength + 44)
                Me.Width = intSiblingDialogMinWidth
            End If

            'set combo to show what user selected before initiating an add
            If SelectedItem.Trim <> "" Then
                SelectItemByString(Me.qddSiblings, SelectedItem.Trim, True, True, -1)
            End If
        End With

        SetSiblingsLabel()
        qddSiblings_SelectionChangeCommitted(Nothing, Nothing)
    End Sub

    Private Sub mnuFile_Cancel_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The district is only checked for being numeric here, not for the 1–999 range that Search
    ''' enforces. _Saved is set before Close so FormClosing does not also report a cancel.
    ''' </summary>
    Private Sub mnuOptions_SaveAndReturn_Click(sender As Object, e As EventArgs) Handles mnuOptions_SaveAndReturn.Click, tsbSaveandReturn.Click
        If Not IsNumeric(qtbDiNo.Text) Then
            MessageBox.Show("District must be a number")
            Exit Sub
        End If
        If Not isZeroDate(qdpEffDate.DateOnScreen) Then
            Dim cancel As Boolean
            RaiseEvent AddTT05(qdpEffDate.DateOnScreen, qtbDiNo.Text, qtbName.Text, qddSiblings.Text, qckAddFrom.Checked, cancel)
            If Not cancel Then
                _Saved = True
                Me.Close()
            End If
        Else
            MessageBox.Show("Effective Date must be selected.", "Save", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is the blank "no source" entry that LoadSiblings always puts first; the district box
    ''' is not reset.
    ''' </summary>
    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) Handles tsbClearForm.Click
        InitValues()
    End Sub
    ''' <summary>
    ''' The date picker's inner masked text box, held WithEvents so its Tab key can be intercepted;
    ''' it is assigned in Load.
    ''' </summary>
    Private WithEvents qdpE As QSSSystem.GUI.Controls.QSSTextBox
    Public Sub DisplayMessage(ByVal pstrMessage As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub
    ''' <summary>
    ''' This must run before InitValues, which uses _SSManager without the null check that
    ''' DisplayMessage has.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        _SSManager = New QSSStatusStripManager(Me, QSSEnumerations.QSSStatusStripMode.ocStatusStripSystem, QSSEnumerations.DATA_FORM_MODE.ocMODEAdd)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, QSSEnumerations.QSSStatusStripMode.ocStatusStripSystem, QSSEnumerations.DATA_FORM_MODE.ocMODEAdd)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(QSSEnumerations.DATA_FORM_MODE.ocMODEAdd)
    End Sub
    Private Sub InitValues()
        _SSManager.DataAccessModePanel.Text = ModeString(QSSEnumerations.DATA_FORM_MODE.ocMODEAdd)
        qtbName.Clear()
        qdpEffDate.ClearDate()
        qddSiblings.SelectedIndex = 0
        qckAddFrom.Checked = False
    End Sub
    Private Sub SetupIcons()
        Me.mnuFile_Exit.Image = QSSGlobal.GetQSSIcon("icoCANCEL24").ToBitmap
        Me.tsbSaveandReturn.Image = QSSGlobal.GetQSSIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        Me.mnuOptions_SaveAndReturn.Image = QSSGlobal.GetQSSIcon("icoRETURN24").ToBitmap
        tsbSearch.ToolTipText = "Search for records for the selected district [F3]"
        tsbSearch.Image = QSSGlobal.GetQSSIcon("icoBINOCULR24").ToBitmap
        mnuOptions_Search.Image = QSSGlobal.GetQSSIcon("icoBINOCULR24").ToBitmap
        Me.tsbClearForm.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        Me.mnuOptions_ClearForm.Image = QSSGlobal.GetQSSIcon("icoERASE24").ToBitmap
        btnCopyDescription.Image = QSSGlobal.GetQSSIcon("icoNETWORKDOWNLOADHEADER24").ToBitmap
    End Sub
    Private zerodate As Date = QSSSystem.GUI.Controls.QSSDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Takes the text before the first colon, or the whole string if there is none. If that text is
    ''' not a date, the zero date is returned. For "X : Y" only "X" is tested.
    ''' </summary>
    Private Function ParseDate(SelectedItem As String) As Date
        Dim comboDateString As String = SelectedItem
        Dim intPos As Integer = InStr(comboDateString, ":")
        If intPos > 0 Then comboDateString = Microsoft.VisualBasic.Left(comboDateString, intPos - 1).Trim
        If IsDate(comboDateString) Then
            Return CDate(comboDateString)
        Else
            Return zerodate
        End If
    End Function
    ''' <summary>
    ''' An empty selection means a new table from scratch: copying is unchecked and the date
    ''' defaults to the login software date. Any other entry checks copying and takes its date from
    ''' the entry text.
    ''' </summary>
    Private Sub qddSiblings_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles qddSiblings.SelectionChangeCommitted
        If qddSiblings.Text = "" Then
            qckAddFrom.Text = "Use current values from selected Tax Table"
            qckAddFrom.Checked = False
            If isZeroDate(GlobalLoginSoftwareDate) Then
                GetSoftwareDateForLogonFY()
            End If
            qdpEffDate.Value = GlobalLoginSoftwareDate
        Else
            qckAddFrom.Text = "Use current values from selected Tax Table" & vbNewLine & qddSiblings.Text
            qckAddFrom.Checked = True
            qdpEffDate.Value = ParseDate(qddSiblings.Text)
        End If
    End Sub
    Private _SSManager As QSSStatusStripManager
    ''' <summary>
    ''' This runs for every close path, including the File menu exit and the window's close box.
    ''' </summary>
    Private Sub frmAddTT05_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not _Saved Then RaiseEvent AddTT05Cancelled()
    End Sub
    ''' <summary>
    ''' _Saved is reset so that a reused instance reports a cancel again until the next successful
    ''' save.
    ''' </summary>
    Private Sub frmAddTT05_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _Saved = False
        SetUpStatusStrips()
        SetupIcons()
        qdpE = qdpEffDate.MaskedTB
        qdpEffDate.TabStop = True
    End Sub
    ''' <summary>
    ''' Copies the description part of the selected entry, the text after the first colon, into the
    ''' description box. With no colon the whole text is copied, so "A : Rates" gives "Rates". Any
    ''' exception is swallowed and the box is left unchanged.
    ''' </summary>
    Private Sub btnCopyDescription_Click(sender As Object, e As EventArgs) Handles btnCopyDescription.Click
        Try
            Dim str As String = qddSiblings.Text.Trim
            Dim intPos As Integer = str.IndexOf(":")
            If intPos >= 0 AndAlso str.Length > intPos Then
                str = str.Substring(intPos + 1).Trim
            End If
            qtbName.Text = str
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuOptions_Search_Click(sender As Object, e As EventArgs) Handles mnuOptions_Search.Click, tsbSearch.Click
        If Not ValidateDistrict() Then
            MessageBox.Show("Invalid district", "Search", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        search()
    End Sub
    Private _Saved As Boolean
    Private Sub search()
        ' An empty district box falls back to the user's own district. The leading character of
        ' each returned row tags its kind. K and C rows come before the first D row and are not
        ' counted as data. Each C row describes one column: its name starts at position 10, a
        ' zero-based start is at 4–6 and a length at 7–8.
        Dim sibs As String() = CallForMasterFileData("TT05", IIf(Len(qtbDiNo.Text) = 0, QSSClass.UserDiNo, qtbDiNo.Text).ToString, QSSClass.UserYear, "", "", "", "", True)
        Dim siblingsarray As String() = Nothing
        Dim countsiblings As Integer
        countsiblings = sibs.Length
        Dim effdatestart As Integer
        Dim effdatelength As Integer
        Dim desdatestart As Integer
        Dim deslength As Integer

        For f% = 0 To sibs.Length - 1
            If Microsoft.VisualBasic.Left(sibs(f%), 1) = "D" Then Exit For
            If Microsoft.VisualBasic.Left(sibs(f%), 1) = "K" Then
                countsiblings = countsiblings - 1
            ElseIf Microsoft.VisualBasic.Left(sibs(f%), 1) = "C" Then
                countsiblings = countsiblings - 1
                Select Case Mid(sibs(f%), 10).Trim.ToUpper
                    Case "EFF DATE"
                        ' The +1 turns the zero-based offset into Mid's one-based position, so
                        ' "012" with length "08" reads characters 13 to 20.
                        effdatestart = CInt(Mid(sibs(f%), 4, 3)) + 1
                        effdatelength = CInt(Mid(sibs(f%), 7, 2))
                    Case "DESCRIPTION"
                        desdatestart = CInt(Mid(sibs(f%), 4, 3)) + 1
                        deslength = CInt(Mid(sibs(f%), 7, 2))
                    Case "AUDIT DATE"
                        Dim auditdatedatastart As Integer = CInt(Mid(sibs(f%), 4, 3)) + 1
                        Dim auditdatedatalength As Integer = CInt(Mid(sibs(f%), 7, 2))
                    Case "AUDIT ID"
                        Dim auditiddatastart As Integer = CInt(Mid(sibs(f%), 4, 3)) + 1
                        Dim auditiddatalength As Integer = CInt(Mid(sibs(f%), 7, 2))
                End Select
            End If
        Next
        ' Without both the date and description columns the list is left untouched.
        If deslength = 0 Or desdatestart = 0 Or effdatelength = 0 Or effdatestart = 0 Then Exit Sub
        ReDim siblingsarray(countsiblings - 1)
        Dim descrip As String
        Dim s As String
        ' Data rows are taken to be the last countsiblings rows of the result; when none remain,
        ' the array is empty and the list holds only the blank entry.
        Dim start As Integer = sibs.Length - countsiblings
        Dim effdt As Date
        Dim arraypos As Integer
        For f As Integer = start To sibs.Length - 1
            If Microsoft.VisualBasic.Left(sibs(f), 1) = "D" Then
                ' The date is stored as CCYYMMDD. A zero date yields a blank date field, and
                ' LoadSiblings then drops that row.
                effdt = getDateFromCCYYMMDDString(Mid(sibs(f), effdatestart, effdatelength).Trim)
                s = ""
                If IsDate(effdt) AndAlso Not isZeroDate(effdt) Then s = FormatQSSDate(CObj(effdt))
                descrip = Mid(sibs(f), desdatestart, deslength).Trim
                ' Two 30-character padded fields, matching the Mid(…,1,30) and Mid(…,31) split in
                ' LoadSiblings.
                siblingsarray(arraypos) = GetFixedLengthString(s, 30, " "c, True) & GetFixedLengthString(descrip, 30, " "c, True)
                arraypos = arraypos + 1
            End If
        Next
        _ReloadingSiblings = True
        ' The list now holds this district's tables, so a table copied from it is read there.
        _OriginalDistrict = IIf(Len(qtbDiNo.Text) = 0, QSSClass.UserDiNo, qtbDiNo.Text).ToString
        LoadSiblings(siblingsarray, "")
        _ReloadingSiblings = False
    End Sub
    Private _ReloadingSiblings As Boolean
    ''' <summary>
    ''' The count excludes the leading blank entry. With three items including the blank one, the
    ''' label reads "2 records for District" and the district number, and exactly one record drops
    ''' the plural "s".
    ''' </summary>
    Private Sub SetSiblingsLabel()
        Dim s As String = "s"
        Dim offset As Integer
        If qddSiblings.Items.Count >= 1 Then
            If qddSiblings.Items.Item(0).ToString.Trim = "" Then
                offset = 1
            End If
        End If
        If qddSiblings.Items.Count - offset = 1 Then s = ""
        qlSiblings.Text = (qddSiblings.Items.Count - offset).ToString & " record" & s & " for District " & Me.qtbDiNo.Text
    End Sub
    ''' <summary>
    ''' A valid district is left-padded to two digits, so "5" becomes "05". Invalid text stays as
    ''' typed, and since e.Cancel is never set, focus can still leave the box.
    ''' </summary>
    Private Sub qtbDiNo_Validating(sender As Object, e As CancelEventArgs) Handles qtbDiNo.Validating
        Dim s As String = qtbDiNo.Text
        If ValidateDistrict() Then
            s = s.PadLeft(2, "0"c)
        End If
        qtbDiNo.Text = s
    End Sub
    ''' <summary>
    ''' Non-numeric text fails. Numeric text is rounded first, so "0.4" becomes 0 and is rejected
    ''' while "999.4" passes. The status strip shows "Invalid district" on failure and is cleared on
    ''' success.
    ''' </summary>
    Private Function ValidateDistrict() As Boolean
        Dim s As String = qtbDiNo.Text
        If IsNumeric(s) Then
            s = s.PadLeft(2, "0"c)
            Dim d As Double = Math.Round(CDbl(s))
            If d <= 0 OrElse d > 999 Then
                DisplayMessage("Invalid district")
                Return False
            Else
                DisplayMessage("")
                Return True
            End If
        Else
            DisplayMessage("Invalid district")
            Return False
        End If
    End Function
    ''' <summary>
    ''' A forward Tab from the date's text box sends focus to Label9; Shift+Tab keeps the normal
    ''' order.
    ''' </summary>
    Private Sub qdpE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles qdpE.PreviewKeyDown
        If e.KeyCode = Keys.Tab Then
            If Not e.Shift Then
                If qdpE.Focused Then
                    Label9.Focus()
                End If
            End If
        End If
    End Sub
End Class
