' Sets up a master-file form for viewing, editing or adding a record, and builds the fixed code
' lists its dropdowns offer. On load it restores settings, sets up the status strips and icons,
' and builds the in-memory code tables. It then binds those tables to the combo boxes and either
' fills the dropdowns from the record selected in the main form's grid or applies preset values
' for a new record. BuildDatatables must run before LoadHardCodedDropdowns, because the combos
' bind to the tables it fills. Dirty tracks unsaved changes and shows them in the status strip,
' and closing the form asks for confirmation while changes are pending in edit or add mode.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.NetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations


Partial Public Class frmVDMF
  Inherits System.Windows.Forms.Form
  Implements _IComplicatedMasterFile

  Private _FormLoading As Boolean = False
  Private _DDLoading As Boolean = False
  Private _ModeAddNoPreload As Boolean = False
  Private _LastVerifyError As String = ""
  ''' <summary>
  ''' Filled in LoadHardCodedDropdowns from the main form's sibling records, with Key and
  ''' Description columns, and bound to cmbOtherVolDed.
  ''' </summary>
  Private _OtherVolDed As New DataTable("_OtherVolDed")
  ''' <summary>
  ''' BuildDatatables gives this table its Value/Description schema and then replaces the five
  ''' tables below with clones of it, so their initial instances here are discarded at load.
  ''' </summary>
  Private _Class As New DataTable("_Class")
  Private _Subj As New DataTable("_Subj")
  Private _BenMap As New DataTable("_BenMap")
  Private _PayCycle As New DataTable("_PayCycle")
  Private _VLDOverride As New DataTable("_VLDOverride")
  Private _State As New DataTable("_State")
  ''' <summary>
  ''' Supplies the bottom label text and the preset values that SetPresets applies to a new record
  ''' when no grid row is preloaded.
  ''' </summary>
  Private _VDPreset As New VDPresets
  Private _CurrentFormat As String = ""
  Private _boofromDelete As Boolean = False

#Region " Handle Dirty "

  Public Property Dirty() As Boolean
    Get
      Return Me._Dirty
    End Get
    Set(ByVal value As Boolean)
      Try
        ' In view mode the flag is forced to False, so a view never shows the change marker or
        ' triggers the close prompt.
        If Mode = DATA_FORM_MODE.DFM_MODE_VIEW Then value = False
        Me._Dirty = value
        ' Both the status strip manager and its DirtyPanel item are checked before the marker is
        ' written, and the empty Catch keeps any failure here from escaping the setter.
        If Me._SSManager IsNot Nothing AndAlso Me._SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
          If Me._Dirty Then
            Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
          Else
            Me._SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
          End If
        End If
      Catch ex As Exception
      End Try
    End Set
  End Property

#End Region

  Public Property Title() As String
    Get
      Return Me._MyTitle
    End Get
    Set(ByVal Value As String)
      Me._MyTitle = Value
    End Set
  End Property

  Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
    Get
      Return Me._ModeAddNoPreload
    End Get
    Set(ByVal Value As Boolean)
      Me._ModeAddNoPreload = Value
    End Set
  End Property

  Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
    Get
      Return Me._InitialRow
    End Get
    Set(ByVal Value As Integer)
      Me._InitialRow = Value
    End Set
  End Property

  Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
    Get
      Return Me._Mode
    End Get
    Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
      Me._Mode = Value
    End Set
  End Property

  Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
    Get
      Return Me._MasterFile
    End Get
    Set(ByVal Value As CMasterfile)
      Me._MasterFile = Value
      ' The title is rebuilt only when SecurityID is set, e.g. Description "Vision  " and
      ' SecurityID "VD1" give "Vision (VD1)".
      If Value.SecurityID IsNot Nothing Then Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
    End Set
  End Property

  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Asks about abandoning changes only when the form is dirty and in edit or add mode, and
  ''' answering No cancels the close. SaveSettings runs in every case, including a cancelled close.
  ''' </summary>
  Private Sub frmVDMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If Dirty Then
      If Mode = DATA_FORM_MODE.DFM_MODE_EDIT OrElse Mode = DATA_FORM_MODE.DFM_MODE_ADD Then
        If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
          e.Cancel = True
        End If
      End If
    End If
    SaveSettings()
  End Sub

  Private Sub frmVDMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    LoadSettings()
    SetUpStatusStrips()
    SetupIcons()
    ' The tables must exist before LoadHardCodedDropdowns binds the combo boxes, and both must
    ' finish before SetDropDowns or SetPresets assign SelectedValue.
    BuildDatatables()
    LoadHardCodedDropdowns()
    lblBottomText.Text = _VDPreset._BottomText
    ' Preloads from the grid unless the form is in add mode with ModeAddNoPreload set. View and
    ' edit therefore always preload, and so does add when ModeAddNoPreload is False.
    If Mode <> DATA_FORM_MODE.DFM_MODE_ADD OrElse Not ModeAddNoPreload Then
      ' The record code is taken from column 0 of the main form grid's current row.
      Dim strCode As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
      SetDropDowns(strCode)
    Else
      SetPresets()
    End If
    ' Runs after the values are in place, so enabling can depend on the loaded or preset
    ' selections.
    EnableDisableFields()
  End Sub

  ''' <summary>
  ''' Selects the preset values in four of the combos by their Value column, and always returns an
  ''' empty string.
  ''' </summary>
  Private Function SetPresets() As String
    cmbPaymentCycle.SelectedValue = _VDPreset._PaymentCyclePreset
    cmbVLDOverrideRule.SelectedValue = _VDPreset._VLDOverridePreset
    cmbClass.SelectedValue = _VDPreset._ClassPreset
    cmbBenefitMappyingGroup.SelectedValue = _VDPreset._BenefitMappingPreset
    Return ""
  End Function

  Private Function BuildDatatables() As String
    Dim drRow As DataRow
    Dim intI As Integer

    ' The columns are added before the clones are taken, so all six tables share the
    ' Value/Description schema. Clone copies only the schema, which leaves each clone with no
    ' rows.
    With _Class
      .Columns.Add("Value", System.Type.GetType("System.String"))
      .Columns.Add("Description", System.Type.GetType("System.String"))
      _Subj = .Clone()
      _BenMap = .Clone()
      _PayCycle = .Clone()
      _VLDOverride = .Clone()
      _State = .Clone()
      ' A blank entry comes first, followed by 61 two-digit entries from "00" to "60", where Value
      ' and Description are the same.
      drRow = .NewRow()
      drRow("Value") = ""
      drRow("Description") = ""
      .Rows.Add(drRow)
      For intI = 0 To 60
        drRow = .NewRow()
        drRow("Value") = intI.ToString().PadLeft(2, "0"c)
        drRow("Description") = intI.ToString().PadLeft(2, "0"c)
        .Rows.Add(drRow)
      Next
    End With

    ' Unlike the other lists, the blank choice here has Value "00". The entries after it keep a
    ' padded Value but an unpadded Description, e.g. intI = 2 gives Value "02" shown as "2".
    With _Subj
      drRow = .NewRow()
      drRow("Value") = "00"
      drRow("Description") = ""
      .Rows.Add(drRow)
      For intI = 1 To 3
        drRow = .NewRow()
        drRow("Value") = intI.ToString().PadLeft(2, "0"c)
        drRow("Description") = intI.ToString()
        .Rows.Add(drRow)
      Next
    End With

    ' A blank entry, then 121 four-digit entries from "0000" to "0120", e.g. intI = 7 gives
    ' "0007".
    With _BenMap
      drRow = .NewRow()
      drRow("Value") = ""
      drRow("Description") = ""
      .Rows.Add(drRow)
      For intI = 0 To 120
        drRow = .NewRow()
        drRow("Value") = intI.ToString().PadLeft(4, "0"c)
        drRow("Description") = intI.ToString().PadLeft(4, "0"c)
        .Rows.Add(drRow)
      Next
    End With

    ' Thirteen entries in the order N, P, B, 1 to 9, then C. There is no blank entry, so an empty
    ' stored value matches none of them.
    With _PayCycle
      drRow = .NewRow()
      drRow("Value") = "N"
      drRow("Description") = "N"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "P"
      drRow("Description") = "P"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "B"
      drRow("Description") = "B"
      .Rows.Add(drRow)
      For intI = 1 To 9
        drRow = .NewRow()
        drRow("Value") = intI.ToString()
        drRow("Description") = intI.ToString()
        .Rows.Add(drRow)
      Next
      drRow = .NewRow()
      drRow("Value") = "C"
      drRow("Description") = "C"
      .Rows.Add(drRow)
    End With

    ' A blank entry plus the two codes C and S.
    With _VLDOverride
      drRow = .NewRow()
      drRow("Value") = ""
      drRow("Description") = ""
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "C"
      drRow("Description") = "C"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "S"
      drRow("Description") = "S"
      .Rows.Add(drRow)
    End With

    ' "--" is the placeholder first entry, and the two-letter codes follow in the order they are
    ' added rather than sorted, e.g. MP comes after ND.
    With _State
      drRow = .NewRow()
      drRow("Value") = "--"
      drRow("Description") = "--"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "AL"
      drRow("Description") = "AL"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "AK"
      drRow("Description") = "AK"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "AS"
      drRow("Description") = "AS"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "AZ"
      drRow("Description") = "AZ"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "AR"
      drRow("Description") = "AR"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "CA"
      drRow("Description") = "CA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "CO"
      drRow("Description") = "CO"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "CT"
      drRow("Description") = "CT"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "DE"
      drRow("Description") = "DE"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "DC"
      drRow("Description") = "DC"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "FM"
      drRow("Description") = "FM"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "FL"
      drRow("Description") = "FL"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "GA"
      drRow("Description") = "GA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "GU"
      drRow("Description") = "GU"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "HI"
      drRow("Description") = "HI"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "ID"
      drRow("Description") = "ID"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "IL"
      drRow("Description") = "IL"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "IN"
      drRow("Description") = "IN"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "IA"
      drRow("Description") = "IA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "KS"
      drRow("Description") = "KS"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "KY"
      drRow("Description") = "KY"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "LA"
      drRow("Description") = "LA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "ME"
      drRow("Description") = "ME"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MH"
      drRow("Description") = "MH"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MD"
      drRow("Description") = "MD"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MA"
      drRow("Description") = "MA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MI"
      drRow("Description") = "MI"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MN"
      drRow("Description") = "MN"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MS"
      drRow("Description") = "MS"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MO"
      drRow("Description") = "MO"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MT"
      drRow("Description") = "MT"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NE"
      drRow("Description") = "NE"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NV"
      drRow("Description") = "NV"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NH"
      drRow("Description") = "NH"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NJ"
      drRow("Description") = "NJ"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NM"
      drRow("Description") = "NM"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NY"
      drRow("Description") = "NY"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "NC"
      drRow("Description") = "NC"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "ND"
      drRow("Description") = "ND"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "MP"
      drRow("Description") = "MP"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "OH"
      drRow("Description") = "OH"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "OK"
      drRow("Description") = "OK"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "OR"
      drRow("Description") = "OR"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "PW"
      drRow("Description") = "PW"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "PA"
      drRow("Description") = "PA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "PR"
      drRow("Description") = "PR"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "RI"
      drRow("Description") = "RI"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "SC"
      drRow("Description") = "SC"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "SD"
      drRow("Description") = "SD"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "TN"
      drRow("Description") = "TN"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "TX"
      drRow("Description") = "TX"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "UT"
      drRow("Description") = "UT"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "VT"
      drRow("Description") = "VT"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "VI"
      drRow("Description") = "VI"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "VA"
      drRow("Description") = "VA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "WA"
      drRow("Description") = "WA"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "WV"
      drRow("Description") = "WV"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "WI"
      drRow("Description") = "WI"
      .Rows.Add(drRow)
      drRow = .NewRow()
      drRow("Value") = "WY"
      drRow("Description") = "WY"
      .Rows.Add(drRow)
    End With

    Return ""
  End Function

  ''' <summary>
  ''' Binds each code table to its combo box, then builds the Other Vol Ded list from the main
  ''' form's sibling records. Every return value is an empty string.
  ''' </summary>
  Private Function LoadHardCodedDropdowns() As String
    ' Each combo shows the Description column and matches SelectedValue against the Value column,
    ' so stored codes must equal Value exactly, including zero padding.
    With cmbBenefitMappyingGroup
      .DataSource = _BenMap
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With
    With cmbClass
      .DataSource = _Class
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With
    With cmbDefSubjectivity
      .DataSource = _Subj
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With
    With cmbPaymentCycle
      .DataSource = _PayCycle
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With
    With cmbStateMail
      .DataSource = _State
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With
    With cmbVLDOverrideRule
      .DataSource = _VLDOverride
      .DisplayMember = "Description"
      .ValueMember = "Value"
    End With

    Dim drRow As DataRow
    ' Each returned string is read as fixed-width text, with the key in characters 1 to 30 and a
    ' description in characters 31 to 60.
    Dim strSibs() As String = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)
    Dim drFound() As DataRow

    With _OtherVolDed
      .Clear()
      ' The columns are added on every call to this method, since _OtherVolDed starts with no
      ' schema.
      .Columns.Add("Key", System.Type.GetType("System.String"))
      .Columns.Add("Description", System.Type.GetType("System.String"))
      ' An empty array has an upper bound of -1, so the loop adds no rows.
      For intI As Integer = 0 To UBound(strSibs, 1)
        Dim strSib As String = strSibs(intI)
        drRow = .NewRow()
        ' Mid is 1-based and the parts are trimmed, e.g. "ABC" padded to 30 characters followed by
        ' "Dental" gives Key "ABC" and Description "ABC - Dental".
        drRow("Key") = Trim(Mid(strSib, 1, 30))
        drRow("Description") = Trim(Mid(strSib, 1, 30)) & " - " & Trim(Mid(strSib, 31, 30))
        .Rows.Add(drRow)
      Next
    End With

    ' Select returns an empty array when nothing matches, so the Length test decides whether the
    ' "0000" entry must be added.
    drFound = _OtherVolDed.Select("Key = '0000'")
    If drFound Is Nothing OrElse drFound.Length = 0 Then
      drRow = _OtherVolDed.NewRow()
      drRow("Key") = "0000"
      drRow("Description") = "0000"
      _OtherVolDed.Rows.Add(drRow)
      ' The sort is set only when "0000" is added, which places that entry in Description order.
      ' When a sibling already has key "0000", the rows keep the order of the sibling list.
      _OtherVolDed.DefaultView.Sort = "Description ASC"
    End If

    ' This combo uses Key as its value column, unlike the other combos, which use Value.
    With cmbOtherVolDed
      .DataSource = _OtherVolDed
      .DisplayMember = "Description"
      .ValueMember = "Key"
    End With

    Return ""
  End Function

End Class
