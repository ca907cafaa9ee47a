Imports System.Windows
Imports System.Windows.Controls
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Public Class uctlMonthView
    Inherits System.Windows.Controls.UserControl

#Region "Declarations"

    Public Enum DisplayOptions
        Code
        Name
        None
    End Enum

    ''' <summary>
    ''' Value is the text stored in RecordValue. Code or Name is what the cell shows, chosen by
    ''' DisplayOption.
    ''' </summary>
    Public Class DaysDefinition
        Public Name As String
        Public Code As String
        Public Value As String
        Public Brush As System.Windows.Media.Brush
    End Class

    ''' <summary>
    ''' Each code maps to one stored RecordValue: RW W, HW /, NW N, PH H, SN X, QW \, PV V. The same
    ''' mapping is written in SetupDayDefinitions, DayBoxClick and both menu branches, so change
    ''' them together. None writes nothing.
    ''' </summary>
    Public Enum CodeTypes
        None
        RW
        HW
        NW
        PH
        SN
        QW
        PV
    End Enum
    ''' <summary>
    ''' This is the first day of the current month, and it keeps the current time of day. On the
    ''' 17th, Now.Day * -1 + 1 is -16.
    ''' </summary>
    Friend _DisplayStartDate As Date = Now.AddDays(Now.Day * -1 + 1)
    ''' <summary>
    ''' Field initialisers run in declaration order, so _DisplayStartDate is already set when these
    ''' read it through the property.
    ''' </summary>
    Private _DisplayMonth As Integer = DisplayStartDate.Month
    Private _DisplayYear As Integer = DisplayStartDate.Year
    Private _cultureInfo As New System.Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentUICulture.LCID)
    Private sysCal As System.Globalization.Calendar = _cultureInfo.Calendar
    Private _monthAppointments As List(Of Appointment)
    Private _FirstMonth As Integer = 0
    Private _LastMonth As Integer = 0
    Private _DisplayVCRButtons As Boolean = True
    Private _CalendarDataTable As DataTable = Nothing
    Private _DaysDefinitions() As DaysDefinition = Nothing
    Private _DisplayOption As DisplayOptions = DisplayOptions.Code
    Private _SelectCodeType As CodeTypes = CodeTypes.None

    ''' <summary>
    ''' DayTotalsChanged is raised at the end of each BuildCalendarUI, and only when
    ''' CalendarDataTable is set.
    ''' </summary>
    Public Event DayBoxClicked(e As DayClickEventArgs)
    Public Event ClearCursor()
    Public Event DayTotalsChanged(e As TotalChangedEventArgs)


#End Region

#Region "Methods"

    Public Sub New()

        InitializeComponent()

        ' The short labels stay hidden until DisplayShortLabels is called.
        ShortPaidWorkLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortPaidHolidaysLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortPaidVacationLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortTotalPaidDaysLabel.Visibility = System.Windows.Visibility.Collapsed
    End Sub


    ''' <summary>
    ''' Exceptions from the rebuild are swallowed here, whereas DisplayOption calls BuildCalendarUI
    ''' directly and lets them through.
    ''' </summary>
    Public Sub RefreshCalendar()
        Try
            BuildCalendarUI()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Gets or sets the code type to be written on the next click
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SelectCodeType() As CodeTypes
        Get
            Return _SelectCodeType
        End Get
        Set(ByVal value As CodeTypes)
            _SelectCodeType = value
            Try
                'Turn off select mode
                For Each uctlWeekOfDays As uctlWeekOfDaysControl In uctlMonthViewGrid.Children
                    ' Pushes the code type into every day cell so that each cell writes it on its
                    ' next click. Children that are not day boxes are skipped.
                    For i As Integer = 0 To uctlWeekOfDays.WeekRowGrid.Children.Count
                        Try
                            Dim uctlDayBox As uctlDayBoxControl = TryCast(uctlWeekOfDays.WeekRowGrid.Children(i), uctlDayBoxControl)
                            If Not IsNothing(uctlDayBox) Then
                                uctlDayBox.SelectCodeType = value
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Next
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the display option (Colls in Cell, number codes or enter code with right mouse
    ''' click).
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property DisplayOption() As DisplayOptions
        Get
            Return _DisplayOption
        End Get
        Set(ByVal value As DisplayOptions)
            _DisplayOption = value
            BuildCalendarUI()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the calendar table that will be used to display the calendar month.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property CalendarDataTable() As DataTable
        Get
            Return _CalendarDataTable
        End Get
        Set(ByVal value As DataTable)
            _CalendarDataTable = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the visibility of the VCR buttons, which allow for navigating the calendar.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property DisplayVCRButtons() As Boolean
        Get
            Return _DisplayVCRButtons
        End Get
        Set(ByVal value As Boolean)
            ' Turning this off hides the long stat labels too. BuildCalendarUI shows the arrows
            ' again only while this is on.
            If value = False Then
                _DisplayVCRButtons = False
                MonthGoNext.Visibility = System.Windows.Visibility.Collapsed
                MonthGoPrev.Visibility = System.Windows.Visibility.Collapsed
                PaidWorkLabel.Visibility = System.Windows.Visibility.Collapsed
                PaidHolidaysLabel.Visibility = System.Windows.Visibility.Collapsed
                PaidVacationLabel.Visibility = System.Windows.Visibility.Collapsed
                TotalPaidDaysLabel.Visibility = System.Windows.Visibility.Collapsed
            Else
                _DisplayVCRButtons = True
                MonthGoNext.Visibility = System.Windows.Visibility.Visible
                MonthGoPrev.Visibility = System.Windows.Visibility.Visible
                PaidWorkLabel.Visibility = System.Windows.Visibility.Visible
                PaidHolidaysLabel.Visibility = System.Windows.Visibility.Visible
                PaidVacationLabel.Visibility = System.Windows.Visibility.Visible
                TotalPaidDaysLabel.Visibility = System.Windows.Visibility.Visible
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shows the short labels.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DisplayShortLabels()
        ShortPaidWorkLabel.Visibility = System.Windows.Visibility.Visible
        ShortPaidHolidaysLabel.Visibility = System.Windows.Visibility.Visible
        ShortPaidVacationLabel.Visibility = System.Windows.Visibility.Visible
        ShortTotalPaidDaysLabel.Visibility = System.Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' Hides the short labels.
    ''' </summary>
    ''' <remarks>
    ''' Workers user control can sometimes hide the labels (In instances where the groupbox already
    ''' shows the total.)
    ''' </remarks>
    Public Sub HideShortLabels()
        ShortPaidWorkLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortPaidHolidaysLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortPaidVacationLabel.Visibility = System.Windows.Visibility.Collapsed
        ShortTotalPaidDaysLabel.Visibility = System.Windows.Visibility.Collapsed
    End Sub

    ''' <summary>
    ''' Gets or sets the day definitions.  This can be read from the settings. This contains the
    ''' definitions for each day in terms of name, code, WaColor, Value.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property DaysDefinitions() As DaysDefinition()
        Get
            ' The array is built on first read, and again whenever entry 0 has no brush.
            If IsNothing(_DaysDefinitions) OrElse _DaysDefinitions(0).Brush Is Nothing Then
                'Build the array
                SetupDayDefinitions()
            End If
            Return _DaysDefinitions
        End Get
        Set(ByVal value As DaysDefinition())
            Try
                ' The new array is kept even when it is assigned before the first build.
                _DaysDefinitions = value
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' First calendar month selected.  All months before this are diabled
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property FirstMonth() As Integer
        Get
            Return _FirstMonth
        End Get
        Set(ByVal value As Integer)
            _FirstMonth = value
        End Set
    End Property

    ''' <summary>
    ''' Last calendar month selected.  All months after this are disabled.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property LastMonth() As Integer
        Get
            Return _LastMonth
        End Get
        Set(ByVal value As Integer)
            _LastMonth = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the start date used to generate the month.  Does not neccssarily have to be
    ''' the first of this month to work.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property DisplayStartDate() As Date
        Get
            Return _DisplayStartDate
        End Get
        Set(ByVal value As Date)
            _DisplayStartDate = value
            _DisplayMonth = _DisplayStartDate.Month
            _DisplayYear = _DisplayStartDate.Year
        End Set
    End Property

    ''' <summary>
    ''' Gets teh curren month that we are displaying (IE, 1 = January)
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property DisplayMonth() As Integer
        Get
            Return _DisplayMonth
        End Get
    End Property

    ''' <summary>
    ''' Gets the year we are displaying
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property DisplayYear() As Integer
        Get
            Return _DisplayYear
        End Get
    End Property

    ''' <summary>
    ''' When the user control is loaded, rebuild the calendar UI
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub uctlMonthView_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' The calendar is built on load only while _monthAppointments is Nothing.
        If Me._monthAppointments Is Nothing Then
            BuildCalendarUI()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the month user interface
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BuildCalendarUI()

        '!Populating our masterpanel!

        Dim DaysInMonth As Integer = sysCal.GetDaysInMonth(Me.DisplayStartDate.Year, DisplayStartDate.Month)
        ' Sunday is 0 and Saturday is 6. The offset is the weekday of the first of the displayed
        ' month, so day 1 lands in its true column whatever day DisplayStartDate is.
        Dim FirstDayOfMonth As Integer = CInt(System.Enum.ToObject(GetType(System.DayOfWeek), New Date(DisplayStartDate.Year, DisplayStartDate.Month, 1).DayOfWeek))
        Dim week As Integer = 0
        Dim currentWeek As New uctlWeekOfDaysControl

        'Fill in the definitions
        If IsNothing(_DaysDefinitions) OrElse _DaysDefinitions(0).Brush Is Nothing Then
            'Build the array
            SetupDayDefinitions()
        End If


        ' Old week rows and their day cells are dropped, so each rebuild attaches handlers to
        ' fresh cells only.
        uctlMonthViewGrid.Children.Clear()
        AddRowsToMonthGrid(DaysInMonth, FirstDayOfMonth)

        MonthYearLabel.Content = MonthName(Me.DisplayMonth) & " " & Me.DisplayYear

        'Fill in total stats
        PaidWorkLabel.Content = BuildPaidWorkStats()
        ' Each stat is queried twice, and the short and long labels always show the same text.
        ShortPaidWorkLabel.Content = BuildPaidWorkStats()
        PaidHolidaysLabel.Content = BuildPaidHolidayStats()
        ShortPaidHolidaysLabel.Content = BuildPaidHolidayStats()
        PaidVacationLabel.Content = BuildPaidVacationStats()
        ShortPaidVacationLabel.Content = BuildPaidVacationStats()
        TotalPaidDaysLabel.Content = BuildTotalPaidStats()
        ShortTotalPaidDaysLabel.Content = BuildTotalPaidStats()

        'Disable possibly months.
        If Me._DisplayVCRButtons Then
            MonthGoPrev.Visibility = Visibility.Visible
            MonthGoNext.Visibility = Visibility.Visible
            ' Hidden rather than Collapsed keeps the arrow's space, so the centred month label
            ' does not move. FirstMonth and LastMonth are month numbers compared without the year,
            ' and 0 means no limit.
            If FirstMonth <> 0 Then
                If FirstMonth = DisplayMonth Then
                    MonthGoPrev.Visibility = Visibility.Hidden
                End If
            End If
            If LastMonth <> 0 Then
                If LastMonth = DisplayMonth Then
                    MonthGoNext.Visibility = Visibility.Hidden
                End If
            End If
        End If


        For i As Integer = 1 To DaysInMonth

            ' A new week row starts whenever day i falls on a Sunday, that is when i + offset - 1
            ' is a multiple of 7. With offset 3 that happens on days 5, 12, 19 and 26. Day 1 never
            ' closes a row, so the first row may be partly blank.
            If i <> 1 AndAlso Math.IEEERemainder(i + FirstDayOfMonth - 1, 7) = 0 Then
                Grid.SetRow(currentWeek, week)
                uctlMonthViewGrid.Children.Add(currentWeek)

                currentWeek = New uctlWeekOfDaysControl()

                week += 1
            End If

            Dim dayCell As New uctlDayBoxControl(_DaysDefinitions)
            dayCell.DayNumberLabel.Content = i.ToString
            dayCell.Tag = New Date(Me.DisplayYear, Me.DisplayMonth, i)
            dayCell.SelectCodeType = Me.SelectCodeType

            AddHandler dayCell.DisplayDayChanged, AddressOf DisplayDayChanged

            AddHandler dayCell.DayBoxClicked, AddressOf DayBoxClick

            AddHandler dayCell.MenuOptionSelected, AddressOf MenuOptionSelected

            'Add the record value.
            Try
                'Get the itinerary code from database or blank if doesn't exist.
                If Not IsNothing(Me.CalendarDataTable) Then
                    ' Matches on the text Date.ToString gives for midnight of day i in the current
                    ' culture, so FullDate must compare equal to that text.
                    Dim fDate As String = (New Date(Me.DisplayYear, Me.DisplayMonth, i).ToString)
                    Dim sFilter As String = "FullDate = '" & fDate & "'"
                    Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
                    If dv.Count <> 0 Then
                        For Each dr As DataRowView In dv
                            Dim drValue As String = dr("RecordValue").ToString
                            ' Every definition whose Value equals the row value repaints the cell.
                            ' If two definitions share a value the later one wins, and if the date
                            ' has several rows the last row wins.
                            For count As Integer = 0 To UBound(Me._DaysDefinitions)
                                If drValue = Me._DaysDefinitions(count).Value Then
                                    dayCell.DayValueLabel.Background = Me._DaysDefinitions(count).Brush
                                    dayCell.DayValuePanel.Background = Me._DaysDefinitions(count).Brush

                                    If Me.DisplayOption = DisplayOptions.Code Then
                                        dayCell.DayValueLabel.Content = Me._DaysDefinitions(count).Code
                                    End If
                                    If Me.DisplayOption = DisplayOptions.Name Then
                                        dayCell.DayValueLabel.Content = Me._DaysDefinitions(count).Name
                                    End If
                                    If Me.DisplayOption = DisplayOptions.None Then
                                        dayCell.DayValueLabel.Content = ""
                                    End If
                                End If
                            Next
                        Next
                    End If
                End If

            Catch ex As Exception

            End Try
            ' Columns run from Sunday = 1 to Saturday = 7. In a month whose day 1 is a Wednesday
            ' (offset 3), day 1 goes to column 1 + 3 = 4. Day 5 is the first Sunday and opens week
            ' 1 at column 5 - 7 + 3 = 1.
            Grid.SetColumn(dayCell, i - (week * 7) + FirstDayOfMonth)
            currentWeek.WeekRowGrid.Children.Add(dayCell)

        Next

        Grid.SetRow(currentWeek, week)
        uctlMonthViewGrid.Children.Add(currentWeek)

        'Fire off our good ol' calendar updated event.
        BuildCalendarStats()


    End Sub

    ''' <summary>
    ''' Build the paid work stats.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildPaidWorkStats() As String
        Try
            'Build paid work stats
            If IsNothing(Me.CalendarDataTable) Then Return "Paid Work: 0.00"
            Dim sumWork, sumHalf, sumQuarter, sumSplit As Decimal
            sumWork = 0
            sumHalf = 0
            sumQuarter = 0

            'Build the results
            Dim sFilter As String = "RecordValue = 'W' AND Month = '" & Me.DisplayMonth.ToString & "'"
            Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumWork = dv.Count

            sFilter = "RecordValue = '/' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHalf = dv.Count

            sFilter = "RecordValue = '\' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumQuarter = dv.Count

            'Perform sum of work stats and write to label.
            sumSplit = sumWork + (sumHalf * 0.5) + (sumQuarter * 0.25)
            Return "Paid Work: " & String.Format("{0:f2}", sumSplit)

        Catch ex As Exception
            Return "Paid Work: 0.00"
        End Try
    End Function

    ''' <summary>
    ''' Build the paid holidays stats.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildPaidHolidayStats() As String
        Try

            If IsNothing(Me.CalendarDataTable) Then Return "Paid Holidays: 0.00"

            Dim sumHoliday As Decimal
            sumHoliday = 0

            'Build the results
            Dim sFilter As String = "RecordValue = 'H' AND Month = '" & Me.DisplayMonth.ToString & "'"
            Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHoliday = dv.Count

            Return "Paid Holidays: " & String.Format("{0:f2}", sumHoliday)

        Catch ex As Exception
            Return "Paid Holidays: 0.00"
        End Try

    End Function

    ''' <summary>
    ''' Build the paid vacation stats.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildPaidVacationStats() As String

        Try
            If IsNothing(Me.CalendarDataTable) Then Return "Paid Vacation: 0.00"
            Dim sumVacation As Decimal
            sumVacation = 0

            'Build the results
            Dim sFilter As String = "RecordValue = 'V' AND Month = '" & Me.DisplayMonth.ToString & "'"
            Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumVacation = dv.Count

            Return "Paid Vacation: " & String.Format("{0:f2}", sumVacation)
        Catch ex As Exception
            Return "Paid Vacation: 0.00"
        End Try

    End Function


    ''' <summary>
    ''' Build the total paid days stats.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildTotalPaidStats() As String

        Try
            If IsNothing(Me.CalendarDataTable) Then Return "Total Paid Days: 0.00"

            'Build paid work stats
            Dim sumWork, sumHalf, sumQuarter As Decimal
            sumWork = 0
            sumHalf = 0
            sumQuarter = 0
            Dim sumHoliday, sumVacation, sumSplit As Decimal
            sumHoliday = 0
            sumVacation = 0


            'Build the results
            Dim sFilter As String = "RecordValue = 'W' AND Month = '" & Me.DisplayMonth.ToString & "'"
            Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumWork = dv.Count

            sFilter = "RecordValue = '/' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHalf = dv.Count

            sFilter = "RecordValue = '\' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumQuarter = dv.Count

            sFilter = "RecordValue = 'H' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHoliday = dv.Count

            sFilter = "RecordValue = 'V' AND Month = '" & Me.DisplayMonth.ToString & "'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumVacation = dv.Count

            'Perform sum of work stats and write to label.
            sumSplit = sumWork + (sumHalf * 0.5) + (sumQuarter * 0.25) + sumHoliday + sumVacation
            Return "Total Paid Days: " & String.Format("{0:f2}", sumSplit)
        Catch ex As Exception
            Return "Total Paid Days: 0.00"
        End Try

    End Function


    ''' <summary>
    ''' Build the calendar stats.  This also fires off the total set event so that the main interface
    ''' can be updated.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BuildCalendarStats()
        Try
            If IsNothing(Me.CalendarDataTable) Then Exit Sub
            'Build work days (full day, half day, 1/4)
            'Build work days
            Dim sumWork, sumHalf, sumQuarter As Decimal
            sumWork = 0
            sumHalf = 0
            sumQuarter = 0
            ' Unlike the label totals, these counts have no month term and cover every row in the
            ' table.
            Dim sFilter As String = "RecordValue = 'W'"
            Dim dv As New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumWork = dv.Count

            'Build half days
            sFilter = "RecordValue = '/'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHalf = dv.Count

            'Build quarter days
            sFilter = "RecordValue = '\'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumQuarter = dv.Count

            'Build non-work days
            Dim sumNonWork As Decimal
            sumNonWork = 0
            sFilter = "RecordValue = 'N'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumNonWork = dv.Count

            'Build holidays
            Dim sumHoliday, sumVacation As Decimal
            sumHoliday = 0
            sFilter = "RecordValue = 'H'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumHoliday = dv.Count

            'Build vacation
            sumVacation = 0
            sFilter = "RecordValue = 'V'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumVacation = dv.Count

            'Build special non-work days
            Dim sumSpecialNonWork As Decimal
            sumSpecialNonWork = 0
            sFilter = "RecordValue = 'X'"
            dv = New DataView(Me.CalendarDataTable, sFilter, "FullDate", DataViewRowState.CurrentRows)
            sumSpecialNonWork = dv.Count

            'Iterate through all the days and find the first and last work days.
            Dim firstWorkDay As Date = TELTANORDateTimePicker2.ZERO_DATE
            ' Both dates stay at ZERO_DATE when the table holds no W, / or \ row. Otherwise they
            ' are the first and last such rows in table order, not in date order.
            Dim lastWorkDay As Date = TELTANORDateTimePicker2.ZERO_DATE
            Try
                For Each dr As DataRow In Me.CalendarDataTable.Rows
                    ' Values are trimmed here, while the filters above compare the stored text
                    ' exactly.
                    If dr("RecordValue").ToString.Trim = "W" OrElse dr("RecordValue").ToString.Trim = "/" OrElse dr("RecordValue").ToString.Trim = "\" Then
                        If firstWorkDay = TELTANORDateTimePicker2.ZERO_DATE Then
                            firstWorkDay = CDate(dr("FullDate"))
                        End If
                        lastWorkDay = CDate(dr("FullDate"))
                    End If
                Next
            Catch ex As Exception

            End Try

            'Now update the paid work stats.
            Dim e As New TotalChangedEventArgs
            e.Holidays = sumHoliday
            e.VacationDays = sumVacation
            ' Half days count 0.5 and quarter days 0.25. For example, 20 W, 3 / and 2 \ give 20 +
            ' 1.5 + 0.5 = 22. The multiplications run in Double, and rounding to 2 places before
            ' the cast removes any binary fraction that arithmetic may leave.
            e.WorkDays = CType(Math.Round(sumWork + sumHalf * 0.5 + sumQuarter * 0.25, 2), Decimal)
            ' TotalDays is holidays + work + vacation. It leaves out N and X days.
            e.TotalDays = Decimal.Add(Decimal.Add(e.Holidays, e.WorkDays), e.VacationDays)
            e.FirstWorkDay = firstWorkDay
            e.LastWorkDay = lastWorkDay
            RaiseEvent DayTotalsChanged(e)

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Add the correct numbers of rows to month grid
    ''' </summary>
    ''' <param name="DaysInMonth"></param>
    ''' <param name="OffSetDays"></param>
    ''' <remarks></remarks>
    Private Sub AddRowsToMonthGrid(ByVal DaysInMonth As Integer, ByVal OffSetDays As Integer)
        uctlMonthViewGrid.RowDefinitions.Clear()
        Dim rowHeight As New GridLength(60, GridUnitType.Star)

        'We're assuming the number of trailing days is less than the first displayed week.
        'Actually we'll always display more than 1 trailing day because of the way months are constructed.
        Dim NumDaysPerWeek As Integer = 7
        ' These are the blank cells after the last day, up to Saturday. A month ending on a Friday
        ' (5) gets 7 - 6 = 1; a month ending on a Saturday gets 0.
        Dim NumTrailingDays As Integer = NumDaysPerWeek - (CInt(System.Enum.ToObject(GetType(System.DayOfWeek), New Date(Me.DisplayStartDate.Year, Me.DisplayStartDate.Month, DaysInMonth).DayOfWeek)) + 1)
        ' The leading blanks, the days and the trailing blanks fill whole weeks. A 31-day month
        ' that starts on a Wednesday ends on a Friday, giving (31 + 3 + 1) / 7 = 5 rows.
        Dim countOfRows As Integer = (DaysInMonth + OffSetDays + NumTrailingDays) / 7

        For i As Integer = 1 To countOfRows
            Dim rowMonth As New RowDefinition
            rowMonth.Height = rowHeight

            uctlMonthViewGrid.RowDefinitions.Add(rowMonth)
        Next

    End Sub

    ''' <summary>
    ''' Update the months by the number of Months Passed
    ''' </summary>
    ''' <param name="MonthsToAdd"></param>
    ''' <remarks></remarks>
    Private Sub UpdateMonth(ByVal MonthsToAdd As Integer)
        Dim e As New MonthChangedEventArgs()
        ' AddMonths clamps to the last valid day, so a start date of 31 January moves to the end
        ' of February. A start on the first of a month stays on the first.
        Me.DisplayStartDate = Me.DisplayStartDate.AddMonths(MonthsToAdd)

        e.NewDisplayStartDate = Me.DisplayStartDate
        BuildCalendarUI()
    End Sub

    ''' <summary>
    ''' Go to a specific date in the calendar (Month view only)
    ''' </summary>
    ''' <param name="NewDate"></param>
    ''' <remarks></remarks>
    Public Sub GoToMonth(ByVal NewDate As Date)
        Dim e As New MonthChangedEventArgs()
        ' The date is used as given. The grid is laid out from the first of its month, so any
        ' day of the month lines up.
        Me.DisplayStartDate = NewDate
        e.NewDisplayStartDate = Me.DisplayStartDate
        BuildCalendarUI()
    End Sub


    ''' <summary>
    ''' Perform the go back one month command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MonthGoPrev_MouseLeftButtonUp(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        UpdateMonth(-1)
    End Sub

    ''' <summary>
    ''' Perfom the go forward one month command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MonthGoNext_MouseLeftButtonUp(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        UpdateMonth(+1)
    End Sub

    ''' <summary>
    ''' When a menu option is selected in the MenuOptionSelect event, call this function which will
    ''' update the database and the calendar.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuOptionSelected(ByVal e As uctlDayBoxControl.MenuOptionsArgs)
        Try

            Select Case e.ItemClicked

                Case "Release"
                    RaiseEvent ClearCursor()

                Case "Week"

                    'If they have not selected a code
                    If Me.SelectCodeType = CodeTypes.None Then Exit Sub

                    'If the day the menu option was clicked on is weekend
                    If e.CurrentDate.DayOfWeek = 0 OrElse e.CurrentDate.DayOfWeek = 6 Then Exit Sub

                    'Get the rest of the current work week
                    Dim currentDate As Date = e.CurrentDate
                    Dim firstDayPassed As Boolean = True
                    Dim originalCode As String = ""
                    Dim blockEnded As Boolean = False
                    ' Walks from the clicked weekday through Saturday, one date per pass. A
                    ' Wednesday click covers Wednesday to Saturday. The weekend test below leaves
                    ' the Saturday row alone, so Wednesday to Friday change.
                    For day As Integer = CType(e.CurrentDate.DayOfWeek, Integer) To 6
                        Dim sFilter As String = "FullDate = '#" & currentDate & "#'"
                        Dim calendarUpdate() As DataRow = Me._CalendarDataTable.Select(sFilter)

                        'Change all the days forward until we hit a day that has a different code.
                        For Each dr As DataRow In calendarUpdate
                            ' The first matched row fixes the code being replaced. A later day
                            ' with another code ends the walk, so no later date is changed.
                            If firstDayPassed = True Then
                                originalCode = dr("RecordValue").ToString
                                firstDayPassed = False
                            Else
                                'If the currently selected row is not the original, this is a new block
                                If dr("RecordValue").ToString <> originalCode Then
                                    blockEnded = True
                                    Exit For
                                End If
                            End If


                            'Else = it is the original.  Check to see if it is a weekend, if not proceed.
                            If dr("DayOfWeek").ToString <> "Sunday" AndAlso _
                                dr("DayOfWeek").ToString <> "Saturday" Then

                                'Then change all the selected cells (in the calendar array) to the new element value.
                                Select Case Me.SelectCodeType
                                    Case CodeTypes.HW
                                        dr("RecordValue") = "/"
                                    Case CodeTypes.NW
                                        dr("RecordValue") = "N"
                                    Case CodeTypes.PH
                                        dr("RecordValue") = "H"
                                    Case CodeTypes.RW
                                        dr("RecordValue") = "W"
                                    Case CodeTypes.SN
                                        dr("RecordValue") = "X"
                                    Case CodeTypes.QW
                                        dr("RecordValue") = "\"
                                    Case CodeTypes.PV
                                        dr("RecordValue") = "V"
                                End Select
                            End If

                        Next

                        If blockEnded Then Exit For

                        currentDate = currentDate.AddDays(1)

                    Next
                    RefreshCalendar()

                Case "Month"
                    'If they have not selected a code
                    If Me.SelectCodeType = CodeTypes.None Then Exit Sub
                    'Get the rest of the current work week
                    Dim originalCode As String = ""
                    'Get the original code
                    Dim sFilter As String = "FullDate = '#" & e.CurrentDate & "#'"
                    Dim calendarUpdate1() As DataRow = Me._CalendarDataTable.Select(sFilter)
                    ' When the date has several rows, the last one gives the code.
                    For Each dr As DataRow In calendarUpdate1
                        originalCode = dr("RecordValue").ToString
                    Next

                    'Set the filter to this month
                    sFilter = "FullDate > '#" & e.CurrentDate.AddDays(-1) & "#' AND FullDate < '#" & Me.EndOfMonth(e.CurrentDate, 0).AddDays(1) & "#'"
                    Dim calendarUpdate() As DataRow = Me._CalendarDataTable.Select(sFilter)

                    'Update all dates that match the original code until we hit a weekend.
                    For Each dr As DataRow In calendarUpdate
                        'Check for the original code.

                        If dr("RecordValue").ToString = originalCode Then
                            ' A click on a Sunday changes only Sunday rows, and a click on a
                            ' Saturday only Saturday rows. These jumps skip every other row.
                            If e.CurrentDate.DayOfWeek = 0 AndAlso dr("DayOfWeek").ToString <> "Sunday" Then GoTo SkipMe
                            If e.CurrentDate.DayOfWeek = 6 AndAlso dr("DayOfWeek").ToString <> "Saturday" Then GoTo SkipMe

                            'Else = it is the original.  Check to see if it is a weekend, if not proceed.
                            If e.CurrentDate.DayOfWeek = 0 OrElse e.CurrentDate.DayOfWeek = 6 _
                                OrElse dr("DayOfWeek").ToString <> "Sunday" AndAlso _
                                dr("DayOfWeek").ToString <> "Saturday" Then

                                'Then change all the selected cells (in the calendar array) to the new element value.
                                Select Case Me.SelectCodeType
                                    Case CodeTypes.HW
                                        dr("RecordValue") = "/"
                                    Case CodeTypes.NW
                                        dr("RecordValue") = "N"
                                    Case CodeTypes.PH
                                        dr("RecordValue") = "H"
                                    Case CodeTypes.RW
                                        dr("RecordValue") = "W"
                                    Case CodeTypes.SN
                                        dr("RecordValue") = "X"
                                    Case CodeTypes.QW
                                        dr("RecordValue") = "\"
                                    Case CodeTypes.PV
                                        dr("RecordValue") = "V"
                                End Select
                            End If

                        End If
SkipMe:
                    Next
                    RefreshCalendar()
            End Select
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Gets the end of the month
    ''' </summary>
    ''' <param name="d">The d.</param>
    ''' <param name="m">The m.</param>
    ''' <returns></returns>
    ''' <remarks>The method finds the begining of the following month and
    ''' subtracts one day
    ''' </remarks>
    Private Function EndOfMonth(ByVal d As Date, ByVal m As Integer) As Date
        ' Goes to the first of the month, adds a month, then steps back one day. For 15 March: 1
        ' April less 1 day is 31 March.
        Return d.AddDays(1 - d.Day).AddMonths(m + 1).AddDays(-1)
    End Function

    ''' <summary>
    ''' When the display day changes (Release, week, month) update the display.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DisplayDayChanged(ByVal e As uctlDayBoxControl.DayChangedEventArgs)

        Try
            Dim sFilter As String = "FullDate = '#" & e.CurrentDate & "#'"
            Dim calendarUpdate() As DataRow = Me._CalendarDataTable.Select(sFilter)

            For Each dr As DataRow In calendarUpdate
                ' Only the first row for the date takes the new value.
                dr("RecordValue") = e.NewValue

                Exit For
            Next

            RefreshCalendar()

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Setup the day definitions
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupDayDefinitions()
        ' There are seven entries, indexes 0 to 6. DaysDefinitions and BuildCalendarUI treat a
        ' missing brush on entry 0 as "not built", so entry 0 must always get a brush.
        ReDim _DaysDefinitions(6)

        Dim strColor As String = "#FFC0FFC0"
        Dim clr As Color = Color.AliceBlue

        'Regular Work Day
        _DaysDefinitions(0) = New DaysDefinition
        _DaysDefinitions(0).Name = "Regular Work Day"
        _DaysDefinitions(0).Code = "RW"
        _DaysDefinitions(0).Value = "W"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_0", "#FFC0FFC0")
        Catch ex As Exception

        End Try
        ' If SettingValue throws, each entry falls back to its own default colour.
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(0).Brush = ColorToWPFBrush(clr)

        'Half Day
        _DaysDefinitions(1) = New DaysDefinition
        _DaysDefinitions(1).Name = "Half Day"
        _DaysDefinitions(1).Code = "HW"
        _DaysDefinitions(1).Value = "/"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_1", "#FF008000")
        Catch ex As Exception
            strColor = "#FF008000"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(1).Brush = ColorToWPFBrush(clr)

        'Non-work day
        _DaysDefinitions(2) = New DaysDefinition
        _DaysDefinitions(2).Name = "Non-work Day"
        _DaysDefinitions(2).Code = "NW"
        _DaysDefinitions(2).Value = "N"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_2", "#FFFF8080")
        Catch ex As Exception
            strColor = "#FFFF8080"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(2).Brush = ColorToWPFBrush(clr)

        'Paid holiday
        _DaysDefinitions(3) = New DaysDefinition
        _DaysDefinitions(3).Name = "Paid Holiday"
        _DaysDefinitions(3).Code = "PH"
        _DaysDefinitions(3).Value = "H"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_3", "#FFFFC080")
        Catch ex As Exception
            strColor = "#FFFFC080"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(3).Brush = ColorToWPFBrush(clr)

        'Special non-work
        _DaysDefinitions(4) = New DaysDefinition
        _DaysDefinitions(4).Name = "Special Non-work Day"
        _DaysDefinitions(4).Code = "SN"
        _DaysDefinitions(4).Value = "X"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_4", "#FFFFC0C0")
        Catch ex As Exception
            strColor = "#FFFFC0C0"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(4).Brush = ColorToWPFBrush(clr)


        'Quarter
        _DaysDefinitions(5) = New DaysDefinition
        _DaysDefinitions(5).Name = "Quarter Day"
        _DaysDefinitions(5).Code = "QW"
        _DaysDefinitions(5).Value = "\"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_5", "#FF00FF40")
        Catch ex As Exception
            strColor = "#FF00FF40"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(5).Brush = ColorToWPFBrush(clr)

        'Paid Vacation
        _DaysDefinitions(6) = New DaysDefinition
        _DaysDefinitions(6).Name = "Paid Vacation"
        _DaysDefinitions(6).Code = "PV"
        _DaysDefinitions(6).Value = "V"
        Try
            strColor = QSSXDSProxy.SettingValue("GENERAL", "WC_COLORS_6", "#FFFF80C0")
        Catch ex As Exception
            strColor = "#FFFF80C0"

        End Try
        clr = ColorTranslator.FromHtml(strColor)
        _DaysDefinitions(6).Brush = ColorToWPFBrush(clr)
    End Sub


    Private Sub DayBoxClick(ByVal e As uctlDayBoxControl.DayBoxEventArgs)

        ' Every click on a day box is reported, whether or not a code is selected.
        Dim clickArgs As New DayClickEventArgs
        clickArgs.StartDate = e.CurrentDate
        clickArgs.EndDate = e.CurrentDate
        RaiseEvent DayBoxClicked(clickArgs)

        Try
            ' With no code selected, a click changes nothing.
            If Me.SelectCodeType = CodeTypes.None Then Exit Sub

            Dim sFilter As String = "FullDate = '#" & e.CurrentDate & "#'"
            Dim calendarUpdate() As DataRow = Me._CalendarDataTable.Select(sFilter)

            For Each dr As DataRow In calendarUpdate
                'Change all the selected cells (in the calendar array) to the new element value.
                Select Case Me.SelectCodeType
                    Case CodeTypes.HW
                        dr("RecordValue") = "/"
                    Case CodeTypes.NW
                        dr("RecordValue") = "N"
                    Case CodeTypes.PH
                        dr("RecordValue") = "H"
                    Case CodeTypes.RW
                        dr("RecordValue") = "W"
                    Case CodeTypes.SN
                        dr("RecordValue") = "X"
                    Case CodeTypes.QW
                        dr("RecordValue") = "\"
                    Case CodeTypes.PV
                        dr("RecordValue") = "V"
                End Select

                ' Only the first row for the date is changed.
                Exit For
            Next
            RefreshCalendar()
        Catch ex As Exception

        End Try


    End Sub

#End Region

End Class
