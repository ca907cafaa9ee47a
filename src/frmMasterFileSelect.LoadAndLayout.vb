' Builds a selection dialog that loads one kind of master-file code list into a source list box,
' chosen by strMFType, and lays out twenty destination list boxes beside it. Form_Load runs in a
' fixed order: status strips and icons first, then the mode obtained through the WhatsMyMode
' event, then the title and the list contents keyed by the same strMFType strings, then sorting,
' and finally a forced layout pass. Form_Resize divides the width between qlstBxFrom and qlstbx0
' through qlstbx19, with the Add and Remove buttons in the gap. The twenty-slot arrays
' arrayEntryFound and arrayEntryValue are reset on every load.
Option Explicit On
Option Infer Off
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ErrorHandlingRoutines

Partial Public Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' iiMode starts at the enumeration's zero value and changes only if a WhatsMyMode handler
        ' assigns it through a ByRef parameter; otherwise DisplayMode receives that zero value.
        Dim iiMode As TELTANOREnumerations.DATA_FORM_MODE
        'Default filter/sort state to off
        tslFilterState.Text = ""

        SetUpStatusStrips()
        SetupIcons()
        RaiseEvent WhatsMyMode(iiMode)
        DisplayMode(iiMode)

        ' The title depends only on strMFType. "deductions" and "deduction range" have no case
        ' here, so for them the caption keeps its designer value. "sort" gets its own title but is
        ' loaded by PopulateField below.
        Select Case strMFType
            Case "d_dist_position"
                Me.Text = "District Authorized Positions"
            Case "d_pc_position"
                Me.Text = "District Authorized Positions/ENH"
            Case "ret account"
                Me.Text = "Retirement Account Selection"
            Case "pay type", "pay type2"
                Me.Text = "Pay Type Selection"
            Case "m_pay_code"
                Me.Text = "Pay Code Selection"
            Case "pay schedule", "pay schedule2"
                Me.Text = "Pay Schedule Selection"
            Case "Sta Ded", "Sta Ded2"
                Me.Text = "Sta Ded Selection"
            Case "field"
                Me.Text = "Field Selection"
            Case "bargaining unit"
                Me.Text = "Bargaining Unit Selection"
            Case "Emp Type"
                Me.Text = "Employee Type Selection"
            Case "control group"
                Me.Text = "Control Group Selection"
            Case "pay location"
                Me.Text = "Pay Location Selection"
            Case "ret system"
                Me.Text = "Ret System Selection"
            Case "comment type"
                Me.Text = "Comment Type Selection"
            Case "leave group"
                Me.Text = "Leave Group Selection"
            Case "report code"
                Me.Text = "Report Code Selection"
            Case "package code"
                Me.Text = "Package Code Selection"
            Case "benefit status"
                Me.Text = "Benefit Status Selection"
            Case "plan code"
                Me.Text = "Plan Code Selection"
            Case "level code", "package level code"
                Me.Text = "Level Code Selection"
            Case "plan range"
                Me.Text = "Plan Range Selection"
            Case "dependent code"
                Me.Text = "Dependent Code Selection"
            Case "plan code from"
                Me.Text = "Plan Code From Selection"
            Case "plan code new"
                Me.Text = "Plan Code New Selection"
            Case "plan code add"
                Me.Text = "Plan Code Add Selection"
            Case "paf actions"
                Me.Text = "PAF Action Code Selection"
            Case "job code"
                Me.Text = "Job Code Selection"
            Case "salary schedule"
                Me.Text = "Salary Schedule Selection"
            Case "pay line 1"
                Me.Text = "Pay Line 1 Selection"
            Case "pay line 2"
                Me.Text = "Pay Line 2 Selection"
            Case "pay line 3"
                Me.Text = "Pay Line 3 Selection"
            Case "selections"
                Me.Text = "Selections Selection"
            Case "contract type"
                Me.Text = "Contract Type Selection"
            Case "work calendar"
                Me.Text = "Work Calendar Selection"
            Case "sort"
                Me.Text = "Sort Sequence Selection"
            Case "field mnemonics"
                Me.Text = "Field Mnemonics"
            'Add a Columns selection style
            Case "columns"
                Me.Text = "Columns"
        End Select

        ' Clears all twenty slots, indexes 0 to 19 like qlstbx0 to qlstbx19, marking each as not
        ' found and holding a single space rather than an empty string, so values from an earlier
        ' load do not carry over.
        For index As Integer = 0 To 19
            arrayEntryFound(index) = False
            arrayEntryValue(index) = " "
        Next

        ' Loading is keyed by the same strings as the title, and several keys share one loader;
        ' for example, the five plan-code variants all call PopulatePlanCode. A value matching no
        ' case leaves the list unpopulated, but the sorting and layout steps below still run.
        Select Case strMFType
            Case "d_dist_position"
                ' The two position lists use different loaders that take the same district and
                ' four-digit year arguments.
                PopulatePositionsOriginal(_CurrentDistrict, _CurrentYear4Digits)
            Case "d_pc_position"
                PopulatePositions(_CurrentDistrict, _CurrentYear4Digits)
            Case "ret account"
                PopulateRetAccount(_RetSysCodes)
            Case "pay type", "pay type2"
                PopulatePayType()
            Case "m_pay_code"
                PopulatePayCode()
            Case "pay schedule", "pay schedule2"
                PopulatePaySched()
            Case "Sta Ded", "Sta Ded2"
                PopulateStaDed()
            Case "field", "sort"
                PopulateField()
            Case "bargaining unit"
                PopulateBargainingUnit()
            Case "Emp Type"
                PopulateEmpType()
            Case "control group"
                PopulateCtrlGp()
            Case "pay location"
                PopulatePayLocation()
            Case "ret system"
                PopulateRetSystem()
            Case "comment type"
                PopulateCommentTypes()
            Case "leave group"
                PopulateLeaveGroup()
            Case "report code"
                PopulateReportCode()
            Case "package code"
                PopulatePackageCode()
            Case "benefit status"
                PopulateBenefitStatus()
            Case "plan code", "plan range", "plan code from", "plan code new", "plan code add"
                PopulatePlanCode()
            Case "level code", "package level code"
                PopulateLevelCode()
            Case "dependent code"
                PopulateDependentCode()
            Case "deductions", "deduction range"
                PopulateVolDed()
            Case "paf actions"
                PopulatePAFActionCode()
            Case "job code"
                PopulateJobCode()
            Case "salary schedule"
                PopulateSalarySchedule()
            Case "pay line 1", "pay line 2", "pay line 3", "selections"
                PopulatePayLine()
            Case "contract type"
                PopulateContractType()
            Case "work calendar"
                PopulateWorkCalendar()
            Case "field mnemonics"
                PopulateFieldMnemonics()
            'Add a Columns selection style
            Case "columns"
                PopulateColumns()
        End Select

        ' Sorting happens after whichever loader ran, so every list type starts in code order.
        SortByCode()
        ' No filter is active right after loading, which matches the cleared tslFilterState text.
        tsbFilterOff.Enabled = False
        'Force a resize operation to cause the GUI to be laid out properly.
        Form_Resize(Nothing, New System.EventArgs())
    End Sub


    'New routine to handle resizing the GUI
    Private Sub Form_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The right boundary is qlblColHeading2.Left when that label is visible, otherwise the
        ' form width. Fifty pixels for gaps plus the button width are removed, and the rest is
        ' split evenly with integer division. Example: Left 12, btnAdd.Width 75, Width 800 and a
        ' hidden label give (800 - 125 - 12) \ 2 = 331.
        Dim iWidth As Integer
        Dim iLeft As Integer

        iLeft = qlstBxFrom.Left
        'Put space between listboxes and between one of the listboxes and the Add button.
        If (qlblColHeading2.Visible) Then
            iWidth = (qlblColHeading2.Left - (btnAdd.Width + 50) - iLeft) \ 2
        Else
            iWidth = (Width - (btnAdd.Width + 50) - iLeft) \ 2
        End If
        ' All twenty destination lists get the same width and, below, the same Left, so they share
        ' one column; only Width and Left are changed here.
        qlstBxFrom.Width = iWidth
        qlstbx0.Width = iWidth
        qlstbx1.Width = iWidth
        qlstbx2.Width = iWidth
        qlstbx3.Width = iWidth
        qlstbx4.Width = iWidth
        qlstbx5.Width = iWidth
        qlstbx6.Width = iWidth
        qlstbx7.Width = iWidth
        qlstbx8.Width = iWidth
        qlstbx9.Width = iWidth
        qlstbx10.Width = iWidth
        qlstbx11.Width = iWidth
        qlstbx12.Width = iWidth
        qlstbx13.Width = iWidth
        qlstbx14.Width = iWidth
        qlstbx15.Width = iWidth
        qlstbx16.Width = iWidth
        qlstbx17.Width = iWidth
        qlstbx18.Width = iWidth
        qlstbx19.Width = iWidth
        ' Moving past the source list by its width plus a 10-pixel gap gives the button column. In
        ' the example, 12 + 331 + 10 = 353 for both buttons, and every destination list starts at
        ' 353 + 75 + 10 = 438, ending at 769, inside the 800 boundary.
        iLeft += iWidth + 10
        btnAdd.Left = iLeft
        btnRemove.Left = iLeft
        qlstbx0.Left = iLeft + btnAdd.Width + 10
        qlstbx1.Left = iLeft + btnAdd.Width + 10
        qlstbx2.Left = iLeft + btnAdd.Width + 10
        qlstbx3.Left = iLeft + btnAdd.Width + 10
        qlstbx4.Left = iLeft + btnAdd.Width + 10
        qlstbx5.Left = iLeft + btnAdd.Width + 10
        qlstbx6.Left = iLeft + btnAdd.Width + 10
        qlstbx7.Left = iLeft + btnAdd.Width + 10
        qlstbx8.Left = iLeft + btnAdd.Width + 10
        qlstbx9.Left = iLeft + btnAdd.Width + 10
        qlstbx10.Left = iLeft + btnAdd.Width + 10
        qlstbx11.Left = iLeft + btnAdd.Width + 10
        qlstbx12.Left = iLeft + btnAdd.Width + 10
        qlstbx13.Left = iLeft + btnAdd.Width + 10
        qlstbx14.Left = iLeft + btnAdd.Width + 10
        qlstbx15.Left = iLeft + btnAdd.Width + 10
        qlstbx16.Left = iLeft + btnAdd.Width + 10
        qlstbx17.Left = iLeft + btnAdd.Width + 10
        qlstbx18.Left = iLeft + btnAdd.Width + 10
        qlstbx19.Left = iLeft + btnAdd.Width + 10
    End Sub

End Class
