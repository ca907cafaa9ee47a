' Partial form for editing one work-calendar master record: it tracks unsaved edits, prepares
' either a loaded or a blank calendar on load, and drives the embedded calendar control from
' toolbar buttons. Every text box and date picker change raises the Dirty flag unless _FormLoading
' is set, and Dirty feeds both the status-strip marker and the abandon-changes prompt on close.
' Day-code buttons pick a code type and a matching cursor on uctlCalendar1, and the paired edit
' buttons recolour the same DaysDefinitions entry. The row table _Calendar is shared with the
' change viewer, the undo action and the print form.
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports System.Windows.Media

Partial Public Class frmWCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Declarations"

    ''' <summary>
    ''' Backing field for Dirty; always read and write it through the property so the status-strip
    ''' marker stays in step.
    ''' </summary>
    Private _Dirty As Boolean = False
    ''' <summary>
    ''' While True, every change handler below ignores control events, so code that fills controls
    ''' programmatically should set it around that work to avoid marking the record as edited.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' When True in Add mode, Load builds a blank calendar instead of fetching a record to copy
    ''' from.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False

    ' DataTables
    Private _WorkCalendar As New D_CALENDAR

    Private _boofromDelete As Boolean = False

#End Region
    ''' <summary>
    ''' Unsaved-edit flag; the setter also updates the status strip's "DirtyPanel" item.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' Read-only mode can never be dirty, so any True is coerced to False before it is
                ' stored.
                If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.ReadOnlyMode Then Value = False
                _Dirty = Value

                ' Set the Dirty Indicator
                If _SSManager Is Nothing Then Exit Property
                ' The setter can run before SetUpStatusStrips has added the panel; leaving here
                ' keeps the flag stored without touching the UI.
                If _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then Exit Property

                ' The marker is "*" while dirty and an empty string otherwise.
                If _Dirty Then
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                Else
                    _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Backs _MyTitle, which the message boxes on this form use as their caption.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload

        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value

        End Set
    End Property
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get

        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

#Region "Properties"

    ''' <summary>
    ''' The setter reads Value.SecurityID, so Value must not be Nothing.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' With no security ID the title is left as it was. Otherwise it becomes the trimmed
            ' description plus the trimmed ID in brackets, e.g. Description "Work Cal " and
            ' SecurityID " WC1" give "Work Cal (WC1)".
            If Not Value.SecurityID Is Nothing Then
                Me.Title =
                    Trim(Value.Description) & " " &
                    "(" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property
    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property


#End Region
    ''' <summary>
    ''' The handler is attached after InitializeComponent because uctlCalendar1 does not exist
    ''' before that call; DaysChanged then hears every change to the day totals.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        AddHandler uctlCalendar1.DayTotalsChanged, AddressOf DaysChanged

        BuildMassChangeMenu()

    End Sub
    ''' <summary>
    ''' Any exception is swallowed, so a failure here never blocks or cancels the close by itself.
    ''' </summary>
    Private Sub frmWCMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'Prompt to save if Add or Edit mode and Dirty
            If Me.Dirty AndAlso Me.Mode <> TELTANOREnumerations.DATA_FORM_MODE.ReadOnlyMode Then
                If _
                    MsgBox(
                        "The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?",
                        MsgBoxStyle.YesNo, _MyTitle) = _
                    MsgBoxResult.No Then

                    'Cancel if NO
                    e.Cancel = True
                End If
            End If

            ' Save Size and Location
            ' This runs on every close attempt, including one the user has just cancelled with No.
            SaveSettings()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Errors anywhere in the load sequence are shown in a critical message box with the form title
    ''' rather than thrown.
    ''' </summary>
    Private Sub frmWCMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Settings load first, then status strips, then icons, then ClearScreen. The strips
            ' must exist before Dirty can show its marker, and ClearScreen gives an empty layout
            ' before any record is placed into it.
            LoadSettings()

            'Set up Status Strips
            SetUpStatusStrips()

            'Set up Icons
            SetupIcons()


            'Prepare Empty Screen layout
            ClearScreen()

            ' Add mode with preloading gets this label so the user sees which existing calendar
            ' the new one starts from.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AddMode AndAlso ModeAddNoPreload = False Then lblSiblings.Text = "Using Calendar:"

            ' Every mode except Add, and Add with preloading, fetches a record and returns. Only
            ' Add with ModeAddNoPreload set falls through to build a blank calendar.
            If Mode <> TELTANOREnumerations.DATA_FORM_MODE.AddMode OrElse ModeAddNoPreload = False Then
                'Need to get a record if available and place all the data into screen object. 
                'Can be blank line.
                GetComplicatedMasterFileRecord()
                Exit Sub
            Else
                'Need to prepare a row in _Calendar for the UI to eventually write too
                _WorkCalendar = New D_CALENDAR("New")
                ' The blank record has zeroed numeric fields, empty text, ZERO_DATE start and end
                ' dates, and a day code of "N" in every slot of Day.
                With _WorkCalendar
                    .Calendar = ""
                    .ContractFrom = 0
                    .ContractTo = 0
                    ' UBound covers the array's whole first dimension, so every day entry gets "N"
                    ' whatever the array size.
                    For i As Integer = 0 To UBound(.Day, 1)
                        .Day(i) = "N"
                    Next
                    .DiNo = TELTANORClass.UserDiNo
                    ' The district number repeats the user's DiNo just assigned.
                    .Dist = .DiNo
                    .EndDate = TELTANORDateTimePicker2.ZERO_DATE
                    .HoursPerDay = 0
                    .MonthsPerYear = 0
                    .Name = ""
                    .Rfu = ""
                    .StartDate = TELTANORDateTimePicker2.ZERO_DATE
                    .WorkDays = 0
                    Try
                        ' A four-character numeric fiscal year gives its last two digits, e.g.
                        ' "2024" becomes "24". Any other value, or an exception while reading the
                        ' main form, falls back to TELTANORClass.UserYear.
                        If IsNumeric(EntryPoint._mainForm.FiscalYear) AndAlso EntryPoint._mainForm.FiscalYear.Length = 4 Then
                            .Year = Mid(EntryPoint._mainForm.FiscalYear, 3, 2)
                        Else
                            .Year = TELTANORClass.UserYear
                        End If
                    Catch ex As Exception
                        .Year = TELTANORClass.UserYear
                    End Try
                    ' YrNo is kept equal to the two-character Year chosen above.
                    .YrNo = .Year
                End With

                ' With no source record, the controls are filled from the blank _WorkCalendar just
                ' prepared.
                Setdata(Nothing)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, _MyTitle)
        End Try
    End Sub

#Region "Dirty Events"
    ''' <summary>
    ''' Each handler in this region marks the record dirty on user edits and does nothing while
    ''' _FormLoading is True.
    ''' </summary>
    Private Sub txtFY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFY.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtHrDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHrDay.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtMoYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoYr.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtPayDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPayDays.TextChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpContractFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpContractFrom.ValueChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpContractTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpContractTo.ValueChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpCalendarTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCalendarTo.ValueChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dtpCalendarFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCalendarFrom.ValueChanged
        Try
            If _FormLoading Then Exit Sub
            Me.Dirty = True
        Catch ex As Exception

        End Try
    End Sub
#End Region


    ''' <summary>
    ''' The wait cursor doubles as a busy guard: a click arriving while it is showing is ignored,
    ''' and Finally restores the default cursor even after a failure.
    ''' </summary>
    Private Sub tsbViewChanges_Click(sender As Object, e As EventArgs) Handles tsbViewChanges.Click, mnuViewChanges.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' The change viewer is opened modeless over the same _Calendar table, so it reads the
            ' rows this form is editing.
            Dim frmView As New frmWCMFChanges(Me._Calendar)
            frmView.Show()
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Undo copies each row's OriginalRecordValue back into RecordValue. This reverts every
    ''' calendar day in one pass, and the refresh then redraws the control from the restored values.
    ''' </summary>
    Private Sub tsbUndoChanges_Click(sender As Object, e As EventArgs) Handles tsbUndoChanges.Click, mnuUndoChanges.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            For Each dr As DataRow In _Calendar.Rows
                dr("RecordValue") = dr("OriginalRecordValue")
            Next
            uctlCalendar1.RefreshCalendar()

        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub tsbPrintCalendar_Click(sender As Object, e As EventArgs) Handles tsbPrintCalendar.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' The header values are taken from the controls' current text as shown, including the
            ' computed total labels, not from _WorkCalendar.
            Dim RowData As New frmWCPrintForm.PrintYearTotals() With {
                .FY = txtFY.Text,
                .Code = txtCode.Text,
                .Name = txtName.Text,
                .HrsDay = txtHrDay.Text,
                .MoYear = txtMoYr.Text,
                .PayDays = txtPayDays.Text,
                .Work = lblWork.Text,
                .Holiday = lblHoliday.Text,
                .Vacation = lblVacation.Text,
                .Total = lblTotal.Text
                }
            ' The print form gets the live day table and the record's two-character Year. It is
            ' shown modally and disposed as soon as it closes.
            Dim frmPrint As New frmWCPrintForm(_Calendar, _WorkCalendar.Year, RowData)
            frmPrint.ShowDialog()
            frmPrint.Dispose()

        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbQW_Click(sender As Object, e As EventArgs) Handles tsbQW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' Day-code buttons each pair a code type with a fixed DaysDefinitions slot: RW 0, HW
            ' 1, NW 2, PH 3, SN 4, QW 5 and PV 6. The cursor is drawn with that slot's brush, so
            ' it matches the colour used for the code.
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.QW
            ' The cursor uses slot 5's brush as it is at this moment; recolouring slot 5 later
            ' needs another click here to rebuild the cursor.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("QW", uctlCalendar1.DaysDefinitions(5).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPV_Click(sender As Object, e As EventArgs) Handles tsbPV.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.PV
            ' PV uses slot 6, the last of the seven definitions used on this form.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("PV", uctlCalendar1.DaysDefinitions(6).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbRW_Click(sender As Object, e As EventArgs) Handles tsbRW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.RW
            ' RW maps to slot 0.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("RW", uctlCalendar1.DaysDefinitions(0).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbHW_Click(sender As Object, e As EventArgs) Handles tsbHW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.HW
            ' HW maps to slot 1.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("HW", uctlCalendar1.DaysDefinitions(1).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbNW_Click(sender As Object, e As EventArgs) Handles tsbNW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.NW
            ' NW maps to slot 2.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("NW", uctlCalendar1.DaysDefinitions(2).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbPH_Click(sender As Object, e As EventArgs) Handles tsbPH.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.PH
            ' PH maps to slot 3.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("PH", uctlCalendar1.DaysDefinitions(3).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbSN_Click(sender As Object, e As EventArgs) Handles tsbSN.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.SN
            ' SN maps to slot 4.
            uctlCalendar1.InputCursor = CreateInputCursor.CreateCursor("SN", uctlCalendar1.DaysDefinitions(4).Brush)
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbRelease_Click(sender As Object, e As EventArgs) Handles tsbRelease.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            ' Release clears the selected code type and restores the plain WPF arrow, since
            ' InputCursor takes a System.Windows.Input cursor, not a WinForms one.
            uctlCalendar1.SelectCodeType = uctlMonthView.CodeTypes.None
            uctlCalendar1.InputCursor = System.Windows.Input.Cursors.Arrow
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each colour-edit button recolours the same DaysDefinitions slot that its matching code
    ''' button uses, here slot 5 for QW.
    ''' </summary>
    Private Sub tsbEditQW_Click(sender As Object, e As EventArgs) Handles tsbEditQW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            ' Any result other than Cancel applies the chosen colour. It is converted from a
            ' WinForms Color to a WPF brush because the calendar control draws with
            ' System.Windows.Media brushes.
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                uctlCalendar1.DaysDefinitions(5).Brush = ColorToWPFBrush(ColorDlg.Color)
                ' The refresh redraws the days already shown so they take the new colour at once.
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditPV_Click(sender As Object, e As EventArgs) Handles tsbEditPV.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 6 is the PV definition.
                uctlCalendar1.DaysDefinitions(6).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditRW_Click(sender As Object, e As EventArgs) Handles tsbEditRW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 0 is the RW definition.
                uctlCalendar1.DaysDefinitions(0).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditHW_Click(sender As Object, e As EventArgs) Handles tsbEditHW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 1 is the HW definition.
                uctlCalendar1.DaysDefinitions(1).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditNW_Click(sender As Object, e As EventArgs) Handles tsbEditNW.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 2 is the NW definition.
                uctlCalendar1.DaysDefinitions(2).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditPH_Click(sender As Object, e As EventArgs) Handles tsbEditPH.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 3 is the PH definition.
                uctlCalendar1.DaysDefinitions(3).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tsbEditSN_Click(sender As Object, e As EventArgs) Handles tsbEditSN.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim ColorDlg As New ColorDialog
            If ColorDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
                ' Slot 4 is the SN definition.
                uctlCalendar1.DaysDefinitions(4).Brush = ColorToWPFBrush(ColorDlg.Color)
                uctlCalendar1.RefreshCalendar()
            End If
        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
