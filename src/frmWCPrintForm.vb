' Shows one fiscal year as twelve month calendars running July to June, kept in two matching sets:
' one in a panel used for printing and one in a panel shown on screen, each with its own copy of
' the year-totals labels. Two toolbar toggles decide whether the calendars show short labels and
' whether the year-totals panels are visible. Their states are read from the GENERAL settings on
' Load and written back on FormClosing. Printing renders the printing panel into the shared
' formImage bitmap and sends it through the shared _formPrinter, whose PrintPage handler shrinks
' the image to fit the page, while print preview goes through PrintDocument2, whose handler
' stretches the same rendering over the whole page. Load runs SetupIcons and SetupCalendars after
' the toggles are restored so icons, labels and panels match them.
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmWCPrintForm


    ''' <summary>
    ''' Calendar data handed in by the constructor; the same table object is assigned to all
    ''' twenty-four calendar controls in SetupCalendars.
    ''' </summary>
    Private _Calendar As DataTable
    ''' <summary>
    ''' Two-digit fiscal year text that StartDate turns into each month's first day; for example
    ''' "24" covers July of getFullYear("23") through June of getFullYear("24").
    ''' </summary>
    Private _Year As String
    Private Declare Function BitBlt Lib "gdi32.dll" ( _
    ByVal hdcDest As IntPtr, _
    ByVal x As Int32, ByVal y As Int32, _
    ByVal Width As Int32, ByVal Height As Int32, _
    ByVal hdcSrc As IntPtr, _
    ByVal xSrc As Int32, ByVal ySrc As Int32, _
    ByVal dwRop As Int32) As Boolean
    ''' <summary>
    ''' Shared by every instance of this form, as is its Shared PrintPage handler. PrintForm may
    ''' overwrite its PrinterName with a chosen printer, and GetDefaultPrinterName reads that name
    ''' back, so the choice is seen by later printer checks.
    ''' </summary>
    Private Shared WithEvents _formPrinter As New Printing.PrintDocument()
    Private Const SRCCOPY As Int32 = &HCC0020
    ''' <summary>
    ''' Last rendered image of the printing panel, shared so the Shared _formPrinter_PrintPage
    ''' handler can reach it. Both PrintForm and printDocument2_PrintPage dispose the previous
    ''' bitmap before building a new one.
    ''' </summary>
    Private Shared formImage As Bitmap

    ''' <summary>
    ''' Fills both label sets, the printing one and the ForDisplay one, from the same totals so the
    ''' printed page matches the screen. The calendar table is only stored here; nothing is drawn
    ''' from it until Load calls SetupCalendars. A Nothing field leaves its label with only the
    ''' prefix, e.g. "FY: ".
    ''' </summary>
    Public Sub New(ByRef passCalendar As DataTable, ByVal passYear As String, ByVal yearTotals As PrintYearTotals)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _Calendar = passCalendar
        _Year = passYear
        lblFY.Text = "FY: " + yearTotals.FY
        lblCode.Text = "Code: " + yearTotals.Code
        lblName.Text = "Name: " + yearTotals.Name
        lblHrsDay.Text = "Hrs/Day: " + yearTotals.HrsDay
        lblMoYr.Text = "Mo/Yr: " + yearTotals.MoYear
        lblPayrollDays.Text = "Payroll Days: " + yearTotals.PayDays
        lblWork.Text = yearTotals.Work
        lblHoliday.Text = yearTotals.Holiday
        lblVacation.Text = yearTotals.Vacation
        lblTotal.Text = yearTotals.Total

        ' This second label set mirrors the first for the on-screen panel, so a change to either
        ' set has to be made in both.
        lblFYForDisplay.Text = "FY: " + yearTotals.FY
        lblCodeForDisplay.Text = "Code: " + yearTotals.Code
        lblNameForDisplay.Text = "Name: " + yearTotals.Name
        lblHrsDayForDisplay.Text = "Hrs/Day: " + yearTotals.HrsDay
        lblMoYrForDisplay.Text = "Mo/Yr: " + yearTotals.MoYear
        lblPayrollDaysForDisplay.Text = "Payroll Days: " + yearTotals.PayDays
        lblWorkForDisplay.Text = yearTotals.Work
        lblHolidayForDisplay.Text = yearTotals.Holiday
        lblVacationForDisplay.Text = yearTotals.Vacation
        lblTotalForDisplay.Text = yearTotals.Total
    End Sub

    ''' <summary>
    ''' Writes each toggle as "Y" or "N" under the GENERAL section so the next Load can restore it,
    ''' then saves the form settings. Any exception is swallowed, so a failed settings write never
    ''' stops the form from closing.
    ''' </summary>
    Private Sub frmWCPrintForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If tsbMonthlyTotals.Checked Then
                QSSXDSProxy.AddSettingsUpdate("GENERAL", "PrintShowMonth", "Y", "PrintShowMonth", False)
            Else
                QSSXDSProxy.AddSettingsUpdate("GENERAL", "PrintShowMonth", "N", "PrintShowMonth", False)
            End If
            If tsbYearlyTotals.Checked Then
                QSSXDSProxy.AddSettingsUpdate("GENERAL", "PrintShowYearly", "Y", "PrintShowYearly", False)
            Else
                QSSXDSProxy.AddSettingsUpdate("GENERAL", "PrintShowYearly", "N", "PrintShowYearly", False)
            End If
            SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Wires the preview page handler, restores the two toggles, then restores the saved form
    ''' settings. A toggle is switched on only when the stored value trims to exactly "Y"; a missing
    ''' setting falls back to "N", and a failed read is ignored, which leaves the designer default.
    ''' </summary>
    Private Sub frmWCPrintForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' AddHandler runs once per Load, so the handler is attached once per form instance; the
        ' preview dialog shows whatever PrintDocument2 draws.
        AddHandler PrintDocument2.PrintPage, AddressOf printDocument2_PrintPage
        PrintPreviewDialog1.Document = PrintDocument2

        Try
            ' Setting Checked raises tsbMonthlyTotals_CheckedChanged. SetupIcons and
            ' SetupCalendars below apply the same state again, which covers the case where the
            ' value did not change and no event was raised.
            If QSSXDSProxy.SettingValue("GENERAL", "PrintShowMonth", "N").Trim = "Y" Then
                tsbMonthlyTotals.Checked = True
            End If
        Catch ex As Exception
        End Try
        Try
            If QSSXDSProxy.SettingValue("GENERAL", "PrintShowYearly", "N").Trim = "Y" Then
                tsbYearlyTotals.Checked = True
            End If
        Catch ex As Exception
        End Try
        SaveCustomSettings.LoadFormSettings(Me, 1442, 1175, "")

        SetupIcons()
        SetupCalendars()
        ' Puts the display panel in front of the printing panel, so users see the display copy
        ' while the printing copy stays on the form for DrawToBitmap.
        FlowLayoutPanelForDisplay.BringToFront()
    End Sub


    ''' <summary>
    ''' Page handler for the print preview. The first block renders the printing panel and returns,
    ''' so the two blocks after it run only when that first block throws.
    ''' </summary>
    Private Sub printDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try
            With FlowLayoutPanelForPrinting
                ' The panel's Graphics is used only to give the new bitmap the panel's screen
                ' resolution, and it is disposed right after.
                Dim flowGraphic As Graphics = .CreateGraphics()

                If formImage IsNot Nothing Then formImage.Dispose()
                ' The width follows the form, and the height runs to the bottom of uctlJune plus
                ' 100 pixels; for example, June at Y=900 with height 250 gives a bitmap 1250
                ' pixels high.
                formImage = New Bitmap(Me.Width, uctlJune.Location.Y + uctlJune.Height + 100, flowGraphic)
                flowGraphic.Dispose()
                .DrawToBitmap(formImage, New Rectangle(Point.Empty, formImage.Size))
                ' Stretches the image over the full page bounds without keeping its aspect ratio
                ' or the printer margins, and HasMorePages False keeps the preview to a single
                ' page.
                e.Graphics.DrawImage(formImage, 0, 0, e.PageBounds.Width, e.PageBounds.Height)
                e.HasMorePages = False
            End With
            Exit Sub

        Catch exfWC As Exception

        End Try



        Try
            ' Fallback that copies the screen area under the form into a PNG under the user data
            ' temp folder, starting five pixels up and left of the form and eight pixels larger
            ' than its bounds. It then opens that file with the program named in the Shell call.
            ' Any failure here shows the message and ends the handler.
            Dim myPoint As Point = Me.Bounds.Location
            Dim myBit As New Bitmap(Me.Bounds.Width + 8, Me.Bounds.Height + 8)
            Dim myGraphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(myBit)

            Dim tmpLocX As Int32 = myPoint.X
            Dim tmpLocY As Int32 = myPoint.Y

            myGraphic.CopyFromScreen(tmpLocX - 5, tmpLocY - 5, 0, 0, myBit.Size)

            ' The third block reads this same path back, so both path expressions must stay equal.
            myBit.Save(TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\tempwc123.png")
            Dim refFileName As String = TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\tempwc123.png"
            Call Shell("mspaint.exe " & refFileName)
            myBit.Dispose()
            myGraphic.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Third block that draws page details: the paper size and printable area as text, a sample
        ' rectangle, the printable area outline, and the saved screenshot scaled into a box 600
        ' units high starting at (40, 350). Errors here are ignored.
        Try
            ' get left margin
            Dim lMargin As Single = Me.PrintDocument2.DefaultPageSettings.PrintableArea.X + 1
            ' get top margin
            Dim tMargin As Single = Me.PrintDocument2.DefaultPageSettings.PrintableArea.Y + 10
            ' get printable area height
            Dim printableAreaHeight As Single = Me.PrintDocument2.DefaultPageSettings.PrintableArea.Width
            ' get printable area width
            Dim printableAreaWidth As Single = Me.PrintDocument2.DefaultPageSettings.PrintableArea.Height


            ' Create font and brush.
            Dim drawFont As New Font("Vanada", 12)
            Dim drawBrush As New SolidBrush(Color.Black)
            Dim drawPen As New Pen(Color.Black)
            Dim marginPen As New Pen(Color.CornflowerBlue)


            Dim my_Paper_Str As String
            Dim my_Paper_Area As String

            my_Paper_Str = "Paper Size = " & Me.PrintDocument2.DefaultPageSettings.PaperSize.ToString()
            my_Paper_Area = "Printable Area = " & Me.PrintDocument2.DefaultPageSettings.PrintableArea.ToString()

            ' Draw string to screen.
            e.Graphics.DrawString(my_Paper_Str, drawFont, Brushes.RosyBrown, 50, 70)
            e.Graphics.DrawString(my_Paper_Area, drawFont, Brushes.Black, 50, 90)

            ' Draw rectangle.
            e.Graphics.DrawRectangle(drawPen, 50, 150, 300, 150)


            ' draw rectangle representing printable area
            e.Graphics.DrawRectangle(marginPen, lMargin, tMargin, printableAreaHeight - 50, printableAreaWidth - 25)

            'create a new bitmap object from the saved form image file
            Dim bkImage As New Bitmap(TELTANORGlobal.TELTANORPathDataQCCUser & "\temp\tempwc123.png")
            'create height and width variables setting values equal to the unscaled image dims
            Dim mybkImageH As Single = CSng(bkImage.Height)
            Dim mybkImageW As Single = CSng(bkImage.Width)
            'create new rectangle area encompassing the unscaled form image
            Dim rectsrc As New Rectangle(0, 0, mybkImageW, mybkImageH)
            'create new rectangle that will define the size of the scaled image to fit the page
            Dim rectdest As New Rectangle(40, 350, printableAreaHeight - 75, 600)
            'draw the scaled image to the printed page within the defining rectangle
            e.Graphics.DrawImage(bkImage, rectdest, rectsrc, GraphicsUnit.Pixel)
            ' Disposing the Bitmap releases the lock it holds on the PNG file, so a later capture
            ' can overwrite tempwc123.png.
            bkImage.Dispose()


            Dim bgImage As String
            bgImage = "Image Width = " + mybkImageW.ToString + "   Image Height = " + mybkImageH.ToString
            e.Graphics.DrawString(bgImage, drawFont, Brushes.Blue, 50, 110)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Hides the navigation buttons on every calendar and applies both toggles. It then gives each
    ''' of the twenty-four controls the same month range, the shared table and its own month. Each
    ''' printing calendar and its ForDisplay twin receive identical settings, so the two sets must
    ''' be changed together.
    ''' </summary>
    Private Sub SetupCalendars()
        uctlJuly.DisplayVCRButtons = False
        uctlAug.DisplayVCRButtons = False
        uctlSep.DisplayVCRButtons = False
        uctlOct.DisplayVCRButtons = False
        uctlNov.DisplayVCRButtons = False
        uctlDec.DisplayVCRButtons = False
        uctlJan.DisplayVCRButtons = False
        uctlFeb.DisplayVCRButtons = False
        uctlMar.DisplayVCRButtons = False
        uctlApr.DisplayVCRButtons = False
        uctlMay.DisplayVCRButtons = False
        uctlJune.DisplayVCRButtons = False

        uctlJulyForDisplay.DisplayVCRButtons = False
        uctlAugForDisplay.DisplayVCRButtons = False
        uctlSepForDisplay.DisplayVCRButtons = False
        uctlOctForDisplay.DisplayVCRButtons = False
        uctlNovForDisplay.DisplayVCRButtons = False
        uctlDecForDisplay.DisplayVCRButtons = False
        uctlJanForDisplay.DisplayVCRButtons = False
        uctlFebForDisplay.DisplayVCRButtons = False
        uctlMarForDisplay.DisplayVCRButtons = False
        uctlAprForDisplay.DisplayVCRButtons = False
        uctlMayForDisplay.DisplayVCRButtons = False
        uctlJuneForDisplay.DisplayVCRButtons = False

        ' These are the same branches as in tsbMonthlyTotals_CheckedChanged, without the image
        ' swap, which SetupIcons handles.
        If tsbMonthlyTotals.Checked Then
            uctlJuly.DisplayShortLabels()
            uctlAug.DisplayShortLabels()
            uctlSep.DisplayShortLabels()
            uctlOct.DisplayShortLabels()
            uctlNov.DisplayShortLabels()
            uctlDec.DisplayShortLabels()
            uctlJan.DisplayShortLabels()
            uctlFeb.DisplayShortLabels()
            uctlMar.DisplayShortLabels()
            uctlApr.DisplayShortLabels()
            uctlMay.DisplayShortLabels()
            uctlJune.DisplayShortLabels()

            uctlJulyForDisplay.DisplayShortLabels()
            uctlAugForDisplay.DisplayShortLabels()
            uctlSepForDisplay.DisplayShortLabels()
            uctlOctForDisplay.DisplayShortLabels()
            uctlNovForDisplay.DisplayShortLabels()
            uctlDecForDisplay.DisplayShortLabels()
            uctlJanForDisplay.DisplayShortLabels()
            uctlFebForDisplay.DisplayShortLabels()
            uctlMarForDisplay.DisplayShortLabels()
            uctlAprForDisplay.DisplayShortLabels()
            uctlMayForDisplay.DisplayShortLabels()
            uctlJuneForDisplay.DisplayShortLabels()
        Else
            uctlJuly.HideShortLabels()
            uctlAug.HideShortLabels()
            uctlSep.HideShortLabels()
            uctlOct.HideShortLabels()
            uctlNov.HideShortLabels()
            uctlDec.HideShortLabels()
            uctlJan.HideShortLabels()
            uctlFeb.HideShortLabels()
            uctlMar.HideShortLabels()
            uctlApr.HideShortLabels()
            uctlMay.HideShortLabels()
            uctlJune.HideShortLabels()

            uctlJulyForDisplay.HideShortLabels()
            uctlAugForDisplay.HideShortLabels()
            uctlSepForDisplay.HideShortLabels()
            uctlOctForDisplay.HideShortLabels()
            uctlNovForDisplay.HideShortLabels()
            uctlDecForDisplay.HideShortLabels()
            uctlJanForDisplay.HideShortLabels()
            uctlFebForDisplay.HideShortLabels()
            uctlMarForDisplay.HideShortLabels()
            uctlAprForDisplay.HideShortLabels()
            uctlMayForDisplay.HideShortLabels()
            uctlJuneForDisplay.HideShortLabels()

        End If

        If tsbYearlyTotals.Checked Then
            panelYearTotals.Visible = True
            panelYearTotalsForDisplay.Visible = True
        Else
            panelYearTotals.Visible = False
            panelYearTotalsForDisplay.Visible = False
        End If


        ' Every calendar gets FirstMonth 7 and LastMonth 6, matching the July-to-June order
        ' StartDate uses. For year "24" the July calendar goes to StartDate("24", 7), which is 1
        ' July of getFullYear("23").
        uctlJuly.FirstMonth = 7
        uctlJuly.LastMonth = 6
        uctlJuly.CalendarDataTable = _Calendar
        uctlJuly.GoToMonth(StartDate(_Year, 7))
        uctlJulyForDisplay.FirstMonth = 7
        uctlJulyForDisplay.LastMonth = 6
        uctlJulyForDisplay.CalendarDataTable = _Calendar
        uctlJulyForDisplay.GoToMonth(StartDate(_Year, 7))

        uctlAug.FirstMonth = 7
        uctlAug.LastMonth = 6
        uctlAug.CalendarDataTable = _Calendar
        uctlAug.GoToMonth(StartDate(_Year, 8))
        uctlAugForDisplay.FirstMonth = 7
        uctlAugForDisplay.LastMonth = 6
        uctlAugForDisplay.CalendarDataTable = _Calendar
        uctlAugForDisplay.GoToMonth(StartDate(_Year, 8))

        uctlSep.FirstMonth = 7
        uctlSep.LastMonth = 6
        uctlSep.CalendarDataTable = _Calendar
        uctlSep.GoToMonth(StartDate(_Year, 9))
        uctlSepForDisplay.FirstMonth = 7
        uctlSepForDisplay.LastMonth = 6
        uctlSepForDisplay.CalendarDataTable = _Calendar
        uctlSepForDisplay.GoToMonth(StartDate(_Year, 9))

        uctlOct.FirstMonth = 7
        uctlOct.LastMonth = 6
        uctlOct.CalendarDataTable = _Calendar
        uctlOct.GoToMonth(StartDate(_Year, 10))
        uctlOctForDisplay.FirstMonth = 7
        uctlOctForDisplay.LastMonth = 6
        uctlOctForDisplay.CalendarDataTable = _Calendar
        uctlOctForDisplay.GoToMonth(StartDate(_Year, 10))

        uctlNov.FirstMonth = 7
        uctlNov.LastMonth = 6
        uctlNov.CalendarDataTable = _Calendar
        uctlNov.GoToMonth(StartDate(_Year, 11))
        uctlNovForDisplay.FirstMonth = 7
        uctlNovForDisplay.LastMonth = 6
        uctlNovForDisplay.CalendarDataTable = _Calendar
        uctlNovForDisplay.GoToMonth(StartDate(_Year, 11))

        uctlDec.FirstMonth = 7
        uctlDec.LastMonth = 6
        uctlDec.CalendarDataTable = _Calendar
        uctlDec.GoToMonth(StartDate(_Year, 12))
        uctlDecForDisplay.FirstMonth = 7
        uctlDecForDisplay.LastMonth = 6
        uctlDecForDisplay.CalendarDataTable = _Calendar
        uctlDecForDisplay.GoToMonth(StartDate(_Year, 12))

        ' January to June use the fiscal year itself in StartDate, so uctlJan shows January of
        ' getFullYear(_Year) while uctlDec shows December of the year before.
        uctlJan.FirstMonth = 7
        uctlJan.LastMonth = 6
        uctlJan.CalendarDataTable = _Calendar
        uctlJan.GoToMonth(StartDate(_Year, 1))
        uctlJanForDisplay.FirstMonth = 7
        uctlJanForDisplay.LastMonth = 6
        uctlJanForDisplay.CalendarDataTable = _Calendar
        uctlJanForDisplay.GoToMonth(StartDate(_Year, 1))

        uctlFeb.FirstMonth = 7
        uctlFeb.LastMonth = 6
        uctlFeb.CalendarDataTable = _Calendar
        uctlFeb.GoToMonth(StartDate(_Year, 2))
        uctlFebForDisplay.FirstMonth = 7
        uctlFebForDisplay.LastMonth = 6
        uctlFebForDisplay.CalendarDataTable = _Calendar
        uctlFebForDisplay.GoToMonth(StartDate(_Year, 2))

        uctlMar.FirstMonth = 7
        uctlMar.LastMonth = 6
        uctlMar.CalendarDataTable = _Calendar
        uctlMar.GoToMonth(StartDate(_Year, 3))
        uctlMarForDisplay.FirstMonth = 7
        uctlMarForDisplay.LastMonth = 6
        uctlMarForDisplay.CalendarDataTable = _Calendar
        uctlMarForDisplay.GoToMonth(StartDate(_Year, 3))

        uctlApr.FirstMonth = 7
        uctlApr.LastMonth = 6
        uctlApr.CalendarDataTable = _Calendar
        uctlApr.GoToMonth(StartDate(_Year, 4))
        uctlAprForDisplay.FirstMonth = 7
        uctlAprForDisplay.LastMonth = 6
        uctlAprForDisplay.CalendarDataTable = _Calendar
        uctlAprForDisplay.GoToMonth(StartDate(_Year, 4))

        uctlMay.FirstMonth = 7
        uctlMay.LastMonth = 6
        uctlMay.CalendarDataTable = _Calendar
        uctlMay.GoToMonth(StartDate(_Year, 5))
        uctlMayForDisplay.FirstMonth = 7
        uctlMayForDisplay.LastMonth = 6
        uctlMayForDisplay.CalendarDataTable = _Calendar
        uctlMayForDisplay.GoToMonth(StartDate(_Year, 5))

        uctlJune.FirstMonth = 7
        uctlJune.LastMonth = 6
        uctlJune.CalendarDataTable = _Calendar
        uctlJune.GoToMonth(StartDate(_Year, 6))
        uctlJuneForDisplay.FirstMonth = 7
        uctlJuneForDisplay.LastMonth = 6
        uctlJuneForDisplay.CalendarDataTable = _Calendar
        uctlJuneForDisplay.GoToMonth(StartDate(_Year, 6))
    End Sub

    ''' <summary>
    ''' Converts a two-digit fiscal year and a month number to the first day of that month. July to
    ''' December belong to the previous calendar year and January to June to the fiscal year itself.
    ''' For example, FY "24" with month 8 gives 1 August of getFullYear("23"), and month 3 gives
    ''' 1 March of getFullYear("24"). FY "00" wraps to "99" for July to December. If the
    ''' conversion throws, the Date default value is returned.
    ''' </summary>
    Private Function StartDate(holdYear As String, Month As Integer) As Date
        Dim tmpDate As Date = Nothing
        Try
            Dim tmpYear As String
            tmpYear = holdYear

            ' Only months 7 to 12 move back a year; month 6 and below keep holdYear unchanged.
            If Month > 6 Then
                If CInt(holdYear) = 0 Then
                    tmpYear = "99"
                Else
                    ' PadLeft keeps the result at two digits, e.g. "10" gives 9 and then "09"
                    ' rather than "9".
                    tmpYear = (CInt(holdYear) - 1).ToString.PadLeft(2, "0"c)
                End If
            End If
            tmpDate = New Date(CInt(getFullYear(tmpYear)), Month, 1)
        Catch ex As Exception
        End Try
        Return tmpDate
    End Function

    ''' <summary>
    ''' Loads the form icon and the toolbar and menu images. The two toggle buttons show a check
    ''' image when on and a cancel image when off, the same pairing their CheckedChanged handlers
    ''' keep.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.tsbClose.ToolTipText = "Close [F12]"
        Me.tsbClose.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen - F11"

        Me.tsbPrintPreview.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINT24").ToBitmap

        If tsbMonthlyTotals.Checked Then
            tsbMonthlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCHECKSINGLE24").ToBitmap
        Else
            tsbMonthlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        End If
        If tsbYearlyTotals.Checked Then
            tsbYearlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCHECKSINGLE24").ToBitmap
        Else
            tsbYearlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        End If


        Me.tsmClose.ToolTipText = "Close this Form"
        Me.tsmClose.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.tsmPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINT24").ToBitmap
        Me.tsmPrintPreview.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub


    ''' <summary>
    ''' The wait-cursor test works as a re-entry guard: a second click while the cursor is already
    ''' the wait cursor does nothing. Finally puts the default cursor back even if closing throws.
    ''' </summary>
    Private Sub tsmClose_Click(sender As System.Object, e As System.EventArgs) Handles tsmClose.Click, tsbClose.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Me.Close()
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same guard as closing. PrintForm reports its own errors in a message box, and anything else
    ''' that escapes it is swallowed here.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As System.Object, e As System.EventArgs) Handles tsbPrintScreen.Click, tsmPrintScreen.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                Me.Cursor = Cursors.WaitCursor
                PrintForm()
            Catch ex As Exception
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Temporarily reshapes the form so the printing panel lays out for the page, then shows the
    ''' preview. Finally always restores the form width, the display panel's visibility and the
    ''' printing panel's width.
    ''' </summary>
    Private Sub tsbPrintPreview_Click(sender As System.Object, e As System.EventArgs) Handles tsbPrintPreview.Click, tsmPrintPreview.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Dim origParentFormWidth As Integer
            Dim origfpPrintPanelWidth As Integer

            origParentFormWidth = Me.Width
            origfpPrintPanelWidth = FlowLayoutPanelForPrinting.Width
            Try
                Me.Cursor = Cursors.WaitCursor
                If tsbYearlyTotals.Checked Then
                    ' With yearly totals on, the form is set to four April calendar widths plus
                    ' 50, e.g. 4 × 340 + 50 = 1410, and the display panel is hidden while the
                    ' preview renders.
                    Me.Width = (uctlApr.Width * 4) + 50
                    FlowLayoutPanelForDisplay.Visible = False
                Else
                    If FlowLayoutPanelForDisplay.VerticalScroll.Visible = True Then
                        ' Without yearly totals, the printing panel loses the width of a vertical
                        ' scroll bar whenever the display panel shows one, so both panels have the
                        ' same usable width.
                        FlowLayoutPanelForPrinting.Width = origfpPrintPanelWidth - SystemInformation.VerticalScrollBarWidth
                    End If
                End If

                PrintPreviewDialog1.ShowDialog()
            Catch ex As Exception
            Finally
                Me.Width = origParentFormWidth
                FlowLayoutPanelForDisplay.Visible = True
                FlowLayoutPanelForPrinting.Width = origfpPrintPanelWidth
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Checks that a printer exists, settles which printer to use, renders the printing panel into
    ''' formImage and starts the shared print job; _formPrinter_PrintPage then draws the image.
    ''' </summary>
    Private Sub PrintForm()
        ' Ensure that at least one printer is installed and accessible.
        If Not frmWCPrintForm.AreAnyPrintersInstalled() Then
            MsgBox("There are no printers installed on your system.", Microsoft.VisualBasic.MsgBoxStyle.Critical, "No printers installed")
            Return
        End If


        'this gives the system time to completly repaint the form on screen
        System.Windows.Forms.Application.DoEvents()

        ' Check whether a default printer is installed.
        If Not frmWCPrintForm.IsDefaultPrinterInstalled() Then
            ' A printer name is used only when the dialog's DialogResult is OK and its
            ' SelectedPrinterName is non-empty; otherwise the method returns without printing.
            Dim dlgPrinters As New TELTANORSystem.TELTANORNetBase.dlgPrinters()
            If dlgPrinters.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Dim strPrinterName As String = dlgPrinters.SelectedPrinterName
                If Not String.IsNullOrEmpty(strPrinterName) Then
                    _formPrinter.PrinterSettings.PrinterName = strPrinterName
                    dlgPrinters = Nothing
                Else
                    Return
                End If
            Else
                Return
            End If
        End If

        ' Print the form.
        Try
            With FlowLayoutPanelForPrinting
                Dim flowGraphic As Graphics = .CreateGraphics()

                If formImage IsNot Nothing Then formImage.Dispose()
                ' Same size rule as the preview: the form width by the bottom of uctlJune plus 100
                ' pixels.
                formImage = New Bitmap(Me.Width, uctlJune.Location.Y + uctlJune.Height + 100, flowGraphic)
                flowGraphic.Dispose()
                .DrawToBitmap(formImage, New Rectangle(Point.Empty, formImage.Size))
                ' formImage is ready before Print because the Shared page handler reads it and has
                ' no other source for the image.
                _formPrinter.Print()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks formImage to fit inside the printable area less 15 units on each side, with a
    ''' further 30 units kept off the height, and never enlarges it. Any error is passed to the
    ''' exception manager so the print job does not stop.
    ''' </summary>
    Private Shared Sub _formPrinter_PrintPage(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles _formPrinter.PrintPage
        Try
            Dim pa As RectangleF = _formPrinter.DefaultPageSettings.PrintableArea
            ' Inflate by -15 trims 15 from every side, so an 800 by 1050 printable area gives pr
            ' of 770 by 1020.
            Dim pr As RectangleF = Rectangle.Inflate(Rectangle.Truncate(_formPrinter.DefaultPageSettings.PrintableArea), -15, -15)

            Dim rptFont As Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            Dim L As Single = pa.Left
            Dim T As Single = pa.Top
            Dim W As Single = 0
            Dim H As Single = 0

            If formImage.Width > pr.Width Then W = pr.Width Else W = formImage.Width

            ' Continuing the example, a 1400 by 1250 image gets W = 770 and H = min(1250, 1020 -
            ' 30) = 990.
            If formImage.Height > (pr.Height - 30) Then H = (pr.Height - 30) Else H = formImage.Height

            ' Both sizes then shrink by the same factor so the image keeps its proportions.
            Dim fitScale As Single = Math.Min(W / formImage.Width, H / formImage.Height)
            ' fitScale = min(770/1400, 990/1250) = min(0.55, 0.792) = 0.55, so the image prints at
            ' 770 by 687.5. Both ratios are at most 1, so the scale never exceeds 1.
            W = formImage.Width * fitScale
            H = formImage.Height * fitScale

            ' The image is placed at pa's corner, not pr's, so the 15-unit inset limits only its
            ' size.
            Dim newDestinationRect As New RectangleF(L, T, W, H)
            e.Graphics.DrawImage(formImage, newDestinationRect)
            rptFont.Dispose()
        Catch ex As Exception
            TELTANORExceptionManager.LogException(ex, True)
        End Try
    End Sub
    ''' <summary>
    ''' True when a default name is set or at least one printer is listed. GetInstalledPrinters
    ''' returns Nothing both for an empty list and on error, so only a non-empty list counts.
    ''' </summary>
    Public Shared Function AreAnyPrintersInstalled() As Boolean
        Return IsDefaultPrinterInstalled() OrElse GetInstalledPrinters() IsNot Nothing
    End Function
    Public Shared Function IsDefaultPrinterInstalled() As Boolean
        Return Not String.IsNullOrEmpty(GetDefaultPrinterName())
    End Function
    ''' <summary>
    ''' Reads the shared _formPrinter's PrinterName, so after PrintForm sets a chosen name this
    ''' reports that name. A read failure returns Nothing, which IsDefaultPrinterInstalled treats as
    ''' no default.
    ''' </summary>
    Public Shared Function GetDefaultPrinterName() As String
        Dim strReturn As String = Nothing
        Try
            strReturn = _formPrinter.PrinterSettings.PrinterName
        Catch ex As Exception
        End Try

        Return strReturn
    End Function
    ''' <summary>
    ''' Copies the installed printer names into an array that grows by one slot per name with ReDim
    ''' Preserve. The array stays Nothing when no names are listed or the enumeration throws.
    ''' </summary>
    Public Shared Function GetInstalledPrinters() As String()
        Dim strReturn As String() = Nothing
        Try
            Dim colPrinterNames As System.Drawing.Printing.PrinterSettings.StringCollection = _
                  System.Drawing.Printing.PrinterSettings.InstalledPrinters

            If colPrinterNames IsNot Nothing Then
                Dim nIndex As Integer = 0
                For Each strPrinterName As String In colPrinterNames
                    ReDim Preserve strReturn(nIndex)
                    strReturn(nIndex) = strPrinterName
                    nIndex += 1
                Next strPrinterName
            End If
        Catch ex As Exception
        End Try
        Return strReturn
    End Function
    ''' <summary>
    ''' Shows or hides short labels on all twenty-four calendars and swaps the button image to
    ''' match. The new state is only written to the settings when the form closes.
    ''' </summary>
    Private Sub tsbMonthlyTotals_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tsbMonthlyTotals.CheckedChanged
        If tsbMonthlyTotals.Checked Then
            uctlJuly.DisplayShortLabels()
            uctlAug.DisplayShortLabels()
            uctlSep.DisplayShortLabels()
            uctlOct.DisplayShortLabels()
            uctlNov.DisplayShortLabels()
            uctlDec.DisplayShortLabels()
            uctlJan.DisplayShortLabels()
            uctlFeb.DisplayShortLabels()
            uctlMar.DisplayShortLabels()
            uctlApr.DisplayShortLabels()
            uctlMay.DisplayShortLabels()
            uctlJune.DisplayShortLabels()

            uctlJulyForDisplay.DisplayShortLabels()
            uctlAugForDisplay.DisplayShortLabels()
            uctlSepForDisplay.DisplayShortLabels()
            uctlOctForDisplay.DisplayShortLabels()
            uctlNovForDisplay.DisplayShortLabels()
            uctlDecForDisplay.DisplayShortLabels()
            uctlJanForDisplay.DisplayShortLabels()
            uctlFebForDisplay.DisplayShortLabels()
            uctlMarForDisplay.DisplayShortLabels()
            uctlAprForDisplay.DisplayShortLabels()
            uctlMayForDisplay.DisplayShortLabels()
            uctlJuneForDisplay.DisplayShortLabels()

            tsbMonthlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCHECKSINGLE24").ToBitmap

        Else
            uctlJuly.HideShortLabels()
            uctlAug.HideShortLabels()
            uctlSep.HideShortLabels()
            uctlOct.HideShortLabels()
            uctlNov.HideShortLabels()
            uctlDec.HideShortLabels()
            uctlJan.HideShortLabels()
            uctlFeb.HideShortLabels()
            uctlMar.HideShortLabels()
            uctlApr.HideShortLabels()
            uctlMay.HideShortLabels()
            uctlJune.HideShortLabels()


            uctlJulyForDisplay.HideShortLabels()
            uctlAugForDisplay.HideShortLabels()
            uctlSepForDisplay.HideShortLabels()
            uctlOctForDisplay.HideShortLabels()
            uctlNovForDisplay.HideShortLabels()
            uctlDecForDisplay.HideShortLabels()
            uctlJanForDisplay.HideShortLabels()
            uctlFebForDisplay.HideShortLabels()
            uctlMarForDisplay.HideShortLabels()
            uctlAprForDisplay.HideShortLabels()
            uctlMayForDisplay.HideShortLabels()
            uctlJuneForDisplay.HideShortLabels()

            tsbMonthlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        End If
    End Sub


    ''' <summary>
    ''' Shows or hides both year-totals panels and swaps the button image, as SetupCalendars and
    ''' SetupIcons do at load.
    ''' </summary>
    Private Sub tsbYearlyTotals_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tsbYearlyTotals.CheckedChanged
        If tsbYearlyTotals.Checked Then
            panelYearTotals.Visible = True
            panelYearTotalsForDisplay.Visible = True
            tsbYearlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCHECKSINGLE24").ToBitmap
        Else
            panelYearTotals.Visible = False
            panelYearTotalsForDisplay.Visible = False
            tsbYearlyTotals.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        End If
        ' Setting the form to five April calendar widths and then back to the old width puts the
        ' form through two resizes after the panels change visibility.
        Dim hold As Integer = Me.Width
        Me.Width = uctlApr.Width * 5
        Me.Width = hold
    End Sub


    ''' <summary>
    ''' Plain holder for the year-totals text. The constructor copies every field into both label
    ''' sets, adding a prefix to FY, Code, Name, HrsDay, MoYear and PayDays and using Work, Holiday,
    ''' Vacation and Total as they are.
    ''' </summary>
    Public Class PrintYearTotals
        Public FY As String
        Public Code As String
        Public Name As String
        Public HrsDay As String
        Public MoYear As String
        Public PayDays As String
        Public Work As String
        Public Holiday As String
        Public Vacation As String
        Public Total As String

        Public Sub New()

        End Sub
    End Class

End Class
