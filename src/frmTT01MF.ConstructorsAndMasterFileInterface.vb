' The partial form class builds the form, serves it through the _IComplicatedMasterFile interface,
' and fills the qddSiblings drop-down from the main form's master-file grid. Both constructors set
' up status strips and icons and start in AM_NONE, and the one that takes a mode then routes
' through the Mode setter. LoadSiblings builds a "date : description" key from the grid row at
' InitialRow, lists the siblings newest first, reselects that key and loads its record, and in add
' mode starts one add. Setting MasterFile clears the form and rebuilds the caption and security,
' while setting Mode resets the add-on-load flag and can be cancelled.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Set Status Strip
        Call SetUpStatusStrips()
        Call SetupIcons()
        ' Assigning the field rather than Mode skips SetFormMode and the unsaved-changes prompt
        ' during construction.
        _Mode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.AM_NONE


        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        ' MyClass.New runs the parameterless constructor first, so _Mode is AM_NONE when the Mode
        ' setter runs, and from AM_NONE the setter never prompts.
        MyClass.New()
        Me.Mode = datamode
    End Sub


#End Region

    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Messages are dropped when no status-strip manager exists, and any error from setting
            ' the message is swallowed.
            If _SSManager Is Nothing Then
                Exit Sub
            End If
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
            Return
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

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
        Dim strSelected As String = ""
        Try
            ' Unless the form was opened as a bare add, columns 0 and 1 of InitialRow give the
            ' entry to reselect after the list is rebuilt; if reading the cells fails, strSelected
            ' stays empty and nothing matches.
            If Me.ModeAddNoPreload = False Then
                Dim strTaxCodeEff As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, InitialRow).ToString.Trim
                Dim strTaxCodeDesc As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, InitialRow).ToString.Trim

                If IsDate(strTaxCodeEff) Then
                    ' The date is reformatted with FormatTELTANORDate so strSelected matches the
                    ' list item text built below. Otherwise SelectItemByString would find no
                    ' match.
                    strTaxCodeEff = FormatTELTANORDate(CDate(strTaxCodeEff))
                End If
                strSelected = strTaxCodeEff & " : " & strTaxCodeDesc
            End If
        Catch ex As Exception
        End Try

        ' Load the array with both keys and items
        Dim sFilters() As String = EntryPoint._mainForm.GetAllSiblings(0, 1, -1)

        With Me.qddSiblings
            If pblnReload = True Then
                .Clear()
            End If
            Dim myDic As New SortedDictionary(Of Date, String)
            For i As Integer = 0 To UBound(sFilters)
                ' Each filter string holds a date in its first 30 characters and the description
                ' from character 31 on; strings whose date part isn't a date are skipped, and
                ' dates must be unique because Add rejects a repeated key.
                If IsDate(Trim(Mid(sFilters(i), 1, 30))) = True Then
                    myDic.Add(CDate(Trim(Mid(sFilters(i), 1, 30))), Trim(Mid(sFilters(i), 31)))
                End If
            Next
            ' The dictionary returns dates in ascending order and each item is inserted at index
            ' 0, so keys A < B < C end up listed as C, B, A.
            For Each tdate As Date In myDic.Keys
                Dim strValue As String = myDic(tdate)
                Dim itemX As New TELTANORListItem(FormatTELTANORDate(tdate) & " : " & strValue)
                .Items.Insert(0, itemX)
            Next

            Call Me.SetSiblingsLabel()
            If Me.ModeAddNoPreload = False Then
                ' LoadRecord runs only if this selection found a match and left SelectedIndex at
                ' zero or above.
                Call SelectItemByString(Me.qddSiblings, strSelected, True, True, -1)
                If Me.qddSiblings.Items.Count > 0 Then
                    If Me.qddSiblings.SelectedIndex >= 0 Then
                        Me.LoadRecord()
                    End If
                End If
            End If


            Select Case Me.Mode
                Case DATA_FORM_MODE.AM_ADD
                    If Me.ModeAddNoPreload = False Then
                    End If
                    ' Selection changes on qddSiblings are ignored while the add starts and the
                    ' selection is cleared.
                    Me._IgnoreQddSiblingsChange = True
                    ' _AddedOnLoad is reset by every Mode assignment, so AddTT01 runs once per
                    ' switch into add mode even if LoadSiblings is called again.
                    If _AddedOnLoad = False Then
                        _AddedOnLoad = True
                        ' Pumps messages until _GettingTT01Tables is false, so AddTT01 doesn't
                        ' start while that flag is set.
                        While _GettingTT01Tables
                            Application.DoEvents()
                        End While
                        Call Me.AddTT01()

                    End If
                    If Me.Mode = DATA_FORM_MODE.AM_ADD Then
                        .SelectedIndex = -1
                    End If
                    _IgnoreQddSiblingsChange = False
                Case DATA_FORM_MODE.AM_NONE

                Case DATA_FORM_MODE.AM_EDIT


            End Select
        End With
    End Sub

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            ' Value must not be Nothing, because its Name and SecurityID are read, and the caption
            ' becomes "Name (SecurityID)" together with the district name.
            Me.ClearForm()
            _MasterFile = Value
            Me.Header = Value.Name.Trim & " (" & Value.SecurityID.Trim & ")"
            Me.DistStr = GetDistrictName()
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Header, Me.DistStr, "TELTANOR/OASIS")
            Me.Title = Me.Text
            Call SetSecurity()

        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _AddedOnLoad = False
            ' The prompt appears only when switching from an active mode to AM_NONE with unsaved
            ' changes; answering Yes leaves _Mode unchanged and skips SetFormMode, but
            ' _AddedOnLoad has already been reset.
            If _Mode <> DATA_FORM_MODE.AM_NONE Then
                If Value = DATA_FORM_MODE.AM_NONE Then
                    If Me.Dirty = True Then
                        If MessageBox.Show("The data on this form has been changed." & vbCrLf & "Do you wish to return and save your changes?", "Confirm Closing", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Exit Property
                        End If
                    End If
                End If
            End If
            _Mode = Value
            Call SetFormMode(Value)
        End Set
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
        Call Me.FederalTaxTable_Deleted(pstrCode)
    End Sub

    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' VerifyTaxTable fills msg by reference; a failed check shows msg in a box, and in either
        ' case msg goes to the status line with each line break replaced by ".  ".
        Dim blnNotVerified As Boolean = Not VerifyTaxTable("ALL", msg)

        If blnNotVerified Then
            MessageBox.Show(msg)
        End If
        Me.DisplayMessage(Replace(msg, vbCrLf, ".  "))
        Return Not blnNotVerified

    End Function

    ''' <summary>
    ''' Declared WithEvents, so this form's handlers can receive events from the add form.
    ''' </summary>
    Private WithEvents _frmAddTT01 As frmAddTT01
End Class
