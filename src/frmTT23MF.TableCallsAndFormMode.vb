' Saves, loads and switches modes for a tax table record shown on a master-file form. The add and
' update paths both read the effective date from the date picker, commit pending grid edits, check
' the table with VerifyTaxTable, build the record with FillcastrhTable, and send it through
' CallForTXCASTRHTable_UpdateAdd. Status "03" counts as success and "04" as failure, reported from
' _LastErrorInfo. After a successful save, the siblings dropdown gets an "effective date :
' description" entry and the main form is notified. LoadCASTRHTables fills the grid from the
' TXCASTRH record. SetFormMode drives EnableControls and, on returning to MODE_NONE, reselects and
' reloads the current record or clears the form.
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT23MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Saves changes to the existing table. _SaveSuceeded is reset first, so every early exit
    ''' leaves it False. A status other than "03" or "04" leaves it False and shows no message.
    ''' </summary>
    Private Sub UpdateCASTRHTable()
        Dim effdate As Date
        Dim sCCYYMMDDeffDate As String
        Dim status As String
        Dim verifyMsg As String = ""
        Dim CHRT As PERPAY.TXCASTRH

        effdate = qdpTxcastrhEffDate.DateOnScreen
        _SaveSuceeded = False
        ' Commits the cell being edited and moves focus off the grid, so typed values are in the
        ' cells before FillcastrhTable reads them.
        qgDetails.EndEdit()
        qtbTxcastrhDesc.Focus()

        ' A zero date counts as missing. A valid date becomes an eight-digit
        ' century-year-month-day string for the server call.
        If IsDate(effdate) AndAlso Not isZeroDate(effdate) Then
            sCCYYMMDDeffDate = getCCYYMMDDStringFromDate(effdate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not VerifyTaxTable(verifyMsg) Then
            ' The message box breaks the verify text into lines by turning ".  " into line breaks.
            ' The status bar does the reverse so the text fits on one line.
            MessageBox.Show(Replace(verifyMsg, ".  ", vbCrLf), "Save - Verify failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            DisplayMessage(Replace(verifyMsg, vbCrLf, ".  "))
            Exit Sub
        Else
            ' Cleared so the verify text is not carried into FillcastrhTable.
            verifyMsg = ""
        End If

        Dim year As Integer = TELTANORClass.UserYear
        CHRT = FillcastrhTable(verifyMsg)
        TextBox1.Text = "UpdateCASTRHTable()"
        ' This call passes the flag pair False, True. AddCASTRHTable passes True, False, which is
        ' the only difference between the two calls.
        status = GlobalServerCalls.CallForTXCASTRHTable_UpdateAdd(TELTANORClass.UserDiNo, year, sCCYYMMDDeffDate, CHRT, False, True)

        If status = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "Saved TXCASTRH Table")
            _SaveSuceeded = True

            ' Only change mode refreshes the dropdown here. The entry built from the saved record
            ' is compared with the dropdown's displayed text. If they differ, for example because
            ' the description was edited, the old entry is swapped for the new one. If they match,
            ' the mode is not reset in this method.
            Select Case _Mode
                Case DATA_FORM_MODE.MODE_CHANGE
                    Dim sCurrentSibling As String = ""
                    sCurrentSibling = FormatTELTANORDate(CHRT.TxcastrhEffDate) & " : " & CHRT.TxcastrhDesc
                    Dim sNewSibling As String = ""
                    sNewSibling = Me.qddSiblings.Text
                    Dim oQSSlistItem As TELTANORListItem
                    oQSSlistItem = TryCast(Me.qddSiblings.SelectedItem, TELTANORListItem)
                    If oQSSlistItem IsNot Nothing Then
                        ' Both sides are trimmed at the end, so trailing padding in the stored
                        ' description does not count as a change.
                        If sCurrentSibling.TrimEnd <> sNewSibling.TrimEnd Then
                            qddSiblings.RemoveItem(oQSSlistItem)
                            ' The mode is reset before the replacement entry is added and
                            ' selected, and before the main form is told of the change.
                            Mode = DATA_FORM_MODE.MODE_NONE
                            Dim sAddItem As String = FormatTELTANORDate(CHRT.TxcastrhEffDate) & " : " & CHRT.TxcastrhDesc.Trim
                            Dim ocode As New TELTANORListItem(sAddItem)
                            qddSiblings.AddItem(ocode)
                            SetSiblingsLabel()
                            SelectItemByString(Me.qddSiblings, sAddItem)
                            EntryPoint._mainForm.MFChanged(MasterFile.Key)
                        End If
                    End If
            End Select

        ElseIf status = "04" Then
            ' The status bar gets the error text with its line breaks removed. The message box
            ' shows the full text.
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, _
                            "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If ' status = "03" then

    End Sub

    ''' <summary>
    ''' Adds a new table. It follows the same steps as UpdateCASTRHTable but first rejects an
    ''' effective date that already has a table. It also shows the verify text unchanged in a plain
    ''' message box.
    ''' </summary>
    Private Sub AddCASTRHTable()
        Dim effdate As Date
        Dim status As String
        Dim sCCYYMMDDeffdate As String
        Dim verifyMsg As String = ""
        Dim castrh As PERPAY.TXCASTRH

        effdate = qdpTxcastrhEffDate.DateOnScreen
        _SaveSuceeded = False
        qgDetails.EndEdit()
        qtbTxcastrhDesc.Focus()

        If IsDate(effdate) AndAlso Not isZeroDate(effdate) Then
            sCCYYMMDDeffdate = getCCYYMMDDStringFromDate(effdate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Runs before verification, so a duplicate date is reported even when the grid would also
        ' fail verification.
        If DoesTT23Exist(effdate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not VerifyTaxTable(verifyMsg) Then
            MessageBox.Show(verifyMsg)
            DisplayMessage(Replace(verifyMsg, vbCrLf, ".  "))
            Exit Sub
        Else
            verifyMsg = ""
        End If

        Dim year As Integer = TELTANORClass.UserYear
        castrh = FillcastrhTable(verifyMsg)
        TextBox1.Text = "AddCASTRHTable()"
        status = GlobalServerCalls.CallForTXCASTRHTable_UpdateAdd(TELTANORClass.UserDiNo, year, sCCYYMMDDeffdate, castrh, True, False)

        If status = "03" Then
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            _SaveSuceeded = True
            ' The new record becomes the current record before the mode is reset and LoadRecord
            ' runs.
            _TXCASTRH = castrh
            Mode = DATA_FORM_MODE.MODE_NONE
            ' This entry is built the same way as in the update path (formatted date, " : ",
            ' trimmed description), so SelectItemByString can find it by exact text.
            Dim sAddItem As String = FormatTELTANORDate(castrh.TxcastrhEffDate) & " : " & castrh.TxcastrhDesc.Trim
            Dim ocode As New TELTANORListItem(sAddItem)
            qddSiblings.AddItem(ocode)
            SetSiblingsLabel()
            SelectItemByString(Me.qddSiblings, sAddItem)
            LoadRecord()
            ' The main form is given the master-file key, the formatted effective date and 0.
            EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(castrh.TxcastrhEffDate), 0)
        ElseIf status = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, _
                            "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
    End Sub

#Region "Display Data on Form -- Screens Code"
    ''' <summary>
    ''' This rebuilds the grid from the current record. Any error ends the load with a message.
    ''' </summary>
    Private Sub LoadCASTRHTables()
        ' Becomes True when any row has a nonzero value in any of the four RFU rates. It decides
        ' whether those columns are shown.
        Dim bYes As Boolean = False

        Try
            ' The grid always restarts with _ROWCOUNT numbered blank rows. The loop below indexes
            ' rows by array position, so the record's arrays must not be longer than _ROWCOUNT.
            qgDetails.Rows.Clear()
            qgDetails.AddRow(_ROWCOUNT)
            AddRowNumbers()

            With TXCASTRH
                ' If the rate array or its first element is Nothing, the grid keeps only blank
                ' rows and the description and date controls are left unchanged. The loop length
                ' comes from TxcastrhEeRate, and every other array is read at the same index.
                If Not .TxcastrhEeRate Is Nothing Then
                    If Not .TxcastrhEeRate(0) Is Nothing Then
                        Dim Arraysize As Integer = .TxcastrhEeRate.Length
                        qtbTxcastrhDesc.Text = .TxcastrhDesc
                        qdpTxcastrhEffDate.Value = .TxcastrhEffDate
                        qlTxcastrhEffDate.Text = FormatTELTANORDate(.TxcastrhEffDate)
                        For n As Integer = 0 To Arraysize - 1
                            ' Service begin and end values are stored as century-year-month-day
                            ' strings and converted to dates for display.
                            qgDetails.Rows(n).Cells("TxcastrhServBeg").Value = getDateFromCCYYMMDDString(.TxcastrhServBeg(n).ToString)
                            qgDetails.Rows(n).Cells("TxcastrhServEnd").Value = getDateFromCCYYMMDDString(.TxcastrhServEnd(n).ToString)
                            ' Stored rates are fractions shown as percentages. For example, a
                            ' stored 0.0625 appears as 6.25.
                            qgDetails.Rows(n).Cells("TxcastrhEeRate").Value = CDbl(.TxcastrhEeRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhErRate").Value = CDbl(.TxcastrhErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhRwErRate").Value = CDbl(.TxcastrhRwErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhEoErRate").Value = CDbl(.TxcastrhEoErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhDbsEeRate").Value = CDbl(.TxcastrhDbsEeRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhDbsErRate").Value = CDbl(.TxcastrhDbsErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewEeRate").Value = CDbl(.TxcastrhNewEeRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewErRate").Value = CDbl(.TxcastrhNewErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewRwErRate").Value = CDbl(.TxcastrhNewRwErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewEoErRate").Value = CDbl(.TxcastrhNewEoErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewDbsEeRate").Value = CDbl(.TxcastrhNewDbsEeRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhNewDbsErRate").Value = CDbl(.TxcastrhNewDbsErRate(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhRfuRate1").Value = CDbl(.TxcastrhRfuRate1(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhRfuRate2").Value = CDbl(.TxcastrhRfuRate2(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhRfuRate3").Value = CDbl(.TxcastrhRfuRate3(n)) * 100
                            qgDetails.Rows(n).Cells("TxcastrhRfuRate4").Value = CDbl(.TxcastrhRfuRate4(n)) * 100
                            Dim pp As Double
                            ' The raw stored value is parsed, not the scaled cell value. A value
                            ' that cannot be parsed is treated as zero and does not set bYes.
                            If Double.TryParse(.TxcastrhRfuRate1(n).ToString, pp) Then
                                If pp <> 0 Then
                                    bYes = True
                                End If
                            End If
                            If Double.TryParse(.TxcastrhRfuRate2(n).ToString, pp) Then
                                If pp <> 0 Then
                                    bYes = True
                                End If
                            End If
                            If Double.TryParse(.TxcastrhRfuRate3(n).ToString, pp) Then
                                If pp <> 0 Then
                                    bYes = True
                                End If
                            End If
                            If Double.TryParse(.TxcastrhRfuRate4(n).ToString, pp) Then
                                If pp <> 0 Then
                                    bYes = True
                                End If
                            End If

                        Next ' n 
                    End If
                End If  ' If Not .TxcastrhEeRate Is Nothing Then
            End With
            ' All four RFU columns share one flag, so they are shown or hidden together. If an
            ' exception stops the load earlier, their visibility stays as it was.
            qgDetails.Columns("TxcastrhRfuRate1").Visible = bYes
            qgDetails.Columns("TxcastrhRfuRate2").Visible = bYes
            qgDetails.Columns("TxcastrhRfuRate3").Visible = bYes
            qgDetails.Columns("TxcastrhRfuRate4").Visible = bYes
        Catch ex As Exception
            ' Rows filled before the error stay in the grid. The status bar gets the message on
            ' one line, and the message box gets it on two.
            DisplayMessage("The tax table could not be fully loaded.  " & Replace(ex.Message, vbCrLf, ".  "))
            MessageBox.Show("The tax table could not be fully loaded." & vbCrLf & ex.Message, "Load Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub ' LoadCASTRHTables()

    ''' <summary>
    ''' Writes the header fields of the current record as text into TextBox1. Errors are swallowed,
    ''' so whatever lines were built before a failure are still shown.
    ''' </summary>
    Private Sub LoadCASTRHtablesToTextBox()
        Dim sb As New Text.StringBuilder

        Try
            With TXCASTRH
                sb.AppendLine("TxcastrhEffDate     = " & FormatTELTANORDate(.TxcastrhEffDate))
                sb.AppendLine("TxcastrhDesc        = " & .TxcastrhDesc)
                sb.AppendLine("TxcastrhAuditId     = " & .TxcastrhAuditId)
                sb.AppendLine("TxcastrhAuditDate   = " & FormatTELTANORDate(.TxcastrhAuditDate))
                sb.AppendLine()
            End With
        Catch ex As Exception

        End Try
        ' This replaces any earlier TextBox1 text, including the method name the save paths write
        ' there.
        TextBox1.Text = sb.ToString
    End Sub ' LoadCASTRHtablesToTextBox()

#End Region

#Region "STANDARD CODING BEGINS HERE - ALTER WITH EXTREME CAUTION"

#Region " SetUpStatusStrips() "
    ''' <summary>
    ''' Every feature flag is True, so the manager builds the full set of strips. It starts in
    ''' DynamicChange mode and MODE_NONE. Nothing is built while the form is closing.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        Const Maintain As Boolean = True
        Const Inspect As Boolean = True
        Const PrintScreen As Boolean = True
        Const InstaPrint As Boolean = True
        Const None As Boolean = True
        Const ViewGrids As Boolean = True
        Const ViewTables As Boolean = True
        Const ViewReports As Boolean = True
        Const DoubleLines As Boolean = True

        If _FormIsClosing Then
            Return
        Else
            _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.DynamicChange, DATA_FORM_MODE.MODE_NONE)
            _SSManager.SetUpStatusStrips(Maintain, Inspect, PrintScreen, InstaPrint, None, ViewGrids, ViewTables, ViewReports, DoubleLines, TELTANORStatusStripMode.DynamicChange, DATA_FORM_MODE.MODE_NONE)

            ' The mode panel starts with the MODE_NONE text to match the initial control state,
            ' and a dirty-state panel is added to the same manager.
            _SSManager.DataAccessModePanel.Visible = True
            _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.MODE_NONE)
            AddDirtyPanel(_SSManager)
        End If ' _FormIsClosing
    End Sub ' SetUpStatusStrips()
#End Region

#Region " SetupIcons() "

    ''' <summary>
    ''' Each action's icon is used for both its toolbar button and its Options menu item, so the two
    ''' look alike. The tooltips list the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()
        If _FormIsClosing Then
            Return
        End If
        Me.Icon = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

        'Icons... General
        mnuFile_Exit.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap

        'Icons... StatusStrip 
        tsbSaveandReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        mnuOptions_SaveAndReturn.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbSaveandStay.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        mnuOptions_SaveAndStay.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap

        tsbAdd.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        mnuOptions_Add.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap

        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap
        mnuOptions_Change.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap

        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuOptions_Inspect.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap

        tsbClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        tsbInstaprint.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap
    End Sub 'SetupIcons()
#End Region

    ''' <summary>
    ''' Order matters. The mode panel is updated first, then Dirty is cleared for MODE_NONE, then
    ''' the controls are enabled for the mode. Only after that, in MODE_NONE, are the dropdown and
    ''' grid brought back in line with the current record.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)

        If _FormIsClosing Then
            Return
        End If
        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        If datamode = DATA_FORM_MODE.MODE_NONE Then
            Dirty = False
        End If

        EnableControls(datamode)

        If datamode = DATA_FORM_MODE.MODE_NONE Then
            If IsDate(TXCASTRH.TxcastrhEffDate) AndAlso Not isZeroDate(TXCASTRH.TxcastrhEffDate) Then
                ' Matches on the "date : " prefix only, so a changed description still finds the
                ' record's entry.
                If Not qddSiblings.Text.StartsWith(FormatTELTANORDate(TXCASTRH.TxcastrhEffDate) & " : ") Then
                    SelectItemByString(Me.qddSiblings, FormatTELTANORDate(TXCASTRH.TxcastrhEffDate) & " : ")
                End If

                ' The grid is reloaded only if the dropdown now shows this record. This keeps the
                ' grid from showing a record the selection does not match.
                If qddSiblings.Text.StartsWith(FormatTELTANORDate(TXCASTRH.TxcastrhEffDate) & " : ") Then
                    LoadCASTRHTables()
                End If
            Else
                ' A record with no effective date has nothing to reselect, so the form is cleared
                ' instead.
                ClearForm()
            End If ' isZeroDate
        End If

    End Sub ' SetFormMode

    ''' <summary>
    ''' Add and Change enable the same controls: editing is on, and the dropdown and Add, Change and
    ''' Delete are off. MODE_NONE inverts this, with Add, Change and Delete depending on the
    ''' _CanAdd, _CanChange and _CanDelete flags. Any other mode leaves the buttons as they were.
    ''' Exceptions are ignored.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then
            Return
        End If

        Try
            Select Case datamode
                Case DATA_FORM_MODE.MODE_ADD
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                    qtbTxcastrhDesc.Editable = True
                    qgDetails.Editable = True
                Case DATA_FORM_MODE.MODE_CHANGE
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                    qtbTxcastrhDesc.Editable = True
                    qgDetails.Editable = True

                Case DATA_FORM_MODE.MODE_NONE
                    tsbAdd.Enabled = _CanAdd
                    tsbChange.Enabled = _CanChange
                    tsbClearForm.Enabled = False
                    tsbDelete.Enabled = _CanDelete
                    tsbInspect.Enabled = False
                    tsbSaveandReturn.Enabled = False
                    tsbSaveandStay.Enabled = False
                    qddSiblings.Editable = True
                    qtbTxcastrhDesc.Editable = False
                    qgDetails.Editable = False

            End Select
            ' The menu items copy the toolbar buttons' state, so only the Select Case needs
            ' editing when a mode's rules change.
            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled

        Catch ex As Exception
            ' DoNothing
        End Try

    End Sub ' EnableControls(ByVal datamode As DATA_FORM_MODE)

    ''' <summary>
    ''' Keeps the current record's effective date on screen when it is not zero, and clears the date
    ''' otherwise. The description is emptied, and the grid is reset to _ROWCOUNT numbered blank
    ''' rows.
    ''' </summary>
    Private Sub ClearForm()
        qtbTxcastrhDesc.Clear()
        If isZeroDate(TXCASTRH.TxcastrhEffDate) Then
            qdpTxcastrhEffDate.ClearDate()
            qlTxcastrhEffDate.Text = ""
        Else
            qdpTxcastrhEffDate.Value = TXCASTRH.TxcastrhEffDate
            qlTxcastrhEffDate.Text = FormatTELTANORDate(TXCASTRH.TxcastrhEffDate)
        End If
        qgDetails.Rows.Clear()
        qgDetails.AddRow(_ROWCOUNT)
        AddRowNumbers()
    End Sub ' Clear Form() 


#End Region ' STANDARD CODING ENDS HERE - ALTER WITH EXTREME CAUTION

End Class
