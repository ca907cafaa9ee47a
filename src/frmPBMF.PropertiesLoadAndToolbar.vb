' Maintains one master-file record on a form that implements _IComplicatedMasterFile, holding its
' edit state (dirty flag, mode, title, add-without-preload flag, initial row) and handling the
' toolbar and menu commands. On load it reads settings, builds the status strips and tables,
' fetches business rules and bonus codes for the current fiscal year, fills the drop-downs, then
' either loads the current record or starts a blank add with only the fiscal year filled in. The
' navigation commands get a key from the main form, put it into cboSiblings and reload the record,
' with _FormLoading raised meanwhile. Every command handler uses the wait cursor as a re-entry
' guard and restores it in Finally.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Windows Form Designer generated code "

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' In NONE_MODE the flag is forced to False, so nothing shows as unsaved while no edit is under
    ''' way. The DirtyPanel on the upper status strip shows "*" while dirty and is blank otherwise.
    ''' The panel update is skipped when the status manager or panel does not exist yet, and any
    ''' exception is swallowed after _Dirty is already stored.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            Try
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.NONE_MODE Then
                    Value = False
                End If
                _Dirty = Value
                If Not _SSManager Is Nothing AndAlso Not _SSManager.UpperStatusStrip.Items("DirtyPanel") Is Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' When True in ADD_MODE, frmPBMF_Load skips fetching a record and only prefills the fiscal
    ''' year.
    ''' </summary>
    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get
        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set
    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

#End Region


#Region " Class Level Variables "
    Private _FormLoading As Boolean = False
    Private _ModeAddNoPreload As Boolean = False

    ''' <summary>
    ''' Declares twelve slots, indexes 0 through 11.
    ''' </summary>
    Private MonthIndices(11) As Integer
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Each table is created empty with the form, so code can reference it before any rows arrive.
    ''' </summary>
    Private _Type As New DataTable("_Type")
    Private _CurrentFormat As String = ""
    Private _PayrollLoad As New DataTable("_PayrollLoad")
    Private _DPFlag As New DataTable("_DPFlag")
    Private _Rule As New DataTable("_Rule")
    Private _BonusClass As New DataTable("_BonusClass")
    Private _PayType As New DataTable("_PayType")

    ''' <summary>
    ''' Raised only around the Save call made by the delete command, so Save can tell a delete from
    ''' an ordinary save.
    ''' </summary>
    Private _boofromDelete As Boolean = False
#End Region


#Region " Properties "

    ''' <summary>
    ''' The setter builds the title from the trimmed description and security ID; for example "Pay
    ''' codes  " and "PB1" give "Pay codes (PB1)". When SecurityID is Nothing the title is left as
    ''' it was.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            If Not Value.SecurityID Is Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If
        End Set
    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal Value As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The user is asked only when the form is dirty in ADD_MODE or MODIFY_MODE, and answering No
    ''' cancels the close. SaveSettings runs in every case, including when the close is cancelled.
    ''' </summary>
    Private Sub frmPBMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Dirty = True Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        SaveSettings()

    End Sub
    ''' <summary>
    ''' The order matters: status strips are built before any data so the Dirty setter can find its
    ''' panel, and tables are built before the lookup and drop-down loads that follow. Mid(CurFY, 3,
    ''' 2) takes characters 3 and 4, which is the last two characters of a four-character fiscal
    ''' year.
    ''' </summary>
    Private Sub frmPBMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()
        BuildDataTables()
        GetBusinessRules(EntryPoint._MySocketProxy)
        GetBonusCodeRecords(EntryPoint._MySocketProxy, TELTANORClass.UserDiNo, Mid(EntryPoint._mainForm.CurFY, 3, 2))
        LoadHardCodedDropDowns()
        LoadPayType()
        ' This case still loads a record below, so the label marks the code the new entry starts
        ' from.
        If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE AndAlso _ModeAddNoPreload = False Then
            lblSiblings.Text = "Using Code:" & ""
        End If
        ' The record is loaded in every case except an add without preload, which leaves the
        ' fields blank apart from the two-digit fiscal year.
        If Not (Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE AndAlso _ModeAddNoPreload) Then
            GetComplicatedMasterFileRecord()
        Else
            txtFY.Text = Mid(EntryPoint._mainForm.CurFY, 3, 2)
        End If

        ' Runs last so field states match the final Mode and whatever data was loaded.
        EnableDisableFields()

    End Sub


    ''' <summary>
    ''' The wait cursor doubles as a busy flag, so a second click during a running command returns
    ''' at once. Save runs only outside NONE_MODE, after the message area is cleared. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode <> TELTANOREnumerations.DATA_FORM_MODE.NONE_MODE Then
                DisplayMessage("")
                Save()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which does the dirty prompt and the settings save.
    ''' </summary>
    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Close()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ClearScreen()
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A delete goes through Save, with _boofromDelete telling it which action to take.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            _boofromDelete = True
            Save()
            _boofromDelete = False

        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Answering No to the abandon prompt exits before any move, and Finally still restores the
    ''' cursor. _FormLoading stays raised while the combo selection and record load happen, so code
    ''' reacting to those changes can tell a load is in progress. It is lowered in Finally.
    ''' </summary>
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim s As String = EntryPoint._mainForm.GoToFirstRow(1)
            ' A blank or whitespace key leaves the selection and the loaded record unchanged.
            If s.Trim <> "" Then
                cboSiblings.SelectedValue = s
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same guard, prompt and _FormLoading handling as tsbFirst_Click, and gets its key
    ''' from GoToPreviousRow.
    ''' </summary>
    Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim s As String = EntryPoint._mainForm.GoToPreviousRow(1)
            If s.Trim <> "" Then
                cboSiblings.SelectedValue = s
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same pattern as tsbFirst_Click, and gets its key from GoToNextRow. A blank
    ''' result leaves the form as it is.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim s As String = EntryPoint._mainForm.GoToNextRow(1)
            If s.Trim <> "" Then
                cboSiblings.SelectedValue = s
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as tsbFirst_Click, and gets its key from GoToLastRow.
    ''' </summary>
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.MODIFY_MODE Then
                If Dirty = True Then
                    If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            _FormLoading = True
            Dim s As String = EntryPoint._mainForm.GoToLastRow(1)
            If s.Trim <> "" Then
                cboSiblings.SelectedValue = s
                GetComplicatedMasterFileRecord()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
            _FormLoading = False
        End Try
    End Sub

End Class
