Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Friend NotInheritable Class modGlobal

#Region "Dates and times"

    ''' <summary>
    ''' True for the date pickers' empty date (and for an unset Date); a date text is read as a
    ''' date, and a blank one is the empty date.
    ''' </summary>
    Friend Shared Function isZeroDate(ByVal pDate As Date) As Boolean
        Return pDate = TELTANORDateTimePicker2.ZERO_DATE OrElse pDate = Date.MinValue
    End Function

    Friend Shared Function isZeroDate(ByVal pstrDate As String) As Boolean
        Return Trim(pstrDate) = "" OrElse isZeroDate(CDate(pstrDate))
    End Function

    ''' <summary>
    ''' A date as MM/dd/yyyy. Takes a Date, a date text or a CCYYMMDD text; "" for an empty date or
    ''' Nothing, and any other text unchanged.
    ''' </summary>
    Friend Shared Function FormatTELTANORDate(ByVal pDate As Object) As String
        If pDate Is Nothing OrElse IsDBNull(pDate) Then Return ""
        Dim dt As Date
        If TypeOf pDate Is Date Then
            dt = CDate(pDate)
        Else
            Dim s As String = pDate.ToString.Trim
            If s.Length = 8 AndAlso IsNumeric(s) Then
                dt = getDateFromCCYYMMDDString(s)
            ElseIf IsDate(s) Then
                dt = CDate(s)
            Else
                Return s
            End If
        End If
        If isZeroDate(dt) Then Return ""
        Return dt.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A date as MM/dd/yyyy ("" for an empty date).
    ''' </summary>
    Friend Shared Function getMMDDYYYYDateFromDate(ByVal pDate As Date) As String
        Return FormatTELTANORDate(pDate)
    End Function

    ''' <summary>
    ''' A date as MMddyyyy, 8 characters ("00000000" for an empty date).
    ''' </summary>
    Friend Shared Function getMMDDYYYYDateNoFormatFromDate(ByVal pDate As Date) As String
        If isZeroDate(pDate) Then Return "00000000"
        Return pDate.ToString("MMddyyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A date as CCYYMMDD, 8 characters ("00000000" for an empty date).
    ''' </summary>
    Friend Shared Function getCCYYMMDDStringFromDate(ByVal pDate As Date) As String
        If isZeroDate(pDate) Then Return "00000000"
        Return pDate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A CCYYMMDD text as a date; the empty date when the text is blank, zero or no valid date.
    ''' </summary>
    Friend Shared Function getDateFromCCYYMMDDString(ByVal pstrDate As String) As Date
        Dim dt As Date
        If Date.TryParseExact((pstrDate & "").Trim, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dt) Then
            Return dt
        End If
        Return TELTANORDateTimePicker2.ZERO_DATE
    End Function

    ''' <summary>
    ''' A date text (MM/dd/yyyy or CCYYMMDD) as a date; the empty date when it is none.
    ''' </summary>
    Friend Shared Function StringToDate(ByVal pstrDate As String) As Date
        Dim s As String = (pstrDate & "").Trim
        If s.Length = 8 AndAlso IsNumeric(s) Then Return getDateFromCCYYMMDDString(s)
        If IsDate(s) Then Return CDate(s)
        Return TELTANORDateTimePicker2.ZERO_DATE
    End Function

    ''' <summary>
    ''' A year as 4 digits: "24" gives "2024", "95" gives "1995"; a 4-digit year is kept.
    ''' </summary>
    Friend Shared Function getFullYear(ByVal pstrYear As String) As String
        Dim s As String = (pstrYear & "").Trim
        If Not IsNumeric(s) Then Return s
        Dim yr As Integer = CInt(s)
        If yr < 100 Then
            yr += If(yr < 70, 2000, 1900)
        End If
        Return yr.ToString("0000")
    End Function

    ''' <summary>
    ''' The last two digits of a year: 2024 gives "24".
    ''' </summary>
    Friend Shared Function ShortYear(ByVal pintYear As Integer) As String
        Return (pintYear Mod 100).ToString("00")
    End Function

    ''' <summary>
    ''' An 8-digit time HHMMSShh as HH:MM:SS.
    ''' </summary>
    Friend Shared Function GetTimeFormatted(ByVal pstrTime As String) As String
        Dim s As String = (pstrTime & "").Trim.PadLeft(8, "0"c)
        Return s.Substring(0, 2) & ":" & s.Substring(2, 2) & ":" & s.Substring(4, 2)
    End Function

    ''' <summary>
    ''' A time of day as the 8-digit time HHMMSShh.
    ''' </summary>
    Friend Shared Function DateToHPTimeString(ByVal pTime As Date) As String
        Return pTime.ToString("HHmmss", Globalization.CultureInfo.InvariantCulture) & (pTime.Millisecond \ 10).ToString("00")
    End Function

    ''' <summary>
    ''' Whether a date lies in a fiscal year (2 digits), by the fiscal year's dates on the GL server.
    ''' </summary>
    Friend Shared Function IsDateInFiscalYear(ByVal pstrFY As String, ByVal pDate As Date) As Boolean
        Return Not IsDateBeforeFiscalYear(pstrFY, pDate) AndAlso Not IsDateAfterFiscalYear(pstrFY, pDate)
    End Function

    Friend Shared Function IsDateBeforeFiscalYear(ByVal pstrFY As String, ByVal pDate As Date) As Boolean
        GlobalServerCalls.GetSoftwareDateGL(Right(pstrFY, 2))
        Return pDate < GlobalServerCalls.GlobalSoftwareDateFrom
    End Function

    Friend Shared Function IsDateAfterFiscalYear(ByVal pstrFY As String, ByVal pDate As Date) As Boolean
        GlobalServerCalls.GetSoftwareDateGL(Right(pstrFY, 2))
        Return pDate > GlobalServerCalls.GlobalSoftwareDateTo
    End Function

#End Region

#Region "Values"

    Friend Shared Function HPYesNoToBoolean(ByVal pstrValue As String) As Boolean
        Return (pstrValue & "").Trim.ToUpper = "Y"
    End Function

    Friend Shared Function BooleanToHPYesNo(ByVal pbooValue As Boolean) As String
        Return If(pbooValue, "Y", "N")
    End Function

    ''' <summary>
    ''' Cuts a text into pieces of pintSize characters (the last may be shorter); Nothing stays
    ''' Nothing.
    ''' </summary>
    Friend Shared Function SplitStringIntoFixedSizeStringArray(ByVal pstrValue As String, ByVal pintSize As Integer) As String()
        If pstrValue Is Nothing Then Return Nothing
        Dim parts As New List(Of String)
        For i As Integer = 0 To pstrValue.Length - 1 Step pintSize
            parts.Add(pstrValue.Substring(i, Math.Min(pintSize, pstrValue.Length - i)))
        Next
        Return parts.ToArray
    End Function

    ''' <summary>
    ''' A number typed with "$", "," or blanks as a Double; 0 when it is none.
    ''' </summary>
    Friend Shared Function GetDoubleX(ByVal pstrValue As String) As Double
        Dim d As Double
        If Double.TryParse((pstrValue & "").Replace("$", "").Replace(",", "").Trim, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then
            Return d
        End If
        Return 0
    End Function

    ''' <summary>
    ''' A number formatted with pintDecimals decimals (FormatNumber); a text that is no number is
    ''' returned unchanged.
    ''' </summary>
    Friend Shared Function TryToFormatNumber(ByVal pstrValue As String, ByVal pbooGroupDigits As Boolean, ByVal pbooLeadingDigit As Boolean, Optional ByVal pintDecimals As Integer = 2) As String
        If Not IsNumeric(pstrValue) Then Return pstrValue
        Return FormatNumber(CDbl(pstrValue), pintDecimals,
                            If(pbooLeadingDigit, TriState.True, TriState.False), TriState.False,
                            If(pbooGroupDigits, TriState.True, TriState.False))
    End Function

    ''' <summary>
    ''' An amount as digits with pintDecimals implied decimals, zero-filled to pintLength: 12.5
    ''' with 2 and 6 gives "001250".
    ''' </summary>
    Friend Shared Function GetFormattedNumericValue(ByVal pValue As Object, ByVal pintDecimals As Integer, ByVal pintLength As Integer) As String
        Dim d As Decimal = Math.Round(CDec(pValue) * CDec(10 ^ pintDecimals), 0)
        Return Math.Abs(d).ToString("0").PadLeft(pintLength, "0"c)
    End Function

    Friend Shared Function IsIntegerInRange(ByVal pintLow As Integer, ByVal pintHigh As Integer, ByVal pValue As Object) As Boolean
        If Not IsNumeric(pValue) Then Return False
        Dim d As Double = CDbl(pValue)
        Return d >= pintLow AndAlso d <= pintHigh
    End Function

    ''' <summary>
    ''' The area code and number of a masked phone number, digits alone, joined by "#" where the
    ''' area code's ")" stands: "(602) 555-1212" gives "602#5551212".
    ''' </summary>
    Friend Shared Function ParseMaskedPhoneValue(ByVal pstrMasked As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In (pstrMasked & "")
            If Char.IsDigit(c) Then sb.Append(c) Else If c = ")"c Then sb.Append("#"c)
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' The text shown in a status strip's mode panel for a form mode.
    ''' </summary>
    Friend Shared Function ModeString(ByVal pMode As DATA_FORM_MODE) As String
        Select Case CInt(pMode)
            Case 1 : Return "Inspect"
            Case 2 : Return "Add"
            Case 3 : Return "Change"
            Case 4 : Return "Delete"
            Case 5 : Return "Copy"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' "district number - district name" of the user's district for form captions.
    ''' </summary>
    Friend Shared Function GetDistrictName() As String
        Try
            Return TELTANORClass.UserDiNo & " - " & CType(_DistrictsDictionary(TELTANORClass.UserDiNo), TELTANORSystem.Databases.PERPAY.DISTRICT).Name
        Catch ex As Exception
            Return TELTANORClass.UserDiNo & " - NO NAME"
        End Try
    End Function

    ''' <summary>
    ''' The GLDSYS district record of a district and 2-digit year; an empty record when there is
    ''' none (its GlDiNo and YrNo then match nothing).
    ''' </summary>
    Friend Shared Function getDistrict(ByVal pstrDistrict As String, ByVal pstrYear As String) As TELTANORSystem.Databases.GLDSYS.DISTRICT
        For Each kvp As KeyValuePair(Of String, IMasterfileRetriever) In _DistrictDictionary
            Dim dist As TELTANORSystem.Databases.GLDSYS.DISTRICT = TryCast(kvp.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT)
            If dist IsNot Nothing AndAlso dist.No = pstrDistrict AndAlso dist.YrNo = pstrYear Then
                Return dist
            End If
        Next
        Return New TELTANORSystem.Databases.GLDSYS.DISTRICT
    End Function

    ''' <summary>
    ''' Marks the rows of every table of the data set whose edit is still open as changed.
    ''' </summary>
    Friend Shared Sub DataSetForceChangedRowsToUpdate(ByVal pDataSet As DataSet)
        If pDataSet Is Nothing Then Exit Sub
        For Each tbl As DataTable In pDataSet.Tables
            For Each row As DataRow In tbl.Rows
                If row.HasVersion(DataRowVersion.Proposed) Then row.EndEdit()
            Next
        Next
    End Sub

    Friend Shared Function IsKeyFunctionKey(ByVal pKey As Keys) As Boolean
        Return pKey >= Keys.F1 AndAlso pKey <= Keys.F24
    End Function

    ''' <summary>
    ''' The arrow keys and Home, End, Page Up and Page Down.
    ''' </summary>
    Friend Shared Function IsKeyDirectionKey(ByVal pKey As Keys) As Boolean
        Select Case pKey
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown
                Return True
        End Select
        Return False
    End Function

#End Region

#Region "Lists"

    ''' <summary>
    ''' Selects the first item whose text equals pstrText (or, with pbooStartsWith, begins with
    ''' it). When none does, pintIndexIfNotFound is selected if it is an item's index. Returns
    ''' whether an item was found.
    ''' </summary>
    Friend Shared Function SelectItemByString(ByVal pCombo As ComboBox, ByVal pstrText As String, Optional ByVal pbooStartsWith As Boolean = False,
                                              Optional ByVal pbooIgnoreCase As Boolean = False, Optional ByVal pintIndexIfNotFound As Integer = -1) As Boolean
        Dim index As Integer = FindItem(pCombo, pstrText, pbooStartsWith, pbooIgnoreCase)
        If index >= 0 Then
            pCombo.SelectedIndex = index
            Return True
        End If
        If pintIndexIfNotFound >= 0 AndAlso pintIndexIfNotFound < pCombo.Items.Count Then
            pCombo.SelectedIndex = pintIndexIfNotFound
        End If
        Return False
    End Function

    Friend Shared Function SelectItemByString(ByVal pCombo As ToolStripComboBox, ByVal pstrText As String, Optional ByVal pbooStartsWith As Boolean = False,
                                              Optional ByVal pbooIgnoreCase As Boolean = False, Optional ByVal pintIndexIfNotFound As Integer = -1) As Boolean
        Return SelectItemByString(pCombo.ComboBox, pstrText, pbooStartsWith, pbooIgnoreCase, pintIndexIfNotFound)
    End Function

    ''' <summary>
    ''' Removes the item whose text is pstrItem (or begins with it), then selects the item whose
    ''' text is pstrSelect, when one is given.
    ''' </summary>
    Friend Shared Sub RemoveListitem(ByVal pCombo As ComboBox, ByVal pstrItem As String, Optional ByVal pstrSelect As String = "")
        Dim index As Integer = FindItem(pCombo, pstrItem, False, False)
        If index < 0 Then index = FindItem(pCombo, pstrItem, True, False)
        If index >= 0 Then pCombo.Items.RemoveAt(index)
        If pstrSelect <> "" Then SelectItemByString(pCombo, pstrSelect, True, False, -1)
    End Sub

    Private Shared Function FindItem(ByVal pCombo As ComboBox, ByVal pstrText As String, ByVal pbooStartsWith As Boolean, ByVal pbooIgnoreCase As Boolean) As Integer
        Dim wanted As String = (pstrText & "").Trim
        If wanted = "" Then Return -1
        Dim comparison As StringComparison = If(pbooIgnoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
        For i As Integer = 0 To pCombo.Items.Count - 1
            Dim itemText As String = pCombo.GetItemText(pCombo.Items(i)).Trim
            If String.Equals(itemText, wanted, comparison) OrElse (pbooStartsWith AndAlso itemText.StartsWith(wanted, comparison)) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The width in pixels of the widest item text of a list.
    ''' </summary>
    Friend Shared Function GetLongestItem(ByVal pCombo As ComboBox) As Integer
        Dim longest As Integer = 0
        For Each item As Object In pCombo.Items
            longest = Math.Max(longest, TextRenderer.MeasureText(pCombo.GetItemText(item), pCombo.Font).Width)
        Next
        Return longest
    End Function

    ''' <summary>
    ''' Widens the drop-down of a list to its widest item, measured in column pstrColumn of bound
    ''' rows (else the item text), plus pintExtra pixels and, if asked, a scroll bar.
    ''' </summary>
    Friend Shared Sub SetDroppedWidth(ByVal pCombo As ComboBox, ByVal pstrColumn As String, Optional ByVal pintExtra As Integer = 0, Optional ByVal pbooScrollBar As Boolean = False)
        Dim longest As Integer = 0
        For Each item As Object In pCombo.Items
            Dim text As String
            Dim drv As DataRowView = TryCast(item, DataRowView)
            If drv IsNot Nothing AndAlso drv.DataView.Table.Columns.Contains(pstrColumn) Then
                text = drv(pstrColumn).ToString
            Else
                text = pCombo.GetItemText(item)
            End If
            longest = Math.Max(longest, TextRenderer.MeasureText(text, pCombo.Font).Width)
        Next
        longest += pintExtra + 8
        If pbooScrollBar Then longest += SystemInformation.VerticalScrollBarWidth
        pCombo.DropDownWidth = Math.Max(pCombo.Width, longest)
    End Sub

    Friend Shared Sub SetDroppedWidth(ByVal pCombo As ComboBox, ByVal pbooScrollBar As Boolean)
        SetDroppedWidth(pCombo, "", 0, pbooScrollBar)
    End Sub

    ''' <summary>
    ''' The selected value of a list as text; "" when nothing is selected.
    ''' </summary>
    Friend Shared Function GetSelectedValue(ByVal pCombo As ComboBox) As String
        If pCombo.SelectedValue Is Nothing Then Return ""
        Return pCombo.SelectedValue.ToString
    End Function

    ''' <summary>
    ''' The selected value of a list as a number; 0 when nothing or no number is selected.
    ''' </summary>
    Friend Shared Function GetSelectedValueInt(ByVal pCombo As ComboBox) As Integer
        Dim value As String = GetSelectedValue(pCombo)
        If IsNumeric(value) Then Return CInt(value)
        Return 0
    End Function

#End Region

#Region "Controls"

    ''' <summary>
    ''' Every control on a form, nested ones included.
    ''' </summary>
    Friend Shared Function getAllControlsOnForm(ByVal pParent As Control) As ArrayList
        Dim list As New ArrayList
        For Each ctl As Control In pParent.Controls
            list.Add(ctl)
            list.AddRange(getAllControlsOnForm(ctl))
        Next
        Return list
    End Function

    ''' <summary>
    ''' The first control with the name, searched through all nested controls; Nothing if none.
    ''' </summary>
    Friend Shared Function FindControlByName(ByVal pParent As Control, ByVal pstrName As String) As Control
        Dim found() As Control = pParent.Controls.Find(pstrName, True)
        If found.Length = 0 Then Return Nothing
        Return found(0)
    End Function

    Friend Shared Sub ClearTextBoxes(ByVal pForm As Control)
        For Each ctl As Control In getAllControlsOnForm(pForm)
            If TypeOf ctl Is TextBoxBase Then ctl.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Empties every date picker of the form.
    ''' </summary>
    Friend Shared Sub ClearDates(ByVal pForm As Control)
        For Each ctl As Control In getAllControlsOnForm(pForm)
            Dim dtp As TELTANORDateTimePicker2 = TryCast(ctl, TELTANORDateTimePicker2)
            If dtp IsNot Nothing Then dtp.ClearDate()
        Next
    End Sub

    ''' <summary>
    ''' Gives every date picker of the form the style.
    ''' </summary>
    Friend Shared Sub ChangeDatePickerStyle(ByVal pForm As Control, ByVal pStyle As TELTANORDatePickerStyle)
        For Each ctl As Control In getAllControlsOnForm(pForm)
            Dim dtp As TELTANORDateTimePicker2 = TryCast(ctl, TELTANORDateTimePicker2)
            If dtp IsNot Nothing Then dtp.Style = pStyle
        Next
    End Sub

    Friend Shared Sub FocusDatePicker(ByVal pForm As Form, ByVal pPicker As TELTANORDateTimePicker2)
        pForm.ActiveControl = pPicker
        pPicker.Focus()
    End Sub

    ''' <summary>
    ''' Ends a date still being typed in the picker, so that DateOnScreen holds it.
    ''' </summary>
    Friend Shared Sub EndEditOnDatePicker(ByVal pPicker As TELTANORDateTimePicker2)
        Dim frm As Form = pPicker.FindForm
        If frm IsNot Nothing Then frm.Validate()
    End Sub

    ''' <summary>
    ''' Shows a date in a picker; an empty date empties the picker.
    ''' </summary>
    Friend Shared Sub SetDateControl(ByVal pPicker As TELTANORDateTimePicker2, ByVal pDate As Date)
        If isZeroDate(pDate) Then
            pPicker.ClearDate()
        Else
            pPicker.DateOnScreen = pDate
        End If
    End Sub

    ''' <summary>
    ''' Adds the "DirtyPanel" label (shows "*" while a form has unsaved changes) to the upper status
    ''' strip, once.
    ''' </summary>
    Friend Shared Sub AddDirtyPanel(ByVal pManager As QSSSystem.QSSNetBase.QSSStatusStripManager)
        If pManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
            pManager.UpperStatusStrip.Items.Add(New ToolStripStatusLabel With {.Name = "DirtyPanel", .Text = ""})
        End If
    End Sub

    ''' <summary>
    ''' Gives a menu item and its tool button the icon, the tool tip (when given) and the click
    ''' handler (when given).
    ''' </summary>
    Friend Shared Sub SetupMenuAndButton(ByVal pMenu As ToolStripMenuItem, ByVal pButton As ToolStripButton, ByVal pstrIcon As String, ByVal pstrToolTip As String, ByVal pHandler As EventHandler)
        Dim img As Image = TELTANORGlobal.GetTELTANORIcon(pstrIcon).ToBitmap
        pMenu.Image = img
        pButton.Image = img
        If pstrToolTip <> "" Then pButton.ToolTipText = pstrToolTip
        If pHandler IsNot Nothing Then
            AddHandler pMenu.Click, pHandler
            AddHandler pButton.Click, pHandler
        End If
    End Sub

    ''' <summary>
    ''' Prints the form's image (Print Screen of the master file forms).
    ''' </summary>
    Friend Shared Sub PrintForm(ByVal pForm As Form)
        TELTANORFormPrinter.PrintForm(pForm, True, True)
    End Sub

    Friend Shared Function ColorToWPFBrush(ByVal pColor As Color) As System.Windows.Media.SolidColorBrush
        Return New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(pColor.A, pColor.R, pColor.G, pColor.B))
    End Function

    Friend Shared Function WPFBrushToColor(ByVal pBrush As System.Windows.Media.SolidColorBrush) As Color
        Return Color.FromArgb(pBrush.Color.A, pBrush.Color.R, pBrush.Color.G, pBrush.Color.B)
    End Function

#End Region

#Region "Account classes"

    ''' <summary>
    ''' Lays out an account class control by the district's account fields (lengths, delimiters,
    ''' alphabetic or numeric), empty positions shown as blanks.
    ''' </summary>
    Friend Shared Sub SetUpAccountClass(ByVal pAccount As TELTANORAccountClass, ByVal pDistrict As TELTANORSystem.Databases.GLDSYS.DISTRICT)
        SetUpAccountFields(pAccount, pDistrict, " "c)
    End Sub

    ''' <summary>
    ''' Lays out an account class control for typing an account: as SetUpAccountClass, with "?"
    ''' allowed and shown in empty positions, no look-up and no drop list.
    ''' </summary>
    Friend Shared Sub SetUpAccountDataEntry(ByVal pAccount As TELTANORAccountClass, ByVal pDistrict As TELTANORSystem.Databases.GLDSYS.DISTRICT)
        pAccount.AllowQuestionMark = True
        pAccount.AllowLookUp = False
        pAccount.AllowDropList = False
        SetUpAccountFields(pAccount, pDistrict, "?"c)
    End Sub

    ''' <summary>
    ''' Turns the GL look-up of an account class control on or off.
    ''' </summary>
    Friend Shared Sub SetUpAccountLookup(ByVal pAccount As TELTANORAccountClass, Optional ByVal pbooAllowLookUp As Boolean = True)
        pAccount.AllowLookUp = pbooAllowLookUp
    End Sub

    Private Shared Sub SetUpAccountFields(ByVal pAccount As TELTANORAccountClass, ByVal pDistrict As TELTANORSystem.Databases.GLDSYS.DISTRICT, ByVal pFillChar As Char)
        If pDistrict Is Nothing Then Exit Sub
        With pAccount
            .ClearAcctInfo()
            .FldCount = pDistrict.AcNoFields
            For i As Integer = 0 To pDistrict.AcNoFields
                .FldLen(i) = pDistrict.AcFieldLen(i)
                .FldDelimiter(i) = pDistrict.AcFieldDelim(i)
                .FldDefaultFillChar(i) = pFillChar
                .FldNumeric(i) = UCase(pDistrict.AcFieldType(i)) <> "A"
            Next
            .FldPresetAllFields = "".PadRight(pDistrict.AcctclassLen, pFillChar)
            .Setup()
        End With
    End Sub

    ''' <summary>
    ''' Gives the cells of a grid's account column a 1-pixel left padding, so that the account
    ''' text lines up with the account class control used to edit it.
    ''' </summary>
    Friend Shared Sub PadAccountClassColumn(ByVal pColumn As DataGridViewColumn)
        If pColumn Is Nothing Then Exit Sub
        pColumn.DefaultCellStyle.Padding = New Padding(1, 0, 0, 0)
    End Sub

#End Region

End Class
