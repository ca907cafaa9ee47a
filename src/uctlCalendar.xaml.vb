' Wraps the AptCalendar month view so a host can use it through one control. Every property and
' most methods forward straight to AptCalendar, which holds all the state. Its ClearCursor and
' DayTotalsChanged events are re-raised under the same names by handlers attached in the
' constructor, and any exception thrown by the host's handlers is swallowed.
Imports System.Windows.Controls
Public Class uctlCalendar

    Public Event ClearCursor()
    Public Event DayTotalsChanged(ByVal e As TotalChangedEventArgs)

    Public Sub GoToMonth(ByVal NewDate As Date)
        AptCalendar.GoToMonth(NewDate)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Handlers are attached right after InitializeComponent, since AptCalendar is created when
        ' the markup is loaded.
        AddHandler AptCalendar.ClearCursor, AddressOf MenuOptionSelected
        AddHandler AptCalendar.DayTotalsChanged, AddressOf DaysChanged

    End Sub

    ''' <summary>
    ''' Passes the totals event arguments through unchanged; an exception from any listener is
    ''' caught and dropped, so it never reaches the inner calendar.
    ''' </summary>
    Private Sub DaysChanged(ByVal e As TotalChangedEventArgs)
        Try
            RaiseEvent DayTotalsChanged(e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Relays ClearCursor with no arguments, with the same catch-all as DaysChanged.
    ''' </summary>
    Private Sub MenuOptionSelected()
        Try
            RaiseEvent ClearCursor()
        Catch ex As Exception

        End Try
    End Sub

    Public Property DaysDefinitions() As uctlMonthView.DaysDefinition()
        Get
            Return AptCalendar.DaysDefinitions
        End Get
        Set(ByVal value As uctlMonthView.DaysDefinition())
            AptCalendar.DaysDefinitions = value
        End Set
    End Property

    ''' <summary>
    ''' FirstMonth and LastMonth are passed through as plain integers with no range check in this
    ''' wrapper.
    ''' </summary>
    Public Property FirstMonth() As Integer
        Get
            Return AptCalendar.FirstMonth
        End Get
        Set(ByVal value As Integer)
            AptCalendar.FirstMonth = value
        End Set
    End Property

    Public Property LastMonth() As Integer
        Get
            Return AptCalendar.LastMonth
        End Get
        Set(ByVal value As Integer)
            AptCalendar.LastMonth = value
        End Set
    End Property

    Public Property SelectCodeType() As uctlMonthView.CodeTypes
        Get
            Return AptCalendar.SelectCodeType
        End Get
        Set(ByVal value As uctlMonthView.CodeTypes)
            AptCalendar.SelectCodeType = value
        End Set
    End Property

    Private Sub DayBoxDoubleClicked_event(ByVal e As DayClickEventArgs) Handles AptCalendar.DayBoxClicked

    End Sub


    Public Property DisplayVCRButtons() As Boolean
        Get
            Return AptCalendar.DisplayVCRButtons
        End Get
        Set(ByVal value As Boolean)
            AptCalendar.DisplayVCRButtons = value
        End Set
    End Property

    Public Sub DisplayShortLabels()
        AptCalendar.DisplayShortLabels()
    End Sub

    Public Sub HideShortLabels()
        AptCalendar.HideShortLabels()
    End Sub

    Public Property CalendarDataTable() As DataTable
        Get
            Return AptCalendar.CalendarDataTable
        End Get
        Set(ByVal value As DataTable)
            AptCalendar.CalendarDataTable = value
        End Set
    End Property

    Public Property DisplayOption() As uctlMonthView.DisplayOptions
        Get
            Return AptCalendar.DisplayOption
        End Get
        Set(ByVal value As uctlMonthView.DisplayOptions)
            AptCalendar.DisplayOption = value
        End Set
    End Property


    ''' <summary>
    ''' Read-only here; GoToMonth is the way this wrapper changes the shown month.
    ''' </summary>
    Public ReadOnly Property DisplayMonth() As Integer
        Get
            Return AptCalendar.DisplayMonth
        End Get
    End Property

    Public ReadOnly Property DisplayYear() As Integer
        Get
            Return AptCalendar.DisplayYear
        End Get
    End Property

    ''' <summary>
    ''' Exceptions from the refresh are caught and discarded, so the call returns normally either
    ''' way.
    ''' </summary>
    Public Sub RefreshCalendar()
        Try

            AptCalendar.RefreshCalendar()
        Catch ex As Exception

        End Try

    End Sub

End Class
