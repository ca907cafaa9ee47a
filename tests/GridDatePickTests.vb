' A date picked from a grid date cell's calendar: today's date picked in an empty cell fills it (J69).

Partial Public Class ComplexFileTests

    <Fact>
    Public Sub J69_TodayPickedInAnEmptyDateCellFillsIt()
        CloseLeftForms()
        Dim f As frmPSMF = NewPaySchedule("PK69", "PICKED TODAY")
        Dim g As DataGridView = f.qgrdPayrolls
        ' Tomorrow fills End and Paid, so Start is the only empty date on the line.
        Dim today As String = Date.Today.ToString("MM/dd/yyyy"), tomorrow As String = Date.Today.AddDays(1).ToString("MM/dd/yyyy")
        h.Ui(Sub()
                 ' DBNull empties the Start cell rather than leaving it with a date.
                 g(2, 0).Value = DBNull.Value : g(3, 0).Value = tomorrow : g(4, 0).Value = tomorrow
             End Sub)
        ' The empty Start cell clicked, its calendar opened at the arrow, today's date clicked in it, Tab.
        ClickCell(g, 2, 0)
        h.Ui(Sub()
                 Dim editor As DateTimePicker = CType(g.EditingControl, DateTimePicker)
                 ' The mouse-down lands 6 pixels inside the editor's right edge, at mid-height,
                 ' where the existing comment places the drop-down arrow.
                 ProgramHarness.Raise(editor, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, editor.Width - 6, editor.Height \ 2, 0))
                 ' The calendar is read from a non-public field; if the field is missing, GetField
                 ' returns Nothing and the next call throws.
                 Dim calendar As MonthCalendar = CType(GetType(DateTimePicker).GetField("month_calendar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(editor), MonthCalendar)
                 ' Every pixel of the calendar is hit-tested until one falls on today's date;
                 ' First throws if today is not shown.
                 Dim spot As Point = (From x In Enumerable.Range(0, calendar.Width) From y In Enumerable.Range(0, calendar.Height)
                                      Let hit = calendar.HitTest(x, y)
                                      Where hit.HitArea = MonthCalendar.HitArea.Date AndAlso hit.Time = Date.Today Select New Point(x, y)).First()
                 ' A down and an up make the click.
                 For Each onEvent As String In {"OnMouseDown", "OnMouseUp"}
                     ProgramHarness.Raise(calendar, onEvent, New MouseEventArgs(MouseButtons.Left, 1, spot.X, spot.Y, 0))
                 Next
                 ' Tab ends the edit, so the picked date is committed to the cell before it is
                 ' read.
                 PressKey(g, Keys.Tab)
             End Sub)
        Assert.Equal(today, h.Ui(Function() CStr(g(2, 0).FormattedValue)))
        Assert.Equal("Add complete.", Press(f, "tsbSave"))
        Close(f)
        ' Single fails if no stored line, or more than one, contains "PK69  01".
        Dim stored As String = IO.File.ReadAllLines(IO.Path.Combine(h.Store, "mf", "PS.txt")).Single(Function(l) l.Contains("PK69  01"))
        ' The store keeps the date as yyyyMMdd, while the cell shows it as MM/dd/yyyy.
        Assert.Contains(Date.Today.ToString("yyyyMMdd"), stored)
    End Sub

End Class
