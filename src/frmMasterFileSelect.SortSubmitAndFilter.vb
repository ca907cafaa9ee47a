' Reorders, returns and filters the entries of a master-file selection form, working either on a
' bound DataTable or on the plain strings held in qlstBxFrom. Sort clicks set _SortBy and then
' call SortByCode or SortByDesc; both read _SortBy to choose the order, the toolbar highlight and
' where the sort indicator picture sits. Submit reads the first entry of each of the twenty qlstbx
' list boxes through GetListBoxValue, raises ReturnData with the fixed-width values and closes the
' form. The filter handlers turn toolbar text choices into enum values and hand the From/To text
' to the position filter routines, but only for the two position master-file types.
Imports System
Imports System.Windows.Forms

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetShared

Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called after _SortBy is set; in list mode it rebuilds qlstBxFrom from a plain string sort,
    ''' so order comes from each item's whole ToString text.
    ''' </summary>
    Private Sub SortByCode()
        'This routine sorts the items in qlstBxFrom by code in ascending or descending order

        Dim L As Integer
        Dim strArray() As String

        Dim myObject As Object
        Dim blnDescending As Boolean

        Dim intItmcount As Integer
        Dim intDetailCount As Integer

        ' DataTable mode sorts through the table's DefaultView and returns early, so the sort
        ' button colour, the indicator picture and the record count are not touched on this path.
        If _UseDatatable Then
            Dim strSort As String = ""
            Dim strDisplay As String = ""

            ' The abbreviation choices have no case here, so strSort stays empty; an empty Sort
            ' string leaves the view in its unsorted order.
            Select Case _SortBy
                Case SortTypeEnum.ByCodeAscending
                    strSort = CodeColumnName & " ASC"
                    strDisplay = DescByCodeColumnName
                Case SortTypeEnum.ByCodeDescending
                    strSort = CodeColumnName & " DESC"
                    strDisplay = DescByCodeColumnName
                Case SortTypeEnum.ByNameAscending
                    strSort = DescColumnName & " ASC"
                    strDisplay = DescByNameColumnName
                Case SortTypeEnum.ByNameDescending
                    strSort = DescColumnName & " DESC"
                    strDisplay = DescByNameColumnName
            End Select

            CurrDataTable.DefaultView.Sort = strSort
            ' A ListBox bound to a DataTable shows rows through its DefaultView, so rebinding
            ' after setting Sort displays the new order; the code column is kept as the value of
            ' each row.
            qlstBxFrom.DataSource = CurrDataTable
            qlstBxFrom.DisplayMember = strDisplay
            qlstBxFrom.ValueMember = CodeColumnName

            Exit Sub
        Else

            ' The count is taken before the list is cleared so the status label shows how many
            ' records were reloaded.
            intItmcount = qlstBxFrom.Items.Count
            'Populate an array with "listbox" elements for sorting
            intDetailCount = qlstBxFrom.Items.Count

            ' ReDim takes an upper bound, so this gives Count + 1 slots; with 3 items the array
            ' has indexes 0 to 3 and slot 3 stays Nothing.
            ReDim strArray(intDetailCount) 'Make array as big as listbox

            'Copy the listbox items into the array
            L = 0
            For Each myObject In qlstBxFrom.Items
                strArray(L) = myObject.ToString 'put item into array cell
                L = L + 1

            Next myObject
            ' The default string sort places the Nothing slot first; it is skipped on reload, so
            ' it never reaches the list.
            Array.Sort(strArray) 'Sort the array in ascending order

            ' Each case highlights its toolbar button and places PictureBox1 just above the list
            ' box, its bottom edge on the list's top, shifted right by 20, 167 or 313 pixels for
            ' the code, name or abbreviation choice.
            Select Case _SortBy
                Case SortTypeEnum.ByCodeAscending
                    ColorSortButton(tsbSortByCodeAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 20, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                Case SortTypeEnum.ByCodeDescending
                    ColorSortButton(tsbSortByCodeDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 20, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
                Case SortTypeEnum.ByNameAscending
                    ColorSortButton(tsbSortbyNameAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 167, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                Case SortTypeEnum.ByNameDescending
                    ColorSortButton(tsbSortbyNameDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 167, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
                Case SortTypeEnum.ByAbbrAscending
                    ColorSortButton(tsbSortByAbbrAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 313, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                Case SortTypeEnum.ByAbbrDescending
                    ColorSortButton(tsbSortByAbbrDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 313, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
            End Select

            ' Descending order is produced by reversing the ascending result rather than by a
            ' second comparer; the Nothing slot moves from first to last.
            If blnDescending Then
                Array.Reverse(strArray)
            End If

            'clear out the listbox
            qlstBxFrom.Items.Clear()
            'reload the listbox from the array
            For L = 0 To intDetailCount
                ' Skipping Nothing drops the spare slot created by the ReDim above, so the
                ' reloaded list has the same count as before.
                If Not strArray(L) Is Nothing Then
                    qlstBxFrom.Items.Add(strArray(L))
                End If
            Next
            ' IIf returns Object, hence the ToString; 1 gives "1 record" and 5 gives "5 records".
            tslRecordCount.Text = intItmcount.ToString & IIf(intItmcount = 1, " record", " records").ToString
        End If
    End Sub

    ''' <summary>
    ''' Like SortByCode, but list mode orders items with MasterFileDescComparer instead of plain
    ''' string order, so the name and abbreviation choices can sort on part of each item's text.
    ''' </summary>
    Private Sub SortByDesc()
        'This routine sorts the items in qlstBxFrom by name or abbreviation
        'in ascending or descending order
        Dim intItmcount As Integer

        Dim i As Integer
        Dim L As Integer
        Dim strArray() As String

        Dim myObject As Object

        Dim blnDescending As Boolean
        Dim intCustomValueStartColumn As Integer

        ' The DataTable path maps both name and abbreviation choices to the description column,
        ' because the table branch has no separate abbreviation sort.
        If _UseDatatable Then
            Dim strSort As String = ""
            Dim strDisplay As String = ""

            Select Case _SortBy
                Case SortTypeEnum.ByCodeAscending
                    strSort = CodeColumnName & " ASC"
                    strDisplay = DescByCodeColumnName
                Case SortTypeEnum.ByCodeDescending
                    strSort = CodeColumnName & " DESC"
                    strDisplay = DescByCodeColumnName
                Case SortTypeEnum.ByNameAscending, SortTypeEnum.ByAbbrAscending
                    strSort = DescColumnName & " ASC"
                    strDisplay = DescByNameColumnName
                Case SortTypeEnum.ByNameDescending, SortTypeEnum.ByAbbrDescending
                    strSort = DescColumnName & " DESC"
                    strDisplay = DescByNameColumnName
            End Select

            CurrDataTable.DefaultView.Sort = strSort
            qlstBxFrom.DataSource = CurrDataTable
            qlstBxFrom.DisplayMember = strDisplay
            qlstBxFrom.ValueMember = CodeColumnName

            Exit Sub
        Else

            ' Here the upper bound is Count - 1, so the array holds exactly one slot per item; an
            ' empty list gives i = -1, an empty array and a reload loop that does not run.
            intItmcount = qlstBxFrom.Items.Count
            'Get listbox item count of qlstBxFrom
            i = qlstBxFrom.Items.Count - 1

            ReDim strArray(i) 'Make array as big as listbox

            'Copy the listbox items into the array
            L = 0
            For Each myObject In qlstBxFrom.Items
                strArray(L) = myObject.ToString 'put item into array cell
                L = L + 1

            Next myObject

            ' Besides the highlight and indicator placement, each case picks the start position
            ' handed to the comparer: 0 for code, 9 for name and 40 for abbreviation.
            Select Case _SortBy
                Case SortTypeEnum.ByCodeAscending
                    ColorSortButton(tsbSortByCodeAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 20, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                    intCustomValueStartColumn = 0
                Case SortTypeEnum.ByCodeDescending
                    ColorSortButton(tsbSortByCodeDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 20, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
                    intCustomValueStartColumn = 0
                Case SortTypeEnum.ByNameAscending
                    ColorSortButton(tsbSortbyNameAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 167, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                    intCustomValueStartColumn = 9
                Case SortTypeEnum.ByNameDescending
                    ColorSortButton(tsbSortbyNameDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 167, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
                    intCustomValueStartColumn = 9
                Case SortTypeEnum.ByAbbrAscending
                    ColorSortButton(tsbSortByAbbrAscending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 313, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortAscending_Alpha
                    blnDescending = False
                    intCustomValueStartColumn = 40
                Case SortTypeEnum.ByAbbrDescending
                    ColorSortButton(tsbSortByAbbrDescending)
                    PictureBox1.Location = New System.Drawing.Point(qlstBxFrom.Left + 313, qlstBxFrom.Top - PictureBox1.Height)
                    PictureBox1.Image = My.Resources.SortDescending_Alpha
                    blnDescending = True
                    intCustomValueStartColumn = 40
            End Select

            ' The comparer always sorts ascending with the chosen start position; descending is
            ' again made by reversing the sorted array.
            Dim comparer As New MasterFileDescComparer
            comparer.CustomValueStartColumn = intCustomValueStartColumn
            Array.Sort(strArray, comparer)
            If blnDescending Then
                Array.Reverse(strArray)
            End If

            'clear out the listbox
            qlstBxFrom.Items.Clear()
            'reload the listbox from the array
            For L = 0 To i
                If Not strArray(L) Is Nothing Then
                    qlstBxFrom.Items.Add(strArray(L))
                    ' DoEvents lets the form handle pending messages between additions, so the
                    ' window keeps repainting while a long list reloads.
                    Application.DoEvents()
                End If
            Next
            ' Uses the count captured before the list was cleared, so the label matches the number
            ' of items added back.
            tslRecordCount.Text = intItmcount.ToString & IIf(intItmcount = 1, " record", " records").ToString
        End If

    End Sub

    Private Sub Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click, tsmClose.Click
        'Closes the selection screen without returning codes
        Me.Close()
    End Sub

    ''' <summary>
    ''' Delegates to ClearTo, which handles emptying the selection.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmClear.Click, tsbClear.Click
        'Reset the select screen to a state where no codes are selected
        ClearTo()

    End Sub

    ''' <summary>
    ''' Each sort handler sets _SortBy first because SortByCode and SortByDesc read it to choose the
    ''' order; the code sorts go to SortByCode and the name and abbreviation sorts to SortByDesc.
    ''' </summary>
    Private Sub SortByCodeAscending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSortByCodeAscending.Click, tsmSortByCodeAscending.Click
        _SortBy = SortTypeEnum.ByCodeAscending
        SortByCode()
    End Sub

    Private Sub SortbyNameAscending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSortbyNameAscending.Click, tsmSortByNameAscending.Click

        _SortBy = SortTypeEnum.ByNameAscending
        SortByDesc()
    End Sub

    Private Sub SortbyAbbrAscending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSortByAbbrAscending.Click, tsbSortByAbbrAscending.Click
        _SortBy = SortTypeEnum.ByAbbrAscending
        SortByDesc()
    End Sub


    Private Sub SortByCodeDescending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSortByCodeDescending.Click, tsbSortByCodeDescending.Click
        _SortBy = SortTypeEnum.ByCodeDescending
        SortByCode()
    End Sub

    Private Sub SortbyNameDescending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSortByNameDescending.Click, tsbSortbyNameDescending.Click
        _SortBy = SortTypeEnum.ByNameDescending
        SortByDesc()
    End Sub

    Private Sub SortbyAbbrDescending_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmSortByAbbrDescending.Click, tsbSortByAbbrDescending.Click
        _SortBy = SortTypeEnum.ByAbbrDescending
        SortByDesc()
    End Sub

    Private Sub PrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmPrintScreen.Click, tsbPrintScreen.Click
        ' Passes the whole form to the shared printer routine; the two True flags are passed as
        ' they are.
        Call TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    Private Sub Return_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmReturn.Click, tsbReturn.Click
        'Send the selected codes to the calling screen

        Submit()


    End Sub

    ''' <summary>
    ''' Values are returned only when the calling form name is "useevents" (case ignored); for any
    ''' other caller, or a master-file type not listed, nothing is raised and the form just closes.
    ''' </summary>
    Private Sub Submit()
        'Send the selected codes to the calling screen
        'Used instead of Return_Click for clarity.

        Select Case strCallingForm.ToLower
            Case "useevents"
                ' Each type fixes the width of every returned value and whether it is padded with
                ' zeroes; for example _itemCount 3 with "d_dist_position" returns three
                ' 6-character values read from qlstbx0, qlstbx1 and qlstbx2.
                Select Case strMFType
                    Case "d_dist_position"
                        ' The array holds _itemCount entries and index j selects the j-th qlstbx
                        ' list box, so only the first _itemCount boxes are read.
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 6)
                        Next
                        ' ReturnData carries the array to the listener; a box left empty
                        ' contributes a value made only of spaces.
                        RaiseEvent ReturnData(aryValues)
                    Case "d_pc_position"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 6)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "comment type"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 2)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "m_pay_code"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, True, 2)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "pay type"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 4)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "pay schedule"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 6)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "ret system", "ret account"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, True, 2)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "field mnemonics"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 2)
                        Next
                        RaiseEvent ReturnData(aryValues)
                    Case "columns"
                        Dim aryValues(_itemCount - 1) As String
                        For j As Integer = 0 To aryValues.Length - 1
                            aryValues(j) = GetListBoxValue(j, False, 2)
                        Next
                        RaiseEvent ReturnData(aryValues)

                End Select

        End Select

        ' Closing happens after the event, so the listener receives the values while the form is
        ' still open.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads the first item of the list box picked by index (0 to 19) and returns its first length
    ''' characters, trimmed and re-padded to length; an index outside that range keeps the qlstbx0
    ''' default.
    ''' </summary>
    Private Function GetListBoxValue(ByVal index As Integer, ByVal zeroes As Boolean, ByVal length As Integer) As String
        ' Starting from length spaces means an empty box, a Nothing first item or a blank first
        ' item all yield a blank string of the requested width; length 6 gives six spaces.
        Dim returnValue As String = Space(length)

        Dim qlst As ListBox = qlstbx0
        Select Case index
            Case 0
                qlst = qlstbx0
            Case 1
                qlst = qlstbx1
            Case 2
                qlst = qlstbx2
            Case 3
                qlst = qlstbx3
            Case 4
                qlst = qlstbx4
            Case 5
                qlst = qlstbx5
            Case 6
                qlst = qlstbx6
            Case 7
                qlst = qlstbx7
            Case 8
                qlst = qlstbx8
            Case 9
                qlst = qlstbx9
            Case 10
                qlst = qlstbx10
            Case 11
                qlst = qlstbx11
            Case 12
                qlst = qlstbx12
            Case 13
                qlst = qlstbx13
            Case 14
                qlst = qlstbx14
            Case 15
                qlst = qlstbx15
            Case 16
                qlst = qlstbx16
            Case 17
                qlst = qlstbx17
            Case 18
                qlst = qlstbx18
            Case 19
                qlst = qlstbx19
        End Select
        If qlst.Items.Count <> 0 Then
            If Not qlst.Items(0) Is Nothing Then
                If Trim(qlst.Items(0).ToString) <> "" Then
                    ' With zeroes the text is re-padded with "0"c and the final flag False,
                    ' otherwise with spaces and True; the padding itself is done by
                    ' CoreRoutines.GetFixedLengthString.
                    If zeroes Then
                        returnValue = CoreRoutines.GetFixedLengthString(Trim(qlst.Items(0).ToString.Substring(0, length)), length, "0"c, False)
                    Else
                        returnValue = CoreRoutines.GetFixedLengthString(Trim(qlst.Items(0).ToString.Substring(0, length)), length, " "c, True)
                    End If
                End If
            End If
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Stores the entry values a caller supplies, but only for the "useevents" caller; a Nothing
    ''' array is ignored, and values beyond the length of arrayEntryValue are dropped instead of
    ''' growing it.
    ''' </summary>
    Public Sub SetValues(ByVal values() As String)
        If Not values Is Nothing Then
            If strCallingForm.ToLower = "useevents" Then
                For j As Integer = 0 To values.Length - 1
                    If arrayEntryValue.Length > j Then
                        arrayEntryValue(j) = values(j)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all twenty qlstbx boxes; the sender tells which box was double-clicked,
    ''' and that box is passed to RemoveOne.
    ''' </summary>
    Private Sub qlstbx0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles qlstbx9.DoubleClick, qlstbx8.DoubleClick, qlstbx7.DoubleClick, qlstbx6.DoubleClick, qlstbx5.DoubleClick, qlstbx4.DoubleClick, qlstbx3.DoubleClick, qlstbx2.DoubleClick, qlstbx1.DoubleClick, qlstbx0.DoubleClick, qlstbx14.DoubleClick, qlstbx13.DoubleClick, qlstbx12.DoubleClick, qlstbx11.DoubleClick, qlstbx10.DoubleClick, qlstbx15.DoubleClick, qlstbx19.DoubleClick, qlstbx18.DoubleClick, qlstbx17.DoubleClick, qlstbx16.DoubleClick

        Dim qlst As ListBox = TryCast(sender, ListBox)
        If qlst IsNot Nothing Then
            Call RemoveOne(qlst)
        End If

    End Sub

    ''' <summary>
    ''' Enter in any qlstbx box removes through RemoveOne just as a double-click does.
    ''' </summary>
    Private Sub qlstbx0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles qlstbx9.KeyPress, qlstbx8.KeyPress, qlstbx7.KeyPress, qlstbx6.KeyPress, qlstbx5.KeyPress, qlstbx4.KeyPress, qlstbx3.KeyPress, qlstbx2.KeyPress, qlstbx1.KeyPress, qlstbx0.KeyPress, qlstbx14.KeyPress, qlstbx13.KeyPress, qlstbx12.KeyPress, qlstbx11.KeyPress, qlstbx10.KeyPress, qlstbx15.KeyPress, qlstbx19.KeyPress, qlstbx18.KeyPress, qlstbx17.KeyPress, qlstbx16.KeyPress

        Try
            ' Asc gives the character code, and the Enter key's KeyChar is carriage return 13,
            ' which equals Keys.Enter.
            If Asc(e.KeyChar) = Keys.Enter Then
                Dim qlst As ListBox = TryCast(sender, ListBox)
                If qlst Is Nothing Then
                    Exit Sub
                End If
                Call RemoveOne(qlst)
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on an empty area leaves SelectedIndex at -1, so the add button is only
    ''' triggered when an item is actually selected.
    ''' </summary>
    Private Sub qlstBxFrom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles qlstBxFrom.DoubleClick
        If qlstBxFrom.SelectedIndex >= 0 Then
            btnAdd.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Enter adds through btnAdd without checking the selection, unlike the double-click handler;
    ''' exceptions are swallowed.
    ''' </summary>
    Private Sub qlstBxFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles qlstBxFrom.KeyPress

        Try
            If Asc(e.KeyChar) = Keys.Enter Then
                btnAdd.PerformClick()
            End If
        Catch ex As Exception
            'do nothing

        End Try

    End Sub

    ''' <summary>
    ''' Turns the toolbar choices into filter settings by comparing each drop-down's text with its
    ''' menu items' text, then filters the position list with the From/To text.
    ''' </summary>
    Private Sub ApplyFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmApplyFilter.Click, tsbApplyFilter.Click

        ' The filter-off button and the status label change for every master-file type, even those
        ' the filter below does not handle.
        tsbFilterOff.Enabled = True

        ' These defaults apply when a drop-down's text matches none of its items: a normal From/To
        ' range, case sensitive.
        Dim enmTextPosition As TextPostionEnum = TextPostionEnum.NormalRange
        Dim enmCaseSensitive As CaseSensitivityEnum = CaseSensitivityEnum.CaseSensitive

        tslFilterState.Text = "Filtering is ON"

        Select Case tsdCase.Text
            Case tsbCaseInsensitive.Text
                enmCaseSensitive = CaseSensitivityEnum.CaseInsensitive
            Case tsbCaseSensitive.Text
                enmCaseSensitive = CaseSensitivityEnum.CaseSensitive
        End Select

        Select Case tsdTextPosition.Text
            Case tsbRangeNormal.Text
                enmTextPosition = TextPostionEnum.NormalRange
            Case tsbRangeStartsWith.Text
                enmTextPosition = TextPostionEnum.StartsWith
            Case tsbRangeContains.Text
                enmTextPosition = TextPostionEnum.Contains
            Case tsbRangeEndsWith.Text
                enmTextPosition = TextPostionEnum.EndsWith
        End Select

        ' Only the two position types are filtered; "d_pc_position" uses FilterPositions and
        ' "d_dist_position" uses FilterPositionsOriginal, and any other type is left unfiltered.
        Select Case strMFType
            Case "d_pc_position"
                ' The filter field is chosen by the drop-down's literal text, which the
                ' FilterBy... handlers below set to "Code", "Name" or "Abbr"; any other text skips
                ' filtering.
                Select Case tsdFilterType.Text
                    Case "Code"
                        FilterPositions(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByCode, enmCaseSensitive, enmTextPosition)
                    Case "Name"
                        FilterPositions(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByName, enmCaseSensitive, enmTextPosition)
                    Case "Abbr"
                        FilterPositions(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByAbbr, enmCaseSensitive, enmTextPosition)
                End Select
            Case "d_dist_position"
                Select Case tsdFilterType.Text
                    Case "Code"
                        FilterPositionsOriginal(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByCode, enmCaseSensitive, enmTextPosition)
                    Case "Name"
                        FilterPositionsOriginal(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByName, enmCaseSensitive, enmTextPosition)
                    Case "Abbr"
                        FilterPositionsOriginal(tstFilterFrom.Text, tstFilterTo.Text, FilterTypeEnum.ByAbbr, enmCaseSensitive, enmTextPosition)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Removes filtering by calling the same position filter routines with empty From and To text,
    ''' keeping the case and position choices as they stand.
    ''' </summary>
    Private Sub FilterOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFilterOff.Click, tsbFilterOff.Click

        tsbFilterOff.Enabled = False

        ' The default here is StartsWith and there is no normal-range case, so a normal-range
        ' choice reaches the filter as StartsWith.
        Dim enmTextPosition As TextPostionEnum = TextPostionEnum.StartsWith
        Dim enmCaseSensitive As CaseSensitivityEnum = CaseSensitivityEnum.CaseSensitive

        Select Case tsdCase.Text
            Case tsbCaseInsensitive.Text
                enmCaseSensitive = CaseSensitivityEnum.CaseInsensitive
            Case tsbCaseSensitive.Text
                enmCaseSensitive = CaseSensitivityEnum.CaseSensitive
        End Select

        Select Case tsdTextPosition.Text
            Case tsbRangeStartsWith.Text
                enmTextPosition = TextPostionEnum.StartsWith
            Case tsbRangeContains.Text
                enmTextPosition = TextPostionEnum.Contains
            Case tsbRangeEndsWith.Text
                enmTextPosition = TextPostionEnum.EndsWith
        End Select

        ' Clearing the label lets the user see that filtering is off again.
        tslFilterState.Text = ""

        Select Case strMFType
            Case "d_pc_position"
                Select Case tsdFilterType.Text
                    Case "Code"
                        FilterPositions("", "", FilterTypeEnum.ByCode, enmCaseSensitive, enmTextPosition)
                    Case "Name"
                        FilterPositions("", "", FilterTypeEnum.ByName, enmCaseSensitive, enmTextPosition)
                    Case "Abbr"
                        FilterPositions("", "", FilterTypeEnum.ByAbbr, enmCaseSensitive, enmTextPosition)
                End Select
            Case "d_dist_position"
                Select Case tsdFilterType.Text
                    Case "Code"
                        FilterPositionsOriginal("", "", FilterTypeEnum.ByCode, enmCaseSensitive, enmTextPosition)
                    Case "Name"
                        FilterPositionsOriginal("", "", FilterTypeEnum.ByName, enmCaseSensitive, enmTextPosition)
                    Case "Abbr"
                        FilterPositionsOriginal("", "", FilterTypeEnum.ByAbbr, enmCaseSensitive, enmTextPosition)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' The three FilterBy handlers only set the drop-down text; the chosen field takes effect the
    ''' next time a filter is applied or removed.
    ''' </summary>
    Private Sub FilterByAbbreviation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFilterByAbbreviation.Click, tsbFilterByAbbreviation.Click

        tsdFilterType.Text = "Abbr"
    End Sub

    Private Sub FilterByCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFilterByCode.Click, tsbFilterByCode.Click

        tsdFilterType.Text = "Code"
    End Sub

    Private Sub FilterByName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFilterByName.Click, tsbFilterByName.Click

        tsdFilterType.Text = "Name"
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets the user type a new From value straight over the old
    ''' one.
    ''' </summary>
    Private Sub tstFilterFrom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstFilterFrom.Enter

        Dim txtCurrent As ToolStripTextBox = CType(sender, ToolStripTextBox)
        txtCurrent.SelectAll()
    End Sub

    ''' <summary>
    ''' Sets the drop-down text to the normal-range item's text so ApplyFilter_Click maps it back to
    ''' NormalRange.
    ''' </summary>
    Private Sub tsbNormalRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRangeNormal.Click, tsmRangeNormal.Click
        'Causes the filter and select process to display all records that lie between a starting and ending point.
        tsdTextPosition.Text = tsbRangeNormal.Text
        ' Only the normal-range menu item stays checked, so exactly one text-position choice shows
        ' as active.
        tsmRangeNormal.Checked = True
        tsmRangeStartsWith.Checked = False
        tsmRangeContains.Checked = False
        tsmRangeEndsWith.Checked = False
        ' A normal range needs an end point, so the To box is enabled for input.
        tstFilterTo.Enabled = True

    End Sub


End Class
