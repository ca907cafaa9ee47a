''' <summary>
''' Arguments for the DayClicked and RequirementClicked user interface events.
''' </summary>
''' <remarks></remarks>
Public Structure DayClickEventArgs
    ''' <summary>
    '''  Represents the starting date of a date range.
    ''' </summary>
    ''' <remarks></remarks>
    Dim StartDate As Date?

    ''' <summary>
    ''' Represents the ending date of a date range.
    ''' </summary>
    ''' <remarks></remarks>
    Dim EndDate As Date?
    ''' <summary>
    ''' Represents the ID number for the candidate.
    ''' </summary>
    ''' <remarks></remarks>
    Dim CandidateId As Integer?
    ''' <summary>
    ''' Represents the ID number for a requirement.
    ''' </summary>
    ''' <remarks></remarks>
    Dim RequirementId As Integer?
End Structure

''' <summary>
''' Arguments for the SelectedDateChanged and SelectedMonthChanged or SelectedYearChanged user interface events.
''' </summary>
''' <remarks></remarks>
Public Structure MonthChangedEventArgs
    ''' <summary>
    ''' First date shown after the selected date, month or year changes. It is a plain Date, unlike
    ''' the nullable fields of DayClickEventArgs, so it always has a value.
    ''' </summary>
    Dim NewDisplayStartDate As Date
End Structure

''' <summary>
''' An entry shown on a day of the month view; uctlMonthView keeps the month's entries in a list.
''' </summary>
Public Class Appointment
End Class
