' Drives the filter and sort toolbar of the master file picker. The text-position and case
' handlers keep one menu item checked and copy the chosen button's caption into the drop-down,
' which the DropDownOpening handlers later match by text to highlight the current choice. The two
' filter routines rebuild qlstBxFrom from a position array: _Positions when strMFType is
' "d_pc_position" and _PositionsOriginal when it is "d_dist_position". Each first normalizes the
' from/to bounds, then tests every padded record by code, name or abbreviation in one of four
' match modes, and finally sorts the list. MasterFileDescComparer orders list strings by the text
' after a start column chosen from strMFType or from an explicit override.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

#Region "Common Filter Methods"

    ''' <summary>
    ''' Reached from both the toolbar button and the menu item. The button caption becomes the
    ''' drop-down text so tsdTextPosition_DropDownOpening can recognise the mode, and only the
    ''' StartsWith item is left checked. tstFilterTo is disabled because the filter routines read
    ''' the upper bound only in range mode.
    ''' </summary>
    Private Sub tsbStartsWith_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRangeStartsWith.Click, tsmRangeStartsWith.Click
        tsdTextPosition.Text = tsbRangeStartsWith.Text
        tsmRangeNormal.Checked = False
        tsmRangeStartsWith.Checked = True
        tsmRangeContains.Checked = False
        tsmRangeEndsWith.Checked = False

        tstFilterTo.Enabled = False
    End Sub

    ''' <summary>
    ''' Same pattern as StartsWith: Contains matching uses only the From text, so the To box is
    ''' switched off.
    ''' </summary>
    Private Sub tsbContains_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRangeContains.Click, tsmRangeContains.Click
        tsdTextPosition.Text = tsbRangeContains.Text
        tsmRangeNormal.Checked = False
        tsmRangeStartsWith.Checked = False
        tsmRangeContains.Checked = True
        tsmRangeEndsWith.Checked = False

        tstFilterTo.Enabled = False
    End Sub

    ''' <summary>
    ''' EndsWith also matches on the From text alone, so the To box is disabled here too.
    ''' </summary>
    Private Sub tsbEndsWith_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbRangeEndsWith.Click, tsmRangeEndsWith.Click
        tsdTextPosition.Text = tsbRangeEndsWith.Text
        tsmRangeNormal.Checked = False
        tsmRangeStartsWith.Checked = False
        tsmRangeContains.Checked = False
        tsmRangeEndsWith.Checked = True

        tstFilterTo.Enabled = False
    End Sub

    ''' <summary>
    ''' The caption copied into tsdCase is what tsdCase_DropDownOpening compares against to find the
    ''' current choice.
    ''' </summary>
    Private Sub tsbCaseSensitive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCaseSensitive.Click, tsmCaseSensitive.Click
        tsdCase.Text = tsbCaseSensitive.Text
        tsmCaseSensitive.Checked = True
        tsmCaseInsensitive.Checked = False
        tsmCaseSensitive.Checked = True
    End Sub

    ''' <summary>
    ''' Mirror of the case-sensitive handler; the caption written here must equal
    ''' tsbCaseInsensitive.Text for the drop-down to highlight item 1.
    ''' </summary>
    Private Sub tsbCaseInsensitive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCaseInsensitive.Click, tsmCaseInsensitive.Click
        tsdCase.Text = tsbCaseInsensitive.Text
        tsmCaseSensitive.Checked = False
        tsmCaseInsensitive.Checked = True
        tsmCaseInsensitive.Checked = True
    End Sub

    ''' <summary>
    ''' Highlights the item matching the current caption, assuming DropDownItems are ordered Normal,
    ''' StartsWith, Contains, EndsWith. Select Case takes the first equal caption, and a caption
    ''' that matches none leaves nothing highlighted.
    ''' </summary>
    Private Sub tsdTextPosition_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles tsdTextPosition.DropDownOpening
        Select Case tsdTextPosition.Text
            Case tsbRangeNormal.Text
                tsdTextPosition.DropDownItems(0).Select()
            Case tsbRangeStartsWith.Text
                tsdTextPosition.DropDownItems(1).Select()
            Case tsbRangeContains.Text
                tsdTextPosition.DropDownItems(2).Select()
            Case tsbRangeEndsWith.Text
                tsdTextPosition.DropDownItems(3).Select()
        End Select
    End Sub

    ''' <summary>
    ''' Items 0 and 1 must be the sensitive and insensitive entries in that order for the highlight
    ''' to be right.
    ''' </summary>
    Private Sub tsdCase_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles tsdCase.DropDownOpening
        Select Case tsdCase.Text
            Case tsbCaseSensitive.Text
                tsdCase.DropDownItems(0).Select()
            Case tsbCaseInsensitive.Text
                tsdCase.DropDownItems(1).Select()
        End Select
    End Sub

    ''' <summary>
    ''' Relies on the drop-down order code, name, abbreviation, which is the same order as
    ''' FilterTypeEnum.
    ''' </summary>
    Private Sub tsdFilterType_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles tsdFilterType.DropDownOpening
        Select Case tsdFilterType.Text
            Case tsbFilterByCode.Text
                tsdFilterType.DropDownItems(0).Select()
            Case tsbFilterByName.Text
                tsdFilterType.DropDownItems(1).Select()
            Case tsbFilterByAbbreviation.Text
                tsdFilterType.DropDownItems(2).Select()
        End Select
    End Sub

    ''' <summary>
    ''' Hovering opens the menu without a click; ToolStripLabel_MouseEnter hides it again when the
    ''' pointer reaches the neighbouring controls.
    ''' </summary>
    Private Sub tsdFilterType_MouseHover(sender As Object, e As EventArgs) Handles tsdFilterType.MouseHover
        tsdFilterType.ShowDropDown()
    End Sub

    Private Sub tsdTextPosition_MouseHover(sender As Object, e As EventArgs) Handles tsdTextPosition.MouseHover
        tsdTextPosition.ShowDropDown()
    End Sub

    Private Sub tsdCase_MouseHover(sender As Object, e As EventArgs) Handles tsdCase.MouseHover
        tsdCase.ShowDropDown()
    End Sub


    ''' <summary>
    ''' Width is read from ToolStrip1 even though ToolStrip2's resize triggers this. Example: width
    ''' 1105 gives (1105 - 705) \ 2 = 200 px per box; width 800 gives 47, which Math.Max raises to
    ''' 100. Any exception raised while resizing is discarded.
    ''' </summary>
    Private Sub ToolStrip2_Resize(sender As Object, e As EventArgs) Handles ToolStrip2.Resize
        Try
            Dim halfWay As Integer = (ToolStrip1.Size.Width - 705) \ 2  'controls consume 705 px width
            tstFilterFrom.Size = New System.Drawing.Size(Math.Max(halfWay, 100), 31)
            tstFilterTo.Size = New System.Drawing.Size(Math.Max(halfWay, 100), 31)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing unless strMFType is "d_pc_position". The bounds are normalized once here, so
    ''' the per-record loop only has to prepare the record side.
    ''' </summary>
    Private Sub FilterPositions(ByVal sFrom As String, ByVal sTo As String, ByVal filterType As FilterTypeEnum,
                               ByVal casesensitivity As CaseSensitivityEnum, ByVal textposition As TextPostionEnum)
        Dim bMatch As Boolean

        If strMFType = "d_pc_position" Then
            Select Case filterType
                Case FilterTypeEnum.ByCode
                    If textposition = TextPostionEnum.NormalRange Then
                        ' In range-by-code mode both bounds are brought to the same six-character,
                        ' "0"-filled form used for each record code further down, so the string
                        ' comparisons compare like with like.
                        sFrom = CoreRoutines.GetFixedLengthString(sFrom, 6, "0"c, False)
                        sTo = CoreRoutines.GetFixedLengthString(sTo, 6, "0"c, False)
                    End If
                Case FilterTypeEnum.ByName
                Case FilterTypeEnum.ByAbbr
            End Select

            Select Case textposition
                Case TextPostionEnum.NormalRange
                    ' Only range mode trims trailing blanks. The other modes keep the From text
                    ' exactly as typed.
                    sFrom = sFrom.TrimEnd()
                    sTo = sTo.TrimEnd()
                Case TextPostionEnum.StartsWith
                Case TextPostionEnum.Contains
                Case TextPostionEnum.EndsWith
            End Select

            ' Lowering the bounds here means the loop needs to lower only sSearch to make the
            ' comparison case-insensitive.
            If casesensitivity = CaseSensitivityEnum.CaseInsensitive Then
                sFrom = sFrom.ToLower
                sTo = sTo.ToLower
            End If

            With qlstBxFrom
                ' Exits before Items.Clear, so a missing array leaves the previously shown items
                ' in the list.
                If _Positions Is Nothing Then
                    Exit Sub
                End If

                .Items.Clear()

                Dim iIndex As Integer
                Dim sCode As String
                Dim sName As String
                Dim sNameAbbr As String
                Dim sSearch As String

                For iIndex = 0 To _Positions.Length - 1
                    bMatch = False

                    ' Code is padded to 6 with "0", name to 30 and abbreviation to 8 with spaces.
                    ' These padded values are both matched against and used to build the displayed
                    ' item, so names and abbreviations carry trailing spaces.
                    sCode = CoreRoutines.GetFixedLengthString(_Positions(iIndex).Code, 6, "0"c, False)
                    sName = CoreRoutines.GetFixedLengthString(_Positions(iIndex).Name, 30, " "c, True)
                    sNameAbbr = CoreRoutines.GetFixedLengthString(_Positions(iIndex).NameAbbr, 8, " "c, True)

                    ' Two blank bounds mean no filter, and every record is added.
                    If CoreRoutines.BlankStringValue(sFrom) AndAlso CoreRoutines.BlankStringValue(sTo) Then
                        bMatch = True
                        GoTo NextField
                    Else
                        ' For code filtering, two "000000" bounds after padding also count as no
                        ' filter.
                        If filterType = FilterTypeEnum.ByCode AndAlso sFrom = "000000" AndAlso sTo = "000000" Then
                            bMatch = True
                            GoTo NextField
                        End If
                    End If

                    ' Defaults to the code, then the Select replaces it with the field the filter
                    ' type names.
                    sSearch = sCode
                    Select Case filterType
                        Case FilterTypeEnum.ByCode
                            sSearch = sCode
                        Case FilterTypeEnum.ByName
                            sSearch = sName
                        Case FilterTypeEnum.ByAbbr
                            sSearch = sNameAbbr
                    End Select

                    If casesensitivity = CaseSensitivityEnum.CaseInsensitive Then
                        sSearch = sSearch.ToLower
                    End If

                    ' Range mode keeps a record when sFrom <= sSearch and, unless the upper bound
                    ' is open, sSearch <= sTo, using VB string comparison. Example: bounds
                    ' "000100" and "000200" keep "000150" but reject "000250", because sTo <
                    ' "000250". For codes, "000000" as sTo means no upper limit; for name and
                    ' abbreviation, a blank sTo does.
                    Select Case textposition
                        Case TextPostionEnum.NormalRange
                            If sFrom > sSearch Then GoTo NextField
                            If filterType = FilterTypeEnum.ByCode Then
                                If sTo = "000000" Then
                                    bMatch = True
                                    GoTo NextField
                                ElseIf sTo < sSearch Then
                                    GoTo NextField
                                End If
                            Else
                                If Not CoreRoutines.BlankStringValue(sTo) Then
                                    If sTo < sSearch Then GoTo NextField
                                End If
                            End If
                            bMatch = True
                        Case TextPostionEnum.StartsWith
                            If Not sSearch.StartsWith(sFrom) Then GoTo NextField
                            bMatch = True
                        Case TextPostionEnum.Contains
                            If Not sSearch.Contains(sFrom) Then GoTo NextField
                            bMatch = True
                        Case TextPostionEnum.EndsWith
                            ' Unlike the other modes, the field is trimmed first. Without this,
                            ' the 30- and 8-character space padding would stop any name or
                            ' abbreviation from ending with typed text.
                            If sSearch.Trim.EndsWith(sFrom) Then
                                bMatch = True
                            End If
                    End Select

' Every early exit jumps here, and bMatch alone decides whether the record is listed as "code -
' name (abbr)".
NextField:
                    If bMatch Then
                        .Items.Add(sCode & " - " & sName & " (" & sNameAbbr & ")")
                    End If
                Next

                ' Code filters sort through SortByCode; name and abbreviation filters share
                ' SortByDesc.
                Select Case filterType
                    Case FilterTypeEnum.ByCode
                        SortByCode()
                    Case FilterTypeEnum.ByName, FilterTypeEnum.ByAbbr
                        SortByDesc()
                End Select
            End With
        End If


    End Sub
    ''' <summary>
    ''' Runs the same normalization, matching and sorting as FilterPositions, but over the other
    ''' array and under the other type name.
    ''' </summary>
    Private Sub FilterPositionsOriginal(ByVal sFrom As String, ByVal sTo As String, ByVal filterType As FilterTypeEnum,
                               ByVal casesensitivity As CaseSensitivityEnum, ByVal textposition As TextPostionEnum)
        Dim bMatch As Boolean

        ' This filter runs only for "d_dist_position" and reads _PositionsOriginal.
        If strMFType = "d_dist_position" Then
            Select Case filterType
                Case FilterTypeEnum.ByCode
                    If textposition = TextPostionEnum.NormalRange Then
                        sFrom = CoreRoutines.GetFixedLengthString(sFrom, 6, "0"c, False)
                        sTo = CoreRoutines.GetFixedLengthString(sTo, 6, "0"c, False)
                    End If
                Case FilterTypeEnum.ByName
                Case FilterTypeEnum.ByAbbr
            End Select

            Select Case textposition
                Case TextPostionEnum.NormalRange
                    sFrom = sFrom.TrimEnd()
                    sTo = sTo.TrimEnd()
                Case TextPostionEnum.StartsWith
                Case TextPostionEnum.Contains
                Case TextPostionEnum.EndsWith
            End Select

            If casesensitivity = CaseSensitivityEnum.CaseInsensitive Then
                sFrom = sFrom.ToLower
                sTo = sTo.ToLower
            End If

            With qlstBxFrom
                If _PositionsOriginal Is Nothing Then
                    Exit Sub
                End If

                .Items.Clear()

                Dim iIndex As Integer
                Dim sCode As String
                Dim sName As String
                Dim sNameAbbr As String
                Dim sSearch As String

                For iIndex = 0 To _PositionsOriginal.Length - 1
                    bMatch = False

                    sCode = CoreRoutines.GetFixedLengthString(_PositionsOriginal(iIndex).Code, 6, "0"c, False)
                    sName = CoreRoutines.GetFixedLengthString(_PositionsOriginal(iIndex).Name, 30, " "c, True)
                    sNameAbbr = CoreRoutines.GetFixedLengthString(_PositionsOriginal(iIndex).NameAbbr, 8, " "c, True)

                    ' AndAlso binds tighter than OrElse, so this reads (both bounds blank) OrElse
                    ' (code filter with both bounds "000000"). That is the same pair of no-filter
                    ' tests FilterPositions makes in two steps.
                    If CoreRoutines.BlankStringValue(sFrom) AndAlso CoreRoutines.BlankStringValue(sTo) OrElse
                        filterType = FilterTypeEnum.ByCode AndAlso sFrom = "000000" AndAlso sTo = "000000" Then
                        bMatch = True
                        GoTo NextField
                    End If

                    sSearch = sCode
                    Select Case filterType
                        Case FilterTypeEnum.ByCode
                            sSearch = sCode
                        Case FilterTypeEnum.ByName
                            sSearch = sName
                        Case FilterTypeEnum.ByAbbr
                            sSearch = sNameAbbr
                    End Select

                    If casesensitivity = CaseSensitivityEnum.CaseInsensitive Then
                        sSearch = sSearch.ToLower
                    End If

                    Select Case textposition
                        Case TextPostionEnum.NormalRange
                            ' The range rules match FilterPositions: the lower bound is always
                            ' applied, and the upper bound is open when it is "000000" for codes
                            ' or blank for the other fields.
                            If sFrom > sSearch Then GoTo NextField
                            If filterType = FilterTypeEnum.ByCode Then
                                If sTo = "000000" Then
                                    bMatch = True
                                    GoTo NextField
                                ElseIf sTo < sSearch Then
                                    GoTo NextField
                                End If
                            Else
                                If Not CoreRoutines.BlankStringValue(sTo) Then
                                    If sTo < sSearch Then GoTo NextField
                                End If
                            End If
                            bMatch = True
                        Case TextPostionEnum.StartsWith
                            If Not sSearch.StartsWith(sFrom) Then GoTo NextField
                            bMatch = True
                        Case TextPostionEnum.Contains
                            If Not sSearch.Contains(sFrom) Then GoTo NextField
                            bMatch = True
                        Case TextPostionEnum.EndsWith
                            ' Trim strips the space padding so typed text can match the real end
                            ' of the name or abbreviation.
                            If sSearch.Trim.EndsWith(sFrom) Then
                                bMatch = True
                            End If
                    End Select

NextField:
                    If bMatch Then
                        .Items.Add(sCode & " - " & sName & " (" & sNameAbbr & ")")
                    End If
                Next

                ' The sort choice follows the filter field, as in FilterPositions.
                Select Case filterType
                    Case FilterTypeEnum.ByCode
                        SortByCode()
                    Case FilterTypeEnum.ByName, FilterTypeEnum.ByAbbr
                        SortByDesc()
                End Select
            End With
        End If

    End Sub
    ''' <summary>
    ''' Colours the given button GreenYellow and resets each of the other sort buttons to the
    ''' control colour. A button outside the six is coloured, and all six are reset.
    ''' </summary>
    Private Sub ColorSortButton(ByVal tsb As ToolStripButton)
        tsb.BackColor = Color.GreenYellow
        If tsb IsNot tsbSortByAbbrAscending Then
            tsbSortByAbbrAscending.BackColor = SystemColors.Control
        End If

        If tsb IsNot tsbSortByAbbrDescending Then
            tsbSortByAbbrDescending.BackColor = SystemColors.Control
        End If

        If tsb IsNot tsbSortByCodeAscending Then
            tsbSortByCodeAscending.BackColor = SystemColors.Control
        End If

        If tsb IsNot tsbSortByCodeDescending Then
            tsbSortByCodeDescending.BackColor = SystemColors.Control
        End If

        If tsb IsNot tsbSortbyNameAscending Then
            tsbSortbyNameAscending.BackColor = SystemColors.Control
        End If

        If tsb IsNot tsbSortbyNameDescending Then
            tsbSortbyNameDescending.BackColor = SystemColors.Control
        End If
    End Sub
    ''' <summary>
    ''' Entering any of these toolbar controls closes all three hover-opened drop-downs, so at most
    ''' one stays visible as the pointer moves across the strip.
    ''' </summary>
    Private Sub ToolStripLabel_MouseEnter(sender As System.Object, e As EventArgs) Handles tslFilter.MouseEnter, tslFrom.MouseEnter, tslTo.MouseEnter, tstFilterFrom.MouseEnter, tstFilterTo.MouseEnter, tsbFilterOff.MouseEnter, tsbApplyFilter.MouseEnter, tslFilterState.MouseEnter, tslRecordCount.MouseEnter, tslCase.MouseEnter, tslRange.MouseEnter
        tsdCase.DropDown.Hide()
        tsdFilterType.DropDown.Hide()
        tsdTextPosition.DropDown.Hide()
    End Sub

#Region "Sort Methods"
    Private Enum SortTypeEnum
        ByCodeAscending
        ByCodeDescending
        ByNameAscending
        ByNameDescending
        ByAbbrAscending
        ByAbbrDescending
    End Enum

    ''' <summary>
    ''' The values 0 to 3 line up with the DropDownItems indices that
    ''' tsdTextPosition_DropDownOpening selects.
    ''' </summary>
    Private Enum TextPostionEnum
        NormalRange
        StartsWith
        Contains
        EndsWith
    End Enum

    ''' <summary>
    ''' Only CaseInsensitive changes behaviour in the filter routines; any other value compares the
    ''' text exactly.
    ''' </summary>
    Private Enum CaseSensitivityEnum
        CaseSensitive
        CaseInsensitive
    End Enum

    ''' <summary>
    ''' The order matches the tsdFilterType drop-down items 0 to 2. The filter routines fall back to
    ''' the code field when sSearch is first set.
    ''' </summary>
    Private Enum FilterTypeEnum
        ByCode
        ByName
        ByAbbr
    End Enum

    Public Delegate Sub ReturnDataEventHandler(ByVal s() As String)
    ''' <summary>
    ''' The ByRef parameters let a handler replace the array and pass the item count and the extra
    ''' code string back to whoever raised the event.
    ''' </summary>
    Public Delegate Sub SetupDataEXEventHandler(ByRef s() As String, ByRef itemCount As Integer, ByRef RetSysCodes As String)
    ''' <summary>
    ''' The same as the EX form without the third string; itemCount comes back through ByRef.
    ''' </summary>
    Public Delegate Sub SetupDataEventHandler(ByRef s() As String, ByRef itemCount As Integer)
    Public Delegate Sub WhatsMyModeEventHandler(ByRef myMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)

    ''' <summary>
    ''' IComparer for list item strings that skips a fixed-width prefix and compares the rest.
    ''' Example: with start 7, "000123 - Clerk..." is compared as "- Clerk...". Because every
    ''' positions item shares the "- " start, order is set by the name.
    ''' </summary>
    Public Class MasterFileDescComparer
        Implements IComparer
        ' strict sorting for the master file maint entry sorts
#Region "Member Vars"
        ''' <summary>
        ''' Zero or negative means the start column comes from the strMFType table in Compare.
        ''' </summary>
        Private _CustomValueStartColumn As Integer
#End Region

#Region "Public Properties"
        ''' <summary>
        ''' A positive value overrides the per-type table for every comparison this instance makes.
        ''' </summary>
        Public Property CustomValueStartColumn() As Integer
            Get
                Return _CustomValueStartColumn
            End Get
            Set(ByVal value As Integer)
                _CustomValueStartColumn = value
            End Set
        End Property
#End Region

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim oReturnValue As Integer
            Dim iStartCompare As Integer = 0
            'if custom values are to be used in comparison then use Me.CustomValueStartColumn to store the start of the value to be compared
            If CustomValueStartColumn > 0 Then
                ' A positive override wins outright, and strMFType is not consulted.
                iStartCompare = CustomValueStartColumn
            Else
                ' Read through the class name, so the nested comparer uses the form's shared
                ' strMFType. A type not listed leaves the start at 0, which compares whole
                ' strings.
                Select Case frmMasterFileSelect.strMFType
                    Case "d_pc_position", "d_dist_position", "pay type", "control group", "pay location", "leave group", "plan code", "level code", "plan range",
                        "package level code", "plan code from", "plan code new", "plan code add", "paf actions", "work calendar", "pay type2"
                        iStartCompare = 7

                    Case "field", "sort"
                        iStartCompare = 3

                    Case "m_pay_code", "Emp Type", "bargaining unit", "ret system", "ret account", "comment type", "report code",
                    "package code", "benefit status", "dependent code", "salary schedule", "pay line 1", "pay line 2", "pay line 3",
                    "selections", "contract type"
                        iStartCompare = 5

                    Case "pay schedule", "Sta Ded", "job code", "pay schedule2", "Sta Ded2"
                        iStartCompare = 9

                End Select
            End If

            ' The suffixes are compared with VB string operators, and the result is reduced to -1,
            ' 1 or 0. An item shorter than the start column makes Substring throw. An item exactly
            ' that long compares as an empty string.
            If (CStr(x).ToString.Substring(iStartCompare, CStr(x).ToString.Length - iStartCompare) < CStr(y).ToString.Substring(iStartCompare, CStr(y).ToString.Length - iStartCompare)) Then
                oReturnValue = -1
            ElseIf (CStr(x).ToString.Substring(iStartCompare, CStr(x).ToString.Length - iStartCompare) > CStr(y).ToString.Substring(iStartCompare, CStr(y).ToString.Length - iStartCompare)) Then
                oReturnValue = 1
            Else
                oReturnValue = 0
            End If
            Return oReturnValue
        End Function
    End Class
#End Region
#End Region

End Class
