' Handles the main form's toolbar and menu commands and fetches single master file records from
' the server. RespondToToolBar dispatches on a command index. It loads grid data for the tree's
' selected node, opens simple or complex record forms, launches reports, toggles auto-select, and
' hands off deletes and copies. For a simple master file it calls GetMasterFileRecord, which
' builds a SimpleMasterFileData from column metadata and a fixed-width server record keyed by the
' grid's current row. It then passes that record, with GetAllGridRows's list of rows, to the query
' form. GlobalServerCalls._LastMFRecord holds the text returned by whichever server call ran last.
Imports Microsoft.Win32


Imports TELTANORSystem.Components
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.GUI.Controls


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

#Region "Declaration"

    ' ReSharper disable once InconsistentNaming

    ' for review/update

#End Region


#Region "Button Response"
    ' ReSharper disable once CyclomaticComplexity
    Private Sub RespondToToolBar(ByRef Index As Short)
        ' The wait cursor is reset at the end of the method, and every Exit Select below jumps
        ' there, so the early exits still restore the default cursor.
        Me.Cursor = Cursors.WaitCursor

        Dim ComplexMFObject As _IComplicatedMasterFile
        Dim MFID As String

        ' Index is ByRef, so the switch to COOL_ADD_NO_PRELOAD below is also seen by the caller.
        ' In the Case Else branch it is also used as a position in Toolbar1.Items.
        Select Case Index
            Case COOL_PROCESS
                With qgrdMasterFileData
                    ' Grid rows and columns are cleared before reloading, so a file with a
                    ' different layout never shows stale columns. The edited-codes list is reset
                    ' to a single empty slot.
                    .ClearGrid()
                    .Columns.Clear()
                    .Visible = True
                    ReDim mstrEditedCodes(0)
                    GetMasterFileData(tvMasterfiles.SelectedNode)
                    ShowHideSearchResults()
                    MFID = mcmCurrentMasterFile.SecurityID
                    ' The comparison uses the untrimmed SecurityID, so these IDs must arrive
                    ' padded to four characters. "SS" and "SSN" show only the salary schedule copy
                    ' commands, "DAP" and "DAPN" show only the DAPN copy commands, and any other
                    ' file hides both.
                    Select Case MFID
                        Case "SSN ", "SS  "
                            tsmCopyDAPN.Visible = False
                            tsbCopyDAPN.Visible = False
                            tsmCopySalarySchedules.Visible = True
                            tsbCopySalarySchedules.Visible = True
                        Case "DAP ", "DAPN"
                            tsmCopySalarySchedules.Visible = False
                            tsbCopySalarySchedules.Visible = False
                            tsmCopyDAPN.Visible = True
                            tsbCopyDAPN.Visible = True
                        Case Else
                            tsmCopyDAPN.Visible = False
                            tsbCopyDAPN.Visible = False
                            tsmCopySalarySchedules.Visible = False
                            tsbCopySalarySchedules.Visible = False
                    End Select
                End With
            Case COOL_INSPECT, COOL_UPDATE, COOL_ADD, COOL_ADD_NO_PRELOAD
                'wait for the previous action to finish
                If mFilterChanged Then
                    qgrdMasterFileData.Visible = True
                    ReDim mstrEditedCodes(0)
                    GetMasterFileData(tvMasterfiles.SelectedNode)
                End If
                Do While mFilterChanged
                    Application.DoEvents()
                Loop
                ' Inspect and update need a non-empty current row. An add on an empty row becomes
                ' an add without preload, since there is no row to copy from.
                If Index <> COOL_ADD And Index <> COOL_ADD_NO_PRELOAD Then
                    If IsRowEmpty(qgrdMasterFileData, qgrdMasterFileData.GetCurrentRow()) Then
                        DisplayStatus("No record available for review/update")
                        Exit Select
                    End If
                ElseIf Index = COOL_ADD Then
                    If IsRowEmpty(qgrdMasterFileData, qgrdMasterFileData.GetCurrentRow()) Then
                        Index = COOL_ADD_NO_PRELOAD
                    End If
                End If

                ' Files not flagged EditInHRM2 are only reported by name. For example, Name "Pay
                ' Grades " with SecurityID "PG  " and MasterfileType "C" gives "Pay Grades
                ' (PG/C)".
                If Not mcmCurrentMasterFile.EditInHRM2 Then
                    Dim MFName As String
                    MFName = Trim(mcmCurrentMasterFile.Name) + _
                             " (" + Trim(mcmCurrentMasterFile.SecurityID)
                    If mcmCurrentMasterFile.MasterfileType = "C" Then
                        MFName = MFName + "/C)"
                    Else
                        MFName = MFName + ")"
                    End If
                    MessageBox.Show(MFName & vbCrLf & "Please use QSSHRMaint to inspect, update, or add to this Masterfile", "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Select
                End If

                ' FileComplexity "S" routes to the simple form. Mode starts as QueryMode, so any
                ' index not listed stays a query.
                If mcmCurrentMasterFile.FileComplexity = "S" Then
                    Dim Mode As DATA_FORM_MODE
                    Dim AddNoPreload As Boolean
                    Mode = DATA_FORM_MODE.QueryMode
                    AddNoPreload = False
                    Select Case Index
                        Case COOL_INSPECT
                            Mode = DATA_FORM_MODE.QueryMode
                        Case COOL_ADD 'not preload: it is the add additional data dialog
                            Mode = DATA_FORM_MODE.AddRecord
                        Case COOL_ADD_NO_PRELOAD
                            Mode = DATA_FORM_MODE.AddRecord
                            AddNoPreload = True
                        Case COOL_UPDATE
                            Mode = DATA_FORM_MODE.EditRecord
                    End Select
                    GetMasterFileRecord(True, Mode, AddNoPreload)

                Else
                    ' Complex files get their mode from GetModeByIndex. Nothing is loaded if
                    ' ShowComplexMasterFile returns Nothing.
                    ComplexMFObject = ShowComplexMasterFile(GetModeByIndex(Index), Index = COOL_ADD_NO_PRELOAD)
                    If Not ComplexMFObject Is Nothing Then
                        ' Both branches position the form on the grid's current row and load
                        ' siblings. The listed IDs use GetAllSiblings(0, 1, -1), and all others
                        ' use (1, 2, -1).
                        Select Case Trim(mcmCurrentMasterFile.SecurityID)
                            Case "WC", "PB", "CR", "HO", "JC", "LO", "PF", "PA", _
                                    "CA", "CV", "CW", "CB", "DP", "AF", "AI", "IR", _
                                    "LOC", "AC", "PD", "AS", "PEG", "PYN", "RE", "SP", _
                                    "VF", "VD", "GMAP", "BMCA", "BMLC", "BMCL", "BMFT", _
                                    "BMPA", "BMPK", "SCST", "SCTB", "SCEP", "SCET"
                                ' complex masterfiles with records to be loaded and/or position

                                ComplexMFObject.InitialRow = qgrdMasterFileData.GetCurrentRow
                                ComplexMFObject.LoadSiblings(GetAllSiblings(0, 1, -1), True)
                                ' The status bar is cleared only when the manager's message equals
                                ' this exact text, so any change to that text elsewhere leaves the
                                ' status shown.
                                If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then
                                    DisplayStatus("")
                                End If
                            Case Else
                                ComplexMFObject.InitialRow = qgrdMasterFileData.GetCurrentRow
                                ComplexMFObject.LoadSiblings(GetAllSiblings(1, 2, -1), True)
                                If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then
                                    DisplayStatus("")
                                End If

                        End Select
                    End If
                End If

            Case COOL_CLEAR_FILTER
                ClearFilter()

            Case COOL_PRINT_GRID
                qgrdMasterFileData.OutputGrid()

            Case COOL_PRINT_FORM
                TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, False)

            Case COOL_REPORT
                ' A report needs a loaded master file with a non-blank ID, which the retrieve step
                ' sets.
                If mcmCurrentMasterFile Is Nothing OrElse mcmCurrentMasterFile.SecurityID.Trim() = "" Then
                    MsgBox("Please click the Retrieve Data (F2) button before calling for a report", MsgBoxStyle.Exclamation, "Report requested")
                    Exit Select
                End If
                ' Unlike the padded comparison above, this one trims the ID, so "SS" and "SSN"
                ' match here. Both open the same report form, with the filter combo's text passed
                ' as FY4.
                Select Case mcmCurrentMasterFile.SecurityID.Trim()
                    Case "WC"
                        Try
                            Dim wf As New frmRptWC
                            wf.ShowDialog()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report requested")
                        End Try
                    Case "DAP"
                        Try
                            Dim wf As New frmPositionReports(False)
                            wf.ShowDialog()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report requested")
                        End Try
                    Case "DAPN"
                        Try
                            Dim wf As New frmPositionReports(True)
                            wf.ShowDialog()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report requested")
                        End Try
                    Case "SS"  'FY
                        Dim wf As New frmSSNReport
                        Try
                            wf.MFID = mcmCurrentMasterFile.SecurityID
                            wf.MasterFileName = mcmCurrentMasterFile.Name
                            wf.FY4 = qcboFilter.Text
                            wf.UseSortOption = False
                            wf.ShowDialog(Me)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report requested")
                        End Try
                        wf = Nothing
                    Case "SSN" 'FY2
                        Dim wf As New frmSSNReport
                        Try
                            wf.MFID = mcmCurrentMasterFile.SecurityID
                            wf.MasterFileName = mcmCurrentMasterFile.Name
                            wf.FY4 = qcboFilter.Text
                            wf.UseSortOption = False
                            wf.ShowDialog(Me)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Report requested")
                        End Try
                        wf = Nothing

                    Case "TT08", "TT09", _
                            "TT16", "TT23", _
                            "TT10", "TT11", "TT06", _
                            "TT07", "TT01", _
                            "TT22", "TT05"
                        ' The listed TT files share one report form. Any other ID falls to the
                        ' generic report, which is disposed after closing.
                        Dim f As New frmReport
                        f.MFID = mcmCurrentMasterFile.SecurityID
                        f.MasterFileName = mcmCurrentMasterFile.Name
                        f.ShowDialog(Me)
                    Case Else
                        Dim dlgCustRpt As New frmSimpleReport(mcmCurrentMasterFile.SecurityID, mcmCurrentMasterFile.Name)
                        dlgCustRpt.ShowDialog(Me)
                        dlgCustRpt.Dispose()
                End Select
            Case COOL_AUTO_SELECT
                ' Toggles auto-select by flipping the menu item's checked state, keeping
                ' mblnAutoSelect and the item's image in step. The toolbar button then mirrors the
                ' menu image.
                If Not tsmAutoSelect.Checked Then
                    mblnAutoSelect = True
                    tsmAutoSelect.Image = imgEnabled.Images("AutoSelect")
                    tsmAutoSelect.Checked = True
                Else
                    mblnAutoSelect = False
                    tsmAutoSelect.Image = imgEnabled.Images("uncheck")
                    tsmAutoSelect.Checked = False
                End If
                tsbAutoSelect.Image = tsmAutoSelect.Image

            Case COOL_EXPAND_TREE
                ' Expand and collapse reuse the menu click handlers, so toolbar and menu stay
                ' identical.
                tsmExpandAllBranches_Click(tsmExpandAllBranches, New System.EventArgs)

            Case COOL_COLLAPSE_TREE
                tsmCollapseAllBranches_Click(tsmCollapseAllBranches, New System.EventArgs)

            Case COOL_DELETE
                DeleteMF()

            Case COOL_COPY_SAL_SCHED
                CopySalarySchedules()

            Case COOL_COPY_DAPN
                CopyDAPN()

            Case Else 'a separator has been clicked
                ' Index is used directly as a Toolbar1 item position here. A separator is only
                ' logged, and any other unhandled item shows a message.
                If Toolbar1.Items.Item(Index).GetType Is GetType(ToolStripSeparator) Then
                    Console.WriteLine("separator clicked")
                Else
                    MsgBox("Not implemented yet", MsgBoxStyle.OkOnly, "TELTANOR")
                End If
        End Select

        Me.Cursor = Cursors.Default

    End Sub
#End Region


    'Get or check status of record for a specific row
    'Returns a SimpleMasterFileData object 
    ''' <summary>
    '''  Queries for a master file record
    ''' </summary>
    ''' <param name="ShowForm">A Boolean value to specify whether this method should display its queried object</param>
    ''' <param name="FormMode">The mode to be used for querying: Initial,Add, Edit</param>
    ''' <param name="AddNoPreLoad">The flag that determines whether or not something should be preloaded</param>
    ''' <returns>A SimpleMasterFileData object with the master file's properties and records</returns>
    ''' <remarks></remarks>
    Function GetMasterFileRecord(ByVal ShowForm As Boolean, _
                                 Optional ByVal FormMode As DATA_FORM_MODE = DATA_FORM_MODE.QueryMode,
                                 Optional ByVal AddNoPreLoad As Boolean = False) As SimpleMasterFileData
        ' rd is returned in every case, even after a failure, holding whatever was set before the
        ' exception.
        Dim rd As New SimpleMasterFileData
        Dim rc As New GlobalServerCalls.RecordCall

        Try
            rd.Masterfile = mcmCurrentMasterFile
            With rd
                ' Grid columns 1 to 5 supply metadata for code, name, abbreviation, audit date and
                ' audit ID, in that order.
                .CodeFieldMetaData = GetColumnDataForColumn(1)
                .NameFieldMetaData = GetColumnDataForColumn(2) 'name
                .AbbrFieldMetaData = GetColumnDataForColumn(3) 'abbr
                .AuditDateFieldMetaData = GetColumnDataForColumn(4) 'audit date
                .AuditIDFieldMetaData = GetColumnDataForColumn(5) 'audit id
            End With
            If mcmCurrentMasterFile.HasAdditionalFields Then
                ' The field definitions are parsed from _LastMFRecord right after this call. The
                ' record call below replaces that text, so these two steps must stay in this
                ' order.
                GlobalServerCalls.CallForAdditionalFieldDef(mcmCurrentMasterFile.SecurityID)
                rd.CreateAddtlFieldDefsFromString(GlobalServerCalls._LastMFRecord)
            End If
            With rc
                .District = UserDiNo
                .FY = UserYear
                ' The record key is the last grid column of the current row. An empty cell sends
                ' an empty key.
                If Not IsNothing(qgrdMasterFileData.GetCellValue(qgrdMasterFileData.GetTotalColumns - 1, qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = qgrdMasterFileData.GetCellValue(qgrdMasterFileData.GetTotalColumns - 1, qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                End If
                .MFID = mcmCurrentMasterFile.SecurityID
                .RC_AdditionalData = ""
            End With

            ' No server request is made when the grid has no data or when adding without preload,
            ' so rd then carries only metadata. With And, IsThereData is called even when
            ' AddNoPreLoad is True.
            If IsThereData() And Not AddNoPreLoad Then
                Select Case GlobalServerCalls.CallForMasterfileRecord(rc, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
                    ' "03" means a record was found. "04" and any other code produce the same
                    ' status message, and rd keeps only its metadata.
                    Case "03"  'A record was found 
                        Try
                            With rd
                                Dim strRecord As String
                                ' The record is fixed width and Mid$ counts from 1. Characters
                                ' 1–30 are the key, 31–60 the name, 61–68 the abbreviation, 69–72
                                ' the audit ID, 73–80 a CCYYMMDD date and 81–84 the time. The code
                                ' is cut from the key, so CodeBegin 5 with CodeLength 4 takes key
                                ' characters 5–8.
                                strRecord = Mid$(GlobalServerCalls._LastMFRecord, 1, 30)
                                .Code = Mid$(strRecord, .Masterfile.CodeBegin, .Masterfile.CodeLength)
                                .MFKey = strRecord
                                .Name = Mid$(GlobalServerCalls._LastMFRecord, 31, 30)
                                .Abbr = Mid$(GlobalServerCalls._LastMFRecord, 61, 8)
                                .AuditID = Mid$(GlobalServerCalls._LastMFRecord, 69, 4)
                                .AuditDate = getDateFromCCYYMMDDString(Mid$(GlobalServerCalls._LastMFRecord, 73, 8))
                                .AuditTime = Mid$(GlobalServerCalls._LastMFRecord, 81, 4)
                                If .Masterfile.HasAdditionalFields Then
                                    ' Additional data is read from the last 500 characters of the
                                    ' record. A shorter record throws, and the empty Catch keeps
                                    ' the fields already set.
                                    AddAdditionalData(rd, GlobalServerCalls._LastMFRecord.Substring(GlobalServerCalls._LastMFRecord.Length - 500))
                                End If
                            End With
                        Catch ex As Exception
                        End Try


                    Case "04"
                        DisplayStatus("Server did not respond")


                    Case Else
                        DisplayStatus("Server did not respond")
                End Select
            End If

            If ShowForm Then
                ' The query form receives every grid row from GetAllGridRows together with the
                ' record built above.
                Dim SFMQuery As New frmSimpleQuery(GetAllGridRows, rd, FormMode)
                ' The query form is shown modally and disposed once it closes. RespondToToolBar
                ' does not use the returned record.
                SFMQuery.ShowDialog()
                SFMQuery.Dispose()
            End If

        Catch ex As Exception


        End Try
        Return rd
    End Function

    'Puts all rows from the datagridview  into a single array of strings
    'Returns a single array of strings with each string containing the information from each record from the grid
    ''' <summary>
    ''' Gets all rows of data from the current grid
    ''' </summary>
    ''' <returns>A list of records, each made of the first two columns padded to 30</returns>
    ''' <remarks></remarks>
    Private Function GetAllGridRows() As String()
        Dim arrItems() As String = Nothing
        Dim strKey As String
        Dim strMFCode As String
        Try
            With qgrdMasterFileData
                ' A grid with zero rows gives an empty array, because ReDim to -1 creates no
                ' elements.
                ReDim arrItems(.GetTotalRows - 1)
                For iCounter As Int32 = 0 To .GetTotalRows - 1
                    ' Each entry is 60 characters when both cells are at most 30 long, for example
                    ' "A1" and "Clerk" each padded to 30. PadRight never shortens, so a longer
                    ' value widens the entry and shifts the second field.
                    strKey = Convert.ToString(.GetCellValue(0, iCounter)).PadRight(30, " "c)
                    ' A Nothing cell is read as an empty string and so gives 30 spaces.
                    strMFCode = Convert.ToString(.GetCellValue(1, iCounter)).PadRight(30, " "c)
                    arrItems(iCounter) = strKey + strMFCode
                Next


            End With

        Catch ex As Exception

        End Try
        ' On an exception the array is returned as far as it was filled. Entries not yet reached
        ' stay Nothing.
        Return arrItems
    End Function

End Class
