' Holds the form's dirty flag and caption title, the record property that fills or clears the
' screen, and the inspect-mode setup. SetFormMode writes the mode to the status strip, clears
' Dirty when entering inspect, then calls EnableControls. In inspect mode, EnableControls locks
' every field. It then either clears the form when the record's effective date is a zero date, or
' selects that date in the sibling dropdown. SetUpStatusStrips has to run before SetFormMode,
' because SetFormMode writes to _SSManager's mode panel. Most methods return at once while
' _FormIsClosing is set.
#Region "Option Statements"

Option Explicit On
Option Strict On

#End Region

#Region "Imports Statements"
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases.PERPAY.TablesMaint
Imports TELTANORSystem.FileHandling
Imports TELTANORSystem.ConstantsAndStructures.TELTANORMenuItem
#End Region

#Region "Namespace"
#End Region

Partial Public Class frmTT01MF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

#Region "Variables"

	Private WithEvents _frmDeleteFederalTaxTable As frmDeleteTT01

#Region "Dirty related variables can only change in use with the dirty property. Read them as needed"

	''' <summary>
	''' While _MySetup is set, the setter returns before storing, so loading values during setup
	''' never marks the form dirty. Setting True rebuilds the caption from Title plus " *", but only
	''' when the caption does not already end in " *". For example, Title "Fed Tax" becomes "Fed Tax
	''' *", and setting True again leaves it alone. Setting False restores the bare Title.
	''' </summary>
	Public Property Dirty() As Boolean
		Get
			Return _Dirty
		End Get
		Set(ByVal value As Boolean)
			If _MySetup Then Exit Property
			_Dirty = value
			If _Dirty = True Then
				' This checks the last two characters of the current caption, so repeated True
				' assignments never stack markers such as "Fed Tax * *".
				If Strings.Right(Me.Text, 2) <> " *" Then
					Me.Text = Me.Title & " *"
				End If
			Else
				Me.Text = Me.Title
			End If
		End Set

	End Property
#End Region

	Private WithEvents _SSManager As TELTANORStatusStripManager

	Private _FirstTimeInForm As Boolean


#End Region

#Region "Properties"
	''' <summary>
	''' The getter treats Nothing or whitespace-only as unset, stores _MyDefaultTitle back into
	''' _MyTitle and returns it. Callers therefore never get an empty title. The setter rewrites the
	''' caption at once and keeps the " *" marker if Dirty is currently True.
	''' </summary>
	Public Property Title() As String
		Get
			If _MyTitle Is Nothing OrElse _MyTitle.Trim = "" Then
				_MyTitle = _MyDefaultTitle
			End If
			Return (_MyTitle)
		End Get
		Set(ByVal value As String)
			_MyTitle = value
			If Dirty Then
				Me.Text = _MyTitle & " *"
			Else
				Me.Text = _MyTitle
			End If
		End Set
	End Property
	''' <summary>
	''' Assigning the record also refreshes the screen. A Nothing Txfit00Comment sends the form to
	''' ClearForm, and anything else to LoadFederalTaxTables. The setter reads the comment from the
	''' value right away, so the value assigned must be an object, not Nothing.
	''' </summary>
	Private Property txfit00() As TXFIT00
		Get
			Return _txfit00
		End Get
		Set(ByVal value As TXFIT00)
			_txfit00 = value
			If _txfit00.Txfit00Comment Is Nothing Then
				ClearForm()
			Else
				LoadFederalTaxTables()
			End If
		End Set
	End Property
#End Region

#Region "Private Methods"

	''' <summary>
	''' Builds the status strip manager for maintenance in inspect mode and turns on the data access
	''' mode panel. SetFormMode later only changes that panel's text, so it depends on _SSManager
	''' already existing.
	''' </summary>
	Private Sub SetUpStatusStrips()
		If _FormIsClosing Then Exit Sub
		_SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.Maintenance, DATA_FORM_MODE.INSPECT)
		_SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.Maintenance, DATA_FORM_MODE.INSPECT)
		_SSManager.DataAccessModePanel.Visible = True
		_SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.INSPECT)
	End Sub

	''' <summary>
	''' Each toolbar button and its matching Options menu item get the same icon, so a change to one
	''' image should be made in both places. The tooltips show the key combinations as text only;
	''' nothing here binds those keys.
	''' </summary>
	Private Sub SetupIcons()
		If _FormIsClosing Then Exit Sub
		Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

		mnuFile_Exit.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap()
		tsbSaveandReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()
		tsbSaveandReturn.ToolTipText = "Save All and Return [F2]"
		mnuOptions_SaveAndReturn.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap()
		tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap()
		tsbSaveandStay.ToolTipText = "Save All and Stay [F9]"
		mnuOptions_SaveAndStay.Image = TELTANORGlobal.GetTELTANORIcon("icoFLOPPY24").ToBitmap()
		tsbAdd.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()
		tsbAdd.ToolTipText = "Add New Tax Table [Ctrl+F6]"
		mnuOptions_Add.Image = TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap()
		tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
		tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
		mnuOptions_Delete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap()
		tsbChange.ToolTipText = "Change [Ctrl+F9]"
		tsbChange.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap()
		mnuOptions_Change.Image = TELTANORGlobal.GetTELTANORIcon("icoUP24").ToBitmap()
		tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
		tsbInspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap()
		mnuOptions_Inspect.Image = TELTANORGlobal.GetTELTANORIcon("icoSEARCH224").ToBitmap()
		tsbClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
		tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
		mnuOptions_ClearForm.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap()
		tsbPrintScreen.ToolTipText = "Print Screen [F11]"
		tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
		mnuOptions_PrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap()
		tsbGridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap()
		tsbGridOutput.ToolTipText = "Grid Output [Shift + F11]"
		mnuOptions_GridOutput.Image = TELTANORGlobal.GetTELTANORIcon("icoTABLE24").ToBitmap()
		tsbInstaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap()
		tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
		mnuOptions_Instaprint.Image = TELTANORGlobal.GetTELTANORIcon("icoWRITE24").ToBitmap()

		' Import and Export have their own toolbar buttons and top-level menu items, separate from
		' the Options menu.
		tsbImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap()
		mnuImport.Image = TELTANORGlobal.GetTELTANORIcon("icoQUICKADD24").ToBitmap()
		tsbImport.ToolTipText = "Import Federal Tax Table Data"
		tsbExport.Image = TELTANORGlobal.GetTELTANORIcon("icoCOPYALL24").ToBitmap()
		mnuExport.Image = TELTANORGlobal.GetTELTANORIcon("icoCOPYALL24").ToBitmap()
		tsbExport.ToolTipText = "Export Federal Tax Table Data"
	End Sub

	''' <summary>
	''' The order matters. The mode text is updated first, then Dirty is cleared, and only for
	''' inspect, because change and add modes keep any pending edits marked. Control states are set
	''' last.
	''' </summary>
	Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)
		If _FormIsClosing Then Exit Sub
		_SSManager.DataAccessModePanel.Text = ModeString(datamode)
		If datamode = DATA_FORM_MODE.INSPECT Then
			Dirty = False
		End If
		EnableControls(datamode)
	End Sub
	Private Sub EnableControls(ByVal datamode As DATA_FORM_MODE)
		If _FormIsClosing Then Exit Sub
		Try
			If datamode = DATA_FORM_MODE.INSPECT Then
				EnableControls_Inspect()
				' Not Not cancels itself out, so this is simply the zero-date test. A record with
				' a zero effective date has nothing to show, and the form is cleared instead.
				If Not Not (isZeroDate(txfit00.Txfit00EffDate)) Then
					ClearForm()
				Else
					' The dropdown is only re-synced when nothing is selected yet. The lookup
					' matches an item whose text begins with the formatted effective date followed
					' by " : ".
					If Not Not (qddSiblings.SelectedIndex = -1) Then
						' The flag is raised only for this programmatic selection and lowered
						' right after, so it is not left on for the user's own choices.
						_IgnoreQddSiblingsChange = True
						Dim sEffDate As String = FormatTELTANORDate(txfit00.Txfit00EffDate)
						SelectItemByString(qddSiblings, sEffDate & " : ", True, True, -1)
						_IgnoreQddSiblingsChange = False
					End If
				End If
			ElseIf datamode = DATA_FORM_MODE.CHANGE Then
				EnableControls_Change()
			ElseIf datamode = DATA_FORM_MODE.ADDREC Then
				EnableControls_Add()
			End If

		Catch ex As Exception
			_IgnoreQddSiblingsChange = False
			System.Windows.Forms.MessageBox.Show(ex.Message, Me.Title, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try


	End Sub
	''' <summary>
	''' Change, Add and Delete follow the permission fields _CanChange, _CanAdd and _CanDelete.
	''' Save, Inspect and Import are always off in this mode. The menu items copy the toolbar
	''' states, so the toolbar must be set first. Of the data controls, only qddSiblings stays
	''' editable, so the user can switch to another table.
	''' </summary>
	Private Sub EnableControls_Inspect()
		tsbChange.Enabled = _CanChange
		tsbAdd.Enabled = _CanAdd
		tsbDelete.Enabled = _CanDelete
		tsbInspect.Enabled = False
		tsbSaveandReturn.Enabled = False
		tsbSaveandStay.Enabled = False
		tsbImport.Enabled = False

		mnuOptions_Change.Enabled = tsbChange.Enabled
		mnuOptions_Add.Enabled = tsbAdd.Enabled
		mnuOptions_Delete.Enabled = tsbDelete.Enabled
		mnuOptions_Inspect.Enabled = False
		mnuOptions_SaveAndStay.Enabled = False
		mnuOptions_SaveAndReturn.Enabled = False
		mnuImport.Enabled = False

		qddSiblings.Editable = True
		qdpTxfit00EffDate.Editable = False
		qtbTxfit00Comment.Editable = False
		qckTxfit00NeicFlag.Editable = False
		qmbTxfit00EicAMax.Editable = False
		qmbTxfit00EicAMaxAmt.Editable = False
		qmbTxfit00EicAMaxPct.Editable = False
		qmbTxfit00EicAMin.Editable = False
		qmbTxfit00EicAMinPct.Editable = False
		qmbTxfit00EicBMax.Editable = False
		qmbTxfit00EicBMaxAmt.Editable = False
		qmbTxfit00EicBMaxPct.Editable = False
		qmbTxfit00EicBMin.Editable = False
		qmbTxfit00EicBMinPct.Editable = False
		qmbTxfit00NeicAMax.Editable = False
		qmbTxfit00NeicAMaxAmt.Editable = False
		qmbTxfit00NeicAMaxPct.Editable = False
		qmbTxfit00NeicAMin.Editable = False
		qmbTxfit00NeicAMinPct.Editable = False
		qmbTxfit00NeicBMax.Editable = False
		qmbTxfit00NeicBMaxAmt.Editable = False
		qmbTxfit00NeicBMaxPct.Editable = False
		qmbTxfit00NeicBMin.Editable = False
		qmbTxfit00NeicBMinPct.Editable = False
		qmbTxfit00NeicCMax.Editable = False
		qmbTxfit00NeicCMaxAmt.Editable = False
		qmbTxfit00NeicCMaxPct.Editable = False
		qmbTxfit00NeicCMin.Editable = False
		qmbTxfit00NeicCMinPct.Editable = False
		qmbTxfit00NotOver0.Editable = False
		qmbTxfit00NotOver1.Editable = False
		qmbTxfit00NotOver10.Editable = False
		qmbTxfit00NotOver11.Editable = False
		qmbTxfit00NotOver12.Editable = False
		qmbTxfit00NotOver13.Editable = False
		qmbTxfit00NotOver14.Editable = False
		qmbTxfit00NotOver15.Editable = False
		qmbTxfit00NotOver16.Editable = False
		qmbTxfit00NotOver17.Editable = False
		qmbTxfit00NotOver18.Editable = False
		qmbTxfit00NotOver19.Editable = False
		qmbTxfit00NotOver2.Editable = False
		qmbTxfit00NotOver3.Editable = False
		qmbTxfit00NotOver4.Editable = False
		qmbTxfit00NotOver5.Editable = False
		qmbTxfit00NotOver6.Editable = False
		qmbTxfit00NotOver7.Editable = False
		qmbTxfit00NotOver8.Editable = False
		qmbTxfit00NotOver9.Editable = False
		qmbTxfit00SupRate.Editable = False
		qmbTxfit00TaxBase12.Editable = False
		qmbTxfit00TaxBase13.Editable = False
		qmbTxfit00TaxBase14.Editable = False
		qmbTxfit00TaxBase15.Editable = False
		qmbTxfit00TaxBase16.Editable = False
		qmbTxfit00TaxBase17.Editable = False
		qmbTxfit00TaxBase18.Editable = False
		qmbTxfit00TaxBase19.Editable = False
		qmbTxfit00TaxBase2.Editable = False
		qmbTxfit00TaxBase3.Editable = False
		qmbTxfit00TaxBase4.Editable = False
		qmbTxfit00TaxBase5.Editable = False
		qmbTxfit00TaxBase6.Editable = False
		qmbTxfit00TaxBase7.Editable = False
		qmbTxfit00TaxBase8.Editable = False
		qmbTxfit00TaxBase9.Editable = False
		qmbTxfit00TaxPct1.Editable = False
		qmbTxfit00TaxPct11.Editable = False
		qmbTxfit00TaxPct12.Editable = False
		qmbTxfit00TaxPct13.Editable = False
		qmbTxfit00TaxPct14.Editable = False
		qmbTxfit00TaxPct15.Editable = False
		qmbTxfit00TaxPct16.Editable = False
		qmbTxfit00TaxPct17.Editable = False
		qmbTxfit00TaxPct18.Editable = False
		qmbTxfit00TaxPct19.Editable = False
		qmbTxfit00TaxPct2.Editable = False
		qmbTxfit00TaxPct3.Editable = False
		qmbTxfit00TaxPct4.Editable = False
		qmbTxfit00TaxPct5.Editable = False
		qmbTxfit00TaxPct6.Editable = False
		qmbTxfit00TaxPct7.Editable = False
		qmbTxfit00TaxPct8.Editable = False
		qmbTxfit00TaxPct9.Editable = False
		qmbTxfit00WhAllow.Editable = False

		'2020 NEW WITHHOLDING TABLES
		qmbTxfit002020MAdjust.Editable = False
		qmbTxfit002020SAdjust.Editable = False
		qtbTxfit00Comment.Editable = False
		qmbTxfit00NraWageAdj.Editable = False
		qmbTxfit00NraWageAdj2020.Editable = False


		' The withholding brackets use one index scheme across six panels: single is 0–9, married
		' is 10–19 and head of household is 20–29. Each group has a WS (Old) panel and a WC (New)
		' panel. For example, i = 3 touches Over3, Over13 and Over23 in both. Controls are found
		' by name, so a renamed or missing control makes CType yield Nothing, and setting Editable
		' then throws. When this runs through EnableControls, that exception ends up in its catch.
		For i As Integer = 0 To 9 Step 1
			Dim ControlName As String = ""
			' Over fields exist only for positions 1–9 of each group (1–9, 11–19, 21–29). Position
			' 0 has only a NotOver field.
			If i <> 0 Then
				ControlName = "qmb20WSOver" & i.ToString
				CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCOver" & i.ToString
				CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSOver" & (i + 10).ToString
				CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCOver" & (i + 10).ToString
				CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSOver" & (i + 20).ToString
				CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCOver" & (i + 20).ToString
				CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			End If
			ControlName = "qmb20WSNotOver" & i.ToString
			CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			ControlName = "qmb20WCNotOver" & i.ToString
			CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			ControlName = "qmb20WSNotOver" & (i + 10).ToString
			CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			ControlName = "qmb20WCNotOver" & (i + 10).ToString
			CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			ControlName = "qmb20WSNotOver" & (i + 20).ToString
			CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
			ControlName = "qmb20WCNotOver" & (i + 20).ToString
			CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False

			' The empty Then branch skips positions 0 and 1, so TaxBase fields start at 2, 12 and
			' 22 in each group.
			If (i = 0 Or i = 1) Then
			Else
				ControlName = "qmb20WSTaxBase" & i.ToString
				CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxBase" & i.ToString
				CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSTaxBase" & (i + 10).ToString
				CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxBase" & (i + 10).ToString
				CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSTaxBase" & (i + 20).ToString
				CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxBase" & (i + 20).ToString
				CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False


			End If

			' Like Over, TaxPct fields begin at position 1 in each group, so index 0, 10 and 20
			' are skipped.
			If i <> 0 Then
				ControlName = "qmb20WSTaxPct" & i.ToString
				CType(WitholdSingleOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxPct" & i.ToString
				CType(WitholdSingleNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSTaxPct" & (i + 10).ToString
				CType(WitholdMarriedOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxPct" & (i + 10).ToString
				CType(WitholdMarriedNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WSTaxPct" & (i + 20).ToString
				CType(WitholdHOHOld.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False
				ControlName = "qmb20WCTaxPct" & (i + 20).ToString
				CType(WitholdHOHNew.Controls(ControlName), TELTANORMoneyTextBoxControl).Editable = False

			End If

		Next


	End Sub
#End Region

End Class
#Region "Namespace Close"
#End Region
