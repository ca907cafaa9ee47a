' Sets up a master-file selection form. The constructor stores the calling form name and
' master-file type in lowercase, turns on datatable mode, and enables or disables the return and
' add/remove controls from AllowReturnData. District and year default to the logged-in user's
' values and are replaced only when numeric arguments are passed.
Imports VelriLia.modGlobal

Partial Public Class frmMasterFileSelect
	Inherits System.Windows.Forms.Form

	Private WithEvents _XDSCB As New MyXDSCallBack
	Private _SortBy As SortTypeEnum = SortTypeEnum.ByCodeAscending
	''' <summary>
	''' VB array bounds run 0 to 20, so each of these arrays has 21 slots.
	''' </summary>
	Dim arrayEntryFound(20) As Boolean
	Dim arrayEntryValue(20) As String
	Public Sub New(ByVal CallingForm As String, ByVal MFType As String, Optional ByVal UseOnlyExistingCodes As Boolean = True, Optional ByVal CurrentDistrict As String = "", Optional ByVal CurrentYear4Digits As String = "", Optional ByVal AllowReturnData As Boolean = True, Optional ByVal UseDatatable As Boolean = False)
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		_UseDatatable = UseDatatable
		If _UseDatatable = True Then
			PictureBox1.Visible = False 'we do not need to iterate a drop down to a table of fox code and will change to a radio button column when displaying
		End If
		' A caller that passes False gets these return, add and remove controls disabled.
		tsbReturn.Enabled = AllowReturnData
		tsmReturn.Enabled = AllowReturnData

		btnAdd.Enabled = AllowReturnData
		btnRemove.Enabled = AllowReturnData
		tsbReturn.Enabled = AllowReturnData
		tsbReturn.Enabled = AllowReturnData
		booUseOnlyExistingCodes = UseOnlyExistingCodes
		' Stored lowercase, so "Vendor" and "VENDOR" give the same stored value.
		strCallingForm = LCase(CallingForm)
		strMFType = LCase(MFType)
		' Field initializers run before this body, so an empty or non-numeric district keeps the
		' UserDiNo default.
		If IsNumeric(CurrentDistrict) Then _CurrentDistrict = CurrentDistrict
		' An empty or non-numeric year keeps the user-year default, which also goes through
		' getFullYear.
		If IsNumeric(CurrentYear4Digits) Then _CurrentYear4Digits = getFullYear(CurrentYear4Digits)
	End Sub
	Private _CurrentDistrict As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
	Private _CurrentYear4Digits As String = getFullYear(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)
	Public Property CodeColumnName() As String
		Get
			Return _CodeColumnName
		End Get
		Set(ByVal Value As String)
			_CodeColumnName = Value
		End Set
	End Property
	Public Property DescColumnName() As String
		Get
			Return _DescColumnName
		End Get
		Set(ByVal Value As String)
			_DescColumnName = Value
		End Set
	End Property
	Public Property DescByCodeColumnName() As String
		Get
			Return _DescByCodeColumnName
		End Get
		Set(ByVal Value As String)
			_DescByCodeColumnName = Value
		End Set
	End Property
	Public Property DescByNameColumnName() As String
		Get
			Return _DescByNameColumnName
		End Get
		Set(ByVal Value As String)
			_DescByNameColumnName = Value
		End Set
	End Property
	Public Property CurrDataTable() As DataTable
		Get
			Return _CurrDataTable
		End Get
		Set(ByVal Value As DataTable)
			_CurrDataTable = Value
		End Set
	End Property
	Public Property RetSysCodes() As String
		Get
			' Reads go through GetFixedLengthString with length 10 and a space fill, while the
			' setter keeps the raw value.
			Return TELTANORSystem.TELTANORNetBase.CoreRoutines.GetFixedLengthString(_RetSysCodes, 10, " "c, True)
		End Get
		Set(ByVal Value As String)
			_RetSysCodes = Value
		End Set
	End Property
End Class
