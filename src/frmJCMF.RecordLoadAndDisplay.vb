Imports System.Runtime.InteropServices
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports PERAuditQueries
Imports TELTANORSystem.Databases.GEN_MISC

Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Private Variables"

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Each menu item and its matching toolbar button use the same icon name. The tooltips only
    ''' display the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Menu Item Icons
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
    ''' Builds the status-bar audit text as ID-MMDDYYYY-time. Any exception, including a Nothing
    ''' strID, returns an empty string because strAudit is only assigned once the whole expression
    ''' succeeds.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, strDate As Date, _
                                ByVal strTime As Integer) As String
        Dim strAudit As String = ""
        Try
            ' The time is left-padded to 8 digits before formatting, so 93015 becomes "00093015".
            ' A value longer than 8 digits is not trimmed.
            strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" _
                                   & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"))
        Catch ex As Exception
        Finally

        End Try
        Return strAudit
    End Function
#End Region

#Region "_IComplicatedMasterFile Implementations"
    ''' <summary>
    ''' Displays a message in the status bar...relys on the status bar object being getting set earlier
    ''' </summary>
    ''' <param name="pstrMessage"></param>
    ''' <remarks></remarks>
    Private Sub DisplayStatusMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' The label can be Nothing before the designer has created it, so the check avoids
            ' writing to it then. Any other failure is ignored so that a status message never
            ' interrupts the caller.
            If tslStatus IsNot Nothing Then
                tslStatus.Text = pstrMessage
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gets the current data related to the current row of the sthat is displayed in the master grid on
    ''' the mainform
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Try
            Dim objRecCall As New RecordCall
            Dim strResult As String

            'Get _JobCode
            _BonusCode = Nothing
            _JobCode = Nothing

            'Call server for record
            With objRecCall
                ' The request is scoped by UserDiNo and UserYear.
                .District = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
                .FY = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
                ' The record key comes from the last column of the current grid row. An empty cell
                ' sends an empty MFKey rather than throwing on ToString.
                If Not IsNothing(_mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns() - 1, _mainForm.qgrdMasterFileData.GetCurrentRow())) Then
                    .MFKey = _mainForm.qgrdMasterFileData.GetCellValue(_mainForm.qgrdMasterFileData.GetTotalColumns() - 1, _mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
                Else
                    .MFKey = ""
                End If

                ' MFID carries the master file's SecurityID with the request.
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' Only "03" is treated as a returned record. Every other result, including "04", shows
            ' the same message and leaves _JobCode blank.
            strResult = CallForMasterfileRecord(objRecCall, MFOption.MF_OPTION_GET, 0, 0)
            Select Case strResult
                Case "03"
                    Try
                        ' _JobCode is cleared first so that a failed parse leaves its Dist Nothing.
                        ' The check below then skips Setdata instead of filling the form from a
                        ' blank record.
                        _JobCode = Nothing
                        ' Only the first GetSize bytes of _LastMFRecord are parsed, and that size
                        ' depends on the server data type. A shorter buffer makes Substring throw,
                        ' and the catch leaves _JobCode blank.
                        _JobCode =
                            _JobCode.FromString(_LastMFRecord.Substring(0, M_JOB_CODE.GetSize(
                                                    _MySocketProxy.ServerDataType)), _MySocketProxy.ServerDataType)
                    Catch ex As Exception
                        DisplayStatusMessage("Record could not be read")
                    End Try
                Case "04"
                    DisplayStatusMessage("Server did not respond")
                Case Else
                    DisplayStatusMessage("Server did not respond")
            End Select

            If Not IsNothing(_JobCode.Dist) Then
                Setdata(_JobCode)
            End If
        Catch ex As Exception
        End Try
        ' This sits outside the Try, so field enabling runs even when the fetch or display failed.
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Allows the form to load sibling informaiton. This is a chance for you to load combobox data
    ''' you need on this form. The parameter pstrSibs contains all the sibling records in [id]tab[description]
    ''' format. You don't have to load anything in here but this is a good opportunity to take care of it.
    ''' </summary>
    ''' <param name="pstrSibs"></param>
    ''' <remarks></remarks>
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) _
        Implements _IComplicatedMasterFile.LoadSiblings
        Dim SiblingRow As DataRow
        Dim i As Integer

        Try

            ' The loading flag stays raised while the sibling table and combo are rebuilt. The
            ' Finally clears it, so an exception cannot leave it set.
            _FormLoading = True
            _Siblings = New DataTable
            With _Siblings
                .Clear()
                .Columns.Add("Key", Type.GetType("System.String"))
                .Columns.Add("Description", Type.GetType("System.String"))

                ' An empty array has UBound -1, so the loop does not run and the combo binds to an
                ' empty table. A Nothing array throws here and is swallowed by the outer catch.
                For i = 0 To UBound(pstrSibs)
                    Dim strItem As String = pstrSibs(i)
                    SiblingRow = .NewRow
                    ' Each entry is read as fixed-width columns: characters 1-30 hold the key and
                    ' 31-60 the description. For "000123" padded to 30 followed by "TEACHER", Key
                    ' is "000123" and Description is "000123 - TEACHER". Mid$ returns a shorter or
                    ' empty string for short input, so a short entry does not throw.
                    SiblingRow.Item("Key") = RTrim(Mid$(strItem, 1, 30))
                    SiblingRow.Item("Description") = RTrim(Mid$(strItem, 1, 30)) & " - " & RTrim(Mid$(strItem, 31, 30))
                    .Rows.Add(SiblingRow)
                Next i

            End With
            With cboSiblings
                .Clear()
                .DataSource = _Siblings
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                    ' This preselects the sibling that matches column 0 of the current grid row.
                    ' The inner Try keeps a missing cell from reaching the outer catch, so the
                    ' binding already made stays in place.
                    .SelectedValue = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow()).ToString.Trim
                Catch ex As Exception
                End Try
            End With
        Catch ex As Exception
        Finally
            _FormLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' This function gets called when we wish to remove a record from the data form.
    ''' 
    ''' </summary>
    ''' <param name="pstrCode"></param>
    ''' <remarks></remarks>
    Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Populates the form data when a user selects a row in the TELTANORDataGrid
    ''' pvarData is a variant containing formated data so that its all on one line. Its up to you
    ''' to parse the data and display it on the form. If you need to just call the server for the 
    ''' data, do not override this sub but place all code in the GetMFRecord function...THIS CODE WILL
    ''' NOT BE EXECUTED. Use this to set the data for forms in the Siblings collection
    ''' </summary>
    ''' <param name="pvarData"></param>
    ''' <remarks></remarks>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Dim strAudit As String
        Try
            ' The loading flag is raised while the fields are filled.
            _FormLoading = True
            With _JobCode

                ' In add-new mode, the name, code and abbreviation keep what the user typed. Every
                ' other field is still overwritten from the record.
                If Me.Mode <> TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.ADD_NEW_MODE Then
                    txtName.Text = .Name
                    ' The code is shown left-padded to six digits, so 42 displays as "000042".
                    ' Longer codes are not truncated.
                    txtCode.Text = .Code.ToString.PadLeft(6, "0")
                    qtxtAbbr.Text = .NameAbbr
                End If

                qtxtEEO1.Text = .EEO1
                qtxtEEO2.Text = .EEO2
                ' The category is matched by value against the combo's bound list (values are text).
                cmbJobCat.SelectedValue = .Category.ToString

                ' A slot is marked required only when its flag is exactly "R". Any other value,
                ' including blank, unchecks the box. Slots 0-2 map to controls 1-3.
                qchkCredRequired1.Checked = IIf(.ReqCr(0) = "R", True, False)
                qchkCredRequired2.Checked = IIf(.ReqCr(1) = "R", True, False)
                qchkCredRequired3.Checked = IIf(.ReqCr(2) = "R", True, False)

                qcmbCodeCred1.SelectedValue = .ReqCredential(0)
                qcmbCodeCred2.SelectedValue = .ReqCredential(1)
                qcmbCodeCred3.SelectedValue = .ReqCredential(2)

                qchkEduRequired1.Checked = IIf(.ReqDt(0) = "R", True, False)
                qchkEduRequired2.Checked = IIf(.ReqDt(1) = "R", True, False)
                qchkEduRequired3.Checked = IIf(.ReqDt(2) = "R", True, False)

                qcmbEduDegree1.SelectedValue = .ReqDegree(0)
                qcmbEduDegree2.SelectedValue = .ReqDegree(1)
                qcmbEduDegree3.SelectedValue = .ReqDegree(2)

                qcmbEduProgram1.SelectedValue = .ReqProgGrad(0)
                qcmbEduProgram2.SelectedValue = .ReqProgGrad(1)
                qcmbEduProgram3.SelectedValue = .ReqProgGrad(2)

                ' Subjects and tests have six slots (0-5), while the other requirement groups have
                ' three. Controls 1-6 map to indexes 0-5 in order.
                qchkSubRequired1.Checked = IIf(.ReqSu(0) = "R", True, False)
                qchkSubRequired2.Checked = IIf(.ReqSu(1) = "R", True, False)
                qchkSubRequired3.Checked = IIf(.ReqSu(2) = "R", True, False)
                qchkSubRequired4.Checked = IIf(.ReqSu(3) = "R", True, False)
                qchkSubRequired5.Checked = IIf(.ReqSu(4) = "R", True, False)
                qchkSubRequired6.Checked = IIf(.ReqSu(5) = "R", True, False)

                qcmbCodeSub1.SelectedValue = .ReqSubject(0)
                qcmbCodeSub2.SelectedValue = .ReqSubject(1)
                qcmbCodeSub3.SelectedValue = .ReqSubject(2)
                qcmbCodeSub4.SelectedValue = .ReqSubject(3)
                qcmbCodeSub5.SelectedValue = .ReqSubject(4)
                qcmbCodeSub6.SelectedValue = .ReqSubject(5)

                qchkSKillRequired1.Checked = IIf(.ReqSk(0) = "R", True, False)
                qchkSKillRequired2.Checked = IIf(.ReqSk(1) = "R", True, False)
                qchkSKillRequired3.Checked = IIf(.ReqSk(2) = "R", True, False)

                qcmbCodeSkill1.SelectedValue = .ReqSkill(0)
                qcmbCodeSkill2.SelectedValue = .ReqSkill(1)
                qcmbCodeSkill3.SelectedValue = .ReqSkill(2)

                qchkTIRequired1.Checked = IIf(.ReqTs(0) = "R", True, False)
                qchkTIRequired2.Checked = IIf(.ReqTs(1) = "R", True, False)
                qchkTIRequired3.Checked = IIf(.ReqTs(2) = "R", True, False)
                qchkTIRequired4.Checked = IIf(.ReqTs(3) = "R", True, False)
                qchkTIRequired5.Checked = IIf(.ReqTs(4) = "R", True, False)
                qchkTIRequired6.Checked = IIf(.ReqTs(5) = "R", True, False)

                qcmbCodeTI1.SelectedValue = .ReqTest(0)
                qcmbCodeTI2.SelectedValue = .ReqTest(1)
                qcmbCodeTI3.SelectedValue = .ReqTest(2)
                qcmbCodeTI4.SelectedValue = .ReqTest(3)
                qcmbCodeTI5.SelectedValue = .ReqTest(4)
                qcmbCodeTI6.SelectedValue = .ReqTest(5)

                qchkExpRequired1.Checked = IIf(.ReqEx(0) = "R", True, False)
                qchkExpRequired2.Checked = IIf(.ReqEx(1) = "R", True, False)
                qchkExpRequired3.Checked = IIf(.ReqEx(2) = "R", True, False)

                qcmbCodeExp1.SelectedValue = .ReqExperience(0)
                qcmbCodeExp2.SelectedValue = .ReqExperience(1)
                qcmbCodeExp3.SelectedValue = .ReqExperience(2)

                ' Years are shown with plain ToString and no padding or formatting.
                qtxtYears1.Text = .ReqExpYears(0).ToString
                qtxtYears2.Text = .ReqExpYears(1).ToString
                qtxtYears3.Text = .ReqExpYears(2).ToString

                ' The audit line is rebuilt from the record's ID, date and time on every display.
                tslAudit.Text = CreateAuditInfo(.AuditId, .AuditDate, .AuditTime)

            End With
        Catch ex As Exception
        Finally
            ' Dirty is reset in Finally so that filling the fields, even partway before an
            ' exception, does not leave the form marked as changed.
            Dirty = False
            _FormLoading = False
        End Try
    End Sub
#End Region

#Region "Callbacks"
    ''' <summary>
    ''' Runs on a server timeout. It detaches itself and clears the shared busy flag so a new
    ''' request can start.
    ''' </summary>
    Private Sub HandleTimeout(ByVal sender As Object)

        'remove the notify callback so that 2 handler tasks don't linger
        '-it happens quite often
        Try
            ' The removal is wrapped so that a failure here cannot stop the busy flag from being
            ' reset below.
            RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        Catch exc As Exception
        End Try

        ' This is outside the Try, so the flag is always cleared when the timeout fires.
        _IsProcessing = False
    End Sub
#End Region

End Class
