' Implements one day cell of a month view. The cell takes its date from Tag, colours its context
' menu from the shared day definitions each time the menu opens, and turns clicks into events. A
' left press raises DayBoxClicked. Each day-code menu item passes a one-character code through
' RaiseEventDayChanged to DisplayDayChanged. The Week, Month and Release items go through
' RaiseEventMenuOptionSelected to MenuOptionSelected. The owner must put a date-convertible value
' in Tag for these events to carry a real date.
Imports System.ComponentModel

Public Class uctlDayBoxControl

#Region "Class Fields"
    ''' <summary>
    ''' Stores the caller's array reference, not a copy, so elements the owner changes in place show
    ''' up the next time the menu opens.
    ''' </summary>
    Private _DaysDefinitions As uctlMonthView.DaysDefinition()
    Private _SelectedCode As uctlMonthView.CodeTypes
#End Region

#Region "Events"
#Region "Day Changed"
    Public Event DisplayDayChanged(e As DayChangedEventArgs)
    Public Structure DayChangedEventArgs
        Dim NewValue As String
        Dim CurrentDate As DateTime
    End Structure
#End Region

#Region "Day clicked (left)"
    Public Event DayBoxClicked(ByVal e As DayBoxEventArgs)
    Public Structure DayBoxEventArgs
        Dim CurrentDate As DateTime
    End Structure
#End Region

#Region "Menu Options"
    Public Event MenuOptionSelected(e As MenuOptionsArgs)
    Public Structure MenuOptionsArgs
        Dim ItemClicked As String
        Dim CurrentDate As DateTime
    End Structure
#End Region
#End Region

#Region "Constructor"
    Public Sub New(ByRef DayDefinitions As uctlMonthView.DaysDefinition())
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _DaysDefinitions = DayDefinitions
        ' Every left press anywhere on the control goes to RaiseEventDayBoxClick.
        AddHandler Me.MouseLeftButtonDown, AddressOf RaiseEventDayBoxClick
    End Sub
#End Region

#Region "Properties"
    Public Property SelectCodeType() As uctlMonthView.CodeTypes
        Get
            Return _SelectedCode
        End Get
        Set(ByVal value As uctlMonthView.CodeTypes)
            _SelectedCode = value
        End Set
    End Property
#End Region

#Region "Form Events"

#Region "Context Menu"

#Region "Selection Options"
    Private Sub ClickRW()
        RaiseEventDayChanged("W")
    End Sub
    Private Sub ClickNW()
        RaiseEventDayChanged("N")
    End Sub
    Private Sub ClickSN()
        RaiseEventDayChanged("X")
    End Sub
    Private Sub ClickHD()
        RaiseEventDayChanged("/")
    End Sub
    Private Sub ClickQD()
        RaiseEventDayChanged("\")
    End Sub
    Private Sub ClickPH()
        RaiseEventDayChanged("H")
    End Sub
    Private Sub ClickPV()
        RaiseEventDayChanged("V")
    End Sub
#End Region

    Private Sub CxmOpened()
        Try
            ' A definition whose Code matches none of the listed cases is ignored, and a later
            ' entry with the same code overwrites an earlier brush.
            For Each def In _DaysDefinitions
                Select Case def.Code
                    Case "RW" : cxmRW.Background = def.Brush
                    Case "NW" : cxmNW.Background = def.Brush
                    Case "SN" : cxmSN.Background = def.Brush
                    Case "HW" : cxmHD.Background = def.Brush
                    Case "QW" : cxmQD.Background = def.Brush
                    Case "PH" : cxmPH.Background = def.Brush
                    Case "PV" : cxmPV.Background = def.Brush
                End Select
            Next
            ' Both copy-like items are re-enabled first so that a disabled state from an earlier
            ' opening does not carry over.
            cxmCLW.IsEnabled = True
            cxmCLM.IsEnabled = True
            If _SelectedCode = uctlMonthView.CodeTypes.None Then
                cxmCLW.IsEnabled = False
                cxmCLM.IsEnabled = False
            Else
                Dim dateValue As Date
                dateValue = CDate(Me.Tag)
                ' For an enum, Case Nothing matches value 0, which is Sunday, so the week item is
                ' disabled on Sundays and Saturdays. If Tag cannot be converted, CDate throws, the
                ' catch swallows the exception, and the week item stays enabled.
                Select Case dateValue.DayOfWeek
                    Case Nothing, DayOfWeek.Saturday
                        cxmCLW.IsEnabled = False
                End Select
            End If
        Catch ex As System.Exception

        End Try
    End Sub

#Region "Import Like Options"
    Private Sub ClickChangeLikeWeek()
        Try
            RaiseEventMenuOptionSelected("Week")
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub ClickChangeLikeMonth()
        Try
            RaiseEventMenuOptionSelected("Month")
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub ClickRelease()
        Try
            RaiseEventMenuOptionSelected("Release")
        Catch ex As System.Exception

        End Try
    End Sub
#End Region
#End Region

#Region "Day Click Occured"
    Private Sub RaiseEventDayBoxClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)

        Try
            Dim evnt As New DayBoxEventArgs
            ' Without a Tag, CurrentDate keeps its default DateTime value, and the event is still
            ' raised.
            If Not (Me.Tag Is Nothing) Then
                evnt.CurrentDate = CDate(Me.Tag)
            End If
            RaiseEvent DayBoxClicked(evnt)
        Catch ex As System.Exception

        End Try
    End Sub
#End Region

#Region "Day Changed"
    Private Sub RaiseEventDayChanged(ByVal NewValue As String)

        Try
            ' This is a structure, so it needs no New and its fields start at their default
            ' values. The event is raised only if the CDate conversion above it succeeds.
            Dim evnt As DayChangedEventArgs
            evnt.NewValue = NewValue
            If Not (Me.Tag Is Nothing) Then
                evnt.CurrentDate = CDate(Me.Tag)
            End If
            RaiseEvent DisplayDayChanged(evnt)
        Catch ex As System.Exception

        End Try
    End Sub
#End Region

#Region "Menu Option Selected"
    Private Sub RaiseEventMenuOptionSelected(ByVal NewValue As String)
        Try
            ' Same pattern as the other raisers: ItemClicked carries the fixed text from the menu
            ' handler, and a Tag that cannot be converted means no event is raised.
            Dim evnt As MenuOptionsArgs
            evnt.ItemClicked = NewValue
            If Not (Me.Tag Is Nothing) Then
                evnt.CurrentDate = CDate(Me.Tag)
            End If
            RaiseEvent MenuOptionSelected(evnt)
        Catch ex As System.Exception

        End Try
    End Sub
#End Region

#End Region
End Class
