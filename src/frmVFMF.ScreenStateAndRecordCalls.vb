' Runs the screen side of a master file form that edits a record made of a code, a name, an
' abbreviation and 52 payroll-period flags. GetComplicatedMasterFileRecord asks the server for the
' record keyed by the main form's current grid row, parses the reply into _VolDedFreq, and then
' Setdata copies that record into the controls. EnableDisableFields then sets which controls and
' navigation commands work for the current Mode. _FormLoading is raised while controls are filled
' by code. The change handlers set _Dirty on any edit, so Setdata clears Dirty only after it has
' finished filling the controls.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations


Partial Public Class frmVFMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Resets the form for a new entry by blanking text boxes, unchecking check boxes and emptying
    ''' combo boxes. Controls are matched by TypeName, and only controls placed directly on the form
    ''' are visited, so the controls inside containers such as GroupBox1 are not reached by this
    ''' loop.
    ''' </summary>
    Private Sub ClearScreen()

        Try
            Dim c As Control
            For Each c In Me.Controls
                Select Case TypeName(c)
                    Case "TELTANORTextBox"
                        ' The fiscal-year box keeps its value across a clear.
                        If c.Name = "txtFY" Then
                        Else
                            c.Text = ""
                        End If
                    Case "TELTANORComboBox"
                        With CType(c, TELTANORComboBox)
                            Try
                                ' Not every list holds an empty value, so three blank-like values
                                ' are tried in turn: "", then " ", then "0". A value that is
                                ' rejected or has no match leaves SelectedValue as Nothing, and
                                ' that sends the loop on to the next value. The first value that
                                ' matches ends the chain.
                                .SelectedValue = ""
                            Catch ex As Exception

                            End Try
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = " "
                                Catch ex As Exception

                                End Try
                            End If
                            If .SelectedValue Is Nothing Then
                                Try
                                    .SelectedValue = "0"
                                Catch ex As Exception

                                End Try
                            End If
                        End With
                    Case "TELTANORCheckBox"
                        CType(c, TELTANORCheckBox).Checked = False
                End Select

            Next c
        Catch ex As Exception
        End Try
    End Sub


    Private Sub EnableDisableFields()
        Try
            With Me
                ' Entry and edit enable the controls again that view mode disables.
                ' First/Previous follow OnFirstRow, and Next/Last follow OnLastRow.
                Select Case Mode
                    Case DATA_FORM_MODE.ENTRY_MODE
                        ' Every top-level control is enabled first, so the settings for each
                        ' command after this loop override it.
                        For Each c As Control In .Controls
                            c.Enabled = True
                        Next
                        .mnuSave.Enabled = True
                        .tsbSave.Enabled = True
                        ' The audit label is hidden while a record is entered.
                        .tslAudit.Visible = False
                        .mnuDelete.Enabled = False
                        .tsbDelete.Enabled = False
                        .mnuFirst.Enabled = False
                        .tsbFirst.Enabled = False
                        .mnuPrevious.Enabled = False
                        .tsbPrevious.Enabled = False
                        .mnuNext.Enabled = False
                        .tsbNext.Enabled = False
                        .mnuLast.Enabled = False
                        .tsbLast.Enabled = False
                        .mnuClear.Enabled = True
                        .tsbClear.Enabled = True
                        ' The code is the record key, so it can be typed only in entry mode and is
                        ' locked in edit mode.
                        .txtCode.Enabled = True

                    Case DATA_FORM_MODE.EDIT_MODE
                        For Each c As Control In .Controls
                            c.Enabled = True
                        Next
                        .mnuSave.Enabled = True
                        .tsbSave.Enabled = True
                        .mnuDelete.Enabled = True
                        .tsbDelete.Enabled = True
                        .mnuClear.Enabled = False
                        .tsbClear.Enabled = False
                        .mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .txtCode.Enabled = False

                    Case DATA_FORM_MODE.VIEW_MODE
                        .mnuSave.Enabled = False
                        .tsbSave.Enabled = False
                        .mnuDelete.Enabled = False
                        .tsbDelete.Enabled = False
                        .mnuClear.Enabled = False
                        .tsbClear.Enabled = False
                        .mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow()
                        .mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow()
                        .tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow()

                        ' View mode disables every top-level control except the tool and menu
                        ' strips, so that commands stay reachable.
                        For Each c As Control In .Controls
                            If TypeOf c Is ToolStrip Or TypeOf c Is MenuStrip Then

                            Else
                                c.Enabled = False
                            End If

                        Next

                        ' The siblings combo is enabled again after the loop, so the user can
                        ' still pick another record while viewing.
                        .cboSiblings.Enabled = True


                End Select
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the mode name in the status panel. It does not change Mode itself. The panel update
    ''' fails quietly if SetUpStatusStrips has not yet created _SSManager. Entering view mode also
    ''' clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try
        If datamode = [DATA_FORM_MODE].VIEW_MODE Then
            Dirty = False
        End If
    End Sub

    Private Sub SetUpStatusStrips()

        ' SetFormMode writes to this manager, so it must exist before the mode text can be shown.
        _SSManager = New TELTANORStatusStripManager(Me)

        _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, TELTANORStatusStripMode.VERTICAL_SINGLE, Mode)

        Me.ssStatus.BringToFront()

        ' The caption combines the user's district number with the current district record's name.
        CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")

    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button for each command share one icon. The tooltips show the
    ''' shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()

        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        Me.mnuSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbSave.ToolTipText = "Save - [F9]"

        Me.mnuExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        Me.tsbExit.ToolTipText = "Close/Cancel - [F12]"
        Me.tsbExit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        Me.mnuClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        Me.tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        Me.tsbClear.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        Me.mnuDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        Me.tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        Me.mnuFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        Me.tsbFirst.ToolTipText = "First - [Shift + F5]"
        Me.tsbFirst.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

        Me.mnuNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        Me.tsbNext.ToolTipText = "Next - [F5]"
        Me.tsbNext.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

        Me.mnuPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        Me.tsbPrevious.ToolTipText = "Previous - [F6]"
        Me.tsbPrevious.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

        Me.mnuLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        Me.tsbLast.ToolTipText = "Last - [Shift + F6]"
        Me.tsbLast.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        Me.mnuPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        Me.tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    ''' <summary>
    ''' Builds the audit stamp as ID-date-time. The time is padded on the left with zeros to 8
    ''' digits before formatting, so 93015 becomes "00093015". Any failure during formatting returns
    ''' an empty string.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, _
        ByVal strTime As Integer) As String
        Dim strAudit As String

        strAudit = ""
        Try
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

        Catch ex As Exception

        End Try

        Return strAudit

    End Function

    Private Sub _IComplicatedMasterFile_DisplayMessage(ByVal pstrMessage As String) _
        Implements _IComplicatedMasterFile.DisplayMessage

        Try
            ' Returns without doing anything while the status label does not exist.
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the record for the selected grid row, shows it through Setdata, and then refreshes the
    ''' control states.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

        Try
            Dim lrcCall As New GlobalServerCalls.RecordCall
            Dim lstrOut As String
            With lrcCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                'This is hard coded for placement for VFMF, it will break if the column order changes
                If Not (IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow))) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString()
                Else
                    .MFKey = ""
                    .MFKey = txtCode.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""

            End With


            ' A reply of "03" is the only outcome that loads a record. "04" and every other reply
            ' show the same message.
            lstrOut = GlobalServerCalls.CallForMasterfileRecord(lrcCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            ' _VolDedFreq is cleared before the reply is read, so a failed call cannot leave the
            ' previous record on screen.
            _VolDedFreq = Nothing

            Select Case lstrOut

                Case "03"
                    Try
                        ' The reply is cut to the record size for the server's data type before
                        ' parsing. If parsing fails, _VolDedFreq stays Nothing and no record is
                        ' loaded.
                        _VolDedFreq = _VolDedFreq.FromString(GlobalServerCalls._LastMFRecord.Substring(0, VOLDED_FREQ.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception

                    End Try

                Case "04"
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")

                Case Else
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")

            End Select

            ' Setdata reads _VolDedFreq directly, so it is called only when a record was parsed
            ' and has a frequency code.
            If _VolDedFreq IsNot Nothing AndAlso Not IsNothing(_VolDedFreq.Freq) Then
                Setdata(Nothing)

            End If

        Catch ex As Exception

        End Try

        ' This call sits outside the Try, so the command states are refreshed even when the
        ' request or the parse throws.
        Call EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Returns True only when the server returns a record for the key and that record has a
    ''' frequency code. This call passes an extra True argument that GetComplicatedMasterFileRecord
    ''' does not pass.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Try
            Dim lrcCall As New GlobalServerCalls.RecordCall
            Dim lfrqVoldedFreq As New VOLDED_FREQ
            Dim lstrOut As String
            With lrcCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            lstrOut = GlobalServerCalls.CallForMasterfileRecord(lrcCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            If lstrOut = "03" Then
                Try
                    lfrqVoldedFreq = New VOLDED_FREQ
                    lfrqVoldedFreq = lfrqVoldedFreq.FromString(GlobalServerCalls._LastMFRecord.Substring(0, VOLDED_FREQ.GetSize(EntryPoint._MySocketProxy.ServerDataType)), EntryPoint._MySocketProxy.ServerDataType)
                Catch ex As Exception

                End Try
            End If

            ' When the reply is not "03", the result rests on the Freq value of a newly created
            ' VOLDED_FREQ.
            If Not (IsNothing(lfrqVoldedFreq.Freq)) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any exception counts as "no record".
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the siblings combo from fixed-width strings. Columns 1-30 hold the key and columns
    ''' 31-60 hold a description. For example, "ABC" padded to 30 characters followed by "WEEKLY"
    ''' gives Key "ABC" and Description "ABC - WEEKLY".
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs As String(), Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim lintCtr As Integer
        Dim lstrSib As String
        Dim ldtrEach As DataRow

        Try
            ' _FormLoading stays True while the combo is rebound and is reset in Finally even if a
            ' step fails.
            _FormLoading = True
            _Siblings = New DataTable

            With _Siblings

                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))


                ' An empty array has an upper bound of -1, so the loop body does not run and the
                ' table has no rows.
                For lintCtr = 0 To UBound(pstrSibs)
                    lstrSib = pstrSibs(lintCtr)

                    ldtrEach = .NewRow
                    ldtrEach.Item("Key") = RTrim(Mid(lstrSib, 1, 30))
                    ldtrEach.Item("Description") = RTrim(Mid(lstrSib, 1, 30)) & " - " & RTrim(Mid(lstrSib, 31, 30))
                    .Rows.Add(ldtrEach)
                Next lintCtr

            End With

            With Me.cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' The grid key is trimmed so it matches the right-trimmed keys in the table.
                    ' If there is no match or the call fails, the combo's default selection is
                    ' left unchanged.
                    .SelectedValue = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString().Trim()
                Catch ex As Exception

                End Try

            End With

        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try

    End Sub

    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Copies _VolDedFreq into the controls and ignores pvarData. _VolDedFreq must already hold a
    ''' parsed record, because otherwise the With block throws and nothing is shown.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True

            With _VolDedFreq
                ' In entry mode the code the user typed is kept.
                If Mode <> DATA_FORM_MODE.ENTRY_MODE Then
                    Me.txtCode.Text = .Freq
                End If

                Me.tslAudit.Text = Me.CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)
                Me.qtxtName.Text = .Name
                Me.qtxtAbbr.Text = .Abbr

                ' Flags 0 to 51 map to check boxes qchkPayroll1 to qchkPayroll52 inside GroupBox1,
                ' and a flag of "Y" checks the box. For example, PeriodFlags(0) = "Y" checks
                ' qchkPayroll1.
                For lintCtr As Integer = 0 To 51
                    Dim lstrBoxName As String
                    lstrBoxName = "qchkPayroll" & (lintCtr + 1).ToString
                    CType(GroupBox1.Controls.Item(lstrBoxName), TELTANORCheckBox).Checked = CBool(IIf((.PeriodFlags(lintCtr) = "Y"), True, False))
                Next
            End With
        Catch ex As Exception

        Finally
            ' Filling the controls fires the change handlers, which set _Dirty. Dirty is cleared
            ' here, after all of that, so a freshly loaded record does not count as edited.
            Dirty = False
            _FormLoading = False

        End Try

    End Sub

    ''' <summary>
    ''' Runs when the server times out. It unsubscribes itself from the timeout event and ends the
    ''' processing state. Removing a handler that was never added does nothing.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch ex As Exception

        End Try
        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Joins the text of any boxes named txtCode1 to txtCode5 that exist on the form. Each text is
    ''' padded on the right to 4 characters, and longer text is kept whole. For example, "AB" and
    ''' "C" give "AB  C   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim lintSpaceCtr As Integer
        Dim lstrCode As String = ""
        Dim lstrFind As String
        Dim lctl As TELTANORTextBox
        For lintSpaceCtr = 1 To 5
            lstrFind = "txtCode" & lintSpaceCtr.ToString
            If Me.Controls.ContainsKey(lstrFind) Then
                lctl = CType(Me.Controls(lstrFind), TELTANORTextBox)
                lstrCode = lstrCode & (lctl.Text.PadRight(4, " "c))

            End If
        Next

        Return lstrCode

    End Function

    Private Sub PayrollCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        qchkPayroll49.CheckedChanged, qchkPayroll50.CheckedChanged, qchkPayroll51.CheckedChanged, qchkPayroll52.CheckedChanged, qchkPayroll48.CheckedChanged, _
        qchkPayroll41.CheckedChanged, qchkPayroll42.CheckedChanged, qchkPayroll43.CheckedChanged, qchkPayroll44.CheckedChanged, qchkPayroll45.CheckedChanged, qchkPayroll46.CheckedChanged, qchkPayroll47.CheckedChanged, qchkPayroll40.CheckedChanged, _
        qchkPayroll36.CheckedChanged, qchkPayroll37.CheckedChanged, qchkPayroll38.CheckedChanged, qchkPayroll39.CheckedChanged, qchkPayroll35.CheckedChanged, qchkPayroll28.CheckedChanged, qchkPayroll29.CheckedChanged, qchkPayroll30.CheckedChanged, _
        qchkPayroll31.CheckedChanged, qchkPayroll32.CheckedChanged, qchkPayroll33.CheckedChanged, qchkPayroll34.CheckedChanged, qchkPayroll27.CheckedChanged, qchkPayroll23.CheckedChanged, qchkPayroll24.CheckedChanged, qchkPayroll25.CheckedChanged, _
        qchkPayroll26.CheckedChanged, qchkPayroll22.CheckedChanged, qchkPayroll15.CheckedChanged, qchkPayroll16.CheckedChanged, qchkPayroll17.CheckedChanged, qchkPayroll18.CheckedChanged, qchkPayroll19.CheckedChanged, qchkPayroll20.CheckedChanged, _
        qchkPayroll21.CheckedChanged, qchkPayroll14.CheckedChanged, qchkPayroll10.CheckedChanged, qchkPayroll11.CheckedChanged, qchkPayroll12.CheckedChanged, qchkPayroll13.CheckedChanged, qchkPayroll9.CheckedChanged, qchkPayroll2.CheckedChanged, qchkPayroll3.CheckedChanged, qchkPayroll4.CheckedChanged, qchkPayroll5.CheckedChanged, qchkPayroll6.CheckedChanged, qchkPayroll7.CheckedChanged, qchkPayroll8.CheckedChanged, qchkPayroll1.CheckedChanged

        ' Any payroll flag change marks the record as edited.
        _Dirty = True
    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged, qtxtName.TextChanged, qtxtAbbr.TextChanged
        ' Edits to the code, the name or the abbreviation mark the record as edited.
        _Dirty = True
    End Sub


End Class
