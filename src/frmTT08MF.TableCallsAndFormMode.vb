' Displays, edits and saves one TXCAPERS tax-table record chosen by effective date, and switches
' the form between select, add and change modes. Loading runs through the txcapers property.
' GetCAPERSTables fetches a record for the on-screen date and assigns it, and the setter then
' either clears the controls or fills them through LoadCAPERSTables. Saving goes the other way:
' FillCAPERSTable builds a record from the controls, and UpdateCAPERSTable or AddCAPERSTable
' validate it and send it to CallForTXCAPERSTable_UpdateAdd, which answers "03" for success or
' "04" for failure. Rates are kept as fractions in the record and shown as percentages on screen.
' SetFormMode ties together the status label, button states and the sibling list.
Option Strict On

Imports System.Text
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass

Partial Public Class frmTT08MF
   Inherits System.Windows.Forms.Form
   Implements _IComplicatedMasterFile

   Private WithEvents _frmDeleteCAPERSTable As frmDeleteTT08

   ''' <summary>
   ''' Any assignment made while _MySetup is True is dropped, so the stored flag keeps its previous
   ''' value. Otherwise the flag is stored and the upper status strip item keyed "DirtyPanel" shows
   ''' "*" when dirty and nothing when clean.
   ''' </summary>
   Public Property Dirty() As Boolean
      Set(ByVal value As Boolean)
         If _MySetup Then
            Exit Property
         End If
         _Dirty = value
         ' _SSManager is created in SetUpStatusStrips. Before that, only the flag is stored and no
         ' marker is drawn.
         If _SSManager Is Nothing Then Exit Property
         If _Dirty Then
            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
         Else
            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
         End If
      End Set
      Get
         Return _Dirty
      End Get
   End Property

   ''' <summary>
   ''' When the stored title is null or blank, the getter replaces it with _MyDefaultTitle and keeps
   ''' that value. Only the setter writes the window caption, so the default is not pushed to
   ''' Me.Text.
   ''' </summary>
   Public Property Title() As String
      Set(ByVal value As String)
         _MyTitle = value
         Me.Text = _MyTitle
      End Set
      Get
         If _MyTitle Is Nothing OrElse _MyTitle.Trim() = "" Then
            _MyTitle = _MyDefaultTitle
         End If
         Return _MyTitle
      End Get
   End Property

   ''' <summary>
   ''' Assigning a record drives the screen. A record whose effective date fails IsDate or is a zero
   ''' date clears the controls, and any other record loads them.
   ''' </summary>
   Private Property txcapers() As PERPAY.TXCAPERS
      Set(value As PERPAY.TXCAPERS)
         ' The field is stored before the checks because ClearForm and LoadCAPERSTables both read
         ' the record back through the getter.
         _txcapers = value
         If Not IsDate(_txcapers.TxcapersEffDate) Then
            ClearForm()
            Return
         End If
         If isZeroDate(_txcapers.TxcapersEffDate) Then
            ClearForm()
            Return
         End If
         LoadCAPERSTables()
      End Set
      Get
         Return _txcapers
      End Get
   End Property

   ''' <summary>
   ''' Fetches the record for the date in the picker and hands it to the txcapers setter, which
   ''' refreshes the controls. Nothing is fetched when the picker holds a zero date.
   ''' </summary>
   Private Sub GetCAPERSTables()
      Dim dtEffDate As DateTime = qdpTxcapersEffDate.DateOnScreen
      If Not IsDate(dtEffDate) Then
         Exit Sub
      End If
      If isZeroDate(dtEffDate) Then
         Exit Sub
      End If
      ' The server call takes the date as a CCYYMMDD string: a four-digit year, then a two-digit
      ' month, then a two-digit day.
      Dim csDate As String = getCCYYMMDDStringFromDate(dtEffDate)
      ' TextBox1 shows which call ran. On a successful load, LoadCAPERStablesToTextBox replaces
      ' this with a dump of the record's fields.
      TextBox1.Text = "GetCAPERSTables()"
      ' _GettingTT08Tables is True for the whole fetch, including the load or clear that the
      ' property assignment triggers.
      _GettingTT08Tables = True
      txcapers = CallForTXCAPERSTable(UserDiNo, UserYear, csDate)
      _GettingTT08Tables = False
   End Sub

   ''' <summary>
   ''' Saves changes to an existing record. The record is built from the controls first, then a
   ''' non-zero effective date and VerifyTaxTable are required before anything is sent.
   ''' </summary>
   Private Sub UpdateCAPERSTable()
      Dim CAPERSTable As TXCAPERS = FillCAPERSTable()
      Dim dtEffDate As DateTime = qdpTxcapersEffDate.DateOnScreen
      Dim csDate As String
      If IsDate(dtEffDate) AndAlso Not isZeroDate(dtEffDate) Then
         csDate = getCCYYMMDDStringFromDate(dtEffDate)
      Else
         MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         Return
      End If

      Dim error_info As String = ""
      ' VerifyTaxTable returns its reasons through error_info. The message box shows the text as
      ' it is, while the status line gets each line break replaced by ".  " so it reads as one
      ' line.
      If Not VerifyTaxTable(error_info) Then
         MessageBox.Show(error_info, "Save - Verify failed")
         DisplayMessage(Replace(error_info, vbCrLf, ".  "))
         Return
      End If

      TextBox1.Text = "UpdateCAPERSTable()"
      ' The two trailing flags are False, True here and True, False in AddCAPERSTable. A result
      ' other than "03" or "04" shows no message and leaves _SaveSuceeded unchanged.
      Dim sRet As String = CallForTXCAPERSTable_UpdateAdd(UserDiNo, UserYear, csDate, CAPERSTable, False, True)
      If sRet = "03" Then
         DisplayMessage("Save Succeeded!")
         MessageBox.Show("Save Succeeded!", "UpdateCAPERSTable")
         _SaveSuceeded = True
      ElseIf sRet = "04" Then
         DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
         MessageBox.Show(_LastErrorInfo, "Update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
         _SaveSuceeded = False
      End If
      ' This runs unless the server returned the failure code. It reloads the screen through the
      ' property setter from the values just built, not from the server copy.
      If sRet <> "04" Then Me.txcapers = CAPERSTable
   End Sub

   ''' <summary>
   ''' Adds a new record. The date is read from the built record, which took it from the picker's
   ''' DateOnScreen. A date that already has a record on the server is refused before validation
   ''' runs.
   ''' </summary>
   Private Sub AddCAPERSTable()
      Dim CAPERSTable As TXCAPERS = FillCAPERSTable()
      Dim dtEffDate As DateTime = CAPERSTable.TxcapersEffDate
      Dim csDate As String
      If IsDate(dtEffDate) Then
         csDate = getCCYYMMDDStringFromDate(dtEffDate)
      Else
         MessageBox.Show("Please enter an effective date.", "Change Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         Return
      End If

      If DoesTT08Exist(dtEffDate) Then
         MessageBox.Show("A Tax Table with this Effective Date already exists", "Add Tax Table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
         Return
      End If

      Dim error_info As String = ""

      If Not VerifyTaxTable(error_info) Then
         MessageBox.Show(error_info)
         DisplayMessage(Replace(error_info, vbCrLf, ".  "))
         Return
      End If

      TextBox1.Text = "AddCAPERSTable()"
      ' On "03" the new record becomes current and is added to the sibling list. On "04" only the
      ' error is shown, and the screen keeps what the user typed.
      Dim sRet As String = CallForTXCAPERSTable_UpdateAdd(UserDiNo, UserYear, csDate, CAPERSTable, True, False)
      If sRet = "03" Then
         DisplayMessage("Add Succeeded!")
         MessageBox.Show("Add Succeeded!")
         _SaveSuceeded = True
         ' Writing the backing field skips the property setter, so LoadCAPERSTables does not run
         ' at this point. The record is still in place for the mode change and LoadRecord that
         ' follow.
         Me._txcapers = CAPERSTable
         Mode = DATA_FORM_MODE.SELECT_MODE
         Dim strListItem As String
         ' The entry text is "formatted date : trimmed comment". SetFormMode finds entries by the
         ' "formatted date : " prefix, so this entry can be found later from the date alone.
         strListItem = FormatTELTANORDate(CAPERSTable.TxcapersEffDate) & " : " & CAPERSTable.TxcapersComment.Trim()
         Dim ctlItem As New TELTANORListItem(strListItem)
         qddSiblings.AddItem(ctlItem)
         SetSiblingsLabel()
         SelectItemByString(qddSiblings, strListItem, True, True, -1)
         LoadRecord()
         _mainForm.MFAdded(MasterFile.Key, FormatTELTANORDate(CAPERSTable.TxcapersEffDate), 0)
      ElseIf sRet = "04" Then
         DisplayMessage(Replace(_LastErrorInfo, vbCrLf, ""))
         MessageBox.Show(_LastErrorInfo, "Add failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
         _SaveSuceeded = False
      End If
   End Sub

   ''' <summary>
   ''' Writes the record's field dump to TextBox1 first, then copies each field into its control.
   ''' Any exception is swallowed, so controls filled before the failing line keep their new values.
   ''' </summary>
   Private Sub LoadCAPERSTables()
      Try
         LoadCAPERStablesToTextBox()
         Dim CAPERSTable As TXCAPERS = txcapers
         qtbTxcapersComment.Text = CAPERSTable.TxcapersComment
         qdpTxcapersEffDate.Value = CAPERSTable.TxcapersEffDate
         qlTxcapersEffDate.Text = FormatTELTANORDate(CAPERSTable.TxcapersEffDate)
         ' Rate fields are stored as fractions and shown as percentages. For example, a stored
         ' 0.075 becomes CDec 0.075 × 100 = 7.5 and is shown as "7.5". FillCAPERSTable divides by
         ' 100 to turn it back.
         qmbTxcapersEeRate.ClipText = (CDec(CAPERSTable.TxcapersEeRate) * 100).ToString
         qmbTxcapersErRate.ClipText = (CDec(CAPERSTable.TxcapersErRate) * 100).ToString
         ' Survivor benefit and the four max amounts are shown unscaled, matching FillCAPERSTable,
         ' which does not divide them.
         qmbTxcapersSurvBen.ClipText = (CAPERSTable.TxcapersSurvBen).ToString
         qmbTxcapersRlRate.ClipText = (CDec(CAPERSTable.TxcapersRlRate) * 100).ToString
         qmbTxcapersRlRedRate.ClipText = (CDec(CAPERSTable.TxcapersRlRedRate) * 100).ToString
         qmbTxcapersNewEeRate.ClipText = (CDec(CAPERSTable.TxcapersNewEeRate) * 100).ToString
         qmbTxcapersNewErRate.ClipText = (CDec(CAPERSTable.TxcapersNewErRate) * 100).ToString
         qmbTxcapersNewSurvBen.ClipText = (CAPERSTable.TxcapersNewSurvBen).ToString
         qmbTxcapersNewRlRate.ClipText = (CDec(CAPERSTable.TxcapersNewRlRate) * 100).ToString
         qmbTxcapersNewRlRedRate.ClipText = (CDec(CAPERSTable.TxcapersNewRlRedRate) * 100).ToString
         qmbTxcapersNewEEMaxOA.ClipText = CDec(CAPERSTable.TxcapersNewEeMaxOa).ToString
         qmbTxcapersNewERMaxOA.ClipText = CDec(CAPERSTable.TxcapersNewErMaxOa).ToString
         qmbTxcapersNewEEMaxNOA.ClipText = CDec(CAPERSTable.TxcapersNewEeMaxNoa).ToString
         qmbTxcapersNewERMaxNOA.ClipText = CDec(CAPERSTable.TxcapersNewErMaxNoa).ToString
         CAPERSTable = Nothing
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Lists every field of the current record, including the audit date and id that have no control
   ''' of their own, one per line in TextBox1.
   ''' </summary>
   Private Sub LoadCAPERStablesToTextBox()
      Dim sb As New StringBuilder
      sb.AppendLine("TxcapersAuditDate  = " & FormatTELTANORDate(txcapers.TxcapersAuditDate))
      sb.AppendLine("TxcapersAuditId    = " & txcapers.TxcapersAuditId)
      sb.AppendLine("TxcapersComment    = " & txcapers.TxcapersComment)
      sb.AppendLine("TxcapersEffDate    = " & FormatTELTANORDate(txcapers.TxcapersEffDate))
      sb.AppendLine("TxcapersEeRate     = " & txcapers.TxcapersEeRate.ToString)
      sb.AppendLine("TxcapersErRate     = " & txcapers.TxcapersErRate.ToString)
      sb.AppendLine("TxcapersRlRate     = " & txcapers.TxcapersRlRate.ToString)
      sb.AppendLine("TxcapersRlRedRate  = " & txcapers.TxcapersRlRedRate.ToString)
      sb.AppendLine("TxcapersSurvBen    = " & txcapers.TxcapersSurvBen.ToString)
      sb.AppendLine("TxcapersNewEeRate     = " & txcapers.TxcapersNewEeRate.ToString)
      sb.AppendLine("TxcapersNewErRate     = " & txcapers.TxcapersNewErRate.ToString)
      sb.AppendLine("TxcapersNewSurvBen    = " & txcapers.TxcapersNewSurvBen.ToString)
      sb.AppendLine("TxcapersNewRlRate     = " & txcapers.TxcapersNewRlRate.ToString)
      sb.AppendLine("TxcapersNewRlRedRate  = " & txcapers.TxcapersNewRlRedRate.ToString)
      sb.AppendLine("TxcapersNewEEMaxOA    = " & txcapers.TxcapersNewEeMaxOa.ToString)
      sb.AppendLine("TxcapersNewERMaxOA    = " & txcapers.TxcapersNewErMaxOa.ToString)
      sb.AppendLine("TxcapersNewEEMaxNOA   = " & txcapers.TxcapersNewEeMaxNoa.ToString)
      sb.AppendLine("TxcapersNewERMaxNOA   = " & txcapers.TxcapersNewErMaxNoa.ToString)
      ' The version flag line is added only when the flag is not Nothing, because calling ToString
      ' on Nothing would throw.
      If txcapers.TxcapersVersionFlag IsNot Nothing Then _
         sb.AppendLine("TxcapersVersionFlag   = " & txcapers.TxcapersVersionFlag.ToString)
      TextBox1.Text = sb.ToString()
   End Sub

   ''' <summary>
   ''' Creates _SSManager, which both Dirty and SetFormMode use. The mode panel starts out showing
   ''' browse mode.
   ''' </summary>
   Private Sub SetUpStatusStrips()
      If _FormIsClosing Then Exit Sub
      _SSManager = New TELTANORStatusStripManager(Me, , DATA_FORM_MODE.BROWSE_MODE)
      _SSManager.SetUpStatusStrips(BUM1:=True, BUM2:=True, BUM3:=True, BUM4:=True, BN1:=True, BN2:=True, BN3:=True, BN4:=True)
      _SSManager.DataAccessModePanel.Visible = True
      _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.BROWSE_MODE)
      ' Dirty writes to the strip item keyed "DirtyPanel", so that item has to exist by the time
      ' Dirty is set with a manager present.
      AddDirtyPanel(_SSManager)
   End Sub

   ''' <summary>
   ''' Each toolbar button and its matching Options menu item get the same icon, and the tooltips
   ''' show the keyboard shortcuts.
   ''' </summary>
   Private Sub SetupIcons()
      If _FormIsClosing Then Exit Sub
      Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
      'Exit
      mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
      'Save and Return
      tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
      tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
      mnuOptions_SaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
      'Save and Stay
      tsbSaveandStay.Image = GetTELTANORIcon("icoFLOPPY24").ToBitmap
      tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
      mnuOptions_SaveAndStay.Image = GetTELTANORIcon("icoFLOPPY24").ToBitmap
      'Add
      tsbAdd.Image = GetTELTANORIcon("icoCREATE24").ToBitmap
      tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
      mnuOptions_Add.Image = GetTELTANORIcon("icoCREATE24").ToBitmap
      'Delete
      tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
      tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
      mnuOptions_Delete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
      'Change
      tsbChange.ToolTipText = "Change [Ctrl+F9]"
      tsbChange.Image = GetTELTANORIcon("icoUP24").ToBitmap
      mnuOptions_Change.Image = GetTELTANORIcon("icoUP24").ToBitmap
      'Inspect
      tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
      tsbInspect.Image = GetTELTANORIcon("icoSEARCH224").ToBitmap
      mnuOptions_Inspect.Image = GetTELTANORIcon("icoSEARCH224").ToBitmap
      'Clear Form
      tsbClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
      tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
      mnuOptions_ClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
      'Print Screen
      tsbPrintScreen.ToolTipText = "Print Screen [F11]"
      tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
      mnuOptions_PrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
      'InstaPrint
      tsbInstaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap
      tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
      mnuOptions_Instaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap
   End Sub

   ''' <summary>
   ''' Steps run in this order: show the mode name, clear the dirty flag in select mode, set control
   ''' states, then in select mode sync the sibling list to the current record and reload it. A
   ''' current record with a zero date clears the form instead.
   ''' </summary>
   Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
      If _FormIsClosing Then Exit Sub
      _SSManager.DataAccessModePanel.Text = ModeString(datamode)
      If datamode = DATA_FORM_MODE.SELECT_MODE Then Dirty = False
      EnableControls(datamode)
      If datamode = DATA_FORM_MODE.SELECT_MODE Then
         If IsDate(txcapers.TxcapersEffDate) Then
            If Not isZeroDate(txcapers.TxcapersEffDate) Then
               ' Entries start with the formatted effective date followed by " : ", so the prefix
               ' alone picks the entry whatever its comment says.
               If Not qddSiblings.Text.StartsWith(FormatTELTANORDate(txcapers.TxcapersEffDate) & " : ") Then
                  SelectItemByString(qddSiblings, FormatTELTANORDate(txcapers.TxcapersEffDate) & " : ", True, True, -1)
               End If
               ' Checked again after the selection attempt, because SelectItemByString may find no
               ' matching entry. The controls reload only when the list really shows this record's
               ' date.
               If qddSiblings.Text.StartsWith(FormatTELTANORDate(txcapers.TxcapersEffDate) & " : ") Then
                  LoadCAPERSTables()
               End If
            Else
               ClearForm()
            End If
         Else
            ClearForm()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Add and change modes set identical states: save, clear and inspect are on, add, change and
   ''' delete are off, and the sibling list is locked. Select mode reverses this, with add, change
   ''' and delete following the _CanAdd, _CanChange and _CanDelete permissions. Any exception is
   ''' swallowed.
   ''' </summary>
   Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
      If _FormIsClosing Then Exit Sub
      Try
         Dim blnEnabled As Boolean
         Select Case datamode
            Case DATA_FORM_MODE.ADD_MODE
               tsbAdd.Enabled = False
               tsbChange.Enabled = False
               tsbClearForm.Enabled = True
               tsbDelete.Enabled = False
               tsbInspect.Enabled = True
               tsbSaveandReturn.Enabled = True
               tsbSaveandStay.Enabled = True
               qddSiblings.Editable = False
            Case DATA_FORM_MODE.CHANGE_MODE
               tsbAdd.Enabled = False
               tsbChange.Enabled = False
               tsbClearForm.Enabled = True
               tsbDelete.Enabled = False
               tsbInspect.Enabled = True
               tsbSaveandReturn.Enabled = True
               tsbSaveandStay.Enabled = True
               qddSiblings.Editable = False
            Case DATA_FORM_MODE.SELECT_MODE
               tsbAdd.Enabled = _CanAdd
               tsbChange.Enabled = _CanChange
               tsbClearForm.Enabled = False
               tsbDelete.Enabled = _CanDelete
               tsbInspect.Enabled = False
               tsbSaveandReturn.Enabled = False
               tsbSaveandStay.Enabled = False
               qddSiblings.Editable = True
         End Select
         ' Each Options menu item copies its toolbar button's state, so the two always agree after
         ' this call.
         mnuOptions_Add.Enabled = tsbAdd.Enabled
         mnuOptions_Change.Enabled = tsbChange.Enabled
         mnuOptions_ClearForm.Enabled = tsbClearForm.Enabled
         mnuOptions_Delete.Enabled = tsbDelete.Enabled
         mnuOptions_Inspect.Enabled = tsbInspect.Enabled
         mnuOptions_SaveAndReturn.Enabled = tsbSaveandReturn.Enabled
         mnuOptions_SaveAndStay.Enabled = tsbSaveandStay.Enabled
         ' Any mode other than SELECT_MODE makes the fields editable. For example, BROWSE_MODE
         ' matches no Case above, so it leaves the buttons as they were but still enables every
         ' field.
         blnEnabled = (datamode <> DATA_FORM_MODE.SELECT_MODE)
         qtbTxcapersComment.Enabled = blnEnabled
         qmbTxcapersEeRate.Enabled = blnEnabled
         qmbTxcapersErRate.Enabled = blnEnabled
         qmbTxcapersSurvBen.Enabled = blnEnabled
         qmbTxcapersRlRate.Enabled = blnEnabled
         qmbTxcapersRlRedRate.Enabled = blnEnabled
         qmbTxcapersNewEeRate.Enabled = blnEnabled
         qmbTxcapersNewErRate.Enabled = blnEnabled
         qmbTxcapersNewSurvBen.Enabled = blnEnabled
         qmbTxcapersNewRlRate.Enabled = blnEnabled
         qmbTxcapersNewRlRedRate.Enabled = blnEnabled
         qmbTxcapersNewEEMaxOA.Enabled = blnEnabled
         qmbTxcapersNewERMaxOA.Enabled = blnEnabled
         qmbTxcapersNewEEMaxNOA.Enabled = blnEnabled
         qmbTxcapersNewERMaxNOA.Enabled = blnEnabled

      Catch ex As Exception
      End Try
   End Sub

   ''' <summary>
   ''' Sets every amount to "0" and blanks the comment. The effective date is kept when the current
   ''' record has a non-zero one and is cleared otherwise.
   ''' </summary>
   Private Sub ClearForm()
      qtbTxcapersComment.Text = ""
      If isZeroDate(txcapers.TxcapersEffDate) Then
         qdpTxcapersEffDate.ClearDate()
         qlTxcapersEffDate.Text = ""
      Else
         qdpTxcapersEffDate.Value = txcapers.TxcapersEffDate
         qlTxcapersEffDate.Text = FormatTELTANORDate(txcapers.TxcapersEffDate)
      End If
      qtbTxcapersComment.Text = ""
      qmbTxcapersEeRate.ClipText = "0"
      qmbTxcapersErRate.ClipText = "0"
      qmbTxcapersSurvBen.ClipText = "0"
      qmbTxcapersRlRate.ClipText = "0"
      qmbTxcapersRlRedRate.ClipText = "0"
      qmbTxcapersNewEeRate.ClipText = "0"
      qmbTxcapersNewErRate.ClipText = "0"
      qmbTxcapersNewSurvBen.ClipText = "0"
      qmbTxcapersNewRlRate.ClipText = "0"
      qmbTxcapersNewRlRedRate.ClipText = "0"
      qmbTxcapersNewEEMaxOA.ClipText = "0"
      qmbTxcapersNewERMaxOA.ClipText = "0"
      qmbTxcapersNewEEMaxNOA.ClipText = "0"
      qmbTxcapersNewERMaxNOA.ClipText = "0"
   End Sub

   ''' <summary>
   ''' Builds a record from the screen, starting from initTT08Structure's defaults, so fields not
   ''' set here keep those values. The "0" prefix lets an empty box parse as zero: "" becomes "0",
   ''' which is 0, and "7.5" becomes "07.5", which gives 7.5 / 100 = 0.075.
   ''' </summary>
   Private Function FillCAPERSTable() As TXCAPERS
      Dim CAPERSTable As New TXCAPERS
      initTT08Structure(CAPERSTable)
      CAPERSTable.TxcapersComment = qtbTxcapersComment.Text.Trim()
      CAPERSTable.TxcapersEffDate = qdpTxcapersEffDate.DateOnScreen
      CAPERSTable.TxcapersEeRate = (CDec("0" & qmbTxcapersEeRate.Text) / 100)
      CAPERSTable.TxcapersErRate = (CDec("0" & qmbTxcapersErRate.Text) / 100)
      CAPERSTable.TxcapersSurvBen = CDbl(CDec("0" & qmbTxcapersSurvBen.Text))
      CAPERSTable.TxcapersRlRate = (CDec("0" & qmbTxcapersRlRate.Text) / 100)
      CAPERSTable.TxcapersRlRedRate = (CDec("0" & qmbTxcapersRlRedRate.Text) / 100)
      CAPERSTable.TxcapersNewEeRate = (CDec("0" & qmbTxcapersNewEeRate.Text) / 100)
      CAPERSTable.TxcapersNewErRate = (CDec("0" & qmbTxcapersNewErRate.Text) / 100)
      CAPERSTable.TxcapersNewSurvBen = CDbl(CDec("0" & qmbTxcapersNewSurvBen.Text))
      CAPERSTable.TxcapersNewRlRate = (CDec("0" & qmbTxcapersNewRlRate.Text) / 100)
      CAPERSTable.TxcapersNewRlRedRate = (CDec("0" & qmbTxcapersNewRlRedRate.Text) / 100)
      ' Max amounts and survivor benefit are converted through Decimal to Double without scaling.
      CAPERSTable.TxcapersNewEeMaxOa = CDbl(CDec("0" & qmbTxcapersNewEEMaxOA.Text))
      CAPERSTable.TxcapersNewErMaxOa = CDbl(CDec("0" & qmbTxcapersNewERMaxOA.Text))
      CAPERSTable.TxcapersNewEeMaxNoa = CDbl(CDec("0" & qmbTxcapersNewEEMaxNOA.Text))
      CAPERSTable.TxcapersNewErMaxNoa = CDbl(CDec("0" & qmbTxcapersNewERMaxNOA.Text))
      Return CAPERSTable
   End Function

   ''' <summary>
   ''' Fetches the record for the given date. A returned record with a zero effective date is taken
   ''' to mean that no table exists for that date.
   ''' </summary>
   Private Function DoesTT08Exist(ByVal EffDate As DateTime) As Boolean
      Dim CAPERSTable As TXCAPERS = CallForTXCAPERSTable(UserDiNo, UserYear, getCCYYMMDDStringFromDate(EffDate))

      Return Not isZeroDate(CAPERSTable.TxcapersEffDate)
   End Function

End Class
