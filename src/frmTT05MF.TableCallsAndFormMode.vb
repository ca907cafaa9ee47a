' Gives a master-file form for editing dated tax-table records, each holding six rates, six
' maximum amounts and a comment, and keeps its caption, toolbar, menus and fields in step with the
' current data-entry mode. Records are fetched by effective date, added or updated through the
' shared table-call helpers, and every fetched or saved record goes back through the txwcmp
' property, whose setter either loads the controls or clears them. SetFormMode drives
' EnableControls, and in the unmodified-screen mode it reselects the matching sibling entry and
' reloads the fields. The dirty flag marks the caption with a trailing " *" and decides whether
' closing asks for confirmation.
#Region " Imports "

Imports System.Text
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports VelriLia.modGlobal
Imports TELTANORSystem.GUI.Controls.SharedClasses

#End Region

Partial Public Class frmTT05MF
    Inherits Form
    Implements _IComplicatedMasterFile

#Region "Form Buttons, Menus, Context Menus, etc"

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Changes are ignored while _MySetup is set, so loading controls during setup cannot mark the
    ''' form as changed.
    ''' </summary>
    Public Property Dirty As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            If Not _MySetup Then
                _Dirty = Value
                If _Dirty Then
                    ' The suffix check keeps repeated True assignments from stacking markers: with
                    ' Title "Tax Tables", the first set gives "Tax Tables *" and a second set
                    ' leaves it unchanged.
                    If Strings.Right(Text, 2) <> " *" Then
                        Text = Title & " *"
                    End If
                Else
                    Text = Title
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null or blank stored title is replaced by _MyDefaultTitle and kept, so later reads skip
    ''' the fallback.
    ''' </summary>
    Public Property Title As String
        Get
            If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
                _MyTitle = _MyDefaultTitle
            End If
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            ' Setting the title rewrites the caption at once and keeps the " *" marker when the
            ' form is dirty.
            _MyTitle = Value
            If Dirty Then
                Text = _MyTitle & " *"
            Else
                Text = _MyTitle
            End If
        End Set
    End Property

#End Region

#Region "Form TT05 Properties"
    ''' <summary>
    ''' Assigning this property is how a record reaches the screen: the setter stores it and then
    ''' loads the fields or clears them.
    ''' </summary>
    Private Property txwcmp() As TXWCMP
        Get
            Return _txwcmp
        End Get
        Set(ByVal value As TXWCMP)
            _txwcmp = value
            ' Only a real, non-zero effective date counts as a loaded record, and a zero date
            ' sends the form to ClearForm instead.
            If IsDate(_txwcmp.TxwcmpEffDate) AndAlso Not isZeroDate(_txwcmp.TxwcmpEffDate) Then
                LoadWCMPTables()
            Else
                ClearForm()
            End If
        End Set
    End Property
#End Region

#Region "Form TT05 Methods"

#Region "Form Events"


    Private Sub frmTT05MF_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' The close is cancelled only when the data is dirty and the user chooses Yes, which returns
    ''' them to the form to save.
    ''' </summary>
    Private Sub frmTT05MF_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim MsgTitle As String = ""
            ' CheckDirties runs first so that the Dirty test below sees the latest state of the
            ' fields.
            CheckDirties()
            If Dirty Then
                If MessageBox.Show("The data on this form has been changed." & vbNewLine &
                 "Do you wish to return and save your changes?",
                 "Confirm Closing " & MsgTitle,
                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TextBox1 is shown only when the main form's hidden panel is visible, and the district number
    ''' comes from the main form's current selection.
    ''' </summary>
    Private Sub frmTT05MF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Visible = _mainForm.pnlHidden.Visible
        qtbDiNo.Text = _mainForm.CurDi()
        _FormLoaded = True
    End Sub

    ''' <summary>
    ''' The caption is rebuilt on every paint, with the " *" suffix while dirty, and is left alone
    ''' once the form is closing.
    ''' </summary>
    Private Sub frmTT05MF_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not _FormIsClosing Then
            If Dirty Then
                SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS *")
            Else
                SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
            End If
        End If
    End Sub

#End Region

#Region "Data Access Methods"

    ''' <summary>
    ''' Fetches the record for the effective date on the picker and hands it to the txwcmp property,
    ''' which fills or clears the controls.
    ''' </summary>
    Private Sub GetWCMPTables()
        Dim wcmpRecord As TXWCMP
        Dim strEffDate As String
        Dim sdtEffDate As Date
        sdtEffDate = qdpTxwcmpEffDate.DateOnScreen
        Dim strDiNo As String = qtbDiNo.Text
        ' With no valid, non-zero date on the picker nothing is fetched and the screen keeps what
        ' it shows.
        If IsDate(sdtEffDate) AndAlso Not isZeroDate(sdtEffDate) Then
            strEffDate = getCCYYMMDDStringFromDate(sdtEffDate)
            TextBox1.Text = "GetWCMPTables()"
            ' _GettingTT05Tables stays True across both the fetch and the property assignment,
            ' which is what loads the controls.
            _GettingTT05Tables = True
            wcmpRecord = CallForTXWCMPTable(TELTANORClass.UserDiNo, TELTANORClass.UserYear, strDiNo, strEffDate)
            txwcmp = wcmpRecord
            _GettingTT05Tables = False

        End If

    End Sub

    ''' <summary>
    ''' Saves the screen as a change to the record for the picker's effective date, after requiring
    ''' a date and passing VerifyTaxTable.
    ''' </summary>
    Private Sub UpdateWCMPTable()
        Dim strMessage As String = ""
        Dim strResult As String
        Dim wcmpRecord As TXWCMP
        Dim strEffDate As String
        Dim sdtEffDate As Date
        sdtEffDate = qdpTxwcmpEffDate.DateOnScreen
        Dim strDiNo As String = qtbDiNo.Text
        If IsDate(sdtEffDate) AndAlso Not isZeroDate(sdtEffDate) Then
            strEffDate = getCCYYMMDDStringFromDate(sdtEffDate)
        Else
            MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The validation text comes back in strMessage. It is shown in a box and, with line breaks
        ' turned into ".  ", in the status message.
        If Not VerifyTaxTable(strMessage) Then
            MessageBox.Show(strMessage)
            DisplayMessage(Replace(strMessage, vbNewLine, ".  "))
            Exit Sub
        End If
        TextBox1.Text = "UpdateWCMPTable()"
        wcmpRecord = FillWCMPTable()
        ' The last two flags are False and True here, while AddWCMPTable passes True and False for
        ' the same call.
        strResult = CallForTXWCMPTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, strDiNo, strEffDate, wcmpRecord, False, True)
        ' "03" is handled as success and "04" as failure with details in _LastErrorInfo; any other
        ' code shows no message and leaves _SaveSuceeded unchanged.
        If strResult = "03" Then
            DisplayMessage("Save Succeeded!")
            MessageBox.Show("Save Succeeded!", "UpdateWCMPTable")
            _SaveSuceeded = True
        ElseIf strResult = "04" Then
            DisplayMessage(Replace(_LastErrorInfo, vbNewLine, ""))
            MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _SaveSuceeded = False
        End If
        ' The controls are reloaded from the record that was sent, unless the server returned
        ' the failure code.
        If strResult <> "04" Then txwcmp = wcmpRecord
    End Sub

    ''' <summary>
    ''' Adds a new record built from the screen after checking its date, rejecting a duplicate
    ''' effective date and running VerifyTaxTable, in that order.
    ''' </summary>
    Private Sub AddWCMPTable()
        Try
            Dim wcmpRecord As TXWCMP
            Dim sdtEffDate As Date
            Dim strResult As String
            Dim strMessage As String = ""
            wcmpRecord = FillWCMPTable()
            ' Unlike the update path, the effective date is taken from the record FillWCMPTable
            ' built, not read from the picker.
            sdtEffDate = wcmpRecord.TxwcmpEffDate
            Dim strEffDate As String
            Dim strDiNo As String = qtbDiNo.Text
            If IsDate(sdtEffDate) AndAlso Not isZeroDate(sdtEffDate) Then
                strEffDate = getCCYYMMDDStringFromDate(sdtEffDate)
            Else
                MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The duplicate check runs before validation, so an existing date is reported even
            ' when other fields would also fail.
            If DoesTT05Exist(wcmpRecord.TxwcmpEffDate) Then
                MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If Not VerifyTaxTable(strMessage) Then
                MessageBox.Show(strMessage)
                DisplayMessage(Replace(strMessage, vbNewLine, ".  "))
                Exit Sub
            End If
            TextBox1.Text = "AddWCMPTable()"
            ' Any exception from building, checking or sending the record lands in the Catch below
            ' and is shown as an add failure.
            strResult = CallForTXWCMPTable_UpdateAdd(TELTANORClass.UserDiNo, TELTANORClass.UserYear, strDiNo, strEffDate, wcmpRecord, True, False)
            If strResult = "03" Then
                DisplayMessage("Add Succeeded!")
                MessageBox.Show("Add Succeeded!")
                _SaveSuceeded = True
                ' On success the form returns to the unmodified-screen mode before the new sibling
                ' entry is added and selected.
                Mode = DATA_FORM_MODE.ScreenIsVirgin
                ' The entry text is the formatted date, " : " and the trimmed comment, the same
                ' prefix SetFormMode searches for when it reselects a sibling.
                Dim strSib As String = FormatTELTANORDate(wcmpRecord.TxwcmpEffDate) & " : " & Strings.Trim(wcmpRecord.TxwcmpComment)
                Dim o As New TELTANORListItem(strSib)
                qddSiblings.AddItem(o)
                SetSiblingsLabel()
                SelectItemByString(qddSiblings, strSib, True, True, -1)
                txwcmp = wcmpRecord
                ' The main form is told of the new key using the same formatted date string that
                ' is shown in the sibling list.
                _mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(wcmpRecord.TxwcmpEffDate), 0)
            ElseIf strResult = "04" Then
                DisplayMessage(Replace(_LastErrorInfo, vbNewLine, ""))
                MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _SaveSuceeded = False
            End If
        Catch ex As Exception
            DisplayMessage(Replace(ex.Message, vbNewLine, ""))
            MessageBox.Show(ex.Message, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the held record into the on-screen controls, first writing a text dump of every field
    ''' into TextBox1.
    ''' </summary>
    Private Sub LoadWCMPTables()
        Try
            ' This dump replaces the method-name trace that the fetch, update and add routines
            ' write into TextBox1 before their calls.
            LoadWCMPtablesToTextBox()
            With txwcmp
                qtbTxwcmpComment.Text = .TxwcmpComment
                qdpTxwcmpEffDate.Value = .TxwcmpEffDate
                qlTxwcmpEffDate.Text = FormatTELTANORDate(.TxwcmpEffDate)
                qmbTxwcmpRate0.ClipText = txwcmp.TxwcmpRate(0).ToString
                qmbTxwcmpRate1.ClipText = txwcmp.TxwcmpRate(1).ToString
                qmbTxwcmpRate2.ClipText = txwcmp.TxwcmpRate(2).ToString
                qmbTxwcmpRate3.ClipText = txwcmp.TxwcmpRate(3).ToString
                qmbTxwcmpRate4.ClipText = txwcmp.TxwcmpRate(4).ToString
                qmbTxwcmpRate5.ClipText = txwcmp.TxwcmpRate(5).ToString
                ' A maximum amount below zero or above MAX_GROSSMAX is shown as 0 and also reset
                ' to 0 in the held record, so a stored value of -5 reads back as 0 afterwards.
                If .TxwcmpMaxAmt(0) < 0.0 Or .TxwcmpMaxAmt(0) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(0) = 0.0
                    qmbTxwcmpMaxAmt0.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt0.ClipText = .TxwcmpMaxAmt(0).ToString
                End If
                If .TxwcmpMaxAmt(1) < 0.0 Or .TxwcmpMaxAmt(1) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(1) = 0.0
                    qmbTxwcmpMaxAmt1.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt1.ClipText = .TxwcmpMaxAmt(1).ToString
                End If
                If .TxwcmpMaxAmt(2) < 0.0 Or .TxwcmpMaxAmt(2) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(2) = 0.0
                    qmbTxwcmpMaxAmt2.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt2.ClipText = .TxwcmpMaxAmt(2).ToString
                End If
                If .TxwcmpMaxAmt(3) < 0.0 Or .TxwcmpMaxAmt(3) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(3) = 0.0
                    qmbTxwcmpMaxAmt3.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt3.ClipText = .TxwcmpMaxAmt(3).ToString
                End If
                If .TxwcmpMaxAmt(4) < 0.0 Or .TxwcmpMaxAmt(4) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(4) = 0.0
                    qmbTxwcmpMaxAmt4.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt4.ClipText = .TxwcmpMaxAmt(4).ToString
                End If
                If .TxwcmpMaxAmt(5) < 0.0 Or .TxwcmpMaxAmt(5) > MAX_GROSSMAX Then
                    _txwcmp.TxwcmpMaxAmt(5) = 0.0
                    qmbTxwcmpMaxAmt5.ClipText = "0"
                Else
                    qmbTxwcmpMaxAmt5.ClipText = .TxwcmpMaxAmt(5).ToString
                End If

            End With

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds one "name = value" line per field, including the six cap flags, which have no
    ''' editable control on this form.
    ''' </summary>
    Private Sub LoadWCMPtablesToTextBox()
        Dim sb As StringBuilder = New StringBuilder()
        sb.AppendLine("TxwcmpAuditDate = " & FormatTELTANORDate(txwcmp.TxwcmpAuditDate))
        sb.AppendLine("TxwcmpAuditId = " & txwcmp.TxwcmpAuditId)
        sb.AppendLine("TxwcmpComment = " & txwcmp.TxwcmpComment)
        sb.AppendLine("TxwcmpEffDate = " & FormatTELTANORDate(txwcmp.TxwcmpEffDate))
        sb.AppendLine("TxwcmpRate1(0) = " & txwcmp.TxwcmpRate(0).ToString)
        sb.AppendLine("TxwcmpRate2(1) = " & txwcmp.TxwcmpRate(1).ToString)
        sb.AppendLine("TxwcmpRate3(2) = " & txwcmp.TxwcmpRate(2).ToString)
        sb.AppendLine("TxwcmpRate1(3) = " & txwcmp.TxwcmpRate(3).ToString)
        sb.AppendLine("TxwcmpRate2(4) = " & txwcmp.TxwcmpRate(4).ToString)
        sb.AppendLine("TxwcmpRate3(5) = " & txwcmp.TxwcmpRate(5).ToString)
        sb.AppendLine("TxwcmpMaxAmt(0) = " & txwcmp.TxwcmpMaxAmt(0).ToString)
        sb.AppendLine("TxwcmpMaxAmt(1) = " & txwcmp.TxwcmpMaxAmt(1).ToString)
        sb.AppendLine("TxwcmpMaxAmt(2) = " & txwcmp.TxwcmpMaxAmt(2).ToString)
        sb.AppendLine("TxwcmpMaxAmt(3) = " & txwcmp.TxwcmpMaxAmt(3).ToString)
        sb.AppendLine("TxwcmpMaxAmt(4) = " & txwcmp.TxwcmpMaxAmt(4).ToString)
        sb.AppendLine("TxwcmpMaxAmt(5) = " & txwcmp.TxwcmpMaxAmt(5).ToString)
        sb.AppendLine("TxwcmpCapFlag(0) = " & txwcmp.TxwcmpCapFlag(0).ToString)
        sb.AppendLine("TxwcmpCapFlag(1) = " & txwcmp.TxwcmpCapFlag(1).ToString)
        sb.AppendLine("TxwcmpCapFlag(2) = " & txwcmp.TxwcmpCapFlag(2).ToString)
        sb.AppendLine("TxwcmpCapFlag(3) = " & txwcmp.TxwcmpCapFlag(3).ToString)
        sb.AppendLine("TxwcmpCapFlag(4) = " & txwcmp.TxwcmpCapFlag(4).ToString)
        sb.AppendLine("TxwcmpCapFlag(5) = " & txwcmp.TxwcmpCapFlag(5).ToString)
        TextBox1.Text = sb.ToString

    End Sub

#End Region

#End Region

#Region "Support Methods (duplicate for every form)"

#Region "Form Description"

    '  *******************************************************************************************
    '  Form frmTT05MF -- (Tax Tables)
    '
    '  Form Source File:  frmTT05MF.vb                          
    '
    '  This form provides functionality to MasterFiles which
    '  have a single level of Easy Siblings with no additional
    '  keys.   
    ' *******************************************************************************************

#End Region

#Region "SetUpStatusStrips & SetupIcons"

    ''' <summary>
    ''' Creates the status strip manager in data-entry mode, starting from the unmodified-screen
    ''' mode, and shows that mode's name in the mode panel.
    ''' </summary>
    Private Sub SetUpStatusStrips()
        '  This routine sets up the Primary Status Strip and the TELTANOR Status Strip.
        If Not _FormIsClosing Then
            _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.DATAENTRY, DATA_FORM_MODE.ScreenIsVirgin)
            _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.DATAENTRY, DATA_FORM_MODE.ScreenIsVirgin)
            _SSManager.DataAccessModePanel.Visible = True
            _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.ScreenIsVirgin)
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar button and its matching Options menu item share one icon, and the tooltips name
    ''' the keyboard shortcuts.
    ''' </summary>
    Private Sub SetupIcons()
        '  This routine sets up the icons used on the form.  It is called once at form
        '  initialization and is  independent of the Data Entry mode of the form.
        If Not _FormIsClosing Then
            Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
            mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap     'Exit drop-down
            tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap 'Save and Close Icon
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
        End If
    End Sub

#End Region

#Region "SetFormMode & EnableControls"

    ''' <summary>
    ''' Besides enabling controls, the unmodified-screen mode resets the dirty flag and syncs the
    ''' sibling list and fields with the held record.
    ''' </summary>
    Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
        '  This routine sets the Data Entry mode for the form and enables/disables
        '  controls depending on that mode.
        '  Implementation:
        '  1.  Enable/Visible controls depending on DataAccessMode
        '      This routine enables and disabled various control depending on the General
        '      Data Access mode of the form.  At any given time, the form can either be
        '      Accessing data or not accessing data.  A general rule is to disable all
        '      the controls on the screen so that there is no activity while a data access
        '      is in process.  All active controls are set to 'false'.  This includes the
        '      Primary Data Group, the Action controls such as Add, Change, Delete,
        '      Inspect,Save, and ClearForm.
        '  2.  Enable/Visible controls depending on Primary Group Data Entry mode
        ' *******************************************************************************************
        If Not _FormIsClosing Then
            ' The status message is cleared on every mode change, so messages shown before the
            ' change do not carry over.
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
            DisplayMessage("")
            If datamode = DATA_FORM_MODE.ScreenIsVirgin Then
                ' Dirty is cleared only for the unmodified-screen mode, and the Dirty setter still
                ' ignores this while _MySetup is set.
                Dirty = False
            End If
            EnableControls(datamode)
            'SETTING THIS HERE SO THAT RETRIEVES WILL NOT SCREW UP 
            If Not datamode = DATA_FORM_MODE.AddMode Then
                _AddedOnLoad = False
            End If
            If datamode = DATA_FORM_MODE.ScreenIsVirgin Then
                If IsDate(txwcmp.TxwcmpEffDate) AndAlso Not isZeroDate(txwcmp.TxwcmpEffDate) Then
                    ' The sibling is searched by the prefix "formatted date : ", so the comment
                    ' part of the entry text does not affect the match.
                    If Not qddSiblings.Text.StartsWith(FormatTELTANORDate(txwcmp.TxwcmpEffDate) & " : ") Then
                        SelectItemByString(qddSiblings, FormatTELTANORDate(txwcmp.TxwcmpEffDate) & " : ", True, True, -1)
                    End If
                    ' This reload check uses the date's default string form rather than
                    ' FormatTELTANORDate, so the fields reload only when the selected entry begins
                    ' with that form and " : ".
                    If qddSiblings.Text.StartsWith(txwcmp.TxwcmpEffDate & " : ") Then
                        LoadWCMPTables()
                    End If
                Else
                    ClearForm()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets toolbar buttons from the mode, mirrors them onto the Options menu, then sets whether
    ''' the data fields can be edited.
    ''' </summary>
    Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
        'Enable/Disable controls via enumerated Data Entry modes
        If Not _FormIsClosing Then
            Try
                ' Add and Change mode set identical states: Add, Change and Delete off, Clear,
                ' Inspect and both saves on, and the sibling list locked.
                Select Case datamode
                    Case TELTANOREnumerations.DATA_FORM_MODE.AddMode
                        tsbAdd.Enabled = False : tsbChange.Enabled = False
                        tsbClearForm.Enabled = True : tsbDelete.Enabled = False
                        tsbInspect.Enabled = True : tsbSaveandReturn.Enabled = True : tsbSaveandStay.Enabled = True
                        qddSiblings.Editable = False
                    Case TELTANOREnumerations.DATA_FORM_MODE.ChangeMode
                        tsbAdd.Enabled = False : tsbChange.Enabled = False
                        tsbClearForm.Enabled = True : tsbDelete.Enabled = False
                        tsbInspect.Enabled = True : tsbSaveandReturn.Enabled = True : tsbSaveandStay.Enabled = True
                        qddSiblings.Editable = False
                    ' In the unmodified-screen mode, Add, Change and Delete follow the _CanAdd,
                    ' _CanChange and _CanDelete flags, and the sibling list can be used to pick
                    ' another record.
                    Case TELTANOREnumerations.DATA_FORM_MODE.ScreenIsVirgin
                        tsbAdd.Enabled = _CanAdd : tsbChange.Enabled = _CanChange
                        tsbClearForm.Enabled = False : tsbDelete.Enabled = _CanDelete
                        tsbInspect.Enabled = False : tsbSaveandReturn.Enabled = False : tsbSaveandStay.Enabled = False
                        qddSiblings.Editable = True

                End Select
                ' The menu items copy the button states after the Select, so a mode with no Case
                ' leaves both unchanged.
                mnuOptions_Add.Enabled = tsbAdd.Enabled
                mnuOptions_Change.Enabled = tsbChange.Enabled
                mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
                mnuOptions_Delete.Enabled = tsbDelete.Enabled
                mnuOptions_Inspect.Enabled = tsbInspect.Enabled
                mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
                mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled

                ' Editability comes from the mode's numeric value: every nonzero mode value makes
                ' the comment, rate and amount fields editable, and zero locks them.
                Dim isEnabled As Boolean = CBool(datamode)
                qtbTxwcmpComment.Editable = isEnabled
                qmbTxwcmpMaxAmt0.Editable = isEnabled
                qmbTxwcmpMaxAmt1.Editable = isEnabled
                qmbTxwcmpMaxAmt2.Editable = isEnabled
                qmbTxwcmpMaxAmt3.Editable = isEnabled
                qmbTxwcmpMaxAmt4.Editable = isEnabled
                qmbTxwcmpMaxAmt5.Editable = isEnabled
                qmbTxwcmpRate0.Editable = isEnabled
                qmbTxwcmpRate1.Editable = isEnabled
                qmbTxwcmpRate2.Editable = isEnabled
                qmbTxwcmpRate3.Editable = isEnabled
                qmbTxwcmpRate4.Editable = isEnabled
                qmbTxwcmpRate5.Editable = isEnabled

            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region

#Region "Data Access Methods & Events"

    ''' <summary>
    ''' Resets the comment, rate and amount fields without altering the held record, and keeps its
    ''' effective date on screen when one is set.
    ''' </summary>
    Private Sub ClearForm()
        'Call Level 1 Display Items
        qtbTxwcmpComment.Text = ""
        ' A zero date clears both the picker and the date label; otherwise both keep showing the
        ' held record's date.
        If isZeroDate(txwcmp.TxwcmpEffDate) Then
            qdpTxwcmpEffDate.ClearDate()
            qlTxwcmpEffDate.Text = ""
        Else
            qdpTxwcmpEffDate.Value = txwcmp.TxwcmpEffDate
            qlTxwcmpEffDate.Text = FormatTELTANORDate(txwcmp.TxwcmpEffDate)
        End If
        ' Every rate and maximum amount is reset to "0", the same value LoadWCMPTables shows for
        ' out-of-range amounts.
        qmbTxwcmpMaxAmt0.ClipText = "0"
        qmbTxwcmpMaxAmt1.ClipText = "0"
        qmbTxwcmpMaxAmt2.ClipText = "0"
        qmbTxwcmpMaxAmt3.ClipText = "0"
        qmbTxwcmpMaxAmt4.ClipText = "0"
        qmbTxwcmpMaxAmt5.ClipText = "0"
        qmbTxwcmpRate0.ClipText = "0"
        qmbTxwcmpRate1.ClipText = "0"
        qmbTxwcmpRate2.ClipText = "0"
        qmbTxwcmpRate3.ClipText = "0"
        qmbTxwcmpRate4.ClipText = "0"
        qmbTxwcmpRate5.ClipText = "0"

    End Sub


#End Region

#End Region

End Class
