' Moves one FICA tax table, a TXFICA record keyed by effective date, between the server calls and
' the form's controls, and sets toolbar, menu and field states for each data mode. A record comes
' back from CallForFICATable and is assigned to txfica, whose setter loads it into the masked
' boxes as percentages. On save, FillFICATable reads the boxes back as fractions and
' CallForFICATable_UpdateAdd sends the record. These methods share txfica, _SaveSuceeded, the
' _CanAdd, _CanChange and _CanDelete flags, and _SSManager. SetSecurity and SetUpStatusStrips have
' to run before SetFormMode, which reads those flags through EnableControls and writes to the
' status strip.
Imports System.Text
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmTT03MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Setting this property also refreshes the screen. A record whose effective date is a real,
    ''' non-zero date is loaded into the controls by LoadFICATables; anything else wipes the fields
    ''' through ClearForm. Callers load a record just by assigning it, as GetFICATables and both
    ''' save paths do, and ClearForm and SetFormMode read the date back from here.
    ''' </summary>
    Private Property txfica As Databases.PERPAY.TXFICA
        Get
            Return _txfica
        End Get
        Set(Value As Databases.PERPAY.TXFICA)
            _txfica = Value
            If IsDate(_txfica.TxficaEffDate) AndAlso Not isZeroDate(_txfica.TxficaEffDate) Then
                LoadFICATables()
            Else
                ClearForm()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fetches the table for the date in the picker and shows it. With no date, or the zero date,
    ''' the method returns quietly and the current record and fields stay as they were. The date is
    ''' sent as a CCYYMMDD string together with UserDiNo and UserYear.
    ''' </summary>
    Private Sub GetFICATables()
        Dim MyTT03Record As Databases.PERPAY.TXFICA
        Dim StrDate As String
        Dim odt As Date = qdpTxficaEffDate.DateOnScreen
        If IsDate(odt) AndAlso Not isZeroDate(odt) Then
            StrDate = getCCYYMMDDStringFromDate(odt)
        Else
            Exit Sub
        End If
        ' When the assignment below loads a dated record, LoadFICAtablesToTextBox replaces this
        ' label with a dump of the fields.
        TextBox1.Text = "GetFICATables()"

        ' The flag is raised only while the fetched record is assigned and shown, then lowered
        ' again.
        _GettingTT03Tables = True

        MyTT03Record = CallForFICATable(UserDiNo, UserYear, StrDate)

        ' The record is assigned without a check. One with a zero effective date, which
        ' DoesTT03Exist also treats as not found, goes to ClearForm instead of being loaded.
        txfica = MyTT03Record


        _GettingTT03Tables = False
    End Sub

    ''' <summary>
    ''' Saves the on-screen values over the table for the picker's date. _SaveSuceeded is cleared
    ''' first, so every early exit leaves it False: no date, failed validation, or a failed or
    ''' unrecognised save result. Only the "03" result sets it True.
    ''' </summary>
    Private Sub UpdateFICATable()
        ' The record is built from the controls before any check, so the boxes are read even when
        ' the method then exits for a missing date.
        Dim MyTT03Record As Databases.PERPAY.TXFICA = FillFICATable()
        Dim StrDate As String
        Dim msg As String = ""
        Dim odt As Date = qdpTxficaEffDate.DateOnScreen
        _SaveSuceeded = False
        If IsDate(odt) AndAlso Not isZeroDate(odt) Then
            StrDate = getCCYYMMDDStringFromDate(odt)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Now we need to verify that the numbers entered are logical.
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg, "Validation failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The status line gets the validation text on one line, with each line break turned
            ' into ".  ", so "A" + vbCrLf + "B" shows as "A.  B".
            DisplayMessage(Replace(msg, vbCrLf, ".  "))
            Exit Sub
        End If
        TextBox1.Text = "UpdateFICATable()"
        ' The last two arguments are False, True here and True, False in AddFICATable. Only the
        ' results "03" and "04" are handled; any other result leaves the screen untouched and
        ' _SaveSuceeded False.
        Select Case CallForFICATable_UpdateAdd(UserDiNo, UserYear, StrDate, MyTT03Record, False, True)
            Case "03"
                DisplayMessage("Save Succeeded!")
                MessageBox.Show("Save Succeeded!", "UpdateFICATable")
                ' Only a successful save reloads the screen from the record just sent. What shows
                ' afterwards is the typed values after the percent to fraction round trip.
                txfica = MyTT03Record
                _SaveSuceeded = True
            Case "04"
                ' _LastErrorInfo is filled outside these methods. Its line breaks are removed for
                ' the status line but kept in the message box.
                DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
                MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _SaveSuceeded = False
        End Select
    End Sub

    ''' <summary>
    ''' Adds a new table for the picker's date. Unlike the update path, it refuses a date that
    ''' already has a table, checked through DoesTT03Exist before validation, so a duplicate
    ''' effective date is never sent.
    ''' </summary>
    Private Sub AddFICATable()
        Dim MyTT03Record As Databases.PERPAY.TXFICA = FillFICATable()
        Dim StrDate As String
        Dim msg As String
        ' The date comes from the record, which FillFICATable filled from the same picker.
        Dim odt As Date = MyTT03Record.TxficaEffDate
        _SaveSuceeded = False
        If IsDate(odt) AndAlso Not isZeroDate(odt) Then
            StrDate = getCCYYMMDDStringFromDate(odt)
        Else
            MessageBox.Show("Please enter an effective date.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' This is its own server lookup, made before the entered numbers are validated.
        If DoesTT03Exist(odt) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Now we need to verify that the numbers entered are logical.
        If Not VerifyTaxTable(msg) Then
            MessageBox.Show(msg)
            DisplayMessage(Replace(msg, vbCrLf, ".  "))
            Exit Sub
        End If
        TextBox1.Text = "AddFICATable()"
        Select Case CallForFICATable_UpdateAdd(UserDiNo, UserYear, StrDate, MyTT03Record, True, False)
            Case "03"
                DisplayMessage("Add Succeeded!")
                MessageBox.Show("Add Succeeded!")
                _SaveSuceeded = True

                ' After a successful add, the form returns to inspect mode. The new table is then
                ' added to the sibling list, selected, loaded and reported to the main form, in
                ' that order.
                Mode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                ' The list text has the "formatted date : comment" shape that SetFormMode matches
                ' by its date prefix. A comment "  New rates " is trimmed to "New rates".
                Dim listtext As String = FormatTELTANORDate(MyTT03Record.TxficaEffDate) & " : " &
                                         MyTT03Record.TxficaComment.Trim
                Dim anitem As New TELTANORListItem(listtext)
                qddSiblings.AddItem(anitem)
                SetSiblingsLabel() 'Update the label in the viewbox.
                SelectItemByString(qddSiblings, listtext, True, True, -1)
                txfica = MyTT03Record
                ' The main form is told of the addition through the master file key and the
                ' formatted effective date.
                EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(MyTT03Record.TxficaEffDate), 0)

            Case "04"
                DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
                MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _SaveSuceeded = False

        End Select

    End Sub

    ''' <summary>
    ''' Copies txfica into the controls. Rates are stored as fractions and shown as percentages, so
    ''' each is multiplied by 100; a stored 0.0145 appears with the value 1.45. Gross maximums and
    ''' the Plus Medicare base are shown unscaled. Any exception stops the load where it happened,
    ''' and later controls keep their previous contents.
    ''' </summary>
    Private Sub LoadFICATables()
        Try
            LoadFICAtablesToTextBox()
            With txfica
                qtbTxficaComment.Text = .TxficaComment
                qdpTxficaEffDate.Value = .TxficaEffDate

                qlTxficaEffDate.Text = FormatTELTANORDate(.TxficaEffDate)

                qmbTxficaMediRateEe.ClipText = (CDec(.TxficaMediRateEe) * 100).ToString
                qmbTxficaMediRateEr.ClipText = (CDec(.TxficaMediRateEr) * 100).ToString

                qmbTxficaMediGrossMax.ClipText = .TxficaMediGrossMax.ToString
                ' A zero BO rate is shown as an empty box instead of 0; the Plus Medicare and
                ' OASDI BO rates below do the same. FillFICATable reads an empty box as 0, so the
                ' rate saves back as zero.
                If CDec(.TxficaMediRateBo) = 0D Then
                    qmbTxficaMediRateBo.ClipText = ""
                Else
                    qmbTxficaMediRateBo.ClipText = (CDec(.TxficaMediRateBo) * 100).ToString
                End If

                'Medicare rates
                qmbTxficaPlusMediRateEE.ClipText = (CDec(.TxficaPlusMediRateEe) * 100).ToString
                qmbTxficaPlusMediRateER.ClipText = (CDec(.TxficaPlusMediRateEr) * 100).ToString

                qmbTxficaPlusMediBase.ClipText = .TxficaPlusMediBase.ToString
                If CDec(.TxficaPlusMediRateBo) = 0D Then
                    qmbTxficaPlusMediRateBO.ClipText = ""
                Else
                    qmbTxficaPlusMediRateBO.ClipText = (CDec(.TxficaPlusMediRateBo) * 100).ToString
                End If

                'Social Security Rates.
                qmbTxficaOasdiRateEe.ClipText = (CDec(.TxficaOasdiRateEe) * 100).ToString
                qmbTxficaOasdiRateEr.ClipText = (CDec(.TxficaOasdiRateEr) * 100).ToString

                qmbTxficaOasdiGrossMax.ClipText = .TxficaOasdiGrossMax.ToString
                If CDec(.TxficaOasdiRateBo) = 0D Then
                    qmbTxficaOasdiRateBo.ClipText = ""
                Else
                    qmbTxficaOasdiRateBo.ClipText = (CDec(.TxficaOasdiRateBo) * 100).ToString
                End If

            End With
        Catch ex As Exception
            'We can handle it without a problem. This is just if we get a bad record in.
        End Try
    End Sub

    ''' <summary>
    ''' Writes every stored field, unscaled, into TextBox1 one per line. The raw fractions (0.062
    ''' rather than 6.2) can then be compared with the percentages in the masked boxes.
    ''' </summary>
    Private Sub LoadFICAtablesToTextBox()
        'VelriLia - frmTT03MF.vb
        Dim sb As New StringBuilder()
        sb.AppendLine("TxficaAuditDate = " & FormatTELTANORDate(txfica.TxficaAuditDate))
        sb.AppendLine("TxficaAuditId = " & txfica.TxficaAuditId)
        sb.AppendLine("TxficaComment = " & txfica.TxficaComment)
        sb.AppendLine("TxficaEffDate = " & FormatTELTANORDate(txfica.TxficaEffDate))
        sb.AppendLine("TxficaMediGrossMax = " & txfica.TxficaMediGrossMax.ToString)
        sb.AppendLine("TxficaMediRateBo = " & txfica.TxficaMediRateBo.ToString)
        sb.AppendLine("TxficaMediRateEe = " & txfica.TxficaMediRateEe.ToString)
        sb.AppendLine("TxficaMediRateEr = " & txfica.TxficaMediRateEr.ToString)
        sb.AppendLine("TxficaPlusMediBase = " & txfica.TxficaPlusMediBase.ToString)
        sb.AppendLine("TxficaPlusMediRateBO = " & txfica.TxficaPlusMediRateBo.ToString)
        sb.AppendLine("TxficaPlusMediRateEE = " & txfica.TxficaPlusMediRateEe.ToString)
        sb.AppendLine("TxficaPlusMediRateER = " & txfica.TxficaPlusMediRateEr.ToString)
        sb.AppendLine("TxficaOasdiGrossMax = " & txfica.TxficaOasdiGrossMax.ToString)
        sb.AppendLine("TxficaOasdiRateBo = " & txfica.TxficaOasdiRateBo.ToString)
        sb.AppendLine("TxficaOasdiRateEe = " & txfica.TxficaOasdiRateEe.ToString)
        sb.AppendLine("TxficaOasdiRateEr = " & txfica.TxficaOasdiRateEr.ToString)
        TextBox1.Text = sb.ToString
    End Sub

    ''' <summary>
    ''' Creates the status strip manager in inspect mode and shows the mode panel. SetFormMode
    ''' writes to _SSManager.DataAccessModePanel outside any error handler, so this has to run
    ''' before the first SetFormMode call.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        If _FormIsClosing Then
            Exit Sub
        End If
        _SSManager = New TELTANORStatusStripManager(Me, TELTANOREnumerations.TELTANORStatusStripMode.DataForm,
                                               TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True,
                                     TELTANOREnumerations.TELTANORStatusStripMode.DataForm,
                                     TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE)

        AddDirtyPanel(_SSManager)
    End Sub

    ''' <summary>
    ''' Sets the form icon, and gives each toolbar button and its matching Options menu item the
    ''' same image.
    ''' </summary>
    Private Sub SetupIcons()
        If _FormIsClosing Then
            Exit Sub
        End If

        Icon = GetTELTANORIcon("icoQSSPERSONNEL24")

        mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap

        tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
        mnuOptions_SaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbSaveandStay.Image = GetTELTANORIcon("icoFLOPPY24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
        mnuOptions_SaveAndStay.Image = GetTELTANORIcon("icoFLOPPY24").ToBitmap

        tsbAdd.Image = GetTELTANORIcon("icoCREATE24").ToBitmap
        tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
        mnuOptions_Add.Image = GetTELTANORIcon("icoCREATE24").ToBitmap

        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap

        tsbChange.ToolTipText = "Change [Ctrl+F9]"
        tsbChange.Image = GetTELTANORIcon("icoUP24").ToBitmap
        mnuOptions_Change.Image = GetTELTANORIcon("icoUP24").ToBitmap

        tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        tsbInspect.Image = GetTELTANORIcon("icoSEARCH224").ToBitmap
        mnuOptions_Inspect.Image = GetTELTANORIcon("icoSEARCH224").ToBitmap

        tsbClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap

        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        tsbInstaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap

    End Sub

    ''' <summary>
    ''' Switches the form to datamode. It updates the status panel and sets button and field states.
    ''' In inspect mode it also clears the dirty flag and brings the sibling list and the fields
    ''' back in line with txfica.
    ''' </summary>
    Private Sub SetFormMode(datamode As TELTANOREnumerations.DATA_FORM_MODE)
        If _FormIsClosing Then
            Exit Sub
        End If

        _SSManager.DataAccessModePanel.Text = ModeString(datamode)

        If datamode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            Dirty = False
        End If
        EnableControls(datamode)

        If datamode = TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE Then
            If IsDate(txfica.TxficaEffDate) AndAlso Not isZeroDate(txfica.TxficaEffDate) Then
                ' Sibling entries read "formatted date : comment", so only the date prefix is
                ' compared. The list is searched only when the current selection is for a
                ' different date.
                If qddSiblings.Text.StartsWith(FormatTELTANORDate(txfica.TxficaEffDate) & " : ") = False Then
                    SelectItemByString(qddSiblings, FormatTELTANORDate(txfica.TxficaEffDate) & " : ", True, True, -1)
                End If
                ' The fields are reloaded only when the selection now matches. If no entry has
                ' that date, the controls keep whatever they showed, including values typed in
                ' change or add mode.
                If qddSiblings.Text.StartsWith(FormatTELTANORDate(txfica.TxficaEffDate) & " : ") Then
                    LoadFICATables()
                End If
            Else
                ClearForm()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets toolbar buttons, the mirrored menu items and field editability for datamode. Fields are
    ''' editable in every mode except inspect, delete mode included. In inspect mode, Add, Change
    ''' and Delete follow the flags set by SetSecurity.
    ''' </summary>
    Private Sub EnableControls(datamode As TELTANOREnumerations.DATA_FORM_MODE)
        If _FormIsClosing Then
            Exit Sub
        End If
        Dim editstate As Boolean
        Try
            Select Case datamode
                ' Delete, change and add mode set the toolbar the same way. Any other mode leaves
                ' the buttons as they were.
                Case TELTANOREnumerations.DATA_FORM_MODE.DELETE_MODE
                    With Me
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = True
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = True
                        tsbSaveandStay.Enabled = True
                        qddSiblings.Editable = False
                    End With

                Case TELTANOREnumerations.DATA_FORM_MODE.CHANGE_MODE, TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
                    With Me
                        tsbAdd.Enabled = False
                        tsbChange.Enabled = False
                        tsbClearForm.Enabled = True
                        tsbDelete.Enabled = False
                        tsbInspect.Enabled = True
                        tsbSaveandReturn.Enabled = True
                        tsbSaveandStay.Enabled = True
                        qddSiblings.Editable = False
                    End With

                Case TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
                    With Me
                        tsbAdd.Enabled = _CanAdd
                        tsbChange.Enabled = _CanChange
                        tsbClearForm.Enabled = False
                        tsbDelete.Enabled = _CanDelete
                        tsbInspect.Enabled = False
                        tsbSaveandReturn.Enabled = False
                        tsbSaveandStay.Enabled = False
                        qddSiblings.Editable = True
                    End With
            End Select
            ' The menu items copy the buttons after the Select. For a mode not listed above, they
            ' mirror whatever the buttons already showed.
            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled

            editstate = datamode <> TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE

            qtbTxficaComment.Editable = editstate

            qmbTxficaMediGrossMax.Editable = editstate
            qmbTxficaMediRateBo.Editable = editstate
            qmbTxficaMediRateEe.Editable = editstate
            qmbTxficaMediRateEr.Editable = editstate

            qmbTxficaPlusMediBase.Editable = editstate
            qmbTxficaPlusMediRateBO.Editable = editstate
            qmbTxficaPlusMediRateEE.Editable = editstate
            qmbTxficaPlusMediRateER.Editable = editstate

            qmbTxficaOasdiGrossMax.Editable = editstate
            qmbTxficaOasdiRateBo.Editable = editstate
            qmbTxficaOasdiRateEe.Editable = editstate
            qmbTxficaOasdiRateEr.Editable = editstate
        Catch ex As Exception
            'Big D so we know that we haven't initialized yet.
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the comment and sets every amount and rate to "0", including the BO rates that
    ''' LoadFICATables would show as empty. The effective date is kept if txfica has a non-zero one
    ''' and cleared otherwise.
    ''' </summary>
    Private Sub ClearForm()
        qtbTxficaComment.Text = ""
        If isZeroDate(txfica.TxficaEffDate) Then
            qdpTxficaEffDate.ClearDate()
            qlTxficaEffDate.Text = ""
        Else
            qdpTxficaEffDate.Value = txfica.TxficaEffDate
            qlTxficaEffDate.Text = FormatTELTANORDate(txfica.TxficaEffDate)
        End If

        qmbTxficaMediGrossMax.ClipText = "0"
        qmbTxficaMediRateBo.ClipText = "0"
        qmbTxficaMediRateEe.ClipText = "0"
        qmbTxficaMediRateEr.ClipText = "0"

        'Medicare rates
        qmbTxficaPlusMediBase.ClipText = "0"
        qmbTxficaPlusMediRateBO.ClipText = "0"
        qmbTxficaPlusMediRateEE.ClipText = "0"
        qmbTxficaPlusMediRateER.ClipText = "0"

        'Social Security Rates.
        qmbTxficaOasdiGrossMax.ClipText = "0"
        qmbTxficaOasdiRateBo.ClipText = "0"
        qmbTxficaOasdiRateEe.ClipText = "0"
        qmbTxficaOasdiRateEr.ClipText = "0"

    End Sub


    ''' <summary>
    ''' Builds a record from the controls, the reverse of LoadFICATables. Each box is prefixed with
    ''' "0" so an empty box converts to 0: "" becomes "0", and "6.2" becomes "06.2". Rates are
    ''' divided by 100 back to fractions, so 6.2 gives 0.062. Gross maximums and the base are
    ''' converted to Double without scaling. The audit id is sent empty and the audit date is left
    ''' unset.
    ''' </summary>
    Private Function FillFICATable() As Databases.PERPAY.TXFICA
        Return New Databases.PERPAY.TXFICA With
            {
                .TxficaAuditId = "",
                .TxficaComment = Me.qtbTxficaComment.Text,
                .TxficaEffDate = qdpTxficaEffDate.DateOnScreen,
                .TxficaMediGrossMax = CDbl(CDec("0" & Me.qmbTxficaMediGrossMax.Text)),
                .TxficaMediRateBo = CDec("0" & Me.qmbTxficaMediRateBo.Text) / 100,
                .TxficaMediRateEe = CDec("0" & Me.qmbTxficaMediRateEe.Text) / 100,
                .TxficaMediRateEr = CDec("0" & Me.qmbTxficaMediRateEr.Text) / 100,
                .TxficaPlusMediBase = CDbl(CDec("0" & Me.qmbTxficaPlusMediBase.Text)),
                .TxficaPlusMediRateBo = CDec("0" & Me.qmbTxficaPlusMediRateBO.Text) / 100,
                .TxficaPlusMediRateEe = CDec("0" & Me.qmbTxficaPlusMediRateEE.Text) / 100,
                .TxficaPlusMediRateEr = CDec("0" & Me.qmbTxficaPlusMediRateER.Text) / 100,
                .TxficaOasdiGrossMax = CDbl(CDec("0" & Me.qmbTxficaOasdiGrossMax.Text)),
                .TxficaOasdiRateBo = CDec("0" & Me.qmbTxficaOasdiRateBo.Text) / 100,
                .TxficaOasdiRateEe = CDec("0" & Me.qmbTxficaOasdiRateEe.Text) / 100,
                .TxficaOasdiRateEr = CDec("0" & Me.qmbTxficaOasdiRateEr.Text) / 100
                }

    End Function

    ''' <summary>
    ''' Retrieve the user's security clearance levels for this form
    ''' </summary>
    ''' <remarks>Retrieves user's security clearance and sets the 
    ''' toolstrip buttons' enabled values according to 
    ''' security level.</remarks>
    Private Sub SetSecurity()
        ' Each right is granted when the matching main-form menu item is enabled or the main
        ' form's hidden panel is visible. EnableControls reuses these flags whenever inspect mode
        ' is set.
        _CanChange = EntryPoint._mainForm.tsmChange.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanAdd = EntryPoint._mainForm.tsmAddNewDownloadDefinition.Enabled Or EntryPoint._mainForm.pnlHidden.Visible
        _CanDelete = EntryPoint._mainForm.tsmDelete.Enabled Or EntryPoint._mainForm.pnlHidden.Visible

        tsbChange.Enabled = _CanChange
        tsbAdd.Enabled = _CanAdd
        tsbDelete.Enabled = _CanDelete
    End Sub
    ''' <summary>
    ''' Look for a TT03 with the supplied effective date
    ''' </summary>
    ''' <param name="EffDate"></param>
    ''' <returns>True if a TT03 with that effective date already exists</returns>
    ''' <remarks></remarks>
    Private Function DoesTT03Exist(ByVal EffDate As Date) As Boolean
        ' Looks up the date through the same call as GetFICATables. A table counts as found only
        ' when the returned record has a non-zero effective date, so a lookup with no match has to
        ' come back with the zero date to count as absent.
        Dim tt03 = CallForFICATable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))
        If Not isZeroDate(tt03.TxficaEffDate) Then
            'We found an existing tt03 with that effective date.
            Return True
        End If
        Return False
    End Function

End Class
