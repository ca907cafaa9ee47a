' Hosts the WPF calendar control uctlCalendar inside a Windows Forms ElementHost so it can sit on
' a WinForms form. Nearly every property and method forwards straight to the hosted calendar, and
' this wrapper keeps no copy of its settings, data table or month range. The constructor wires up
' the host, makes the calendar its child and subscribes to two calendar events. Day total changes
' are re-raised from this control, and a clear-cursor request from the calendar resets the
' selected code type and cursor.
Imports QSSNETDataBase
Imports System.Windows
Imports System.Windows.Input

Partial Public Class uctlNewCalendar
    ''' <summary>
    ''' Both the host and the calendar are created along with this control, and every forwarding
    ''' member below reads and writes this one calendar instance.
    ''' </summary>
    Private host As Integration.ElementHost = New Integration.ElementHost
    Private edit As uctlCalendar = New uctlCalendar
    ''' <summary>
    ''' Raised by DaysChanged whenever the hosted calendar raises its own DayTotalsChanged, passing
    ''' the same arguments object through.
    ''' </summary>
    Public Event DayTotalsChanged(ByVal e As TotalChangedEventArgs)

    Public Property DaysDefinitions() As uctlMonthView.DaysDefinition()
        Get
            Return edit.DaysDefinitions
        End Get
        Set(ByVal value As uctlMonthView.DaysDefinition())
            edit.DaysDefinitions = value
        End Set
    End Property
    Public Property DisplayOption() As uctlMonthView.DisplayOptions
        Get
            Return edit.DisplayOption
        End Get
        Set(ByVal value As uctlMonthView.DisplayOptions)
            edit.DisplayOption = value
        End Set
    End Property
    Public Property DisplayVCRButtons() As Boolean
        Get
            Return edit.DisplayVCRButtons
        End Get
        Set(ByVal value As Boolean)
            edit.DisplayVCRButtons = value
        End Set
    End Property
    Public Sub DisplayShortLabels()
        edit.DisplayShortLabels()
    End Sub
    Public Sub HideShortLabels()
        edit.HideShortLabels()
    End Sub
    Public Sub GoToMonth(ByVal NewDate As System.DateTime)
        edit.GoToMonth(NewDate)
    End Sub

    Public Property FirstMonth() As Integer
        Get
            Return edit.FirstMonth
        End Get
        Set(ByVal value As Integer)
            edit.FirstMonth = value
        End Set
    End Property
    Public Property LastMonth() As Integer
        Get
            Return edit.LastMonth
        End Get
        Set(ByVal value As Integer)
            edit.LastMonth = value
        End Set
    End Property
    Public Property CalendarDataTable() As DataTable
        Get
            Return edit.CalendarDataTable
        End Get
        Set(ByVal value As DataTable)
            edit.CalendarDataTable = value
        End Set
    End Property

    Public ReadOnly Property DisplayMonth() As Integer
        Get
            Return edit.DisplayMonth
        End Get
    End Property
    Public ReadOnly Property DisplayYear() As Integer
        Get
            Return edit.DisplayYear
        End Get
    End Property
    ''' <summary>
    ''' Any exception from the calendar's refresh is swallowed, so the caller is not told when a
    ''' refresh fails.
    ''' </summary>
    Public Sub RefreshCalendar()
        Try
            edit.RefreshCalendar()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This maps to the WPF Cursor of the calendar, not to the WinForms cursor of this control or
    ''' of the host.
    ''' </summary>
    Public Property InputCursor() As Input.Cursor
        Get
            Return edit.Cursor
        End Get
        Set(ByVal value As Input.Cursor)
            edit.Cursor = value
        End Set
    End Property
    Public Property SelectCodeType() As uctlMonthView.CodeTypes
        Get
            Return edit.SelectCodeType
        End Get
        Set(ByVal value As uctlMonthView.CodeTypes)
            edit.SelectCodeType = value
        End Set
    End Property
    ''' <summary>
    ''' Runs both when called directly and when the calendar raises ClearCursor. It clears the
    ''' selected code type first, then restores the arrow cursor, and any failure is swallowed.
    ''' </summary>
    Public Sub ClearCursor()
        Try
            SelectCodeType = uctlMonthView.CodeTypes.None
            InputCursor = Input.Cursors.Arrow
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        host.Size = New Drawing.Size(650, 400)
        host.Location = New System.Drawing.Point(0, 0)
        host.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        host.Dock = System.Windows.Forms.DockStyle.Fill
        host.Location = New System.Drawing.Point(0, 0)
        host.Name = "ElementHost1"
        host.Size = New System.Drawing.Size(650, 400)
        host.TabIndex = 0
        host.Text = "ElementHost1"
        ' Makes the WPF calendar the host's content, then adds the host to this control so the
        ' calendar is shown inside it.
        host.Child = edit
        Me.Controls.Add(host)
        ' VCR buttons start switched on, and callers can turn them off through DisplayVCRButtons.
        edit.DisplayVCRButtons = True
        ' Routes the calendar's ClearCursor and DayTotalsChanged events to this control's handlers
        ' so they reach the containing form.
        AddHandler edit.ClearCursor, AddressOf ClearCursor
        AddHandler edit.DayTotalsChanged, AddressOf DaysChanged


    End Sub
    ''' <summary>
    ''' Exceptions thrown by subscribers of DayTotalsChanged are swallowed here, so they do not
    ''' propagate back into the calendar that raised the event.
    ''' </summary>
    Private Sub DaysChanged(ByVal e As TotalChangedEventArgs)
        Try
            RaiseEvent DayTotalsChanged(e)
        Catch ex As Exception

        End Try
    End Sub

End Class
