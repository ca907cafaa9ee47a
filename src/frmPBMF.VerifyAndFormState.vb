Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region "   Form-Related Properties"

    'Display the error message on the status strip
    Private Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages sent before the status label exists are dropped. Errors are swallowed so
            ' that showing a message never stops validation.
            If tslStatus Is Nothing Then Return
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub


    'Verify the correctness of data entry
    'This is important because the same exact rules need to apply
    'during all data entry and editing.
    Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Validation errors raised by the child controls are ignored. Only the checks below decide
        ' the result.
        Try
            ' Trigger all of the child control's validating event so that the verification
            ' process doesn't depend upon the active control.
            Me.ValidateChildren()
        Catch ex As Exception
        End Try

        ' Any exception from here on, such as no type selected, a missing level control, or an
        ' amount that CDbl cannot parse, makes Verify return False and puts the exception's
        ' message on the status strip.
        Try
            'Handle the conposite keys
            If txtFY.Text.Length < 2 Then
                DisplayMessage("Year is required")
                txtFY.Focus()
                Return False
            End If

            If txtCode.Text.Length = 0 Then
                DisplayMessage("Code is required")
                txtCode.Focus()
                Return False
            End If

            If txtName.Text.Length = 0 Then
                DisplayMessage("Name is required")
                txtName.Focus()
                Return False
            End If

            'A default bonus code that is not in the list must be a wildcard bonus code (##).
            If (qcmbDefaultBonus.SelectedValue Is Nothing) AndAlso (qcmbDefaultBonus.Text.Length > 0) AndAlso Not qcmbDefaultBonus.Text.Contains("##") Then
                DisplayMessage("Invalid Default Bonus Code.")
                qcmbDefaultBonus.Focus()
                Return False
            End If

            ' The selected type row's LevelFlag, RuleFlag, TypeCode and NumberOfLevels columns
            ' drive most of the rules below, so a type must be selected before they can be read.
            Dim PayrollTypeDRV As System.Data.DataRowView = qcmbType.SelectedItem

            ' Levels 1 to 20 are looked up by name among the form's direct controls. Each level
            ' needs qtxtLevelN, qtxtAmountN and qcmbBCN for the checks to run.
            For i As Integer = 1 To 20 Step 1
                Dim qtxtLevel As TELTANORTextBox = Me.Controls("qtxtLevel" & i.ToString)
                Dim qtxtAmount As TELTANORTextBox = Me.Controls("qtxtAmount" & i.ToString)
                Dim qcmbBC As TELTANORComboBox = Me.Controls("qcmbBC" & i.ToString)

                'If level flag for type is Y (years) or M (months).
                If PayrollTypeDRV("LevelFlag").ToString = "Y" OrElse PayrollTypeDRV("LevelFlag").ToString = "M" Then
                    If qtxtLevel.Enabled Then
                        ' A level counts as in use when it has an amount or a bonus code. Only
                        ' then is its years or months value required.
                        If qtxtAmount.Text.Length > 0 OrElse qcmbBC.SelectedValue.ToString <> String.Empty Then
                            If qtxtLevel.Text.Length = 0 Then 'For Each active level both number of years and amount must be entered
                                If PayrollTypeDRV("LevelFlag").ToString = "Y" Then
                                    DisplayMessage("Must enter the number of years")
                                Else
                                    DisplayMessage("Must enter the number of months")
                                End If
                                qtxtLevel.Focus()
                                Return False
                            End If
                        End If
                    End If
                End If

                If qcmbDefaultBonus.Text.Contains("##") Then
                    'If the default bonus code is a POSITION bonus code (##) then the wildcard code for this level must exist.
                    If qcmbBC.Enabled AndAlso qtxtAmount.Text.Length > 0 AndAlso qcmbBC.SelectedValue.ToString = String.Empty Then
                        Dim lstrFilter As String = ""
                        ' The level number is padded to two digits before replacing the wildcard,
                        ' so a default code of "AB##" at level 7 looks up "AB07" and at level 12
                        ' looks up "AB12".
                        lstrFilter = "Code = '" & qcmbDefaultBonus.Text.Replace("##", i.ToString().PadLeft(2, "0"c)) & "'"

                        ' The filter needs an exact Code match among the current rows of
                        ' _PayBonusCodeDT; zero matching rows rejects the save and puts focus on
                        ' that level's bonus code.
                        Dim DV As DataView = New System.Data. _
                             DataView(_PayBonusCodeDT, lstrFilter, "",
                             DataViewRowState.CurrentRows)


                        If DV IsNot Nothing AndAlso DV.ToTable.Rows.Count <> 0 Then
                            'The wildcard bonus code is valid
                        Else
                            DisplayMessage("Invalid wildcard bonus code " & qcmbDefaultBonus.Text.Replace("##", i.ToString().PadLeft(2, "0"c)))
                            qcmbBC.Focus()
                            Return False
                        End If
                    End If
                End If

                'If the Payroll load is 'S' (Amount Reported as separate bonus )
                'Then if there is a default bonus code then it is not required to enter bonus code
                'for levels. But If there is no default bonus code then it is required to enter
                'individual bonus code numbers for the active levels.
                If qcmbPayrollLoad.SelectedValue.ToString = "S" AndAlso qcmbDefaultBonus.Text.Length = 0 Then
                    ' This is checked level by level, so the first enabled level with no code
                    ' stops the save. Focus goes to the default bonus because entering one
                    ' satisfies every level at once.
                    If qcmbBC.Enabled AndAlso qcmbBC.SelectedValue.ToString = String.Empty Then
                        DisplayMessage("When Payroll Load is 'Amount shown as separate bonus', either Default bonus code or All Bonus Codes must be entered.")
                        qcmbDefaultBonus.Focus()
                        Return False
                    End If
                End If

                If qcmbDP.SelectedValue.ToString = "P" AndAlso qtxtAmount.Text.Length > 0 Then
                    ' The 100 cap applies only when D-P is "P". Dollar amounts have no upper limit
                    ' here.
                    If CDbl(qtxtAmount.Text) > 100 Then
                        DisplayMessage("Percents may not be greater than 100.")
                        qtxtAmount.Focus()
                        Return False
                    End If
                End If
            Next


            If PayrollTypeDRV("RuleFlag") Then
                ' A single space is the blank entry in these lists, the same value ClearScreen
                ' falls back to when "" is not in a list.
                If qcmbRule.SelectedValue Is Nothing OrElse qcmbRule.SelectedValue.ToString = " " Then
                    DisplayMessage("Rule is required")
                    qcmbRule.Focus()
                    Return False
                End If
            End If

            Select Case Trim(PayrollTypeDRV("TypeCode").ToString)
                ' These type codes need no D-P flag. Every other type must have one.
                Case "LG", "DG", "PD", "PDM"
                Case Else
                    If qcmbDP.SelectedValue Is Nothing OrElse qcmbDP.SelectedValue.ToString = " " Then
                        DisplayMessage("D-P Flag is required")
                        qcmbDP.Focus()
                        Return False
                    End If
            End Select


            ' Only the level 1 amount is required here, and only when the type has at least one
            ' level.
            If CInt(PayrollTypeDRV("NumberOfLevels").ToString) > 0 AndAlso qtxtAmount1.Text.Length = 0 Then
                DisplayMessage("At least one Amount must be entered")
                qtxtAmount1.Focus()
                Return False
            End If

            'If the Payroll load is 'I' (Amount Reported as separate pay line ) then the
            'load pay type code is mandatory
            If qcmbPayrollLoad.SelectedValue.ToString = "I" AndAlso qcmbPayType.SelectedValue.ToString = String.Empty Then
                DisplayMessage("If Payroll Load is equal to 'Amount shown as separate pay line' then Load Pay Type must be entered.")
                qcmbPayType.Focus()
                Return False
            End If

            If qchkAddBase.Checked AndAlso qchkAddBaseInclude.Checked Then
                DisplayMessage("Add to Base and Include 'Add to Base' Bounus Values may not both be checked.")
                qchkAddBase.Focus()
                Return False
            End If

            'If Include 'Add to Base' Bonus Values is true, then dollar amount is not allowed
            If qchkAddBaseInclude.Checked AndAlso qcmbDP.SelectedValue.ToString = "D" Then
                DisplayMessage("Include 'Add to Base' Bounus Values is not allowed for Dollar Amounts.")
                qchkAddBaseInclude.Focus()
                Return False
            End If

            'Based on the type of bonus validate the  bonus class.
            'If the bonus type is PD/PDM then bonus class must be PerDiem
            'If the bonus type is LG  then bonus class must be a Longevity
            'If the bonus type is for Degree (DG/TDG)  then bonus class must be a Degree
            'If the bonus type is Fixed (F/M)  then bonus class must either Additional, percent or other
            'If the bonus type is TY/TM (yearly or monthly longevity) bonus can not be a PerDiem or degree.
            If qcmbBonusClass.SelectedValue.ToString <> " " Then
                Select Case Trim(PayrollTypeDRV("TypeCode").ToString)
                    Case "PD", "PDM"
                        If qcmbBonusClass.SelectedValue.ToString <> "3" Then
                            DisplayMessage("For type of Per diem days or per diem manual bonus, class must be PerDiem")
                            qcmbBonusClass.Focus()
                            Return False
                        End If
                    Case "LG"
                        If qcmbBonusClass.SelectedValue.ToString <> "4" Then
                            DisplayMessage("For type Longevity, bonus class must be a Longevity")
                            qcmbBonusClass.Focus()
                            Return False
                        End If

                    Case "DG", "TDG"
                        If qcmbBonusClass.SelectedValue.ToString <> "5" Then
                            DisplayMessage("For degree types, bonus class must be a degree")
                            qcmbBonusClass.Focus()
                            Return False
                        End If

                    Case "F", "M"
                        If qcmbBonusClass.SelectedValue.ToString <> "1" AndAlso qcmbBonusClass.SelectedValue.ToString <> "2" AndAlso qcmbBonusClass.SelectedValue.ToString <> "6" Then
                            DisplayMessage("For fixed or manual types, bonus class must be Additional, Percent or Other")
                            qcmbBonusClass.Focus()
                            Return False
                        End If

                    Case "TM", "TY"
                        If qcmbBonusClass.SelectedValue.ToString = "3" OrElse qcmbBonusClass.SelectedValue.ToString = "5" Then
                            DisplayMessage("For yearly of monthly longevity, bonus class must be a Additional, Percent, Longevity or Other")
                            qcmbBonusClass.Focus()
                            Return False
                        End If
                End Select
            End If


        Catch ex As Exception
            DisplayMessage("Unable to verify entry: " & ex.Message)
            Verify = False
            Exit Function
        Finally

        End Try
        ' This is reached only when every check above passed without an exception.
        Verify = True
    End Function

    'Set the data mode after the data access component has been updated.
    ' Keep in mind that the Me.DataAccessMode is the mode BEFORE the
    ' update occured.
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            ' A failure to update the mode panel is ignored so the Dirty reset below still
            ' happens.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try

        ' Only query mode clears Dirty. Insert and edit leave it as it was.
        If datamode = DATA_FORM_MODE.QUERYMODE_MODE Then
            Dirty = False
        End If
    End Sub

    'Sets up the error and mode panels on the status strip
    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.USE_MODE, Mode)

        'Needed for proper display of composite controls (toolstrips and menus)
        ssStatus.BringToFront()
        ' The caption shows the user's district number and the current district name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    Private Sub ClearScreen()
        Try
            Dim myControl As Control
            For Each myControl In Controls
                ' Controls are matched by their exact type name. Derived types, and controls
                ' inside containers, are not reset.
                Select Case TypeName(myControl)
                    Case "TELTANORTextBox"
                        ' The fiscal year is kept so that consecutive new records stay in the same
                        ' year.
                        If myControl.Name <> "txtFY" Then
                            myControl.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        Dim myCBO As TELTANORComboBox = myControl

                        ' Some lists use "" as their blank value and others use " ". If "" leaves
                        ' no selection, the space is tried next.
                        Try
                            myCBO.SelectedValue = ""  'used because should be ""
                        Catch ex As Exception

                        End Try

                        If myCBO.SelectedValue Is Nothing Then
                            Try
                                myCBO.SelectedValue = " "   'used because sometimes should be " "
                            Catch ex As Exception

                            End Try
                        End If

                        ' New records default to type "F" and payroll load "S". With load "S" and
                        ' no default bonus, Verify requires a bonus code on every enabled level.
                        Select Case myCBO.Name
                            Case "qcmbType"
                                myCBO.SelectedValue = "F"
                            Case "qcmbPayrollLoad"
                                myCBO.SelectedValue = "S"
                        End Select

                    Case "TELTANORCheckBox"
                        CType(myControl, TELTANORCheckBox).Checked = False
                End Select
            Next

            myControl = Nothing
        Catch ex As Exception

        End Try
    End Sub

    'Enable/Disable fields based upon the DataMode
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.INSERT_MODE
                    'Disable some controls based upon mode
                    tslAudit.Visible = False
                    ' A new record has no current row, so delete and navigation are turned off.
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False
                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False
                    mnuNext.Enabled = False
                    tsbNext.Enabled = False
                    mnuLast.Enabled = False
                    tsbLast.Enabled = False
                    mnuClear.Enabled = True
                    tsbClear.Enabled = True

                    'Enable/disable edit boxes based upon mode
                    txtCode.Enabled = True

                    txtFY.Enabled = False
                Case DATA_FORM_MODE.EDIT_MODE
                    'Enable/disable menus based upon mode
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    ' Navigation is limited by the main form's current position, so First and
                    ' Previous are off on the first row and Next and Last are off on the last row.
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow

                    'Enable/disable edit boxes based upon mode
                    txtCode.Enabled = False
                    txtFY.Enabled = False
                Case DATA_FORM_MODE.QUERYMODE_MODE
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False
                    mnuFirst.Enabled = Not _mainForm.OnFirstRow
                    tsbFirst.Enabled = Not _mainForm.OnFirstRow
                    mnuPrevious.Enabled = Not _mainForm.OnFirstRow
                    tsbPrevious.Enabled = Not _mainForm.OnFirstRow
                    mnuNext.Enabled = Not _mainForm.OnLastRow
                    tsbNext.Enabled = Not _mainForm.OnLastRow
                    mnuLast.Enabled = Not _mainForm.OnLastRow
                    tsbLast.Enabled = Not _mainForm.OnLastRow

                    'Disable all controls except the menus and toolstrips.
                    For Each fieldControl As Control In Controls
                        ' A StatusStrip derives from ToolStrip, so the status strip also stays
                        ' enabled. No branch in this routine re-enables the other fields.
                        If Not TypeOf (fieldControl) Is ToolStrip AndAlso Not TypeOf (fieldControl) Is MenuStrip Then
                            fieldControl.Enabled = False
                        End If
                    Next

            End Select
        Catch ex As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    '''     Set up the icons in the form and the menu/toolstrip
    ''' </summary>
    Private Sub SetupIcons()
        ' The menu item and toolbar button for each action use the same icon, and the tooltips
        ' show the shortcut keys.
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap()
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap()

        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()

        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()

        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap()

        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap()

        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap()

        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap()

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()


    End Sub

    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As DateTime, ByVal strTime As Integer) As String
        Dim strBuffer As String = ""

        Try
            ' The time is padded to eight digits before formatting, so 93015 becomes "00093015".
            ' Any failure returns an empty string.
            strBuffer = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        Finally

        End Try

        Return strBuffer
    End Function

    Private Sub ChangeAmountFormat()

        For lintLevel As Integer = 1 To 20 Step 1
            Dim qtxtAmount As TELTANORTextBox = Me.Controls("qtxtAmount" & lintLevel.ToString)

            ' Empty amounts are left alone. A non-numeric amount raises an exception from
            ' FormatNumber, and nothing in this routine catches it.
            If qtxtAmount.Text.Length > 0 Then

                Select Case qcmbDP.SelectedValue.ToString
                    Case "P"
                        ' Percents are shown with four decimals and dollars with two, so 12.5
                        ' becomes "12.5000" under "P" and "12.50" otherwise.
                        qtxtAmount.ContentSpec = TELTANORTextSpec.FLOAT_4_DECIMAL
                        qtxtAmount.Text = FormatNumber(qtxtAmount.Text, 4)
                    Case Else
                        qtxtAmount.ContentSpec = TELTANORTextSpec.CURRENCY_DOLLAR
                        qtxtAmount.Text = FormatNumber(qtxtAmount.Text, 2)
                End Select

            End If
        Next

        ' This records which D-P format the amounts currently have.
        _CurrentFormat = qcmbDP.SelectedValue.ToString
    End Sub

End Class
