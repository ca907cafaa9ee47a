' Builds a record-picker form's toolbar and menu images, its status strip, and its two lists of
' codes: a full "from" list in qlstBxFrom and a chosen "to" list built through AddTo and FillTo.
' Each populate method first lets a "useevents" caller supply starting values through an event and
' SetValues, and then hides the list boxes it does not need. It then lists every available code
' and checks each entry in arrayEntryValue against those codes, setting the matching
' arrayEntryFound flag. After that it moves the matching entries, and for pay codes and columns
' any unmatched ones too, into the "to" list. SetUpStatusStrips must run before DisplayStatus or
' DisplayMode can show anything.
Imports VelriLia.GlobalServerCalls
Imports VelriLia.modGlobal
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each menu item and its toolbar button get the same icon. The tooltips only name the shortcut
    ''' keys; no keys are bound here.
    ''' </summary>
    Private Sub SetupIcons()

        tsmReturn.Image = GetTELTANORIcon("icoGO2LEFTRETURN_24").ToBitmap()
        tsbReturn.Image = GetTELTANORIcon("icoGO2LEFTRETURN_24").ToBitmap()
        tsbReturn.ToolTipText = "Return [Ctrl+R]"
        tsmClose.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbClose.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap()
        tsbClose.ToolTipText = "Cancel [F12]"
        tsmClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.Image = GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.ToolTipText = "Clear Screen [Shift+F1]"
        tsmSortByCodeAscending.Image = GetTELTANORIcon("icoSORTCODEAS24").ToBitmap()
        tsbSortByCodeAscending.Image = GetTELTANORIcon("icoSORTCODEAS24").ToBitmap()
        tsbSortByCodeAscending.ToolTipText = "Sort By Code [Ctrl+C]"
        tsmSortByNameAscending.Image = GetTELTANORIcon("icoSORTNAMEAS24").ToBitmap()
        tsbSortbyNameAscending.Image = GetTELTANORIcon("icoSORTNAMEAS24").ToBitmap()
        tsbSortbyNameAscending.ToolTipText = "Sort By Name [Ctrl+N]"
        tsmSortByAbbrAscending.Image = GetTELTANORIcon("icoSORTABBRAS24").ToBitmap()
        tsbSortByAbbrAscending.Image = GetTELTANORIcon("icoSORTABBRAS24").ToBitmap()
        tsbSortByAbbrAscending.ToolTipText = "Sort By Abbreviation [Ctrl+A]"
        tsmSortByCodeDescending.Image = GetTELTANORIcon("icoSORTCODEDS24").ToBitmap()
        tsbSortByCodeDescending.Image = GetTELTANORIcon("icoSORTCODEDS24").ToBitmap()
        tsbSortByCodeDescending.ToolTipText = "Sort By Code [Ctrl+Shift+C]"
        tsmSortByNameDescending.Image = GetTELTANORIcon("icoSORTNAMEDS24").ToBitmap()
        tsbSortbyNameDescending.Image = GetTELTANORIcon("icoSORTNAMEDS24").ToBitmap()
        tsbSortbyNameDescending.ToolTipText = "Sort By Name [Ctrl+Shift+N]"
        tsmSortByAbbrDescending.Image = GetTELTANORIcon("icoSORTABBRDS24").ToBitmap()
        tsbSortByAbbrDescending.Image = GetTELTANORIcon("icoSORTABBRDS24").ToBitmap()
        tsbSortByAbbrDescending.ToolTipText = "Sort By Abbreviation Descending [Ctrl+Shift+A]"
        tsmPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsmApplyFilter.Image = GetTELTANORIcon("icoFUNNEL24").ToBitmap()
        tsbApplyFilter.Image = GetTELTANORIcon("icoFUNNEL24").ToBitmap()
        tsbApplyFilter.ToolTipText = "Apply Filter (Case-Sensitive: 'A' comes before 'a') [Ctrl+F]"
        tsmFilterOff.Image = GetTELTANORIcon("icoSTOPX24").ToBitmap()
        tsbFilterOff.Image = GetTELTANORIcon("icoSTOPX24").ToBitmap()
        tsbFilterOff.ToolTipText = "Turn filtering OFF [Ctrl+Shift+F]"
    End Sub

    Private Sub SetUpStatusStrips()
        ' The manager is tied to this form, and later status and mode calls reach the strip only
        ' through _SSManager.
        _SSManager = New TELTANORStatusStripManager(Me)
        ' The strip starts in message mode with the data mode set to AddMode.
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True,
                                     TELTANOREnumerations.TELTANORStatusStripMode.Messages, DATA_FORM_MODE.AddMode)
    End Sub

    ''' <summary>
    ''' Shows a message in the status strip, or does nothing when SetUpStatusStrips has not run yet.
    ''' </summary>
    Protected Friend Sub DisplayStatus(ByVal message As String)
        Try
            If _SSManager Is Nothing Then Return
            _SSManager.setStatusMessage(message)

        Catch ex As Exception

        End Try
        Return
    End Sub

    ''' <summary>
    ''' Puts the text ModeString gives for the mode into the strip's data-access panel, with the
    ''' same null guard and caught exceptions as DisplayStatus.
    ''' </summary>
    Protected Friend Sub DisplayMode(ByVal mode As DATA_FORM_MODE)

        Try
            If _SSManager Is Nothing Then Return
            _SSManager.DataAccessModePanel.Text = ModeString(mode)

        Catch ex As Exception

        End Try
        Return
    End Sub


    ''' <summary>
    ''' Fills the pay-code lists and always returns an empty string.
    ''' </summary>
    Private Function PopulatePayCode() As String
        HidePlanCodes()
        Select Case strCallingForm.ToLower
            Case "useevents"
                Dim tempdata(0) As String
                ' A "useevents" caller fills tempdata and the item count through this event, and
                ' SetValues then applies tempdata before any matching is done.
                RaiseEvent SetupData(tempdata, _itemCount)
                SetValues(tempdata)
                ' Only counts of 5 or 10 hide extra list boxes; any other count leaves them all as
                ' they are.
                If _itemCount = 5 Then
                    HideListBoxes5()
                ElseIf _itemCount = 10 Then
                    HideListBoxes10()
                End If
        End Select

        With qlstBxFrom
            Dim strSortColumn As String = ""
            Dim DescColumn As String = ""
            ' Sorting by abbreviation uses the same column as sorting by name. If _SortBy matches
            ' no case, both strings stay empty and the view is left unsorted.
            Select Case _SortBy
                Case SortTypeEnum.ByCodeAscending
                    strSortColumn = CodeColumnName & " ASC"
                    DescColumn = DescByCodeColumnName
                Case SortTypeEnum.ByCodeDescending
                    strSortColumn = CodeColumnName & " DESC"
                    DescColumn = DescByCodeColumnName
                Case SortTypeEnum.ByNameAscending, SortTypeEnum.ByAbbrAscending
                    strSortColumn = DescColumnName & " ASC"
                    DescColumn = DescByNameColumnName
                Case SortTypeEnum.ByNameDescending, SortTypeEnum.ByAbbrDescending
                    strSortColumn = DescColumnName & " DESC"
                    DescColumn = DescByNameColumnName
            End Select
            ' The sort is set on the table's DefaultView before binding, so the list shows rows in
            ' that order.
            CurrDataTable.DefaultView.Sort = strSortColumn
            .DataSource = CurrDataTable
            .DisplayMember = DescColumn
            .ValueMember = CodeColumnName

            Dim arrayTempDesc() As String
            ReDim arrayTempDesc(arrayEntryValue.Length - 1)
            Dim strCurrCode As String
            Dim i As Integer
            ' For each pay-code row, only the first entry index whose trimmed value equals the
            ' trimmed code is marked, because of Exit For. If the same code was entered twice, the
            ' later copy keeps its found flag unset and gets no description.
            For Each dr As DataRow In _PayCodeDataTable.Rows
                strCurrCode = CStr(dr(CodeColumnName))
                For i = 0 To arrayEntryValue.Length - 1
                    If Not Trim(arrayEntryValue(i)) = "" Then
                        If arrayEntryValue(i).ToString.Trim = strCurrCode.ToString.Trim Then
                            arrayEntryFound(i) = True
                            ' The code is padded to at least two characters. For example, code "A"
                            ' with description "Day" gives "A  - Day".
                            arrayTempDesc(i) = CStr(dr(CodeColumnName)).PadRight(2, " "c) + " - " _
                                                + CStr(dr(DescColumnName))

                            Exit For
                        End If
                    End If
                Next
            Next

            ' Entries are added to the "to" list in their own order, not in table order, and blank
            ' entries are skipped.
            For i = 0 To arrayEntryValue.Length - 1
                If Not Trim(Format(arrayEntryValue(i), "")) = "" Then
                    ' When booUseOnlyExistingCodes is set, an entry with no matching pay code is
                    ' dropped. Otherwise it is still added, as the bare code.
                    If booUseOnlyExistingCodes = True Then
                        If arrayEntryFound(i) = False Then
                            Continue For
                        End If
                    End If

                    ' A built description is at least five characters ("XX - "), so only one with
                    ' real description text is used. Otherwise the entry falls back to its padded
                    ' code, for example "7" becomes "7 ".
                    If Format(arrayTempDesc(i), "").Length > 5 Then
                        strCurrCode = arrayTempDesc(i)
                    Else
                        strCurrCode = arrayEntryValue(i).ToString.PadRight(2, " "c)
                    End If
                    AddTo(strCurrCode)
                End If
            Next
        End With
        FillTo()
        Return ""
    End Function

    Private Sub PopulateCommentTypes()
    End Sub

    Private Sub PopulateRetSystem()
    End Sub

    Private Sub PopulateRetAccount(ByVal RetSysCodes As String)
        ' A "useevents" caller supplies its codes, and may change the retirement systems, through
        ' SetupDataEX.
        Select Case strCallingForm.ToLower
            Case "useevents"
                Dim tempdata(0) As String
                RaiseEvent SetupDataEX(tempdata, _itemCount, _RetSysCodes)
                SetValues(tempdata)
        End Select
    End Sub

    Private Sub PopulateFieldMnemonics()
    End Sub

    Private Sub PopulateColumns()
        HidePlanCodes()
        Dim i As Integer
        ' Builds a fixed in-memory table of nine column codes with a description for each.
        Dim dColumns = New DataTable("dtColumns")
        dColumns.Clear()
        dColumns.Columns.Clear()
        Dim dcCode = dColumns.Columns.Add("Code", Type.GetType("System.String"))
        dColumns.Columns.Add("Description", Type.GetType("System.String"))
        Dim dcPrimaryKey(0) As DataColumn
        dcPrimaryKey(0) = dcCode
        Dim code As String
        Dim desc As String
        Dim dr As DataRow
        dr = dColumns.NewRow
        dr("Code") = "BU"
        dr("Description") = "Budget"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "P"
        dr("Description") = "Position"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "PA"
        dr("Description") = "Position Adjustment"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "PX"
        dr("Description") = "Position + Position Adjustment"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "R"
        dr("Description") = "rel"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "A"
        dr("Description") = "Assignment"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "AA"
        dr("Description") = "Assignment Adjustment"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "AX"
        dr("Description") = "A + AA"
        dColumns.Rows.Add(dr)
        dr = dColumns.NewRow
        dr("Code") = "FA"
        dr("Description") = "FTE Available"
        dColumns.Rows.Add(dr)
        ' The primary key is set after the rows are added. It is what lets Rows.Find look up an
        ' entry by code below.
        dColumns.PrimaryKey = dcPrimaryKey
        Select Case strCallingForm.ToLower
            Case "useevents"
                Dim tempdata(0) As String
                RaiseEvent SetupData(tempdata, _itemCount)
                SetValues(tempdata)
                ' The column picker always hides list boxes by the five-item rule, whatever count
                ' the caller returned.
                HideListBoxes5()
        End Select

        With qlstBxFrom
            For Each dr In dColumns.Rows
                code = dr("Code").ToString
                desc = dr("Description").ToString
                ' Every column code goes into the "from" list in the order the rows were added,
                ' shown as the padded code, " - ", and the description.
                .Items.Add(code.PadRight(2, " "c) + " - " + desc)
                For i = 0 To arrayEntryValue.Length - 1
                    If Not Trim(arrayEntryValue(i)) = "" Then
                        If arrayEntryValue(i).ToString.Trim = code.Trim Then
                            arrayEntryFound(i) = True
                            Exit For
                        End If
                    End If
                Next
            Next

            For i = 0 To arrayEntryValue.Length - 1
                If Not Trim(Format(arrayEntryValue(i), "")) = "" Then
                    If booUseOnlyExistingCodes = True Then
                        If arrayEntryFound(i) = False Then
                            Continue For
                        End If
                    End If

                    ' The entry is padded to two characters before the lookup, so the key searched
                    ' for is the padded form.
                    code = arrayEntryValue(i).ToString.PadRight(2, " "c)

                    dr = dColumns.Rows.Find(code)
                    ' An entry with no matching row is never added, even when
                    ' booUseOnlyExistingCodes is off, unlike in PopulatePayCode.
                    If Not dr Is Nothing Then
                        desc = dr("Description").ToString
                        AddTo(code + " - " + desc)
                    End If
                End If
            Next

        End With
        FillTo()
    End Sub

    Private Function PopulatePayType() As String
        Return ""
    End Function

    Private Function PopulatePaySched() As String
        Return ""
    End Function

    ''' <summary>
    ''' Lists positions for a district and four-digit year, and adds the entered ones to the "to"
    ''' list. It always returns an empty string.
    ''' </summary>
    Private Function PopulatePositions(ByVal CurrentDistrict As String, ByVal CurrentYear4Digits As String) As String

        HidePlanCodes()
        Dim i As Integer
        Dim j As Integer
        Select Case strCallingForm.ToLower
            Case "useevents"
                Dim tempdata(0) As String
                RaiseEvent SetupData(tempdata, _itemCount)
                SetValues(tempdata)
                HideListBoxes1()
        End Select

        With qlstBxFrom
            ' The cached _Positions are reused only when their first record has the requested
            ' district and year. Otherwise the records are fetched again from the server.
            ' CurrentDistrict must be numeric, or CInt throws.
            If _Positions Is Nothing OrElse _Positions.Length = 0 OrElse
                _Positions(0).Dist <> CInt(CurrentDistrict) OrElse
                Not getFullYear(_Positions(0).Year.ToString()) = CurrentYear4Digits Then
                ' get the latest data from the server
                GetPositionRecordsNew(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits, "")
            End If
            For i = 0 To _Positions.Length - 1
                ' Each code is made six characters long with '0' as the fill, the name 30
                ' characters, and the abbreviation eight. This keeps the "from" entries aligned.
                Dim sCode As String = GetFixedLengthString(_Positions(i).Code, 6, "0"c, False)
                Dim sName As String = GetFixedLengthString(_Positions(i).Name, 30, " "c, True)
                Dim sNameAbbr As String = GetFixedLengthString(_Positions(i).NameAbbr, 8, " "c, True)
                .Items.Add(sCode + " - " + sName + " (" + sNameAbbr + ")")
                ' Only the first _itemCount entries are checked, so arrayEntryValue must hold at
                ' least that many. An entry must equal the fixed-length code once both are
                ' trimmed.
                For j = 0 To _itemCount - 1
                    If arrayEntryValue(j).ToString.Trim = sCode.ToString.Trim Then
                        arrayEntryFound(j) = True
                        ' Matches are added in position order. Each entry equal to the same code
                        ' adds its own copy, and entries that match no position are never added.
                        AddTo(sCode + " - " + sName + " (" + sNameAbbr + ")")
                    End If
                Next
            Next
        End With
        FillTo()
        Return ""
    End Function

    ''' <summary>
    ''' Does the same job as PopulatePositions, but uses the _PositionsOriginal cache and refreshes
    ''' it through GetPositionRecordsOriginal.
    ''' </summary>
    Private Function PopulatePositionsOriginal(ByVal CurrentDistrict As String, ByVal CurrentYear4Digits As String) As String

        HidePlanCodes()
        Dim i As Integer
        Dim j As Integer
        Select Case strCallingForm.ToLower
            Case "useevents"
                Dim tempdata(0) As String
                RaiseEvent SetupData(tempdata, _itemCount)
                SetValues(tempdata)
                HideListBoxes1()
        End Select

        With qlstBxFrom
            If _PositionsOriginal Is Nothing OrElse _PositionsOriginal.Length = 0 OrElse
                _PositionsOriginal(0).Dist <> CInt(CurrentDistrict) OrElse
                Not getFullYear(_PositionsOriginal(0).Year.ToString()) = CurrentYear4Digits Then
                ' get the latest data from the server
                GetPositionRecordsOriginal(EntryPoint._MySocketProxy, CurrentDistrict, CurrentYear4Digits, "")
            End If
            For i = 0 To _PositionsOriginal.Length - 1
                Dim sCode As String = GetFixedLengthString(_PositionsOriginal(i).Code, 6, "0"c, False)
                Dim sName As String = GetFixedLengthString(_PositionsOriginal(i).Name, 30, " "c, True)
                Dim sNameAbbr As String = GetFixedLengthString(_PositionsOriginal(i).NameAbbr, 8, " "c, True)
                .Items.Add(sCode + " - " + sName + " (" + sNameAbbr + ")")
                For j = 0 To _itemCount - 1
                    If arrayEntryValue(j).ToString.Trim = sCode.ToString.Trim Then
                        arrayEntryFound(j) = True
                        AddTo(sCode + " - " + sName + " (" + sNameAbbr + ")")
                    End If
                Next
            Next
        End With
        FillTo()
        Return ""
    End Function

    Private Sub PopulateWorkCalendar()
    End Sub

    Private Sub PopulateContractType()
    End Sub

    Private Sub PopulatePayLine()
    End Sub

    Private Sub PopulateSalarySchedule()
    End Sub

    Private Sub PopulateJobCode()
    End Sub

    Private Sub PopulatePAFActionCode()
    End Sub

    Private Sub PopulateVolDed()
    End Sub

    Private Sub PopulateDependentCode()
    End Sub

    Private Sub PopulateLevelCode()
    End Sub

    Private Sub PopulatePlanCode()
    End Sub

    Private Sub PopulateBenefitStatus()
    End Sub

    Private Sub PopulatePackageCode()
    End Sub

    Private Sub PopulateReportCode()
    End Sub

    Private Sub PopulateLeaveGroup()
    End Sub

    Private Sub PopulateCmnType()
    End Sub

    Private Sub PopulatePayLocation()
    End Sub

    Private Sub PopulateCtrlGp()
    End Sub

    Private Function PopulateEmpType() As String
        Return ""
    End Function

    Private Function PopulateBargainingUnit() As String
        Return ""
    End Function

    Private Sub PopulateField()
    End Sub

    Private Function PopulateStaDed() As String
        Return ""
    End Function

End Class
