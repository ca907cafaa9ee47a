' Partial form class that prints the screen, moves between sibling records, saves and restores the
' window's settings, fills the lookup tables behind its combo boxes, and saves the record being
' edited. LoadHardCodedDropDowns binds qcmbType to _Type by its TypeCode and Description columns,
' which only BuildDataTables creates. Save reads the combos, checkboxes and twenty numbered level
' rows into _BonusCode, turns it into a string and passes it to ComplexMasterFileData.SaveRecord.
' Mode, Dirty and _boofromDelete are shared with the rest of the form and decide what navigation
' and Save do. A wait cursor serves as a busy flag, so a second click while work is running
' returns at once.
Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Uses the wait cursor as a reentrancy guard. Print errors are swallowed, and Finally always
    ''' puts the default cursor back, so the guard never stays set.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click

        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        Catch ex As Exception
            'Do Nothing
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing while the form is loading or while a new record is being added. In retrieved or
    ''' edit mode with unsaved changes, answering No keeps the current record. The Exit Sub lines
    ''' inside Try still run Finally, so the cursor is reset on every path.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged

        If Cursor = Cursors.WaitCursor Then Exit Sub
        Try

            If _FormLoading Then Exit Sub
            Cursor = Cursors.WaitCursor

            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_ADD Then
                Exit Sub
            End If
            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_RETRIEVED OrElse Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_EDIT Then
                If Dirty Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then Exit Sub
                End If
            End If
            ' Moves the main form to the chosen sibling's code before the record is read again, so
            ' the form shows the selected sibling.
            _mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 1)
            GetComplicatedMasterFileRecord()

        Catch ex As Exception

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Any failure while storing the form's settings is ignored, so it never blocks the form.
    ''' </summary>
    Private Sub SaveSettings()

        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.SaveFormSettings(Me, "")
        Catch ex As Exception
            'Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Restores the stored form settings. Errors are ignored and the form keeps its designer state.
    ''' </summary>
    Private Sub LoadSettings()

        Try
            TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
            'Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Defines only the columns of _Type and adds no rows. Clear removes rows but not columns, so
    ''' calling this twice on the same table would throw on the duplicate column names. Always
    ''' returns an empty string.
    ''' </summary>
    Private Function BuildDataTables() As String

        With _Type
            .Clear()
            .Columns.Add("TypeCode", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
            .Columns.Add("RuleFlag", Type.GetType("System.Boolean"))
            .Columns.Add("ProrateFlag", Type.GetType("System.Boolean"))
            .Columns.Add("FTEFlag", Type.GetType("System.Boolean"))
            .Columns.Add("LevelFlag", Type.GetType("System.String"))
            .Columns.Add("NumberOfLevels", GetType(Integer))
        End With

        Return ""

    End Function

    Private Function LoadHardCodedDropDowns() As String

        With _PayrollLoad
            .Clear()
            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        ' Clone copies the Value/Description columns but no rows. Each of the three tables
        ' therefore starts empty with the same schema and is filled separately below.
        _DPFlag = _PayrollLoad.Clone
        _Rule = _PayrollLoad.Clone
        _BonusClass = _PayrollLoad.Clone

        With _PayrollLoad
            Dim R As DataRow

            R = .NewRow
            R("Value") = "B"
            R("Description") = "Amount added to base"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "S"
            R("Description") = "Amount shown as separate bonus"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "I"
            R("Description") = "Amount shown as separate pay line"
            .Rows.Add(R)

        End With

        With qcmbPayrollLoad
            .DataSource = _PayrollLoad
            .ValueMember = "Value"
            .DisplayMember = "Description"
            ' New records default to the separate-bonus option.
            .SelectedValue = "S"
        End With

        With _DPFlag
            Dim R As DataRow

            R = .NewRow
            ' A blank row lets the combo show no choice. Selecting " " below starts the combo on
            ' it.
            R("Value") = " "
            R("Description") = " "
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "D"
            R("Description") = "Dollar"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "P"
            R("Description") = "Percent"
            .Rows.Add(R)

        End With

        With qcmbDP
            .DataSource = _DPFlag
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = " "
        End With

        With _Rule
            Dim R As DataRow

            R = .NewRow
            R("Value") = " "
            R("Description") = " "
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "A"
            R("Description") = "All Bonuses"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "H"
            R("Description") = "Highest Bonus"
            .Rows.Add(R)

        End With

        With qcmbRule
            .DataSource = _Rule
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = " "
        End With

        With _BonusClass
            Dim R As DataRow

            R = .NewRow
            R("Value") = " "
            R("Description") = " "
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "1"
            R("Description") = "Additional"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "2"
            R("Description") = "Percent"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "3"
            R("Description") = "PerDiem"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "4"
            R("Description") = "Longevity"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "5"
            R("Description") = "Degree"
            .Rows.Add(R)

            R = .NewRow
            R("Value") = "6"
            R("Description") = "Other"
            .Rows.Add(R)

        End With

        With qcmbBonusClass
            .DataSource = _BonusClass
            .ValueMember = "Value"
            .DisplayMember = "Description"
            .SelectedValue = " "
        End With

        With qcmbType
            .DataSource = _Type
            .ValueMember = "TypeCode"
            .DisplayMember = "Description"
            ' Selecting "F" is wrapped in Try because _Type may not hold that code yet. A failure
            ' just leaves the combo unselected.
            Try
                .SelectedValue = "F"
            Catch ex As Exception
            End Try
        End With

        Dim I As Integer

        ' Finds the combos qcmbBC1 to qcmbBC20 by name among the form's direct controls. Each gets
        ' its own DataView, so each has its own currency manager and changing one combo does not
        ' move the others. Views are sorted by Code.
        For I = 1 To 20

            With CType(Me.Controls("qcmbBC" & I.ToString), TELTANORSystem.GUI.Controls.TELTANORComboBox)
                .DataSource = New DataView(_PayBonusCodeDT, "", "Code asc", DataViewRowState.CurrentRows)
                .ValueMember = "Code"
                .DisplayMember = "Description"
            End With

        Next I

        With qcmbDefaultBonus
            ' Also gets a separate view so it moves independently of the level combos, but this
            ' one is unsorted.
            .DataSource = New DataView(_PayBonusCodeDT)
            .ValueMember = "Code"
            .DisplayMember = "Description"
        End With

        Return ""

    End Function

    Private Function LoadPayType() As String

        ' Mid(…, 3, 2) passes characters 3 and 4 of the current fiscal year. For a four-character
        ' value, that is its last two characters.
        Call GlobalServerCalls.CallForPayTypes(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, Mid(_mainForm.CurFY, 3, 2))

        With qcmbPayType
            .DataSource = New DataView(_PayTypesDT, "", "Code asc", DataViewRowState.CurrentRows)
            .ValueMember = "Code"
            .DisplayMember = "Description"
            Try
                ' Starts with no pay type selected. Errors from this selection are ignored.
                .SelectedValue = ""
            Catch ex As Exception
            End Try
        End With

        Return ""

    End Function

    ''' <summary>
    ''' Returns False in no-entry mode, when Verify fails, when a new code already exists among the
    ''' siblings, when SaveRecord fails, or on any exception. Exceptions are shown with
    ''' DisplayMessage. Returns True only after a successful add, update or delete.
    ''' </summary>
    Private Function Save() As Object Implements _IComplicatedMasterFile.Save

        Try

            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_NONE Then
                Return False
            End If

            Dim SaveOption As GlobalServerCalls.MFOption

            Dim ErrMsg As String = ""
            If Verify(ErrMsg) = False Then
                Return False
            End If

            Dim Dr() As DataRow

            If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_ADD Then
                ' Duplicate check is only done when adding. It matches the trimmed code against
                ' the Key column of _Siblings.
                Dr = _Siblings.Select("Key = '" & Trim(txtCode.Text) & "'")
                If Not Dr Is Nothing AndAlso Dr.Length > 0 Then
                    DisplayMessage(txtCode.Text & " already exists")
                    txtCode.Focus()
                    Return False
                End If
            End If

            With _BonusCode
                .MpbDiNo = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .MpbYrNo = txtFY.Text
                .MpbCode = txtCode.Text
                .MpbAbbr = qtxtAbbr.Text
                .MpbName = txtName.Text
                .MpbType = qcmbType.SelectedValue.ToString
                .MpbDPFlag = qcmbDP.SelectedValue.ToString
                .MpbClassFlag = qcmbBonusClass.SelectedValue.ToString
                .MpbPayrollLoadFlag = qcmbPayrollLoad.SelectedValue.ToString
                ' The load pay type is kept only for the separate-pay-line option "I". Otherwise
                ' it is stored blank.
                If .MpbPayrollLoadFlag = "I" Then
                    .MpbLoadPayType = qcmbPayType.SelectedValue.ToString
                Else
                    .MpbLoadPayType = ""
                End If
                ' Typed text containing "##" is stored uppercased as the default bonus code
                ' instead of a list selection. Otherwise the selected code is stored, or blank
                ' when nothing is selected.
                If qcmbDefaultBonus.Text.Contains("##") Then
                    .MpbDefPayBonusCode = qcmbDefaultBonus.Text.ToUpper
                Else
                    If qcmbDefaultBonus.SelectedValue IsNot Nothing Then
                        .MpbDefPayBonusCode = qcmbDefaultBonus.SelectedValue.ToString
                    Else
                        .MpbDefPayBonusCode = ""
                    End If
                End If
                .MpbInclInHistFlag = qtxtInclHist.Text
                .MpbRule = qcmbRule.SelectedValue.ToString

                ReDim .MpbLevel(20)
                ReDim .MpbAmount(20)
                ReDim .MpbLevelBonusCode(20)

                Dim I As Integer
                Dim TxtLevel As TELTANORSystem.GUI.Controls.TELTANORTextBox
                Dim TxtAmount As TELTANORSystem.GUI.Controls.TELTANORTextBox
                Dim CmbBonusCode As TELTANORSystem.GUI.Controls.TELTANORComboBox
                For I = 1 To 20
                    TxtLevel = CType(Me.Controls("qtxtLevel" & I.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    TxtAmount = CType(Me.Controls("qtxtAmount" & I.ToString), TELTANORSystem.GUI.Controls.TELTANORTextBox)
                    CmbBonusCode = CType(Me.Controls("qcmbBC" & I.ToString), TELTANORSystem.GUI.Controls.TELTANORComboBox)
                    ' With an amount and an enabled level box, the level is zero-padded to four,
                    ' so "7" becomes "0007". With an amount but a disabled level box, the level is
                    ' four spaces. With no amount, it is "0000".
                    If TxtLevel.Enabled And TxtAmount.Text.Length > 0 Then
                        .MpbLevel(I - 1) = TxtLevel.Text.PadLeft(4, "0"c)
                    Else
                        If TxtAmount.Text.Length > 0 Then
                            .MpbLevel(I - 1) = Space(4)
                        Else
                            .MpbLevel(I - 1) = "0000"
                        End If
                    End If

                    If TxtAmount.Text.Length > 0 Then

                        ' Percent amounts are stored times 100, so "2.5" becomes 250. Other
                        ' amounts are stored as entered. Non-numeric text makes CDbl throw, which
                        ' Save reports.
                        Select Case .MpbDPFlag

                            Case "P"
                                .MpbAmount(I - 1) = CDbl(TxtAmount.Text) * 100

                            Case Else
                                .MpbAmount(I - 1) = CDbl(TxtAmount.Text)

                        End Select

                    Else
                        .MpbAmount(I - 1) = 0
                    End If

                    ' Each of the 20 level combos must have a selection; a missing one makes
                    ' ToString throw and Save shows the error and returns False.
                    .MpbLevelBonusCode(I - 1) = CmbBonusCode.SelectedValue.ToString

                Next I

                ' Checkboxes are stored as "Y" or "N" single-character flags.
                If qchkProrate.Checked Then
                    .MpbProrateFlag = "Y"
                Else
                    .MpbProrateFlag = "N"
                End If

                If qchkUseFTE.Checked Then
                    .MpbUseFteFlag = "Y"
                Else
                    .MpbUseFteFlag = "N"
                End If

                ' MpbFlagsRfu is built in order: add-base flag, add-base-include flag, RFU1, RFU2.
                ' PadLeft(1) only turns empty text into one space and never shortens longer text.
                ' For example, checked, unchecked, "X" and empty give "YNX ".
                If qchkAddBase.Checked Then
                    .MpbFlagsRfu = "Y"
                Else
                    .MpbFlagsRfu = "N"
                End If

                If qchkAddBaseInclude.Checked Then
                    .MpbFlagsRfu = .MpbFlagsRfu & "Y"
                Else
                    .MpbFlagsRfu = .MpbFlagsRfu & "N"
                End If


                .MpbFlagsRfu = .MpbFlagsRfu & qtxtRFU1.Text.PadLeft(1, " "c)
                .MpbFlagsRfu = .MpbFlagsRfu & qtxtRFU2.Text.PadLeft(1, " "c)

                ' Adding sends an add, and anything else sends an update. A pending delete then
                ' overrides both.
                If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_ADD Then
                    SaveOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
                Else
                    SaveOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
                End If

                'Check whether it is a delete
                If _boofromDelete = True Then
                    SaveOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
                End If

                Dim MFData As New ComplexMasterFileData()

                ' The security ID is space-padded to four. The district is zero-padded to two, so
                ' "5" becomes "05". MFKey is district, fiscal year and code joined, such as "05" +
                ' year + code.
                MFData.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
                MFData.mstrDistrict = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                MFData.mstrFY = txtFY.Text
                MFData.code = txtCode.Text
                MFData.MFKey = MFData.mstrDistrict & MFData.mstrFY & MFData.code
                ' The record is turned into text in the format the socket proxy reports for the
                ' server.
                MFData.mstrRecordToSave = _BonusCode.AsString(_MySocketProxy.ServerDataType)

                If MFData.SaveRecord(SaveOption, MasterFile, Me) = False Then
                    Return False
                End If
                MFData = Nothing

                ' The message follows the same add, delete or update choice made for SaveOption.
                If Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DATA_ENTRY_MODE_RECORD_ADD Then
                    DisplayMessage("Add complete.")
                Else
                    If _boofromDelete = True Then
                        DisplayMessage("Delete complete.")
                    Else
                        DisplayMessage("Update complete.")
                    End If
                End If

                ' Dirty is cleared only after a successful save, so moving to a sibling afterwards
                ' no longer asks to abandon changes.
                Dirty = False

                Return True

            End With

        Catch ex As Exception
            DisplayMessage(ex.Message)
            Return False
        End Try

    End Function

End Class
