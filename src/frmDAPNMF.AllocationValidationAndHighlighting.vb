' Builds position-allocation records from the form's dataset, checks them before an update, and
' handles the allocation grid, style and highlight menus, and queries from the position control.
' GetPosAllocationRecordsFromDataset rebuilds _PosAllocationRecords from the "pc_pos_allocation"
' table, taking each record's weekday hours from "Schedules" rows with the same recnum.
' ValidatePosAllocationRecords checks that same array, and the add-allocation event appends to it
' before LoadAllocTab redraws. CheckAllocationPercentages reads the grid instead of the array.
' Required-field highlighting registers controls once, and the menu label then records whether
' they are highlighted.
Imports System.Text

Imports TELTANORSystem.databases.PERPAY
Imports TELTANORSystem.constantsandstructures.TELTANOREnumerations
Imports TELTANORSystem.constantsandstructures.CommonSignals
Imports TELTANORSystem.constantsandstructures.MDI_VB6
Imports TELTANORSystem.constantsandstructures.PERPAY
Imports  TELTANORSystem.database

Imports TELTANORSystem.tools.stringroutines
Imports TELTANORSystem.corelibrary
Imports TELTANORSystem.signals
Imports TELTANORSystem.tools.dialogroutines

#Region "GRID FUNCTIONS"


Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces _PosAllocationRecords with one record per "pc_pos_allocation" row. Work days and
    ''' times come only from matching "Schedules" rows. The new array is assigned only after every
    ''' row converts, so a conversion error part way through leaves the previous records in place.
    ''' </summary>
    Private Sub GetPosAllocationRecordsFromDataset()
        Dim p As pc_pos_allocation
        Dim i As Integer
        Dim wkday As String
        Dim wkstartTime As String
        Dim wkEndTime As String
        Dim StartTime As DateTime
        Dim EndTime As DateTime
        Dim recnum As String

        ' Ends the grid's current edit before any table is read.
        grdFunctions.EndEdit()

        ' Both tables must exist; if either is missing the method returns and the existing records
        ' are kept unchanged.
        If _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation") Is Nothing Then Exit Sub
        If _MY_PC_POS_ALLOCATION_dataset.Tables("Schedules") Is Nothing Then Exit Sub

        ' Sized from the row count, so a table with no rows yields an empty array and clears the
        ' records.
        Dim newRecords(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count - 1) As pc_pos_allocation

        If _MY_PC_POS_ALLOCATION_dataset IsNot Nothing Then
            If _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation") IsNot Nothing Then
                For i = 0 To _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count - 1
                    ' Kept as a string because it is matched against each schedule row's recnum
                    ' text below.
                    recnum = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("recnum").ToString
                    p = New pc_pos_allocation("")
                    With p
                        ' Sets the record's defaults first, and the fields read below then
                        ' overwrite them.
                        InitPosAllocationRecord(p)

                        p.PcpaComment = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaComment").ToString
                        ' A null or empty start date becomes ZERO_DATE. Any other value goes
                        ' through CDate on its string form, and text that is not a date throws.
                        If _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateStart") Is DBNull.Value _
                           OrElse _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateStart").ToString = "" Then
                            p.PcpaDateStart = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        Else
                            p.PcpaDateStart = CDate(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateStart").ToString)
                        End If

                        If _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateEnd") Is DBNull.Value _
                           OrElse _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateEnd").ToString = "" Then
                            p.PcpaDateEnd = TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2.ZERO_DATE
                        Else
                            p.PcpaDateEnd = CDate(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDateEnd").ToString)
                        End If

                        ' The district number is forced to a fixed length of 3 with '0' as the
                        ' filler character.
                        p.PcpaDiNo = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaDiNo").ToString, 3, "0"c, False)
                        ' Function and funding class are upper-cased here, and validation also
                        ' upper-cases the function before its GetFunc lookup.
                        p.PcpaFunction = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaFunction").ToString.ToUpper
                        p.PcpaFundingClass = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaFundingClass").ToString.ToUpper
                        p.PcpaLocation = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaLocation").ToString
                        Dim p0 = 0.0#
                        ' If TryParse fails, p0 stays 0, so a blank or non-numeric percentage
                        ' counts as 0 toward the 100 total.
                        Double.TryParse(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaPercentage").ToString, p0)
                        p.PcpaPercentage = p0
                        p.PcpaPosition = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaPosition").ToString
                        ' Keeps characters 3 and 4 of the year, so "2024" is stored as "24".
                        p.PcpaYrNo = Mid(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(i).Item("PcpaYrNo").ToString, 3, 2)

                        '3.  Clear the days
                        p.PcpaWork_day1 = ""
                        p.PcpaWork_day2 = ""
                        p.PcpaWork_day3 = ""
                        p.PcpaWork_day4 = ""
                        p.PcpaWork_day5 = ""
                        p.PcpaWork_day6 = ""
                        p.PcpaWork_day7 = ""

                        ' Every schedule row is scanned for each allocation row. Several rows may
                        ' match one allocation, one per weekday.
                        For Each R As DataRow In _MY_PC_POS_ALLOCATION_dataset.Tables("Schedules").Rows

                            If R.Item("recnum").ToString = recnum Then
                                Dim AllocationFunction As String = R.Item("PcpaFunction").ToString
                                wkday = R.Item("Day").ToString
                                wkstartTime = R.Item("Start").ToString
                                wkEndTime = R.Item("End").ToString
                                ' CDate throws on start or end text that is not a time, which
                                ' aborts the whole rebuild.
                                StartTime = CDate(wkstartTime)
                                EndTime = CDate(wkEndTime)

                                ' Mon through Sun map to slots 1 through 7, and any other day text
                                ' is ignored. If two schedule rows name the same day, the later
                                ' row's times win.
                                Select Case wkday
                                    Case "Mon"
                                        p.PcpaWork_startTime1 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime1 = CInt(DateToHPTimeString(EndTime))
                                        ' The day is flagged "Y" only when both converted times
                                        ' are above 0. Times that convert to 0 are still stored,
                                        ' but the day stays unflagged.
                                        If p.PcpaWork_startTime1 > 0 And p.PcpaWork_endTime1 > 0 Then
                                            p.PcpaWork_day1 = "Y"
                                        End If
                                    Case "Tue"
                                        p.PcpaWork_startTime2 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime2 = CInt(DateToHPTimeString(EndTime))
                                        If p.PcpaWork_startTime2 > 0 And p.PcpaWork_endTime2 > 0 Then
                                            p.PcpaWork_day2 = "Y"
                                        End If
                                    Case "Wed"
                                        p.PcpaWork_startTime3 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime3 = CInt(DateToHPTimeString(EndTime))

                                        If p.PcpaWork_startTime3 > 0 And p.PcpaWork_endTime3 > 0 Then
                                            p.PcpaWork_day3 = "Y"
                                        End If
                                    Case "Thu"
                                        p.PcpaWork_startTime4 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime4 = CInt(DateToHPTimeString(EndTime))

                                        If p.PcpaWork_startTime4 > 0 And p.PcpaWork_endTime4 > 0 Then
                                            p.PcpaWork_day4 = "Y"
                                        End If
                                    Case "Fri"
                                        p.PcpaWork_startTime5 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime5 = CInt(DateToHPTimeString(EndTime))

                                        If p.PcpaWork_startTime5 > 0 And p.PcpaWork_endTime5 > 0 Then
                                            p.PcpaWork_day5 = "Y"
                                        End If
                                    Case "Sat"
                                        p.PcpaWork_startTime6 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime6 = CInt(DateToHPTimeString(EndTime))

                                        If p.PcpaWork_startTime6 > 0 And p.PcpaWork_endTime6 > 0 Then
                                            p.PcpaWork_day6 = "Y"
                                        End If
                                    Case "Sun"
                                        p.PcpaWork_startTime7 = CInt(DateToHPTimeString(StartTime))
                                        p.PcpaWork_endTime7 = CInt(DateToHPTimeString(EndTime))

                                        If p.PcpaWork_startTime7 > 0 And p.PcpaWork_endTime7 > 0 Then
                                            p.PcpaWork_day7 = "Y"
                                        End If

                                End Select
                            End If

                        Next
                    End With
                    newRecords(i) = p
                Next
                ' Assigned only after every row has been built.
                _PosAllocationRecords = newRecords
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when every record passes and the percentages total 100. The first failing
    ''' record stops the check, and its 1-based number is shown through DisplayMessage.
    ''' </summary>
    Private Function ValidatePosAllocationRecords() As Boolean
        Dim msg As New System.Text.StringBuilder
        Dim i As Integer
        Dim j As Double

        ' With no records, or when the first record's PcpaDiNo is Nothing, the message stays
        ' empty. Control then falls to NotOKToUpdate, which shows an empty message and returns
        ' False.
        If _PosAllocationRecords Is Nothing OrElse _PosAllocationRecords.Length = 0 OrElse _PosAllocationRecords(0).PcpaDiNo Is Nothing Then
            msg.Append("")
        Else
            j = 0.0
            For i = 0 To _PosAllocationRecords.Length - 1
                With _PosAllocationRecords(i)
                    ' The percentage is added before this record's checks run, but a failing
                    ' record exits before the total is compared.
                    j = j + .PcpaPercentage

                    ' The location must be numeric, so an empty or alphabetic location is
                    ' rejected.
                    If IsNumeric(.PcpaLocation) = False Then msg.Append("Record " & (i + 1).ToString & " has no Location") : GoTo NotOKToUpdate
                    ' The function must resolve through GetFunc, and a Nothing JbfFunction means
                    ' no matching job function.
                    If GetFunc(Trim(.PcpaFunction.ToUpper)).JbfFunction Is Nothing Then msg.Append("Record " & (i + 1).ToString & ": Function not found") : GoTo NotOKToUpdate
                    ' Equal start and end dates pass; only an end date earlier than the start
                    ' fails.
                    If .PcpaDateEnd < .PcpaDateStart Then msg.Append("Record " & (i + 1).ToString & ": The End Date cannot be earlier then the Start Date") : GoTo NotOKToUpdate
                End With
            Next
            ' After the loop, i equals the array length, so this test holds whenever there were
            ' records. The sum must be exactly 100, for example 60 + 40.
            If i > 0 Then
                If j <> 100 Then
                    msg.Append("The allocation percentages must add up to 100")
                    GoTo NotOKToUpdate
                End If
            End If
            Return True
        End If

' Shared exit for every failure: whatever message was built is shown, and the result is False.
NotOKToUpdate:
        DisplayMessage(msg.ToString)
        Return False

    End Function
    ''' <summary>
    ''' Shows or hides one grid column by name. A missing grid, column collection or column, and any
    ''' exception, ends the call silently.
    ''' </summary>
    Private Sub MakeColumnVisible(ByRef grd As TELTANORSystem.GUI.Controls.TELTANORGridNET, ByVal colname As String, Optional ByVal makevisible As Boolean = True)
        Try
            If grd Is Nothing Then Exit Sub
            If grd.Columns Is Nothing Then Exit Sub
            If grd.Columns.Item(colname) Is Nothing Then Exit Sub
            grd.Columns.Item(colname).Visible = makevisible
        Catch ex As Exception
        End Try
    End Sub
End Class

Partial Public Class frmDAPNMF


    ''' <summary>
    ''' Grows _PosAllocationRecords by one element, keeping existing entries, or creates it with one
    ''' element. The new allocation goes into the last slot, and LoadAllocTab then redraws from the
    ''' array.
    ''' </summary>
    Private Sub _frmDAPNAddAllocation__AddAllocation(ByVal Allocation As TELTANORSystem.databases.PERPAY.PC_POS_ALLOCATION) Handles _frmDAPNAddAllocation._AddAllocation
        If _PosAllocationRecords Is Nothing Then
            ReDim _PosAllocationRecords(0)
        Else
            ReDim Preserve _PosAllocationRecords(_PosAllocationRecords.Length)
        End If


        _PosAllocationRecords(_PosAllocationRecords.Length - 1) = Allocation

        LoadAllocTab()

    End Sub
    ''' <summary>
    ''' Returns the parent table's current row count, for example 3 rows give 3. It returns 0 when
    ''' the table or its rows are missing.
    ''' </summary>
    Private Function NextRecnum() As Integer
        If _PosAllocParentTable Is Nothing OrElse _PosAllocParentTable.Rows Is Nothing Then Return 0
        Return _PosAllocParentTable.Rows.Count
    End Function
    ''' <summary>
    ''' Sums the grid's percentage cells, skipping non-numeric ones. The box receives the total
    ''' times 100, so 60 + 40 gives total 100 and writes "10000". It turns red with a message when
    ''' rows exist and the total is not 100.
    ''' </summary>
    Private Sub CheckAllocationPercentages()
        Dim total As Double
        Dim i As Integer
        With grdFunctions
            For i = 0 To .RowCount - 1
                If IsNumeric(.Rows(i).Cells("PcpaPercentage").Value) Then total = total + CDbl(.Rows(i).Cells("PcpaPercentage").Value.ToString)
            Next
            qmbAllocationPercentageTotal.UnformattedValue = (total * 100).ToString
            ' After the loop, i equals RowCount, so an empty grid never shows the warning and
            ' clears the message instead.
            If i > 0 AndAlso total <> 100 Then
                DisplayMessage("Allocation percentage total must be 100")
                qmbAllocationPercentageTotal.BackColor = Color.Red
            Else
                DisplayMessage("")
                qmbAllocationPercentageTotal.BackColor = qmbAllocationPercentageTotal.BackColorOnUnEditable
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets one entry of _JobFunctionRecords, and the district is the user's district padded to 3
    ''' characters. An index past the end is ignored, a missing array is first created with one
    ''' entry, and exceptions are swallowed.
    ''' </summary>
    Private Sub initJobFunctionRecord(ByVal index As Integer)
        If _JobFunctionRecords Is Nothing Then ReDim _JobFunctionRecords(0)

        If _JobFunctionRecords.Length > index Then
            Try
                With _JobFunctionRecords(index)
                    .IsDirty = False
                    .JbfAuditId = ""
                    .JbfDist = TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, 3, "0"c, False)
                    .JbfFunction = ""
                    .JbfName = ""
                    .JbfNameAbbr = ""
                End With
            Catch ex As Exception

            End Try
        End If

    End Sub
    Private Sub tsmReloadAfterUpdate_Click( _
                       ByVal sender As Object, _
                       ByVal e As System.EventArgs) Handles tsmReloadAfterUpdate.Click
        ' Copies the menu item's check state into the flag after each click.
        _ReloadAfterUpdate = tsmReloadAfterUpdate.Checked
    End Sub
    ''' <summary>
    ''' One handler serves four menu items. The style comes from the sender's name with
    ''' "ToolStripMenuItem" removed, so "PopupToolStripMenuItem" gives "Popup".
    ''' </summary>
    Private Sub FlatToolStripMenuItem_Click( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                    Handles _
                        FlatToolStripMenuItem.Click, _
                        PopupToolStripMenuItem.Click, _
                        StandardToolStripMenuItem.Click, _
                        SystemToolStripMenuItem.Click

        ' If the name matches no case, fs keeps its default value 0, which is FlatStyle.Flat.
        Dim fs As FlatStyle
        Select Case Replace(CType(sender, ToolStripMenuItem).Name, "ToolStripMenuItem", "")
            Case "Flat"
                fs = FlatStyle.Flat
            Case "Popup"
                fs = FlatStyle.Popup
            Case "Standard"
                fs = FlatStyle.Standard
            Case "System"
                fs = FlatStyle.System
        End Select
        ' Only the combo boxes listed here change style, and any other combo keeps its current
        ' style.
        With Me
            cboSelectPosition.FlatStyle = fs
            cboJobCode.FlatStyle = fs
            cboCategory.FlatStyle = fs
            cboStatus.FlatStyle = fs
            cboRollover.FlatStyle = fs
            cboLocation.FlatStyle = fs
            cboWorkCalendar.FlatStyle = fs
            cboCalculateFlag.FlatStyle = fs
            cboPosBenefits.FlatStyle = fs
            cboProjOpen.FlatStyle = fs
            cboJobSharing.FlatStyle = fs
            cboContractType.FlatStyle = fs
            cboExperience.FlatStyle = fs
            cboSeniority.FlatStyle = fs
            cboBonus1.FlatStyle = fs
            cboBonus4.FlatStyle = fs
            cboBonus3.FlatStyle = fs
            cboBonus2.FlatStyle = fs
            cboBonus5.FlatStyle = fs
            cboCredReq1.FlatStyle = fs
            cboCredReq3.FlatStyle = fs
            cboCredReq2.FlatStyle = fs
            cboCredentials3.FlatStyle = fs
            cboCredentials2.FlatStyle = fs
            cboCredentials1.FlatStyle = fs
            cboEdProgram3.FlatStyle = fs
            cboEdProgram2.FlatStyle = fs
            cboEdProgram1.FlatStyle = fs
            cboEdDegree3.FlatStyle = fs
            cboEdDegree2.FlatStyle = fs
            cboEdDegree1.FlatStyle = fs
            cboEdRequired3.FlatStyle = fs
            cboEdRequired2.FlatStyle = fs
            cboEdRequired1.FlatStyle = fs
            cboSubject6.FlatStyle = fs
            cboSubject5.FlatStyle = fs
            cboSubject4.FlatStyle = fs
            cboSubRequired6.FlatStyle = fs
            cboSubRequired5.FlatStyle = fs
            cboSubRequired4.FlatStyle = fs
            cboSubject3.FlatStyle = fs
            cboSubject2.FlatStyle = fs
            cboSubject1.FlatStyle = fs
            cboSubRequired3.FlatStyle = fs
            cboSubRequired2.FlatStyle = fs
            cboSubRequired1.FlatStyle = fs
            cboSkills3.FlatStyle = fs
            cboSkills2.FlatStyle = fs
            cboSkills1.FlatStyle = fs
            cboSkRequired3.FlatStyle = fs
            cboSkRequired2.FlatStyle = fs
            cboSkRequired1.FlatStyle = fs
            cboTest6.FlatStyle = fs
            cboTest5.FlatStyle = fs
            cboTest4.FlatStyle = fs
            cboTestRequired6.FlatStyle = fs
            cboTestRequired5.FlatStyle = fs
            cboTestRequired4.FlatStyle = fs
            cboTest3.FlatStyle = fs
            cboTest2.FlatStyle = fs
            cboTest1.FlatStyle = fs
            cboTestRequired3.FlatStyle = fs
            cboTestRequired2.FlatStyle = fs
            cboTestRequired1.FlatStyle = fs
            cboExperience3.FlatStyle = fs
            cboExperience2.FlatStyle = fs
            cboExperience1.FlatStyle = fs
            cboExpRequired3.FlatStyle = fs
            cboExpRequired2.FlatStyle = fs
            cboExpRequired1.FlatStyle = fs
            cboFY.FlatStyle = fs
        End With

    End Sub
    ''' <summary>
    ''' Collects the controls tagged "R" and registers them, plus three fixed controls, with
    ''' RequiredFieldsHighlighter.
    ''' </summary>
    Private Sub ReqFieldHighLighter()

        ' The array always keeps one empty slot at the end. Each control is placed there and then
        ' the array grows by one.
        Dim c(0) As Control
        ' Only the form's direct children are scanned, so tagged controls inside containers are
        ' not found.
        For Each ctrl As Control In Me.Controls
            If ctrl IsNot Nothing AndAlso ctrl.Tag IsNot Nothing AndAlso ctrl.Tag.ToString = "R" Then
                c(c.Length - 1) = ctrl
                ReDim Preserve c(c.Length)
            End If
        Next
        c(c.Length - 1) = cboWorkCalendar : ReDim Preserve c(c.Length)
        c(c.Length - 1) = cboLocation : ReDim Preserve c(c.Length)
        c(c.Length - 1) = dtpPosStart : ReDim Preserve c(c.Length)

        ' Drops the spare slot. With no tagged controls, length 1 grows to 4 after the three fixed
        ' controls, then shrinks to 3. The length is therefore never 0 when the check below runs.
        ReDim Preserve c(c.Length - 2)
        If c IsNot Nothing AndAlso c.Length <> 0 Then RequiredFieldsHighlighter.RegisterForm(Me, c)
    End Sub
    Private Sub tsmHighlightRequired_Click( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles tsmHighlightRequired.Click

        With tsmHighlightRequired
            ' The menu label holds the toggle state, so the label strings must match these
            ' literals exactly.
            If .Text = "Highlight Required Fields" Then
                .Text = "Unhighlight Required Fields"
                RequiredFieldsHighlighter.HighlightRequiredFields(Me)
            Else
                .Text = "Highlight Required Fields"
                RequiredFieldsHighlighter.UnHighlightRequiredFields(Me)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Draws a DeepPink frame 3 pixels outside the location, work-calendar and start-date controls
    ''' on each control's parent, or clears each parent to white when off is True. Drawing through
    ''' CreateGraphics is not kept, so the next repaint of the parent removes it. Clearing whitens
    ''' the parent's whole surface, not just the frame.
    ''' </summary>
    Private Sub HighlightCombo(Optional ByVal off As Boolean = False)
        Dim pen As Pen
        Dim brsh As Brush

        If off Then
            pen = Pens.Transparent
            brsh = Brushes.Transparent
        Else
            pen = Pens.Pink
            brsh = Brushes.Pink
        End If

        Dim g As Graphics
        Dim r As Rectangle

        g = cboLocation.Parent.CreateGraphics
        If off Then
            g.Clear(Color.White)
        Else
            ' The bounds are widened by 3 pixels on every side, so (10, 20, 100, 21) becomes (7,
            ' 17, 106, 27).
            r = cboLocation.Bounds
            r.X = r.X - 3
            r.Y = r.Y - 3
            r.Width = r.Width + 6
            r.Height = r.Height + 6
            g.DrawRectangle(Pens.DeepPink, r)
        End If

        ' Each Graphics object is disposed before the next parent's one is created.
        g.Dispose()
        g = cboWorkCalendar.Parent.CreateGraphics
        If off Then
            g.Clear(Color.White)
        Else
            r = cboWorkCalendar.Bounds
            r.X = r.X - 3
            r.Y = r.Y - 3
            r.Width = r.Width + 6
            r.Height = r.Height + 6
            g.DrawRectangle(Pens.DeepPink, r)
        End If

        g.Dispose()
        g = dtpPosStart.Parent.CreateGraphics
        If off Then
            g.Clear(Color.White)
            g.Dispose()
            Exit Sub
        Else
            r = dtpPosStart.Bounds
            r.X = r.X - 3
            r.Y = r.Y - 3
            r.Width = r.Width + 6
            r.Height = r.Height + 6
            g.DrawRectangle(Pens.DeepPink, r)
            g.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub DrawComboTextBoxToolStripMenuItem_Click( _
        ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles DrawComboTextBoxToolStripMenuItem.Click
        ' A label starting with "H" means the fields are not currently highlighted, so the frames
        ' are cleared; "Unhighlight…" means they are drawn.
        If tsmHighlightRequired.Text.StartsWith("H") Then
            HighlightCombo(True)
        Else
            HighlightCombo()
        End If

    End Sub
    Private Sub frmDAPNMF_Shown( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles Me.Shown
    End Sub
    Private Sub UcD_PC_Position1_PositionChanged(ByVal PositionCode As Integer) Handles UcD_PC_Position1.PositionChanged
        ' A position change marks the form dirty in every mode except browse.
        If Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.BROWSE_MODE Then Dirty = True
    End Sub
    ''' <summary>
    ''' Answers the position control's query through its ByRef arguments with the form's current
    ''' district and four-digit year.
    ''' </summary>
    Private Sub UcD_PC_Position1_WhatIsTheCurrentDistrictAndYear(ByRef DiNo As String, ByRef YrNo As String) Handles UcD_PC_Position1.WhatIsTheCurrentDistrictAndYear
        DiNo = CurrentDistrict
        YrNo = CurrentYear4Digits
    End Sub
    ''' <summary>
    ''' Reports the form's mode back through the ByRef argument.
    ''' </summary>
    Private Sub UcD_PC_Position1_WhatsMyMode(ByRef myMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE) Handles UcD_PC_Position1.WhatsMyMode
        myMode = Me.Mode
    End Sub
End Class
#End Region
