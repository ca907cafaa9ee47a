' Shows, adds and updates one PERPAY.TXCASTRS tax table record, chosen by the effective date in
' qdpTxcastrsEffDate, and switches the screen between blank, change and inspect modes. Records
' reach the screen through the txcastrs property setter, which fills the controls from a record
' with a usable effective date and clears them otherwise. Both saves follow the same order: check
' the date, run VerifyTaxTable, take the record from FillCASTRSTable, then call GlobalServerCalls,
' where a result of "03" means success and "04" means failure. SetFormMode keeps the toolbar,
' menus and field enablement in step with the mode. In blank mode it reselects and reloads the
' record through qddSiblings.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports System.Text
Imports TELTANORSystem.Databases

Partial Public Class frmTT09MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Controls"

#End Region

#Region "Variables"

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class subscribe to this form's events. The field is
    ''' Nothing until something assigns it.
    ''' </summary>
    Private WithEvents _frmAddTT09 As frmAddTT09
    Private WithEvents _frmDeleteCASTRSTable As frmDeleteTT09

#End Region

#Region "Interface"

    ''' <summary>
    ''' The setter does nothing while _MySetup is true, so changes made during setup leave the
    ''' record clean. Otherwise it writes "*" or an empty string to the "DirtyPanel" status item.
    ''' SetUpStatusStrips adds that item through AddDirtyPanel, and the setter skips the status
    ''' strip while _SSManager is still Nothing.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(value As Boolean)
            If Not _MySetup Then
                _Dirty = value
                If _SSManager IsNot Nothing Then
                    If _Dirty = True Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' When the stored title is Nothing or only whitespace, the getter stores _MyDefaultTitle in
    ''' its place, so later reads also return the default. Only the setter copies the title into the
    ''' window caption.
    ''' </summary>
    Public Property Title() As String
        Get
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If

            Return _MyTitle
        End Get
        Set(value As String)
            _MyTitle = value
            Me.Text = _MyTitle
        End Set
    End Property

#End Region

#Region "Sub Procedures and Functions"

    ''' <summary>
    ''' The setter is the reload point for the screen. A record whose effective date is valid and
    ''' not zero is loaded into the controls. Any other record clears them, although ClearForm still
    ''' reads the date from the record just stored.
    ''' </summary>
    Private Property txcastrs() As PERPAY.TXCASTRS
        Get
            Return _txcastrs
        End Get
        Set(value As PERPAY.TXCASTRS)
            _txcastrs = value
            If Not IsDate(_txcastrs.TxcastrsEffDate) OrElse isZeroDate(_txcastrs.TxcastrsEffDate) Then
                ClearForm()
            Else
                LoadCASTRSTables()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get TXCASTRS data from the server by calling to it.
    ''' </summary>
    Private Sub GetCASTRSTables()
        ' Returns silently when the picker holds no usable date. The date then goes to the server
        ' as the string that getCCYYMMDDStringFromDate produces.
        Dim effectivedate As String
        Dim myEffDate As Date
        Dim castrs As PERPAY.TXCASTRS
        myEffDate = qdpTxcastrsEffDate.DateOnScreen
        If IsDate(myEffDate) AndAlso Not isZeroDate(myEffDate) Then
            effectivedate = getCCYYMMDDStringFromDate(myEffDate)
        Else
            Return
        End If
        TextBox1.Text = "GetCASTRSTables()"
        ' _GettingTT09Tables stays true from the server call until after the property assignment,
        ' including the reload the assignment triggers.
        _GettingTT09Tables = True


        castrs = GlobalServerCalls.CallForTXCASTRSTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, effectivedate)
        ' Assigning through Me.txcastrs rather than the field runs the setter, which either
        ' refills or clears the screen.
        Me.txcastrs = castrs
        _GettingTT09Tables = False

    End Sub

    ''' <summary>
    ''' Updates the record for the on-screen date. It passes False, True as the last two arguments,
    ''' where AddCASTRSTable passes True, False.
    ''' </summary>
    Private Sub UpdateCASTRSTable()
        Dim effectivedate As String
        Dim myEffDate As Date
        myEffDate = qdpTxcastrsEffDate.DateOnScreen
        If IsDate(myEffDate) AndAlso Not isZeroDate(myEffDate) Then
            effectivedate = getCCYYMMDDStringFromDate(myEffDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return
        End If
        Dim strError As String = ""
        ' VerifyTaxTable fills strError. The message box shows it with its line breaks, and the
        ' status message replaces each CRLF with ".  " so it fits on one line.
        If Not VerifyTaxTable(strError) Then
            MessageBox.Show(strError, "Save - Verify failed")
            DisplayMessage(Replace(strError, vbCrLf, ".  "))
            Return
        End If
        TextBox1.Text = "UpdateCASTRSTable()"
        Dim castrs As PERPAY.TXCASTRS = FillCASTRSTable()
        Dim result As String = GlobalServerCalls.CallForTXCASTRSTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, effectivedate, castrs, False, True)
        ' Only "03" and "04" change _SaveSuceeded and show a message. Any other result leaves the
        ' flag as it was and shows nothing.
        If result = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateCASTRSTable")
            _SaveSuceeded = True
        ElseIf result = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
        ' Going through the property reloads the screen from the record just submitted, unless
        ' the server returned the failure code.
        If result <> "04" Then txcastrs = castrs
    End Sub

    ''' <summary>
    ''' Adds a new record for the on-screen date, then puts it in the sibling list and selects it.
    ''' </summary>
    Private Sub AddCASTRSTable()
        Dim effectivedate As String
        Dim myEffDate As Date
        myEffDate = qdpTxcastrsEffDate.DateOnScreen
        If IsDate(myEffDate) AndAlso Not isZeroDate(myEffDate) Then
            effectivedate = getCCYYMMDDStringFromDate(myEffDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return
        End If

        ' This duplicate check runs before verification, so an existing date is reported before
        ' any field errors are.
        If DoesTT09Exist(myEffDate) Then
            MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim strError As String = ""
        If Not VerifyTaxTable(strError) Then
            MessageBox.Show(strError)
            DisplayMessage(Replace(strError, vbCrLf, ".  "))
            Return
        End If
        TextBox1.Text = "AddCASTRSTable()"

        Dim castrs As PERPAY.TXCASTRS = FillCASTRSTable()
        Dim result As String = GlobalServerCalls.CallForTXCASTRSTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, effectivedate, castrs, True, False)

        If result = "03" Then
            DisplayMessage("Add Succeeded!")
            MessageBox.Show("Add Succeeded!")
            _SaveSuceeded = True
            ' Writing the backing field rather than the property skips the setter's immediate
            ' reload.
            _txcastrs = castrs ' Needed for the clear form call.
            Mode = DATA_FORM_MODE.BLANK_SCREEN
            Dim newListItem As String
            ' The list text is the formatted date, " : ", then the trimmed comment. SetFormMode
            ' finds the record by the prefix "date : ", so these two formats must stay in step.
            newListItem = FormatTELTANORDate(castrs.TxcastrsEffDate) & " : " & castrs.TxcastrsComment.Trim
            Dim itemToBeAdded As New TELTANORListItem(newListItem)
            qddSiblings.AddItem(itemToBeAdded)
            SetSiblingsLabel()
            ' Selecting the new item before LoadRecord makes the load act on the record just
            ' added.
            SelectItemByString(qddSiblings, newListItem, True, True, -1)
            LoadRecord()

            ' Tells the main form that a record was added under this master file's key, identified
            ' by its formatted effective date.
            EntryPoint._mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(castrs.TxcastrsEffDate), 0)
        ElseIf result = "04" Then
            DisplayMessage(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
            MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the Tax Table data.
    ''' </summary>
    Private Sub LoadCASTRSTables()
        ' Rates are stored as fractions and shown as percentages, so a stored 0.0725 shows as
        ' 7.25. The two max amounts are shown unscaled. An exception partway through leaves the
        ' remaining controls as they were, because the Catch block is empty.
        Try
            LoadCASTRStablesToTextBox()
            Dim castrs As PERPAY.TXCASTRS
            castrs = txcastrs
            Me.qtbTxcastrsComment.Text = castrs.TxcastrsComment
            qdpTxcastrsEffDate.Value = castrs.TxcastrsEffDate
            qlTxcastrsEffDate.Text = FormatTELTANORDate(castrs.TxcastrsEffDate)
            ' CDec means a rate that cannot convert to Decimal throws, and that stops the fill at
            ' that field.
            qmbTxcastrsEeRate.ClipText = (CDec(castrs.TxcastrsEeRate) * 100).ToString()
            qmbTxcastrsErRate.ClipText = (CDec(castrs.TxcastrsErRate) * 100).ToString()
            qmbTxcastrsRwRate.ClipText = (CDec(castrs.TxcastrsRwRate) * 100).ToString()
            qmbTxcastrsEORate.ClipText = (CDec(castrs.TxcastrsEoRate) * 100).ToString()
            qmbTxcastrsDBSEERate.ClipText = (CDec(castrs.TxcastrsDbsEeRate) * 100).ToString()
            qmbTxcastrsDBSERRate.ClipText = (CDec(castrs.TxcastrsDbsErRate) * 100).ToString()

            qmbTxcastrsNEWEeRate.ClipText = (CDec(castrs.TxcastrsNewEeRate) * 100).ToString()
            qmbTxcastrsNEWErRate.ClipText = (CDec(castrs.TxcastrsNewErRate) * 100).ToString()
            qmbTxcastrsNEWRwRate.ClipText = (CDec(castrs.TxcastrsNewRwRate) * 100).ToString()
            qmbTxcastrsNEWEORate.ClipText = (CDec(castrs.TxcastrsNewEoRate) * 100).ToString()
            qmbTxcastrsNewEeMax.ClipText = castrs.TxcastrsNewEeMax.ToString()
            qmbTxcastrsNewErMax.ClipText = castrs.TxcastrsNewErMax.ToString()
            qmbTxcastrsNEWDBSEERate.ClipText = (CDec(castrs.TxcastrsNewDbsEeRate) * 100).ToString()
            qmbTxcastrsNEWDBSERRate.ClipText = (CDec(castrs.TxcastrsNewDbsErRate) * 100).ToString()

            castrs = Nothing

        Catch ex As Exception
        End Try


    End Sub


    ''' <summary>
    ''' Writes a text dump of the current record into TextBox1. The assignment comes after the Try
    ''' block, so if a read fails, the lines appended before it still appear.
    ''' </summary>
    Private Sub LoadCASTRStablesToTextBox()
        Dim sb As New StringBuilder
        Try
            sb.AppendLine("TxcastrsAuditDate   = " & FormatTELTANORDate(txcastrs.TxcastrsAuditDate))
            sb.AppendLine("TxcastrsAuditId     = " & txcastrs.TxcastrsAuditId)
            sb.AppendLine("TxcastrsComment     = " & txcastrs.TxcastrsComment)
            sb.AppendLine("TxcastrsEffDate     = " & FormatTELTANORDate(txcastrs.TxcastrsEffDate))
            sb.AppendLine("")

            sb.AppendLine("TxcastrsEeRate      = " & txcastrs.TxcastrsEeRate.ToString)
            sb.AppendLine("TxcastrsErRate      = " & txcastrs.TxcastrsErRate.ToString)
            sb.AppendLine("TxcastrsRwRate      = " & txcastrs.TxcastrsRwRate.ToString)
            sb.AppendLine("TxcastrsEoRate      = " & txcastrs.TxcastrsEoRate.ToString)
            sb.AppendLine("")
            ' TxcastrsVersionFlag can be Nothing, and calling ToString on it would throw. The
            ' check keeps the lines after it in the dump.
            If Not txcastrs.TxcastrsVersionFlag Is Nothing Then
                sb.AppendLine("TxcastrsVersionFlag = " & txcastrs.TxcastrsVersionFlag.ToString)
            End If
            sb.AppendLine("TxcastrsNewEeRate   = " & txcastrs.TxcastrsNewEeRate.ToString)
            sb.AppendLine("TxcastrsNewEeMax    = " & txcastrs.TxcastrsNewEeMax.ToString)
            sb.AppendLine("TxcastrsNewErRate   = " & txcastrs.TxcastrsNewErRate.ToString)
            sb.AppendLine("TxcastrsNewErMax    = " & txcastrs.TxcastrsNewErMax.ToString)
            sb.AppendLine("TxcastrsNewRwRate   = " & txcastrs.TxcastrsNewRwRate.ToString)
            sb.AppendLine("TxcastrsNewEoRate   = " & txcastrs.TxcastrsNewEoRate.ToString)
        Catch ex As Exception
        End Try

        Me.TextBox1.Text = sb.ToString
    End Sub

    ''' <summary>
    ''' Creates a new status strip manager in single-record, blank-screen mode on each call. This
    ''' must run before Dirty or SetFormMode writes to the panels.
    ''' </summary>
    Private Sub SetUpStatusStrips()

        If _FormIsClosing Then
            Exit Sub
        End If

        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.SingleRecord, DATA_FORM_MODE.BLANK_SCREEN)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.SingleRecord, DATA_FORM_MODE.BLANK_SCREEN)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.BLANK_SCREEN)
        AddDirtyPanel(_SSManager)

    End Sub

    ''' <summary>
    ''' Each toolbar button and its matching Options menu item get the same icon. The tooltips show
    ''' the shortcut keys.
    ''' </summary>
    Private Sub SetupIcons()

        If _FormIsClosing Then
            Exit Sub
        End If

        Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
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
    ''' The order matters. The mode panel updates first, then a blank screen clears Dirty, then the
    ''' controls are enabled. Only after that does blank mode reload the screen.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub

        _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        If datamode = DATA_FORM_MODE.BLANK_SCREEN Then Dirty = False
        EnableControls(datamode)
        If datamode = DATA_FORM_MODE.BLANK_SCREEN Then
            ' With a usable date, for example one formatted as 03/01/2024, the list is searched
            ' for "03/01/2024 : ". The record reloads only if that search leaves a matching
            ' selection. If nothing matches, the screen is neither reloaded nor cleared.
            If IsDate(txcastrs.TxcastrsEffDate) AndAlso Not isZeroDate(txcastrs.TxcastrsEffDate) Then
                If Not Me.qddSiblings.Text.StartsWith(FormatTELTANORDate(txcastrs.TxcastrsEffDate) & " : ") Then
                    SelectItemByString(qddSiblings, FormatTELTANORDate(txcastrs.TxcastrsEffDate) & " : ", True, True, -1)
                End If
                If Me.qddSiblings.Text.StartsWith(FormatTELTANORDate(txcastrs.TxcastrsEffDate) & " : ") Then
                    LoadCASTRSTables()
                End If
            Else
                ClearForm()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Change mode and inspect mode enable the same toolbar buttons. Blank mode uses the _CanAdd,
    ''' _CanChange and _CanDelete permissions. Any other mode leaves the buttons as they were, but
    ''' it still updates the menus and the fields.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        If _FormIsClosing Then Exit Sub
        Try
            Select Case datamode
                Case DATA_FORM_MODE.ChangeRecMode
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False

                Case DATA_FORM_MODE.INSP_MODE
                    tsbAdd.Enabled = False
                    tsbChange.Enabled = False
                    tsbClearForm.Enabled = True
                    tsbDelete.Enabled = False
                    tsbInspect.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    tsbSaveandStay.Enabled = True
                    qddSiblings.Editable = False
                Case DATA_FORM_MODE.BLANK_SCREEN
                    tsbAdd.Enabled = _CanAdd
                    tsbChange.Enabled = _CanChange
                    tsbClearForm.Enabled = False
                    tsbDelete.Enabled = _CanDelete
                    tsbInspect.Enabled = False
                    tsbSaveandReturn.Enabled = False
                    tsbSaveandStay.Enabled = False
                    qddSiblings.Editable = True
            End Select
            ' The menu items copy the toolbar state, so changing a button in the Select Case also
            ' changes its menu item.
            mnuOptions_Add.Enabled = tsbAdd.Enabled
            mnuOptions_Change.Enabled = tsbChange.Enabled
            mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
            mnuOptions_Delete.Enabled = tsbDelete.Enabled
            mnuOptions_Inspect.Enabled = tsbInspect.Enabled
            mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
            mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled
            Dim enable As Boolean
            ' The data fields are editable in every mode except BLANK_SCREEN, including modes not
            ' listed in the Select Case.
            enable = (datamode <> DATA_FORM_MODE.BLANK_SCREEN)
            qtbTxcastrsComment.Enabled = enable
            qmbTxcastrsEeRate.Enabled = enable
            qmbTxcastrsErRate.Enabled = enable
            qmbTxcastrsRwRate.Enabled = enable
            qmbTxcastrsEORate.Enabled = enable
            qmbTxcastrsDBSEERate.Enabled = enable
            qmbTxcastrsDBSERRate.Enabled = enable

            qmbTxcastrsNEWEeRate.Enabled = enable
            qmbTxcastrsNEWErRate.Enabled = enable
            qmbTxcastrsNEWRwRate.Enabled = enable
            qmbTxcastrsNEWEORate.Enabled = enable
            qmbTxcastrsNEWDBSEERate.Enabled = enable
            qmbTxcastrsNEWDBSERRate.Enabled = enable

            qmbTxcastrsNewEeMax.Enabled = enable
            qmbTxcastrsNewErMax.Enabled = enable
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the Table Screen.
    ''' </summary>
    Private Sub ClearForm()
        ' Keeps the effective date when the current record has a date that is not zero, so after
        ' an add or a lookup the date stays on screen. A zero date clears both the picker and its
        ' label.
        Me.qtbTxcastrsComment.Text = ""
        If isZeroDate(txcastrs.TxcastrsEffDate) Then
            qdpTxcastrsEffDate.ClearDate()
            qlTxcastrsEffDate.Text = ""
        Else
            qdpTxcastrsEffDate.Value = txcastrs.TxcastrsEffDate
            qlTxcastrsEffDate.Text = FormatTELTANORDate(txcastrs.TxcastrsEffDate)
        End If
        Me.qtbTxcastrsComment.Text = ""
        ' Each rate and max field is reset to "0". The same fields are filled by LoadCASTRSTables,
        ' so a field added to one method belongs in the other as well.
        qmbTxcastrsEeRate.ClipText = "0"
        qmbTxcastrsErRate.ClipText = "0"
        qmbTxcastrsRwRate.ClipText = "0"
        qmbTxcastrsEORate.ClipText = "0"
        qmbTxcastrsDBSEERate.ClipText = "0"
        qmbTxcastrsDBSERRate.ClipText = "0"

        qmbTxcastrsNEWEeRate.ClipText = "0"
        qmbTxcastrsNEWErRate.ClipText = "0"
        qmbTxcastrsNEWRwRate.ClipText = "0"
        qmbTxcastrsNEWEORate.ClipText = "0"

        qmbTxcastrsNewEeMax.ClipText = "0"
        qmbTxcastrsNewErMax.ClipText = "0"

        qmbTxcastrsNEWDBSEERate.ClipText = "0"
        qmbTxcastrsNEWDBSERRate.ClipText = "0"

    End Sub

#End Region

End Class
