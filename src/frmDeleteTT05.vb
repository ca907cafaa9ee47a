' Lets the user look up the TT05 records for a district and delete one of them, chosen by its
' effective date. Search asks the server for master-file lines and reads the column positions from
' the header lines. It then builds fixed-width date-plus-description strings, which LoadSiblings
' sorts by date into qddSiblings. Delete first checks that the district box still matches the
' district the list was loaded for (_ListedDi), then asks for confirmation. It reads the date back
' out of the selected text and calls the server; a reply of "03" raises TXWCMPTable_Deleted, and
' any other reply raises DeleteFailed.
Option Explicit On
Option Strict On
Partial Public Class frmDeleteTT05

    ''' <summary>
    ''' Raised after the server replies "03", carrying the dropdown text of the item that was
    ''' removed.
    ''' </summary>
    Public Event TXWCMPTable_Deleted(ByVal DeletedItem As String)
    ''' <summary>
    ''' Raised with the server's last error info, or with the exception message when Delete throws.
    ''' </summary>
    Public Event DeleteFailed(ByVal msg As String)

    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    Public _Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""
    ''' <summary>
    ''' Date sent to the server when the selected text does not start with a readable date.
    ''' </summary>
    Dim zerodate As Date = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
    ''' <summary>
    ''' Set just before the server call and cleared afterwards (or in the click handler's Catch), so
    ''' a second delete request made during a call is ignored.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "Workers Compensation Table (TT05)"
    Private _ReloadingSiblings As Boolean
    ''' <summary>
    ''' District the dropdown contents belong to. Delete compares it with the text box after padding
    ''' both to 2 digits, so "5" and "05" count as the same district.
    ''' </summary>
    Private _ListedDi As String = ""

    ''' <summary>
    ''' Setting the district also updates the text box and _ListedDi, so a district supplied by the
    ''' caller counts as the one already listed.
    ''' </summary>
    Friend Property Di() As String
        Get
            Return _Di
        End Get
        Set(ByVal Value As String)
            _Di = Value
            qtbDiNo.Text = Value
            _ListedDi = Value
        End Set
    End Property
    ''' <summary>
    ''' Adds a blank first entry and then every non-blank item from another combo's collection.
    ''' Unlike the array overload, it does not clear the old items, resize the form or update the
    ''' count label.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String)

        Dim d1 As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Add(d1)
        _ListedDi = qtbDiNo.Text

        For Each d1 In Siblings
            If Not (TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(d1.ToString)) Then
                qddSiblings.Items.Add(d1)
            End If
        Next

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If

    End Sub
    ''' <summary>
    ''' Expects each string to hold a date in its first 30 characters and a description from
    ''' character 31 on, as search builds them. The list is rebuilt with a blank first entry and
    ''' sorted oldest first.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)

        Dim d1 As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem("")
        qddSiblings.Items.Clear()
        qddSiblings.Items.Add(d1)
        _ListedDi = qtbDiNo.Text

        Dim i As Integer
        Dim DNDate As Date
        Dim DnName As String

        'Now sort it by date...oldest first...
        Dim dict As SortedDictionary(Of Date, String) = New SortedDictionary(Of Date, String)
        For i = 0 To UBound(Siblings)
            ' Entries whose date part does not parse are skipped; for a repeated date only the
            ' first description is kept.
            If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                If Not dict.ContainsKey(CDate(Trim(Mid(Siblings(i), 1, 30)))) Then
                    dict.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
                End If
            End If
        Next
        For Each k As Date In dict.Keys
            DNDate = k
            DnName = dict(k)
            d1 = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(FormatTELTANORDate(DNDate) & " : " & DnName.ToString)
            qddSiblings.Items.Add(d1)
        Next

        If qddSiblings.Items.Count > 0 Then
            ' Width is the longest item plus 20, plus 44 more, and never less than 350. For
            ' example, a longest item of 300 gives 320 + 44 = 364, while 200 gives 264, which is
            ' raised to 350. The count is at least 1 here because of the blank entry.
            Dim w As Integer = GetLongestItem(qddSiblings) + 20
            Dim FormWidth As Integer = Math.Max(350, w + 44)
            Me.Width = FormWidth
        End If

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
        End If

        SetSiblingsLabel()

    End Sub

    ''' <summary>
    ''' Does nothing until SetUpStatusStrips has run during Load.
    ''' </summary>
    Public Sub DisplayMessage(pstrMessage As String)
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If
    End Sub

    Private Sub SetUpStatusStrips()
        'set up the status strips...
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Ready, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ddfmNewRecord)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Ready, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ddfmNewRecord)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub

    Private Sub frmDeleteTT05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The status strips are created first so that later DisplayMessage calls have a target.
        SetUpStatusStrips()
        SetupIcons()
        Label1.Text = "Delete this " & _Title

    End Sub
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions_Delete.Click, tsbDelete.Click

        ' A failure inside Delete still clears _CallingServer, so the user can try again after the
        ' error box.
        Try
            Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub SetupIcons()

        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbSearch.ToolTipText = "Search for records for the selected district [F3]"
        tsbSearch.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoBINOCULR24").ToBitmap
        mnuOptions_Search.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoBINOCULR24").ToBitmap

    End Sub

    Private Sub Delete()
        If _CallingServer Then Exit Sub
        ' An empty selection means the blank first entry, so no date could be sent.
        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If
        ' Guards against deleting by a date that belongs to another district after the box was
        ' edited but no new search was run.
        If qtbDiNo.Text.Trim.PadLeft(2, "0"c) <> _ListedDi.Trim.PadLeft(2, "0"c) Then
            MessageBox.Show("The listed records are not for District " & qtbDiNo.Text & ". Search again before deleting.")
            Exit Sub
        End If
        Dim DeletedItem As String = qddSiblings.Text
        Dim ans As DialogResult = MessageBox.Show("Delete " & DeletedItem & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = DialogResult.No Then Exit Sub
        _CallingServer = True

        ' Only the text before the first colon is used. LoadSiblings builds items as "date :
        ' description", so this recovers the date.
        Dim DeletedEffectiveDate As Date = ParseDate(DeletedItem)

        ' Sends the user's own district and year, the target district, and the effective date as a
        ' CCYYMMDD string.
        Dim result As String = GlobalServerCalls.CallForTXWCMPTable_Delete(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear, qtbDiNo.Text, getCCYYMMDDStringFromDate(DeletedEffectiveDate))

        ' "03" is the only reply treated as success. The item is removed from the dropdown after
        ' the event is raised.
        If result = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent TXWCMPTable_Deleted(DeletedItem)
            'Lastly, we need to remove the item selected above from the Siblings box...
            RemoveListitem(qddSiblings, DeletedItem, "")
        Else
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)
        End If
        _CallingServer = False

    End Sub

    ''' <summary>
    ''' Text with no colon is tested whole. Text that is not a date gives zerodate rather than an
    ''' error.
    ''' </summary>
    Private Function ParseDate(ByVal SelectedItem As String) As Date

        Dim tempstring As String = SelectedItem
        Dim ColonPosition As Integer = InStr(tempstring, ":")
        If ColonPosition > 0 Then
            tempstring = Strings.Left(tempstring, ColonPosition - 1).Trim
        End If

        If IsDate(tempstring) Then
            ParseDate = CDate(tempstring)
        Else
            ParseDate = zerodate
        End If

    End Function

    Private Sub mnuOptions_Search_Click(sender As Object, e As EventArgs) Handles mnuOptions_Search.Click, tsbSearch.Click

        If Not ValidateDistrict() Then
            MessageBox.Show("Invalid district", "Search", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        search()

    End Sub

    Private Sub search()

        ' A blank district box falls back to the user's own district.
        Dim rec() As String = GlobalServerCalls.CallForMasterFileData("TT05", IIf(Len(qtbDiNo.Text) = 0, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, qtbDiNo.Text).ToString, TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, "", "", "", "", True)

        'rec now contains the data.

        Dim retstring() As String = Nothing
        'Set up what you will need to look up fields in the record Returned from the Server...
        Dim i As Integer = rec.Length
        Dim StartKCD As Integer
        Dim StartKCNo As Integer
        Dim StartKCDesc As Integer
        Dim StartKCDscLen As Integer
        Dim StartKCEdate As Integer
        Dim StartKCEdateLen As Integer
        Dim j As Integer
        Dim KeysCount As Integer
        Dim retcount As Integer


        ' Header lines come before the first "D" line. Each K or C line lowers i, so i ends up as
        ' the number of lines left for data.
        For j = 0 To rec.Length - 1
            If Strings.Left(rec(j), 1) = "D" Then
                Exit For
            End If
            If Strings.Left(rec(j), 1) = "K" Then
                i = i - 1
            ElseIf Strings.Left(rec(j), 1) = "C" Then

                i = i - 1
                ' A C line stores a zero-based start in characters 4 to 6 (hence the +1 for Mid),
                ' a length in characters 7 and 8, and the column name from character 10. For
                ' example, start "012" and length "10" give StartKCEdate = 13 and StartKCEdateLen
                ' = 10.
                If Mid(rec(j), 10).Trim.ToUpper = "EFF DATE" Then
                    StartKCEdate = CInt(Mid(rec(j), 4, 3)) + 1
                    StartKCEdateLen = CInt(Mid(rec(j), 7, 2))
                ElseIf Mid(rec(j), 10).Trim.ToUpper = "DESCRIPTION" Then
                    StartKCDesc = CInt(Mid(rec(j), 4, 3)) + 1
                    StartKCDscLen = CInt(Mid(rec(j), 7, 2))
                ElseIf Mid(rec(j), 10).Trim.ToUpper = "AUDIT DATE" Then
                    StartKCD = CInt(Mid(rec(j), 4, 3)) + 1
                    StartKCNo = CInt(Mid(rec(j), 7, 2))
                ElseIf Mid(rec(j), 10).Trim.ToUpper = "AUDIT ID" Then
                    StartKCD = CInt(Mid(rec(j), 4, 3)) + 1
                    StartKCNo = CInt(Mid(rec(j), 7, 2))
                End If

            End If

        Next


        ' Without both the description and effective-date columns the list is left unchanged.
        If (StartKCDesc = 0) Or (StartKCDscLen = 0) Or _
            (StartKCEdate = 0) Or (StartKCEdateLen = 0) Then
            Exit Sub
        End If

        ' Sized to the lines after the header; when i is 0 this gives an empty array and the
        ' dropdown ends up holding only the blank entry.
        ReDim retstring(i - 1)

        ' Equals the number of K and C lines, so the data loop starts just after them.
        KeysCount = rec.Length - i

        Dim KDesc As String  ' Description
        Dim StringDate As String  ' Formatted effective date
        Dim KDate As Date    ' Effective date

        retcount = 0

        For j = KeysCount To rec.Length - 1
            If Strings.Left(rec(j), 1) = "D" Then
                ' A zero or unreadable date leaves StringDate blank, and LoadSiblings then drops
                ' that row because its first 30 characters are not a date.
                KDate = getDateFromCCYYMMDDString(Mid(rec(j), StartKCEdate, StartKCEdateLen).Trim)
                StringDate = ""
                If IsDate(KDate) Then
                    If Not isZeroDate(KDate) Then
                        StringDate = FormatTELTANORDate(KDate)
                    End If
                End If
                KDesc = Mid(rec(j), StartKCDesc, StartKCDscLen).Trim
                ' Laid out so that LoadSiblings reads the date from the first 30 characters and
                ' the description from character 31.
                retstring(retcount) = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(StringDate, 30, " "c, True) + TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(KDesc, 30, " "c, True)
                retcount = retcount + 1
            End If
        Next
        _ReloadingSiblings = True
        LoadSiblings(retstring, "")
        _ReloadingSiblings = False

    End Sub
    ''' <summary>
    ''' The leading blank entry is not counted. For example, a blank plus one item reads "1 record
    ''' for District 05", and a blank plus three reads "3 records".
    ''' </summary>
    Private Sub SetSiblingsLabel()

        Dim s As String = "s"
        Dim i As Integer
        If qddSiblings.Items.Count >= 1 Then
            If qddSiblings.Items(0).ToString.Trim = "" Then
                i = 1
            End If
        End If
        'i is now 1 if the 1st item in qddSiblings is blank, 0 otherwise.

        If qddSiblings.Items.Count - i = 1 Then
            s = ""
        End If

        qlSiblings.Text = (qddSiblings.Items.Count - i).ToString & " record" & s & " for District " & qtbDiNo.Text

    End Sub

    ''' <summary>
    ''' When the user leaves the box, a valid number is padded to 2 digits ("7" becomes "07").
    ''' Invalid text stays as typed, and leaving the box is never blocked.
    ''' </summary>
    Private Sub qtbDiNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles qtbDiNo.Validating

        Dim txt As String = qtbDiNo.Text
        If ValidateDistrict() Then
            txt = txt.PadLeft(2, "0"c)
        End If
        qtbDiNo.Text = txt

    End Sub

    ''' <summary>
    ''' Accepts numeric text whose rounded value is between 1 and 999, and writes the result to the
    ''' status strip. "12.4" rounds to 12 and passes, while "0" and "1000" fail. Math.Round uses
    ''' banker's rounding, so "0.5" becomes 0 and fails.
    ''' </summary>
    Private Function ValidateDistrict() As Boolean

        Dim txt As String = qtbDiNo.Text

        If IsNumeric(txt) Then
            txt = txt.PadLeft(2, "0"c)
            Dim d As Double = Math.Round(CDbl(txt))
            If d <= 0 Then
                DisplayMessage("Invalid district")
                Return False
            ElseIf d > 999 Then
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

End Class
