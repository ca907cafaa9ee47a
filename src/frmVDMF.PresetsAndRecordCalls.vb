' Supports a master-file form whose records are parsed as PERPAY.VOL_DEDS. The nested VDPresets
' class asks the server for presets when it is constructed, then pumps Windows messages until
' _IsProcessing is cleared. GetComplicatedMasterFileRecord and DoesRecordExist fetch a record
' through GlobalServerCalls. When GetComplicatedMasterFileRecord loads a record, it stores it in
' _VolDed and _GlobalSubj and calls Setdata to copy it into the controls. ProcessSubjectivity
' rebinds the default-subjectivity combo to one of the preset tables according to the numeric
' code. The change handlers mark the form dirty, so Setdata clears Dirty after loading.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.C1TaskPad
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports System.ComponentModel
Imports TELTANORSystem.GUI
Imports XMLPacketData
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Partial Public Class frmVDMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    Partial Private Class VDPresets

#Region "Properties Not Cached by Socket Callback Control"
        'Properties Common to All Records
        Public Property _PaymentCyclePreset As String
        Public Property _VLDOverridePreset As String

        'Personal Properties
        Public Property _PayeeNameReqd As Boolean

        'Job Properties
        Public Property _ClassPreset As String
        Public Property _ClassZeroAllowed As Boolean
        Public Property _ClassMin As Integer
        Public Property _ClassMax As Integer
        Public Property _BenefitMappingPreset As String
        Public Property _BenefitMappingZeroAllowed As Boolean
        Public Property _BenefitMappingMax As Integer
        Public Property _BenefitMappingMin As Integer


        Public Property _AllowedVLD As String
        Public Property _BottomText As String
        Public Property _UseSubjectivity As String
        ''' <summary>
        ''' All three tables leave the constructor with the same Value/Description columns and a
        ''' single "00" row with a blank description. ProcessSubjectivity binds one of them to
        ''' cmbDefSubjectivity.
        ''' </summary>
        Public Property _Subjectivity1 As New DataTable("_Subjectivity1")
        Public Property _Subjectivity2 As New DataTable("_Subjectivity2")
        Public Property _Subjectivity3 As New DataTable("_Subjectivity3")
#End Region

        ''' <summary>
        ''' Builds the subjectivity tables before calling GetPresets, so they already have their
        ''' schema and "00" row when the server reply is handled. The constructor does not return
        ''' until GetPresets' wait loop ends.
        ''' </summary>
        Public Sub New()

            Dim dtr As DataRow
            With _Subjectivity1
                .Columns.Add("Value")
                .Columns.Add("Description")
                dtr = .NewRow
                dtr.Item("Value") = "00"
                dtr.Item("Description") = ""
                .Rows.Add(dtr)
                ' The copies are taken after the "00" row is added, so all three tables contain
                ' it. Each copy is a separate table, so rows added to one do not appear in the
                ' others.
                _Subjectivity2 = .Copy
                _Subjectivity3 = .Copy
            End With
            GetPresets(_MySocketProxy)
        End Sub

        ''' <summary>
        ''' Puts the shared callback into record-caching mode with status suppressed and subscribes
        ''' ProcessPresets. It then sends the command and blocks in a DoEvents loop until
        ''' _IsProcessing becomes False (HandleTimeout is one path that clears it). It always
        ''' returns "".
        ''' </summary>
        Private Function GetPresets(ByRef SearchSocket As TELTANORSocketProxy) As String
            _SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
            _SCB.ResetRecords()
            _SCB.SuppressStatus = True
            Dim strDist As String = ""
            Dim ceHRServer As ServerTaskInfo

            ' If reading the user's district throws, strDist stays "" and the command is still
            ' sent, with an empty district as its last argument.
            Try
                strDist = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            Catch ex As Exception

            End Try

            ' The handler and the _IsProcessing flag are both set before SendCommand, so a reply
            ' that arrives quickly is neither missed nor followed by the flag being set back to
            ' True.
            AddHandler _SCB.NotifyReceiveComplete, AddressOf ProcessPresets
            _IsProcessing = True
            ceHRServer = New ServerTaskInfo("HRE", "HRMFMNT", "GENERAL")
            SearchSocket.SendCommand(ceHRServer, New ServerCommandInfo(ceHRServer, "12",
                                                                       "01", "00",
                                                                       "N", strDist))
            ' The loop has no time limit of its own; it relies entirely on a callback clearing
            ' _IsProcessing. DoEvents keeps the message queue moving so those callbacks can run.
            While _IsProcessing
                Windows.Forms.Application.DoEvents()
            End While

            Return ""
        End Function

    End Class


    ''' <summary>
    ''' Formats audit text as ID-date-time. The integer time is zero-padded to 8 digits before
    ''' formatting, e.g. 93015 becomes "00093015". If any step throws, strAudit is never assigned
    ''' and "" is returned.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, _
    ByVal strTime As Integer) As String
        Dim strAudit As String = ""

        Try

            strAudit = strID.Trim() & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & _
                       GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))


        Catch ex As Exception

        End Try
        Return strAudit
    End Function
    ''' <summary>
    ''' Must run before SetFormMode, which writes to _SSManager.DataAccessModePanel. The caption
    ''' combines the user's district number with CurrentDistRecord.Name.
    ''' </summary>
    Private Sub SetUpStatusStrips()

        'Set Up StatusStrip Manager
        _SSManager = New TELTANORStatusStripManager(Me)


        'Set Up Form Caption
        _SSManager.SetUpStatusStrips()
        ' Raises the status strip in the form's z-order so other controls do not cover it.
        Me.ssStatus.BringToFront()


        SetupFormCaption(Me, _MyTitle, TELTANORClass.UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub
    ''' <summary>
    ''' Gives each action the same icon on its menu item and toolbar button, and puts the keyboard
    ''' shortcut in the button tooltip. ToBitmap converts each icon into the Image type the items
    ''' take.
    ''' </summary>
    Private Sub SetupIcons()
        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"

        mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap


        mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap


        mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap


        mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap


        mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
    End Sub
    ''' <summary>
    ''' Writes to the status label and silently does nothing if the label is not yet created or
    ''' setting it throws.
    ''' </summary>
    Private Sub _IComplicatedMasterFile_DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The key comes from the first cell of the main form's current grid row, or from txtCode when
    ''' that cell is Nothing. EnableDisableFields runs after the Try, so it runs even when the fetch
    ''' or the parse fails.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim strRetCode As String
        Dim blnRecordLoaded As Boolean = False

        Try
            Dim cmfCall As New GlobalServerCalls.RecordCall

            With cmfCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = txtCode.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            'Get Single Record from server per key(s)
            strRetCode = GlobalServerCalls.CallForMasterfileRecord(
                cmfCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)

            If strRetCode = "03" Then
                Try
                    ' The reply is the fixed-size record followed by a two-character subjectivity.
                    ' If GetSize returned 100, Substring(0, 100) takes characters 0-99, and
                    ' Mid(..., 101, 2), which is 1-based, takes characters 100-101.
                    _VolDed = _VolDed.FromString(GlobalServerCalls._LastMFRecord.Substring(0,
                        PERPAY.VOL_DEDS.GetSize(_MySocketProxy.ServerDataType)),
                        _MySocketProxy.ServerDataType)

                    _GlobalSubj = Mid(GlobalServerCalls._LastMFRecord, PERPAY.VOL_DEDS.GetSize(_MySocketProxy.ServerDataType) + 1, 2)
                    ' Set only after both parse steps succeed; if either throws, Setdata is
                    ' skipped and the controls keep their earlier values.
                    blnRecordLoaded = True


                Catch ex As Exception

                End Try



            ElseIf strRetCode = "04" Then
                ' Code "04" and every other non-"03" code show the same message.
                _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            Else
                _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            End If

            ' Setdata runs only when this fetch loaded a record and the record has a No.
            If blnRecordLoaded AndAlso IsNothing(_VolDed.No) = False Then Setdata(Nothing)
        Catch ex As Exception

        End Try
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Sends the same GET as GetComplicatedMasterFileRecord but with an extra True argument, and
    ''' does not touch _VolDed. The No check runs on the parsed record when the code is "03" and
    ''' parsing succeeds; otherwise it runs on the freshly constructed VolItm. Any exception returns
    ''' False.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Dim strRetCode As String
        Try
            Dim cmfCall As New GlobalServerCalls.RecordCall
            Dim VolItm As New PERPAY.VOL_DEDS

            With cmfCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            'Get Single Record from server per key(s)
            strRetCode = GlobalServerCalls.CallForMasterfileRecord(
                cmfCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)

            If strRetCode = "03" Then
                Try
                    VolItm = New PERPAY.VOL_DEDS
                    VolItm = VolItm.FromString(GlobalServerCalls._LastMFRecord.Substring(0, PERPAY.VOL_DEDS.GetSize(_MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                Catch ex As Exception

                End Try
            End If

            If IsNothing(VolItm.No) = False Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Each entry is fixed-width: characters 1-30 are the key and 31-60 the description. For
    ''' example, "ABC" padded to 30 followed by "Dues" gives Key "ABC" and Description "ABC - Dues".
    ''' An empty array makes UBound -1, so no rows are added. A Nothing array throws, and the combo
    ''' is not rebound.
    ''' </summary>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        Dim strCurrentSib As String
        Dim intSib As Integer
        Dim drfNew As DataRow

        Try
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                For intSib = 0 To UBound(pstrSibs)

                    strCurrentSib = pstrSibs(intSib)
                    drfNew = .NewRow
                    drfNew.Item("Key") = RTrim(Mid(strCurrentSib, 1, 30))
                    drfNew.Item("Description") = RTrim(Mid(strCurrentSib, 1, 30)) & " - " & RTrim(Mid(strCurrentSib, 31, 30))
                    .Rows.Add(drfNew)
                Next intSib
            End With

            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' Selects the sibling matching the current grid row. If there is no row or the
                    ' cell is Nothing, the exception is swallowed and the combo keeps whatever
                    ' selection binding gave it.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim
                Catch ex As Exception

                End Try

            End With


        Catch ex As Exception

        Finally
            ' Reset in Finally so _FormLoading is cleared even when building or binding throws.
            _FormLoading = False
        End Try

    End Sub
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub
    ''' <summary>
    ''' Copies _VolDed into the controls; pvarData is not read. Every assignment fires the change
    ''' handlers in this file, which set _Dirty, so the Finally block clears Dirty to leave freshly
    ''' loaded data unmarked.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True
            _DDLoading = True
            With _VolDed
                'Assign fields
                If Mode <> DATA_FORM_MODE.ADD_MODE Then
                    ' In add mode, the code the user typed is kept. Otherwise the code is set
                    ' first and ProcessSubjectivity binds the matching table before the default
                    ' subjectivity is selected further down.
                    txtCode.Text = .No
                    ProcessSubjectivity()
                End If


                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)


                qtxtName.Text = .Name
                qtxtAbbr.Text = .NameAbbr
                qtxtPayeeName.Text = .PayName
                qtxtAddress1.Text = .PayAddr1
                qtxtAddress2.Text = .PayAddr2
                qtxtAddress3.Text = .PayAddr3
                txtCityMail.Text = .PayCity
                cmbStateMail.SelectedValue = .PayState
                ' A state missing from the combo list leaves SelectedValue Nothing, so the combo
                ' falls back to "--".
                If cmbStateMail.SelectedValue Is Nothing Then cmbStateMail.SelectedValue = "--"
                txtZIPMail.Text = .PayZip

                cmbClass.SelectedValue = .Kind
                ' A blank subjectivity maps to "00", the row every subjectivity table starts with.
                If Trim(_GlobalSubj) = "" Then
                    cmbDefSubjectivity.SelectedValue = "00"
                Else
                    cmbDefSubjectivity.SelectedValue = _GlobalSubj
                End If
                cmbBenefitMappyingGroup.SelectedValue = .Group
                cmbPaymentCycle.SelectedValue = .PaymentCycle
                cmbVLDOverrideRule.SelectedValue = .Ident

                'The other Vol Ded question
                'First check to see if the value return is in our datatable
                Dim _VdDTR() As DataRow
                ' If the record's payment number is not among _OtherVolDed keys, a placeholder row
                ' is added so SelectedValue can still show it. For example, a missing "0123" gets
                ' the description "0123 - Not on file". The added rows stay in the table for later
                ' records.
                _VdDTR = _OtherVolDed.Select("Key = '" & .PaymentVdNo & "'")
                If _VdDTR Is Nothing OrElse _VdDTR.Length = 0 Then
                    Dim udr As DataRow = _OtherVolDed.NewRow
                    udr.Item("Key") = .PaymentVdNo
                    udr.Item("Description") = .PaymentVdNo & " - " & "Not on file"
                    _OtherVolDed.Rows.Add(udr)
                End If

                cmbOtherVolDed.SelectedValue = .PaymentVdNo


            End With
        Catch ex As Exception

        Finally
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Acts only when the preset _UseSubjectivity is "Y" and the code is non-blank. Codes below
    ''' 7999 use table 1 and select "00", 7999-8998 use table 2, and 8999 and above use table 3. For
    ''' example, "8500" is not below 7999 but is below 8999, so it gets _Subjectivity2. CInt throws
    ''' on non-numeric text. The return value is always "".
    ''' </summary>
    Private Function ProcessSubjectivity() As String

        If _VDPreset._UseSubjectivity = "Y" Then
            If Trim(txtCode.Text) = "" Then
                ProcessSubjectivity = ""
            ElseIf CInt(txtCode.Text) < 7999 Then
                With cmbDefSubjectivity
                    Try
                        ' Unbinds the previous table before the new source and members are
                        ' assigned.
                        .DataSource = Nothing
                    Catch ex As Exception

                    End Try
                    .DataSource = _VDPreset._Subjectivity1
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                    .SelectedValue = "00"
                End With
                ProcessSubjectivity = ""
            ElseIf CInt(txtCode.Text) < 8999 Then
                With cmbDefSubjectivity
                    Try
                        .DataSource = Nothing
                    Catch ex As Exception

                    End Try
                    ' Unlike the first branch, this one sets no selection; Setdata selects the
                    ' subjectivity afterwards.
                    .DataSource = _VDPreset._Subjectivity2
                    .ValueMember = "Value"
                    .DisplayMember = "Description"

                End With
                ProcessSubjectivity = ""
            Else
                With cmbDefSubjectivity
                    Try
                        .DataSource = Nothing
                    Catch ex As Exception

                    End Try
                    .DataSource = _VDPreset._Subjectivity3
                    .ValueMember = "Value"
                    .DisplayMember = "Description"
                End With
                ProcessSubjectivity = ""
            End If
        Else
            ProcessSubjectivity = ""
        End If
    End Function
    ''' <summary>
    ''' Shared, so it can be attached to the shared _SCB. It detaches itself from
    ''' NotifyServerTimeout and clears _IsProcessing, which ends GetPresets' wait loop even when no
    ''' reply came.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)
        Try
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Catch ex As Exception

        End Try

        _IsProcessing = False

    End Sub
    ''' <summary>
    ''' Concatenates txtCode1 through txtCode5, skipping any not found directly in Me.Controls, and
    ''' pads each to 4 characters. For example, "AB" and "C" give "AB  C   ".
    ''' </summary>
    Private Function GetCurrentCode() As String
        Dim tmpxtxt As TELTANORTextBox
        GetCurrentCode = ""
        For x As Integer = 1 To 5
            Dim tmpkey As String = "txtCode" + x.ToString
            If Me.Controls.ContainsKey(tmpkey) Then
                tmpxtxt = CType(Me.Controls.Item(tmpkey), TELTANORTextBox)
                GetCurrentCode += tmpxtxt.Text.PadRight(4, " "c)
            End If
        Next
    End Function
    ''' <summary>
    ''' Rebinds the subjectivity combo once the user leaves the code field, so the table matches the
    ''' new code range.
    ''' </summary>
    Private Sub txtCode_LostFocus(sender As Object, e As EventArgs) Handles txtCode.LostFocus
        ProcessSubjectivity()
    End Sub
    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged
        _Dirty = True
    End Sub
    ''' <summary>
    ''' These handlers also fire while Setdata fills the controls, which is why Setdata clears Dirty
    ''' when it finishes.
    ''' </summary>
    Private Sub qtxtAbbr_TextChanged(sender As Object, e As EventArgs) Handles qtxtName.TextChanged, qtxtAbbr.TextChanged, _
    qtxtPayeeName.TextChanged, qtxtAddress1.TextChanged, qtxtAddress2.TextChanged, qtxtAddress3.TextChanged, txtZIPMail.TextChanged,
    txtCityMail.TextChanged
        _Dirty = True
    End Sub
    Private Sub cmbStateMail_SelectedValueChanged(sender As Object, e As EventArgs) _
    Handles cmbStateMail.SelectedValueChanged, cmbClass.SelectedValueChanged, cmbDefSubjectivity.SelectedValueChanged, cmbOtherVolDed.SelectedValueChanged,
    cmbBenefitMappyingGroup.SelectedValueChanged, cmbPaymentCycle.SelectedValueChanged, cmbVLDOverrideRule.SelectedValueChanged
        _Dirty = True
    End Sub
    ''' <summary>
    ''' If _SSManager has not been created, the panel update fails silently, but UNDEFINED_MODE
    ''' still clears Dirty.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        'Set form mode in the mode string panel of the status strip.
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception

        End Try

        If datamode = DATA_FORM_MODE.UNDEFINED_MODE Then
            Dirty = False
        End If
    End Sub
End Class
