' Implements the master-file interface for a form that maintains dated workers compensation tax
' rate records for one district. LoadSiblings reads the main form's grid and sibling list, fills
' the siblings drop-down newest first, and loads the record that matches the grid's selected row.
' The Mode setter handles mode changes: entering add mode on a loaded form starts a new record
' through AddTT05, and returning to search mode offers to keep unsaved changes. The MasterFile
' setter clears the form and rebuilds its caption and security. Status text goes to the status
' strip manager when one exists.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases


Partial Public Class frmTT05MF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

	Private zerodate As DateTime = TELTANORDateTimePicker2.ZERO_DATE
	''' <summary>
	''' Both are filled by the MasterFile setter and passed to SetupFormCaption to build the window
	''' caption.
	''' </summary>
	Private Header As String = ""
	Private DistStr As String = ""

	Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		SetUpStatusStrips()
		SetupIcons()
		' Setting the field directly bypasses the Mode setter, so construction skips its dirty
		' check and its automatic add.
		_Mode = DATA_FORM_MODE.SearchMode
	End Sub

	Sub New(ByVal datamode As DATA_FORM_MODE)
		Me.New()
		' This uses the Mode setter. AddTT05 runs from here only if _FormLoaded is already set;
		' otherwise LoadSiblings performs the add.
		Mode = datamode
	End Sub

#Region "Standard Interface methods and properties"

	Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
		Try
			' With no status strip manager the message is dropped, and any failure while showing
			' it is ignored.
			If _SSManager Is Nothing Then
				Exit Sub
			End If
			_SSManager.setStatusMessage(pstrMessage)
		Catch ex As Exception
			'Just Continue
		End Try
	End Sub

	Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
		'nothing here
	End Sub

	Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
		Get
			Return _InitialRow
		End Get
		Set(ByVal Value As Integer)
			_InitialRow = Value
		End Set
	End Property

	Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
		If _FormIsClosing Then
			Exit Sub
		End If
		Dim strSearchCode As String = ""
		Dim strCode As String
		Dim strDate As String
		Dim strSibs() As String
		Dim li As SharedClasses.TELTANORListItem
		Dim cbo As TELTANORComboBox

		Try
			If ModeAddNoPreload = False Then
				' Columns 0 and 1 of the selected grid row give the code and date. Joined as "code
				' : date", they match a drop-down item's text for selection later; any failure
				' leaves the search string empty.
				strCode = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString.Trim
				strDate = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString.Trim
				If IsDate(strCode) Then strCode = modGlobal.FormatTELTANORDate(CDate(strCode))
				strSearchCode = strCode & " : " & strDate
			End If
		Catch e As Exception
			'Just keep going
		End Try
		strSibs = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
		cbo = Me.qddSiblings
		If pblnReload Then
			cbo.Clear()
		End If
		Dim dic As SortedDictionary(Of DateTime, String) = New SortedDictionary(Of DateTime, String)
		For i As Integer = 0 To UBound(strSibs)
			' Each sibling string carries a date in its first 30 characters and a description from
			' character 31. Entries without a valid date are skipped, and only the first entry for
			' each date is kept.
			If IsDate(Trim(Mid(strSibs(i), 1, 30))) Then
				If Not dic.ContainsKey(CDate(Trim(Mid(strSibs(i), 1, 30)))) Then
					dic.Add(CDate(Trim(Mid(strSibs(i), 1, 30))), Trim(Mid(strSibs(i), 31)))
				End If
			Else
				'Just keep going not a record
			End If
		Next
		'just add them and forget the dictionary
		For Each k As DateTime In dic.Keys
			Dim v As String = dic(k)
			li = New TELTANORListItem(modGlobal.FormatTELTANORDate(k) & " : " & v.ToString)
			' The dictionary yields dates in ascending order and each one is inserted at the top,
			' so the list ends newest first: 2019 then 2021 gives 2021 above 2019.
			cbo.Items.Insert(0, li)
		Next


		SetSiblingsLabel()
		Me.qtbDiNo.Text = EntryPoint._mainForm.CurDi()
		If ModeAddNoPreload = False Then
			SelectItemByString(qddSiblings, strSearchCode, True, True, -1)
			If Me.qddSiblings.Items.Count > 0 AndAlso Me.qddSiblings.SelectedIndex >= 0 Then
				LoadRecord()
			End If
		End If
		Select Case Me.Mode
			Case DATA_FORM_MODE.AddMode
				If ModeAddNoPreload = True Then
					InitWCMPTable()
				End If
				_IgnoreQddSiblingsChange = True
				If _AddedOnLoad = False Then
					_AddedOnLoad = True
					' Messages are pumped until the tax tables finish loading, so AddTT05 never
					' starts mid-fetch. _AddedOnLoad limits this add to once per load.
					Do While _GettingTT05Tables = True
						Application.DoEvents()
					Loop

					Me.AddTT05()
				End If

				If Me.Mode = DATA_FORM_MODE.AddMode Then
					cbo.SelectedIndex = -1
				End If
				_IgnoreQddSiblingsChange = False
			Case DATA_FORM_MODE.EditMode
				_AddedOnLoad = False
			Case DATA_FORM_MODE.SearchMode
				_AddedOnLoad = False
		End Select
		cbo = Nothing
	End Sub

	Private Sub SetSiblingsLabel()
		Dim strAppend As String = "s"
		Dim CvtBlank As Integer
		' A blank first item is not counted. Three items with a blank first gives "2 records for
		' District ...", and exactly one real item drops the plural s.
		If Me.qddSiblings.Items.Count >= 1 AndAlso Me.qddSiblings.Items.Item(0).ToString.Trim = "" Then
			CvtBlank = 1
		End If

		If Me.qddSiblings.Items.Count - CvtBlank = 1 Then
			strAppend = ""
		End If
		Me.qlSiblings.Text = (Me.qddSiblings.Items.Count - CvtBlank).ToString & " record" & strAppend & " for District " & Me.qtbDiNo.Text
	End Sub

	Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
		Set(ByVal Value As CMasterfile)
			ClearForm()
			_MasterFile = Value
			' The header takes the form "Name (SecurityID)", built after ClearForm has emptied the
			' previous record.
			Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"
			DistStr = GetDistrictName()
			CoreRoutines.SetupFormCaption(Me, Header, DistStr, "TELTANOR/OASIS")
			Title = Me.Text
			SetSecurity()
		End Set
		Get
			Return _MasterFile
		End Get
	End Property

	Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
		Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
			_AddedOnLoad = False
			Dim boolAdd As Boolean
			' This records whether the change is into add mode on an already loaded form. Only
			' then does the setter start a new record after SetFormMode.
			If Me.Mode <> DATA_FORM_MODE.AddMode AndAlso Value = DATA_FORM_MODE.AddMode Then
				boolAdd = Me._FormLoaded
			End If
			If _Mode <> DATA_FORM_MODE.SearchMode AndAlso Value = DATA_FORM_MODE.SearchMode Then
				CheckDirties()
				' Answering Yes exits with the mode unchanged so the user can save. Answering No,
				' or having a clean form, continues into search mode.
				If Dirty AndAlso Not _SaveSuceeded AndAlso MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Cancel Changes", _
				   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
					Exit Property
				End If
			End If
			_Mode = Value

			SetFormMode(Value)
			If boolAdd Then
				If Me.qtbDiNo.Text = "" Then
					Me.qtbDiNo.Text = EntryPoint._mainForm.CurDi()
				End If
				_AddedOnLoad = True
				AddTT05()
			End If
		End Set
		Get
			Return _Mode
		End Get
	End Property

	Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
		Get
			Return _ModeAddNoPreload
		End Get
		Set(ByVal Value As Boolean)
			_ModeAddNoPreload = Value
		End Set
	End Property

	Public Sub RemoveARecord(ByVal pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
		Dim cbo As TELTANORComboBox = Me.qddSiblings
		' Removes the item for the given code, then reloads whatever record the drop-down now
		' shows.
		RemoveListitem(cbo, pstrCode, Me.qddSiblings.Text)
		Me.qddSiblings = cbo
		Me.LoadRecord()
	End Sub

	Public Function Save() As Object Implements _IComplicatedMasterFile.Save
		Return Nothing
	End Function

	'nothing here
	Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
	End Sub

	Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
		Dim bln As Boolean = VerifyTaxTable(msg)
		If bln = False Then
			MessageBox.Show(msg)
		End If
		' The message reaches the status strip even when verification succeeds, with line breaks
		' turned into sentence breaks.
		DisplayMessage(Replace(msg, vbNewLine, ".  "))
		Verify = bln
	End Function


#End Region

	Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - Workers Compensation (TT05)"
End Class
