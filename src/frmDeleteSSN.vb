' Lets the user delete either a whole salary schedule-model or a single range under it, through a
' masterfile delete call. The caller fills the schedule-model dropdown through the ScheduleModels
' setter. That setter selects an item, which loads that item's ranges from the server into the
' range dropdown, headed by a "Delete Salary Schedule" entry. Delete builds a key from district,
' FY, schedule, model and range. On success it removes the item from the matching dropdown and
' raises an event so the owner can update its own lists. The _CallingServer flag is shared by
' deleting and range loading to block overlapping server calls.
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.Databases

Partial Public Class frmDeleteSSN
    ''' <summary>
    ''' Raised only after the server reports success; DeleteFailed carries either the server's last
    ''' error text or an exception message.
    ''' </summary>
    Public Event ScheduleModel_Deleted(ByVal Schedule As String, ByVal Model As String)
    Public Event Range_Deleted(ByVal Schedule As String, ByVal Model As String, ByVal RangeNo As String)

    Public Event DeleteFailed(ByVal msg As String)

    ''' <summary>
    ''' Set by the caller before any delete or range load; they feed both the masterfile key and the
    ''' range-definition request.
    ''' </summary>
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""

    ''' <summary>
    ''' Preselection request from ScheduleModels, consumed once by GetRangeDefs when the loaded
    ''' schedule-model matches _SchedModel.
    ''' </summary>
    Private _RangeNo As String = ""
    Private _SchedModel As String = ""
    ''' <summary>
    ''' Set when a selection is committed while the list is still open, so ranges load only once the
    ''' dropdown closes.
    ''' </summary>
    Private _ScheduleModelDroppedDown As Boolean
    Private _OriginalScheduleModelIndex As Integer
    ''' <summary>
    ''' True while a server call is in progress; Delete and GetRangeDefs both exit early while it is
    ''' set.
    ''' </summary>
    Private _CallingServer As Boolean

    Public WriteOnly Property ScheduleModels(ByVal SelectedItem As String, Optional ByVal RangeNo As String = "") As String()
        Set(ByVal values As String())
            Dim TotalWidth As Integer
            Dim item As String

            qddScheduleModel.Clear()

            _RangeNo = RangeNo
            ' The first five characters are later compared with schedno & "-" & model, e.g.
            ' "01-02".
            _SchedModel = Strings.Mid(SelectedItem, 1, 5)

            For Each item In values
                If item Is Nothing OrElse CoreRoutines.BlankStringValue(item) Then
                Else
                    ' A 60-character item is treated as two 30-character fields joined with ": ",
                    ' each trimmed.
                    If item.Length = 60 Then item = Strings.Left(item, 30).Trim & ": " & Mid(item, 31).Trim

                    qddScheduleModel.AddItem(item)
                End If
            Next

            ' The list is widened with 20 pixels of padding, but never narrowed.
            TotalWidth = GetLongestItem(qddScheduleModel) + 20
            If TotalWidth > qddScheduleModel.Width Then qddScheduleModel.Width = TotalWidth

            SizeMe()

            SelectItemByString(qddScheduleModel, SelectedItem, True, True, -1)

            'in case no item is selected:
            qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)

        End Set
    End Property
    Private Sub frmDeleteSSN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupIcons()
    End Sub
    ''' <summary>
    ''' Clearing the flag on an exception keeps a failed attempt from blocking later deletes.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub
    Private Sub Delete()
        'Prevent Multiple Delete attempts
        If _CallingServer Then Exit Sub
        If qddScheduleModel.SelectedIndex < 0 Then Exit Sub
        ' Schedule is characters 1-2 and model is characters 4-5 of the text, so "01-02: name"
        ' gives "01" and "02".
        Dim schedno As String = Strings.Left(qddScheduleModel.Text, 2)
        Dim model As String = Strings.Mid(qddScheduleModel.Text, 4, 2)
        Dim range As String
        Dim delinclude As Boolean
        Dim deltotyp As String = "  "
        Dim mfkey As String
        Dim mf As New GlobalServerCalls.RecordCall

        ' A schedule delete uses four blanks as the range, so the key keeps the same length as a
        ' range delete.
        If (qddRange.Text = "Delete Salary Schedule") Or CoreRoutines.BlankStringValue(qddRange.Text) Then
            range = "    "
        Else
            range = Strings.Left(qddRange.Text, 4)
            delinclude = True
        End If

        If range.Trim > "" Then
            If MessageBox.Show("Delete " & schedno & "-" & model & " Range " & range & "?", "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Else
            If MessageBox.Show("Delete Salary Schedule " & schedno & "-" & model & "?", "Confirm Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End If

        With mf
            .MFID = MFID
            .District = Di
            .FY = FY
            ' For district D, FY F, schedule 01, model 02, the key is D & F & "01" & "02" & two
            ' blanks & a four-character range or four blanks.
            .MFKey = .District & .FY & schedno & model & deltotyp & range
            .RC_AdditionalData = ""
        End With

        _CallingServer = True
        ' Only the return code "03" counts as success; any other code takes the error branch and
        ' shows _LastErrorInfo.
        If GlobalServerCalls.CallForMasterfileRecord(mf, GlobalServerCalls.MFOption.MF_OPTION_DELETE, 0, 0) = "03" Then

            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If delinclude Then
                Dim selind As Integer

                ' The selection is cleared before the selected range item is removed.
                selind = qddRange.SelectedIndex
                qddRange.SelectedIndex = -1
                qddRange.RemoveItem(selind)
                ' The item count minus one leaves out the "Delete Salary Schedule" entry at index
                ' 0.
                If qddRange.Items.Count - 1 = 1 Then
                    qlRangeCount.Text = "1 Range for " & schedno & "-" & model
                Else
                    qlRangeCount.Text = (qddRange.Items.Count - 1).ToString & " Ranges for " & schedno & "-" & model
                End If
                RaiseEvent Range_Deleted(schedno, model, range)

                Try
                    ' Reselecting the same index lands on the item that moved up into it; if the
                    ' last item was removed, selection falls back to 0, and any error from
                    ' selecting is ignored.
                    If selind < qddRange.Items.Count Then
                        qddRange.SelectedIndex = selind
                    Else
                        qddRange.SelectedIndex = 0
                    End If
                Catch ex As Exception

                End Try
            Else
                Dim selind As Integer

                ' The range list is reset to its single schedule-delete entry before the
                ' schedule-model item itself is removed.
                ClearRanges()

                selind = qddScheduleModel.SelectedIndex
                qddScheduleModel.SelectedIndex = -1
                If selind >= 0 Then qddScheduleModel.RemoveItem(selind)
                RaiseEvent ScheduleModel_Deleted(schedno, model)
                Try
                    If selind < qddScheduleModel.Items.Count Then
                        qddScheduleModel.SelectedIndex = selind
                    Else
                        qddScheduleModel.SelectedIndex = 0
                    End If
                Catch ex As Exception

                End Try
                ' The flag is cleared before the refresh, because GetRangeDefs exits at once while
                ' it is set.
                _CallingServer = False
                qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)
            End If

        Else
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)

        End If

        _CallingServer = False
    End Sub
    Private Sub qddScheduleModel_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddScheduleModel.SelectionChangeCommitted
        ' The handler also runs directly with Nothing arguments; with no selection it just resets
        ' the range list.
        If qddScheduleModel.DroppedDown Then
            _ScheduleModelDroppedDown = True
        ElseIf qddScheduleModel.SelectedIndex >= 0 Then
            GetRangeDefs()
        Else
            ClearRanges()
        End If
    End Sub
    Private Sub qddScheduleModel_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddScheduleModel.DropDownClosed
        If _ScheduleModelDroppedDown Then
            _ScheduleModelDroppedDown = False
            qddScheduleModel_SelectionChangeCommitted(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Loads the range definitions for the selected schedule-model, orders them by rank and fills
    ''' the range dropdown below the schedule-delete entry.
    ''' </summary>
    Private Sub GetRangeDefs()
        Dim rds() As PERPAY.D_PC_RANGE_DEF
        Dim i As Integer
        Dim qpcrc As New GlobalServerCalls.PCRangeCall
        Dim width As Integer
        Dim rangecount As Integer
        Dim rcountstr As String = ""

        'Prevent multiple attempts to (repeatedly) re-acquire Range Defs
        If _CallingServer Then Exit Sub

        Dim schedno As String = Strings.Left(qddScheduleModel.Text, 2)
        Dim model As String = Strings.Mid(qddScheduleModel.Text, 4, 2)


        With qpcrc
            .Di = Di
            .FY = FY
            .SchedNo = schedno
            .Model = model
            .Range = ""
        End With

        ' The flag is reset at the end even when the try block fails, since the exception is
        ' caught and shown.
        _CallingServer = True

        Try
            ClearRanges()

            rds = GlobalServerCalls.CallForRangeDefs(qpcrc)
            OrderRangesByRank(rds)

            For Each rd As PERPAY.D_PC_RANGE_DEF In rds
                ' Entries without PraSsNo or marked deleted are skipped, and only ranges whose
                ' model matches the selection are listed.
                If (rd.PraSsNo Is Nothing) OrElse HPYesNoToBoolean(rd.PraDeletedFlag) Then
                    'skip
                ElseIf rd.PraModelNo = model Then
                    qddRange.AddItem(FormatRangeNo(rd.PraRange) & " - " & rd.PraName)
                End If
            Next

            width = GetLongestItem(qddRange) + 20
            If width > qddRange.Width Then
                qddRange.Width = width
            End If

            SizeMe()

            ' The requested range is preselected only if it belongs to the loaded schedule-model;
            ' clearing it makes later reloads default to index 0.
            If (_RangeNo <> "") AndAlso _SchedModel = schedno & "-" & model Then
                ' coming to this form from AssignRange,
                ' select the range that had already been chosen for update 
                SelectItemByString(qddRange, _RangeNo, True, True, -1)
                _RangeNo = ""
            Else
                qddRange.SelectedIndex = 0

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' With three items (the schedule entry plus two ranges) this reads "2 Ranges for 01-02".
        rangecount = qddRange.Items.Count - 1
        rcountstr = ""
        If rangecount = 1 Then
            rcountstr = rangecount.ToString & " Range for " & schedno & "-" & model
        Else
            rcountstr = rangecount.ToString & " Ranges for " & schedno & "-" & model
        End If

        qlRangeCount.Text = rcountstr

        _CallingServer = False

    End Sub
    ''' <summary>
    ''' Sorts by a string key of model plus rank formatted "00.00". A duplicate key is bumped by
    ''' 0.01 until it is unique, so two rank-1 entries of model 02 become "0201.00" and "0201.01".
    ''' The array is passed ByRef, so the caller's array is replaced.
    ''' </summary>
    Private Sub OrderRangesByRank(ByRef rds() As PERPAY.D_PC_RANGE_DEF)
        Dim ordered(rds.Length - 1) As PERPAY.D_PC_RANGE_DEF
        Dim rd As PERPAY.D_PC_RANGE_DEF
        Dim slx As Integer
        Dim ranksl As SortedList
        Dim key As String
        Dim i As Integer
        Dim x As Integer
        Dim changed As Boolean

        ranksl = New SortedList(rds.Length)

        For i = 0 To rds.Length - 1
            rd = rds(i)
            Try
                key = rd.PraModelNo & Format(rd.PraRankOrder, "00.00")

                Do
                    If ranksl.ContainsKey(key) = False Then
                        ' The value stored is the entry's original index in rds, which is read
                        ' back in key order below.
                        ranksl.Add(key, i)
                        Exit Do
                    End If

                    key = rd.PraModelNo & Format(CDbl(Mid(key, Len(rd.PraModelNo) + 1)) + 0.01, "00.00")
                Loop

            Catch ex As Exception

            End Try

        Next

        ' GetKeyList returns keys in sorted order, so ordered(x) receives the x-th entry by string
        ' order of the keys.
        For x = 0 To ranksl.Keys.Count - 1
            Try
                slx = CInt(ranksl(ranksl.GetKeyList.Item(x)))
                rd = rds(slx)
                ordered(x) = rd
            Catch ex As Exception

            End Try
        Next

        ' The caller's array is swapped only when some position differs by PraRange.
        For i = 0 To rds.Length - 1
            If rds(i).PraRange <> ordered(i).PraRange Then
                changed = True
                Exit For
            End If
        Next

        If changed Then rds = ordered

    End Sub
    ''' <summary>
    ''' Blank input gives "", otherwise the trimmed number padded to four characters, matching the
    ''' four characters Delete reads back from the list text.
    ''' </summary>
    Private Function FormatRangeNo(ByVal RangeNo As String) As String
        Dim rstr As String

        If CoreRoutines.BlankStringValue(RangeNo) Then
            rstr = ""
        Else
            RangeNo = CoreRoutines.GetFixedLengthString(RangeNo.Trim, 4, " "c, True)
            rstr = RangeNo
        End If

        Return rstr

    End Function
    ''' <summary>
    ''' Widens the form to fit the wider dropdown plus 44 pixels, but never makes it narrower.
    ''' </summary>
    Private Sub SizeMe()
        Dim maxwidth As Integer
        Dim cwidth As Integer

        Try
            maxwidth = Me.Width

            cwidth = qddScheduleModel.Width + 44
            If cwidth > maxwidth Then
                maxwidth = cwidth
            End If

            cwidth = qddRange.Width + 44
            If cwidth > maxwidth Then
                maxwidth = cwidth
            End If

            Me.Width = maxwidth

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Index 0 is left selected, so with no range chosen Delete treats the request as a schedule
    ''' delete.
    ''' </summary>
    Private Sub ClearRanges()
        qddRange.Clear()
        qddRange.AddItem("Delete Salary Schedule")
        qddRange.SelectedIndex = 0
    End Sub
End Class
