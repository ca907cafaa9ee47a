' Builds the district grid for this master-file form and exposes the mode, dirty flag, title and
' preload options the form shares with its master-file interface. On load the steps must run in
' order: the district table is built and filled from the global districts dictionary, then bound
' to the grid, and only then are the status strip and icons set up. After that, the mask column is
' either preset from the code in the main form's current master-file row or reset for a blank add.
' The Dirty setter mirrors its state into the status strip. FormClosing reads that flag to decide
' whether to ask before discarding edits.
Option Explicit On

Imports TELTANORSystem.GUI
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmBCTMF
    Inherits System.Windows.Forms.Form

    Implements _IComplicatedMasterFile

#Region "PUBLIC INTERFACE VARIABLES"

    ' These variables are available to the form but are defined outside of the form.

    ' Pointer to MasterFile object controlling the current form mode.
    ' This variable when set will extract the title for the form.

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' The title changes only when the master file carries a security ID. Otherwise the
            ' previous title is kept.
            If value.SecurityID IsNot Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If
        End Set
    End Property

    ' Enable or disable dirty flag.

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                ' In view mode the flag is forced to False, so a viewed record never counts as
                ' changed and closing never prompts.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.vbModeView Then Value = False
                _Dirty = Value
                ' The status strip manager is created later in Load by SetUpStatusStrips, so
                ' before that the flag is stored without updating the "*" marker.
                If Not _SSManager Is Nothing Then
                    If Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                        If _Dirty Then
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                        Else
                            _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    ' Public dirty flag used to abandon a change of master file data by the user.


    ' Mode of operation.

    Friend Property Mode() As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property


    ' Form Title
    Public Property Title() As String
        Get
            ' Assigning to the property name is the VB way of setting the getter's return value.
            Title = _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

#End Region 'PUBLIC INTERFACE VARIABLES

#Region "ADD PRELOAD VARIABLE"
    ''' <summary>
    ''' This flag matters only in add mode. When it is set, Load skips the preload from the main
    ''' form and blanks the mask column instead.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(value As Boolean)
            _ModeAddNoPreload = value
        End Set
    End Property
#End Region

#Region "INITIAL ROW"
    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(value As Integer)
            _InitialRow = value
        End Set
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmBCTMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.vbModeEdit OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.vbModeAdd Then
                ' The close is cancelled only when the user answers No. Answering Yes lets the
                ' changes be discarded.
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
        ' Settings are saved even when the close was just cancelled.
        SaveSettings()
    End Sub

    Private Sub frmBCTMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The table must exist before it is filled and before BuildGrid binds the grid to it.
        BuildDT()
        LoadMasterFiles()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        ' Preloading is skipped only when the mode is Add and the flag is set. For example, Add
        ' with the flag set gives a blank grid, while Edit with the flag set still preloads.
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.vbModeAdd OrElse Not ModeAddNoPreload Then
            ' The code is read from column 0 of the main form's master-file grid at its current
            ' row.
            Dim strCode As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow()).ToString()
            SetDropDowns(strCode)
        Else
            LoadBlankGrid()
        End If
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Rows are cleared first so that reloading does not duplicate districts. Each dictionary value
    ''' is cast to a district record, and every row starts with mask "0". The result is always an
    ''' empty string.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim udtDistrict As TELTANORSystem.Databases.PERPAY.DISTRICT
        Dim drRow As DataRow
        With _Districts
            .Rows.Clear()
            For Each kvpDistrict As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever) In modGlobal._DistrictsDictionary
                udtDistrict = CType(kvpDistrict.Value, TELTANORSystem.Databases.PERPAY.DISTRICT)
                drRow = .NewRow()
                drRow(_GRD_DIST_NUM_NAME) = udtDistrict.No
                drRow(_GRD_DIST_NAME_NAME) = udtDistrict.Name
                drRow(_GRD_DIST_MASK_NAME) = "0"
                .Rows.Add(drRow)
            Next
        End With
        Return ""
    End Function

    ''' <summary>
    ''' AutoGenerateColumns is off, so only the three columns added here are shown. Each column is
    ''' configured by its index constant right after Add, so those constants must match the order in
    ''' which the columns are added.
    ''' </summary>
    Private Function BuildGrid() As String
        With qgrdDistricts
            .Columns.Clear()
            .AutoGenerateColumns = False
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            ' The money formatting shows four decimal places with a dollar sign and commas, and it
            ' rejects negative numbers.
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_NUM).Name = _GRD_DIST_NUM_NAME
            .Columns(_GRD_DIST_NUM).HeaderText = _GRD_DIST_NUM_NAME
            .Columns(_GRD_DIST_NUM).Visible = True
            .Columns(_GRD_DIST_NUM).Width = 50
            .Columns(_GRD_DIST_NUM).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_NUM).ReadOnly = True

            .Columns.Add(New TELTANORSystem.GUI.Controls.TELTANORTextBoxColumn)
            .Columns(_GRD_DIST_NAME).Name = _GRD_DIST_NAME_NAME
            .Columns(_GRD_DIST_NAME).HeaderText = _GRD_DIST_NAME_NAME
            .Columns(_GRD_DIST_NAME).Visible = True
            .Columns(_GRD_DIST_NAME).Width = 250
            .Columns(_GRD_DIST_NAME).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_NAME).ReadOnly = True

            Dim cboMaskColumn As New DataGridViewComboBoxColumn
            ' The combo cells store the Value field of _Mask entries and show their Description.
            ' Any mask written into the table, such as "0", needs a matching Value entry.
            cboMaskColumn.DataSource = _Mask
            cboMaskColumn.DisplayMember = "Description"
            cboMaskColumn.ValueMember = "Value"
            .Columns.Add(cboMaskColumn)
            .Columns(_GRD_DIST_MASK).Name = _GRD_DIST_MASK_NAME
            .Columns(_GRD_DIST_MASK).HeaderText = _GRD_DIST_MASK_NAME
            .Columns(_GRD_DIST_MASK).ReadOnly = False
            .Columns(_GRD_DIST_MASK).Visible = True
            .Columns(_GRD_DIST_MASK).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_DIST_MASK).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_DIST_MASK).Width = 45

            ' Columns are bound to table fields by name only after the data source is set.
            .DataSource = _Districts
            .Columns(_GRD_DIST_NUM_NAME).DataPropertyName = _GRD_DIST_NUM_NAME
            .Columns(_GRD_DIST_NAME_NAME).DataPropertyName = _GRD_DIST_NAME_NAME
            .Columns(_GRD_DIST_MASK_NAME).DataPropertyName = _GRD_DIST_MASK_NAME
        End With
        ' Saved layout settings for this grid are applied after the columns exist, so they act on
        ' the columns built above.
        TELTANORSystem.TELTANORNetBase.SaveCustomSettings.LoadGridSettings(qgrdDistricts, True, True, False, "qgrdDistricts")
        Return ""
    End Function

    Private Sub LoadBlankGrid()
        ' Every row's mask cell is reset to "0". With no rows the loop does nothing.
        For intRow As Integer = 0 To qgrdDistricts.RowCount - 1
            qgrdDistricts(_GRD_DIST_MASK, intRow).Value = "0"
        Next
    End Sub

End Class
