' Extends the position master-file form with a fixed-width record parser for distribution
' positions, the account-distribution totals, seniority and "not on file" combo entries, and tab
' access rules driven by the PP0020 user-security object. ShowAcctTotals reads the account grid
' row by row and writes the percent and FTE totals. Clearing an account line calls it again so the
' totals stay current. The required-fields menu text doubles as the highlight on/off state:
' tsmHighlightRequired_Click flips it, and DrawComboTextBoxToolStripMenuItem_Click reads its first
' letter to choose between drawing and clearing the pink outlines. Closing the fiscal-year
' dropdown clicks the employee search item, which the tab rules enable only on the Employee List
' tab.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.GLDSYS


Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Parses one fixed-width distribution-position record of LENGTH characters. The field widths
    ''' 1+2+2+6+30+8+8+4 add up to 61, so each field starts where the one before it ends.
    ''' </summary>
    Private Class DistPosition
        ''' <summary>
        ''' Must equal the sum of the field widths below; FromString ignores any string shorter than
        ''' this.
        ''' </summary>
        Public Const LENGTH As Integer = 61
        Private Const _C_DETAILFLAG_LEN As Integer = 1
        Private Const _C_DI_LEN As Integer = 2
        Private Const _C_FY_LEN As Integer = 2
        Private Const _C_CODE_LEN As Integer = 6
        Private Const _C_NAME_LEN As Integer = 30
        Private Const _C_ABBR_LEN As Integer = 8
        Private Const _C_AUDITDATE_LEN As Integer = 8
        Private Const _C_AUDITID_LEN As Integer = 4

        Private _DetailFlag As String = ""
        Private _Di As String = ""
        Private _FY As String = ""
        Private _Code As String = ""
        Private _Name As String = ""
        Private _Abbr As String = ""
        Private _AuditDate As String = ""
        Private _AuditID As String = ""
        ''' <summary>
        ''' Fields start as empty strings, so a short input still yields blank values rather than
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal theString As String)
            FromString(theString)
        End Sub
        ''' <summary>
        ''' Each getter trims the stored slice and, for fixed-width fields, passes it through
        ''' GetFixedLengthString with that field's width and fill character; a "0" fill is used for
        ''' flag, district, year and audit date, a space fill for code and audit ID.
        ''' </summary>
        Public ReadOnly Property DetailFlag As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Me._DetailFlag), _C_DETAILFLAG_LEN, "0"c, False)
            End Get
        End Property
        Public ReadOnly Property Di As String
            Get
                Return CoreRoutines.GetFixedLengthString(Trim(Me._Di), _C_DI_LEN, "0"c, False)
            End Get
        End Property
        Public ReadOnly Property FY As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Me._FY), _C_FY_LEN, "0"c, False)
            End Get
        End Property
        Public ReadOnly Property Code As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Me._Code), _C_CODE_LEN, " "c, True)
            End Get
        End Property
        ''' <summary>
        ''' Name and Abbr are only trimmed, so their length can be anything up to the stored slice
        ''' width.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Return Trim(Me._Name)
            End Get
        End Property
        Public ReadOnly Property Abbr As String
            Get
                Return Trim(Me._Abbr)
            End Get
        End Property
        Public ReadOnly Property AuditDate As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Me._AuditDate), _C_AUDITDATE_LEN, "0"c, False)
            End Get
        End Property
        ''' <summary>
        ''' The setter stores the value as given; it is trimmed and sized to 4 characters only when
        ''' read back.
        ''' </summary>
        Public Property AuditID As String
            Get
                Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(Trim(Me._AuditID), _C_AUDITID_LEN, " "c, True)
            End Get
            Set(ByVal Value As String)
                _AuditID = Value
            End Set
        End Property
        ''' <summary>
        ''' Mid is 1-based, so c starts at 1. The slices fall at 1, 2-3, 4-5, 6-11, 12-41, 42-49,
        ''' 50-57 and 58-61. Nothing is replaced by 61 spaces, which gives all-blank fields. A
        ''' non-null string shorter than 61 leaves every field unchanged, and characters past 61 are
        ''' ignored.
        ''' </summary>
        Public Sub FromString(ByVal s As String)
            If s Is Nothing Then s = Space(LENGTH)
            If s.Length >= LENGTH Then
                Dim c As Integer = 1

                Me._DetailFlag = Mid(s, c, _C_DETAILFLAG_LEN) : c += _C_DETAILFLAG_LEN
                Me._Di = Mid(s, c, _C_DI_LEN) : c += _C_DI_LEN
                Me._FY = Mid(s, c, _C_FY_LEN) : c += _C_FY_LEN
                Me._Code = Mid(s, c, _C_CODE_LEN) : c += _C_CODE_LEN
                Me._Name = Mid(s, c, _C_NAME_LEN) : c += _C_NAME_LEN
                Me._Abbr = Mid(s, c, _C_ABBR_LEN) : c += _C_ABBR_LEN
                Me._AuditDate = Mid(s, c, _C_AUDITDATE_LEN) : c += _C_AUDITDATE_LEN
                Me._AuditID = Mid(s, c, _C_AUDITID_LEN) : c += _C_AUDITID_LEN
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Renumbers every grid row and sums Percent and FTE only for rows whose account is complete
    ''' and active on the software date. Any exception leaves the total boxes as they were.
    ''' </summary>
    Private Sub ShowAcctTotals()
        Try
            Dim AcctPctTotal As Double
            Dim AcctFTETotal As Double

            With Me.grdMain
                Dim strPercent As String = ""
                Dim strFTE As String = ""
                Dim dtStartDate As Date
                Dim dtEndDate As Date
                Dim dtSoftwareDate As Date = GlobalServerCalls.GetSoftwareDateGL(Me._CurrentYear2Digits)
                Dim dtSoftwareDateTo As Date = GlobalServerCalls.GlobalSoftwareDateTo
                Dim dtSoftwareDateFrom As Date = GlobalServerCalls.GlobalSoftwareDateFrom

                ' Grids with two columns or fewer have no account data, so the totals are left as
                ' they are.
                If .Columns.Count <= 2 Then Exit Sub

                Dim strClipText As String
                Dim acClass As New TELTANORSystem.GUI.Controls.TELTANORAccountClass
                Dim district As TELTANORSystem.Databases.GLDSYS.DISTRICT = getDistrict(Me.CurrentDistrict, Me._CurrentYear2Digits)

                ' The account-class control must be set up for the current district before its
                ' ClipText length can be compared with district.AcctclassLen.
                SetUpAccountClass(acClass, district)

                For RowIndex As Integer = 0 To .RowCount - 1
                    ' Reset each row, because Date.TryParse writes only on success and a stale
                    ' date from the previous row would otherwise leak in.
                    dtStartDate = Nothing
                    dtEndDate = Nothing
                    ' Line numbers are written before any skip, so every row is numbered even when
                    ' it is not counted in the totals.
                    .Rows(RowIndex).Cells(CLineNum).Value = (RowIndex + 1).ToString & "."

                    Dim obj As Object = .GetCellValue(CAccount, RowIndex) '4 = column for account code

                    If obj IsNot Nothing Then
                        Try
                            strClipText = obj.ToString
                            With acClass
                                .Text = strClipText
                                ' An account whose ClipText length differs from the district's
                                ' account class length is incomplete, and the row is skipped. An
                                ' exception here is swallowed and the row continues to the date
                                ' checks.
                                If .ClipText.Length <> district.AcctclassLen Then Continue For
                            End With
                        Catch ex As Exception
                        End Try

                        obj = .GetCellValue(CStart, RowIndex) '5 = column for acct start date
                        If obj IsNot Nothing Then
                            ' A failed parse leaves dtStartDate at its default (MinValue), which
                            ' later counts as no date.
                            Date.TryParse(obj.ToString, dtStartDate)
                            ' A start date before the current fiscal year is moved up to the
                            ' global software "from" date, so old start dates do not exclude the
                            ' row.
                            If IsDate(dtStartDate) AndAlso Not isZeroDate(dtStartDate) AndAlso IsDateBeforeFiscalYear(Me.CurrentYear2Digits, dtStartDate) Then
                                dtStartDate = GlobalServerCalls.GlobalSoftwareDateFrom
                            End If
                        End If

                        obj = .GetCellValue(CEnd, RowIndex) '6 = column for acct end date
                        If obj IsNot Nothing Then
                            Date.TryParse(obj.ToString, dtEndDate)
                        End If

                        ' Rows with neither date always count. Otherwise the row counts only if
                        ' the software date lies inside the given range: with only an end date it
                        ' must not be before the software date, with only a start date it must not
                        ' be after it, and with both dates both checks apply.
                        If Not isZeroDate(dtStartDate) OrElse Not isZeroDate(dtEndDate) Then

                            If isZeroDate(dtStartDate) AndAlso Not isZeroDate(dtEndDate) Then
                                If dtEndDate < dtSoftwareDate Then Continue For

                            ElseIf Not isZeroDate(dtStartDate) AndAlso isZeroDate(dtEndDate) Then
                                If dtStartDate > dtSoftwareDate Then Continue For

                            ElseIf dtStartDate > dtSoftwareDate OrElse dtEndDate < dtSoftwareDate Then
                                Continue For

                            End If
                        End If

                        obj = .GetCellValue(CPercent, RowIndex) '1 = column for FTE account percent
                        If obj IsNot Nothing Then
                            strPercent = obj.ToString
                            ' Only numeric text is added. A blank or non-numeric cell adds
                            ' nothing, so a row with "abc" in Percent still contributes its FTE.
                            If IsNumeric(strPercent) Then AcctPctTotal += CDbl(strPercent)
                        End If

                        obj = .GetCellValue(CFTE, RowIndex) '2 = column for FTE
                        If obj IsNot Nothing Then
                            strFTE = obj.ToString
                            If IsNumeric(strFTE) Then AcctFTETotal += CDbl(strFTE)
                        End If
                    End If
                Next

                ' The totals are written even when no row counted, so the boxes then show 0.
                Me.qmbAcctPctTotal.ClipText = AcctPctTotal.ToString
                Me.qmbAcctFTETotal.ClipText = AcctFTETotal.ToString

            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' In read mode a lost selection is restored from the loaded record. In edit mode typed text
    ''' that matches no entry is turned into a two-character code, and if no row has that code a
    ''' "not on file" row is added and the warning label is shown.
    ''' </summary>
    Private Sub cboSeniority_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSeniority.Validated
        Dim SeniorityClass As String = ""

        If Mode = DATA_FORM_MODE.ReadMode Then
            If Me.cboSeniority.SelectedValue Is Nothing AndAlso Me._PositionRecord.SeniorityClass IsNot Nothing Then
                Me.cboSeniority.SelectedValue = Me._PositionRecord.SeniorityClass
            End If
        Else
            If Me.cboSeniority.SelectedIndex >= 0 Then
                If Me.qlSeniorityNotOnFile.Visible = True Then Me.qlSeniorityNotOnFile.Visible = False
            Else
                ' Pads before taking two characters, so typing "A" gives the code "A " with a
                ' trailing space, the same width as stored codes.
                SeniorityClass = Microsoft.VisualBasic.Left(Me.cboSeniority.Text & "  ", 2)
                Me.cboSeniority.SelectedValue = SeniorityClass
                ' SelectedValue stays Nothing when no row has that value, which is the signal that
                ' the code is unknown.
                If Me.cboSeniority.SelectedValue Is Nothing Then
                    AddSeniority(SeniorityClass, "**Not on File**", True)
                    If Me.qlSeniorityNotOnFile.Visible = False Then Me.qlSeniorityNotOnFile.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a seniority row only when no row with the same value exists, so repeated validation
    ''' never creates duplicates. Nothing happens when the combo has no data source.
    ''' </summary>
    Private Sub AddSeniority(ByVal SeniorityClass As String, Optional ByVal Description As String = "**Not on File**", Optional ByVal SelectIt As Boolean = False)
        Dim dt As System.Data.DataTable
        Dim dr As System.Data.DataRow

        If Me.cboSeniority.DataSource IsNot Nothing Then
            ' The data source is taken to be a DataTable whose columns are named by ValueMember
            ' and DisplayMember.
            dt = Me.cboSeniority.DataSource

            For Each dr In dt.Rows
                If dr.Item(Me.cboSeniority.ValueMember) IsNot Nothing AndAlso dr.Item(Me.cboSeniority.ValueMember).ToString = SeniorityClass Then
                    If SelectIt Then
                        Me.cboSeniority.SelectedValue = SeniorityClass
                    End If
                    ' The value is already present, so it is only selected when asked and no row
                    ' is added.
                    Exit Sub
                End If
            Next

            dr = dt.NewRow()
            dr.Item(Me.cboSeniority.ValueMember) = SeniorityClass    ' Value
            ' The display text follows the "code - description" pattern used by the other combo
            ' entries.
            dr.Item(Me.cboSeniority.DisplayMember) = SeniorityClass & " - " & Description   ' Description
            dt.Rows.Add(dr)

            If SelectIt Then
                Me.cboSeniority.SelectedValue = SeniorityClass
            End If

        End If

    End Sub

    ''' <summary>
    ''' Focuses the date picker's inner masked text box only when it exists and can take focus.
    ''' Errors are ignored so that a focus request never stops the caller.
    ''' </summary>
    Private Sub FocusDateControl(ByVal ctl As TELTANORDateTimePicker2)
        Try
            If ctl.MaskedTB IsNot Nothing Then
                If ctl.MaskedTB.CanFocus Then
                    ctl.MaskedTB.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Posts the message with a "Usersec:" prefix to the status manager. Nothing happens when there
    ''' is no manager.
    ''' </summary>
    Private Sub DisplayUsersec(ByVal pstrMessage As String)
        If Me._SSManager IsNot Nothing Then
            Me._SSManager.setUsersecString("Usersec:" & pstrMessage)
        End If
    End Sub

    ''' <summary>
    ''' A position change from the user control marks the form dirty and refreshes which fields are
    ''' editable, except in read mode, where nothing changes.
    ''' </summary>
    Private Sub UcD_Dist_Position1_PositionChanged(ByVal PositionCode As Integer) Handles UcD_Dist_Position1.PositionChanged
        If Mode = DATA_FORM_MODE.ReadMode Then Exit Sub
        Me.Dirty = True
        Me.EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Answers the user control's query through ByRef arguments; note the year is the four-digit
    ''' form, unlike the two-digit year used for lookups elsewhere.
    ''' </summary>
    Private Sub UcD_Dist_Position1_WhatIsTheCurrentDistrictAndYear(ByRef DiNo As String, ByRef YrNo As String) Handles UcD_Dist_Position1.WhatIsTheCurrentDistrictAndYear
        DiNo = Me.CurrentDistrict
        YrNo = Me._CurrentYear4Digits
    End Sub

    ''' <summary>
    ''' Lets the user control read the form's mode through a ByRef argument.
    ''' </summary>
    Private Sub UcD_Dist_Position1_WhatsMyMode(ByRef myMode As DATA_FORM_MODE) Handles UcD_Dist_Position1.WhatsMyMode
        myMode = Me.Mode
    End Sub

    ''' <summary>
    ''' Wired to both the menu item and the toolbar button. It needs a selected row, a mode other
    ''' than read mode and Accounts tab rights in PP0020.
    ''' </summary>
    Private Sub tsmClearAccountLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmClearAccountLine.Click, tsbClearAccountLine.Click
        Dim rowIndex As Integer = grdMain.RowIndex
        If rowIndex = -1 OrElse Mode = DATA_FORM_MODE.ReadMode OrElse Not Me._USERSEC_PP0020.AccountScreenOK Then
            Exit Sub
        End If

        Try
            With grdMain
                ' Cells are found by column name, so renaming a grid column breaks this handler
                ' silently, because errors are swallowed.
                .SetCellValue(.Columns("Percent").Index, rowIndex, "")
                .SetCellValue(.Columns("FTE").Index, rowIndex, "")
                .SetCellValue(.Columns("Account").Index, rowIndex, "")
                .SetCellValue(.Columns("Start").Index, rowIndex, "")
                .SetCellValue(.Columns("End").Index, rowIndex, "")
                .SetCellValue(.Columns("X").Index, rowIndex, "")

                ' Totals are recalculated at once so the boxes reflect the cleared row.
                ShowAcctTotals()

            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmDAPMF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifiers, so only a bare Tab sets the flag; Shift+Tab does not.
        If e.KeyData = Keys.Tab Then Me._TabKeyIsDown = True
    End Sub

    Private Sub frmDAPMF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Any key release clears the flag, not only the release of Tab.
        Me._TabKeyIsDown = False
    End Sub

    ''' <summary>
    ''' The style is found by removing "ToolStripMenuItem" from the sender's name, so the four items
    ''' must keep names such as FlatToolStripMenuItem. A name that matches no case leaves FS at its
    ''' default value.
    ''' </summary>
    Private Sub FlatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlatToolStripMenuItem.Click, PopupToolStripMenuItem.Click, StandardToolStripMenuItem.Click, SystemToolStripMenuItem.Click
        Dim tsiName As String = Replace(DirectCast(sender, ToolStripMenuItem).Name, "ToolStripMenuItem", "")
        Dim FS As FlatStyle

        Select Case tsiName
            Case "Flat" : FS = FlatStyle.Flat
            Case "Popup" : FS = FlatStyle.Popup
            Case "Standard" : FS = FlatStyle.Standard
            Case "System" : FS = FlatStyle.System
        End Select

        ' Applies the chosen style to every listed combo box. A combo added to the form later has
        ' to be added here by hand.
        Me.cboSelectPosition.FlatStyle = FS
        Me.cboJobCode.FlatStyle = FS
        Me.cboCategory.FlatStyle = FS
        Me.cboStatus.FlatStyle = FS
        Me.cboRollover.FlatStyle = FS
        Me.cboLocation.FlatStyle = FS
        Me.cboWorkCalendar.FlatStyle = FS
        Me.cboCalculateFlag.FlatStyle = FS
        Me.cboPosBenefits.FlatStyle = FS
        Me.cboProjOpen.FlatStyle = FS
        Me.cboJobSharing.FlatStyle = FS
        Me.cboContractType.FlatStyle = FS
        Me.cboExperience.FlatStyle = FS
        Me.cboSeniority.FlatStyle = FS
        Me.cboBonus1.FlatStyle = FS
        Me.cboBonus4.FlatStyle = FS
        Me.cboBonus3.FlatStyle = FS
        Me.cboBonus2.FlatStyle = FS
        Me.cboBonus5.FlatStyle = FS
        Me.cboCredReq1.FlatStyle = FS
        Me.cboCredReq3.FlatStyle = FS
        Me.cboCredReq2.FlatStyle = FS
        Me.cboCredentials3.FlatStyle = FS
        Me.cboCredentials2.FlatStyle = FS
        Me.cboCredentials1.FlatStyle = FS
        Me.cboEdProgram3.FlatStyle = FS
        Me.cboEdProgram2.FlatStyle = FS
        Me.cboEdProgram1.FlatStyle = FS
        Me.cboEdDegree3.FlatStyle = FS
        Me.cboEdDegree2.FlatStyle = FS
        Me.cboEdDegree1.FlatStyle = FS
        Me.cboEdRequired3.FlatStyle = FS
        Me.cboEdRequired2.FlatStyle = FS
        Me.cboEdRequired1.FlatStyle = FS
        Me.cboSubject6.FlatStyle = FS
        Me.cboSubject5.FlatStyle = FS
        Me.cboSubject4.FlatStyle = FS
        Me.cboSubRequired6.FlatStyle = FS
        Me.cboSubRequired5.FlatStyle = FS
        Me.cboSubRequired4.FlatStyle = FS
        Me.cboSubject3.FlatStyle = FS
        Me.cboSubject2.FlatStyle = FS
        Me.cboSubject1.FlatStyle = FS
        Me.cboSubRequired3.FlatStyle = FS
        Me.cboSubRequired2.FlatStyle = FS
        Me.cboSubRequired1.FlatStyle = FS
        Me.cboSkills3.FlatStyle = FS
        Me.cboSkills2.FlatStyle = FS
        Me.cboSkills1.FlatStyle = FS
        Me.cboSkRequired3.FlatStyle = FS
        Me.cboSkRequired2.FlatStyle = FS
        Me.cboSkRequired1.FlatStyle = FS
        Me.cboTest6.FlatStyle = FS
        Me.cboTest5.FlatStyle = FS
        Me.cboTest4.FlatStyle = FS
        Me.cboTestRequired6.FlatStyle = FS
        Me.cboTestRequired5.FlatStyle = FS
        Me.cboTestRequired4.FlatStyle = FS
        Me.cboTest3.FlatStyle = FS
        Me.cboTest2.FlatStyle = FS
        Me.cboTest1.FlatStyle = FS
        Me.cboTestRequired3.FlatStyle = FS
        Me.cboTestRequired2.FlatStyle = FS
        Me.cboTestRequired1.FlatStyle = FS
        Me.cboExperience3.FlatStyle = FS
        Me.cboExperience2.FlatStyle = FS
        Me.cboExperience1.FlatStyle = FS
        Me.cboExpRequired3.FlatStyle = FS
        Me.cboExpRequired2.FlatStyle = FS
        Me.cboExpRequired1.FlatStyle = FS
        Me.cboFY.FlatStyle = FS
    End Sub

    ''' <summary>
    ''' Builds the list of required controls: each control directly on the form whose Tag is "R",
    ''' plus three fixed controls, and registers it with the highlighter.
    ''' </summary>
    Private Sub ReqFieldHighLighter()
        Dim arFields_Highlighted(0) As Control

        Dim CC As Control
        For Each CC In Me.Controls
            If CC IsNot Nothing Then
                If CC.Tag IsNot Nothing AndAlso CC.Tag.ToString() = "R" Then
                    ' The array always keeps one empty slot at the end. The next control fills
                    ' that slot, and the array is then grown by one.
                    arFields_Highlighted(arFields_Highlighted.Length - 1) = CC
                    ReDim Preserve arFields_Highlighted(arFields_Highlighted.Length)
                End If
            End If
        Next

        arFields_Highlighted(arFields_Highlighted.Length - 1) = cboWorkCalendar
        ReDim Preserve arFields_Highlighted(arFields_Highlighted.Length)
        arFields_Highlighted(arFields_Highlighted.Length - 1) = cboLocation
        ReDim Preserve arFields_Highlighted(arFields_Highlighted.Length)
        arFields_Highlighted(arFields_Highlighted.Length - 1) = dtpPosStart
        ReDim Preserve arFields_Highlighted(arFields_Highlighted.Length)

        ' Removes the trailing empty slot. With 2 tagged controls the array is 3 long after the
        ' loop and 6 after the three fixed additions, and it is trimmed to upper bound 4, which
        ' gives 5 controls.
        ReDim Preserve arFields_Highlighted(arFields_Highlighted.Length - 2)

        If arFields_Highlighted IsNot Nothing AndAlso arFields_Highlighted.Length <> 0 Then
            RequiredFieldsHighlighter.RegisterForm(Me, arFields_Highlighted)
        End If
    End Sub

    ''' <summary>
    ''' The menu text is the toggle state. Each click flips it and calls the matching highlighter
    ''' method.
    ''' </summary>
    Private Sub tsmHighlightRequired_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmHighlightRequired.Click
        With Me.tsmHighlightRequired
            If .Text = "Highlight Required Fields" Then
                .Text = "Unhighlight Required Fields"
                RequiredFieldsHighlighter.HighlightRequiredFields(Me)
            Else
                .Text = "Highlight Required Fields"
                RequiredFieldsHighlighter.UnHighlightRequiredFields(Me)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws a DeepPink outline 3 pixels outside each of the three fixed controls, on its parent's
    ''' surface. When off is True it clears each parent's whole surface to white.
    ''' </summary>
    Private Sub HighlightCombo(Optional ByVal off As Boolean = False)
        Dim PinkPen As Pen
        Dim PinkBrush As Brush

        If off = True Then
            PinkPen = System.Drawing.Pens.Transparent
            PinkBrush = System.Drawing.Brushes.Transparent
        Else
            PinkPen = System.Drawing.Pens.Pink
            PinkBrush = System.Drawing.Brushes.Pink
        End If

        Dim MyRectangle As Rectangle
        Dim MyGraphics As System.Drawing.Graphics = cboLocation.Parent.CreateGraphics
        If off = True Then
            MyGraphics.Clear(Color.White)
        Else
            ' For bounds X=10, Y=20, Width=100, Height=21 the outline is X=7, Y=17, Width=106,
            ' Height=27: 3 pixels larger on every side.
            MyRectangle = cboLocation.Bounds
            MyRectangle.X = MyRectangle.X - 3
            MyRectangle.Y = MyRectangle.Y - 3
            MyRectangle.Width = MyRectangle.Width + 6
            MyRectangle.Height = MyRectangle.Height + 6
            MyGraphics.DrawRectangle(Pens.DeepPink, MyRectangle)
        End If

        ' Each Graphics object from CreateGraphics is disposed before the next one is created.
        MyGraphics.Dispose()
        MyGraphics = cboWorkCalendar.Parent.CreateGraphics
        If off = True Then
            MyGraphics.Clear(Color.White)
        Else
            MyRectangle = cboWorkCalendar.Bounds
            MyRectangle.X = MyRectangle.X - 3
            MyRectangle.Y = MyRectangle.Y - 3
            MyRectangle.Width = MyRectangle.Width + 6
            MyRectangle.Height = MyRectangle.Height + 6
            MyGraphics.DrawRectangle(Pens.DeepPink, MyRectangle)
        End If

        MyGraphics.Dispose()
        MyGraphics = dtpPosStart.Parent.CreateGraphics
        If off = True Then
            MyGraphics.Clear(Color.White)
        Else
            MyRectangle = dtpPosStart.Bounds
            MyRectangle.X = MyRectangle.X - 3
            MyRectangle.Y = MyRectangle.Y - 3
            MyRectangle.Width = MyRectangle.Width + 6
            MyRectangle.Height = MyRectangle.Height + 6
            MyGraphics.DrawRectangle(Pens.DeepPink, MyRectangle)
        End If
        MyGraphics.Dispose()
    End Sub

    Private Sub DrawComboTextBoxToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawComboTextBoxToolStripMenuItem.Click
        ' Menu text starting with "H" means highlighting is currently off, so the outlines are
        ' cleared. Otherwise they are drawn.
        If tsmHighlightRequired.Text.StartsWith("H") Then
            HighlightCombo(True)
        Else
            HighlightCombo(False)
        End If
    End Sub

    ''' <summary>
    ''' Adds a placeholder row only when nothing is selected, so an existing valid selection is
    ''' never overwritten. The table must have a column named "Value", and a column named
    ''' "Description" when it has two or more columns.
    ''' </summary>
    Private Sub AddNotOnFileToCombo(ByVal cbo As TELTANORComboBox, ByVal dt As DataTable, ByVal value As String, Optional ByVal description As String = "**Not on file**", Optional ByVal othervalues() As String = Nothing)
        If cbo.SelectedIndex = -1 Then
            Dim dr As DataRow = dt.NewRow
            dr.Item("Value") = value
            If dt.Columns.Count >= 2 Then
                dr.Item("Description") = value & " - " & description
                Try
                    If othervalues IsNot Nothing Then
                        ' Extra values fill columns 2, 3 and so on in order. Values beyond the
                        ' table's last column are dropped, and any column error is swallowed.
                        For ii As Integer = 0 To othervalues.Length - 1
                            If Not dr.ItemArray.Length <= (ii + 2) Then
                                dr.Item(ii + 2) = othervalues(ii)
                            End If
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
            dt.Rows.Add(dr)

            ' Commits the new row so it is not seen as a pending change, then selects it and
            ' resizes the dropdown to fit the longer text.
            dt.AcceptChanges()
            cbo.SelectedValue = value
            SetDroppedWidth(cbo, False)
        End If
    End Sub

    ''' <summary>
    ''' Cancels the tab change when PP0020 denies general access, or the rights for the Accounts or
    ''' Employee List tab. The employee search commands are enabled only on the Employee List tab.
    ''' </summary>
    Private Sub TabAddresses_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabAddresses.Selecting
        DisplayMessage("")

        ' Overall access is checked first, so a user without it cannot open any tab, whatever
        ' their per-tab rights.
        e.Cancel = Not Me._USERSEC_PP0020.AccessOK
        If e.Cancel Then
            Me.DisplayMessage("PP0020 usersec says Access is not allowed")
            Exit Sub
        End If

        Select Case e.TabPage.Name
            Case "tabAccounts"
                e.Cancel = Not Me._USERSEC_PP0020.AccountScreenOK
                If e.Cancel Then
                    Me.DisplayMessage("PP0020 usersec says Access to the Accounts Distribution tab is not allowed")
                    Exit Sub
                End If
                tsmSearchForEmployees.Enabled = False
                tsbSearchForEmployees.Enabled = False

            Case "tabList"
                e.Cancel = Not Me._USERSEC_PP0020.ListOK
                If e.Cancel Then
                    Me.DisplayMessage("PP0020 usersec says Access to the Employee List tab is not allowed")
                    Exit Sub
                End If
                tsmSearchForEmployees.Enabled = True
                tsbSearchForEmployees.Enabled = True
            Case Else
                tsmSearchForEmployees.Enabled = False
                tsbSearchForEmployees.Enabled = False

        End Select

    End Sub

    Private Delegate Sub UpdateAcctClassClipText(ByVal clipText As String)

    ''' <summary>
    ''' Resets the caption on every paint, so it follows the current district name. Errors are
    ''' ignored so painting is never interrupted.
    ''' </summary>
    Private Sub frmDAPMF_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            CoreRoutines.SetupFormCaption(Me, Title, GetDistrictName(), "TELTANOR/OASIS")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cboFY_DropDown(sender As Object, e As EventArgs) Handles cboFY.DropDown
        ' Records that the fiscal-year list is open, so other handlers can tell a dropdown browse
        ' from a final choice.
        _FYDroppedDown = True
    End Sub

    Private Sub cboFY_DropDownClosed(sender As Object, e As EventArgs) Handles cboFY.DropDownClosed
        _FYDroppedDown = False
        ' PerformClick raises Click only when the item is enabled, so the employee search reruns
        ' for the new year only while the Employee List tab is active.
        tsmSearchForEmployees.PerformClick()
    End Sub


    Private Sub cboProjOpen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProjOpen.SelectedIndexChanged

    End Sub
End Class
