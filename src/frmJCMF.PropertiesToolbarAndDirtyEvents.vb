' Backs the job code master file form: its state properties, toolbar and menu commands, record
' navigation, change tracking and saved window settings. Load restores settings, builds the lookup
' tables, runs the loaders and fetches the current record, unless the form is in error correction
' with no preload. Each navigation command asks before discarding changes in add or
' error-correction mode, then sets _FormLoading so the sibling combo handler ignores the key it
' assigns. Every edit control sets Dirty, which shows "*" in the status strip. A wait cursor
' doubles as a guard against re-entering any command while one is running.
Imports System.Data.OleDb
Imports System.Windows.Forms.DockStyle
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.XML
Imports TELTANORSystem.TELTANORNetDatabases.ConstantsAndEnums.TELTANORConstants
Imports TELTANORSystem.TELTANORNetDatabases.DatabaseHelperClasses

Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "      TOPICS OBJECT PROPERTIES      "
    ''' <summary>
    ''' True only while a navigation command is assigning cboSiblings.SelectedValue, so
    ''' cboSiblings_SelectedIndexChanged exits early instead of loading the record a second time;
    ''' each navigation handler clears it in Finally.
    ''' </summary>
    Private _FormLoading As Boolean = False
    ''' <summary>
    ''' Together with MODE_ERROR_CORRECTION, this makes Load skip fetching a record and makes the
    ''' sibling combo ignore every selection.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _JobCode As New M_JOB_CODE

    Private MonthIndices(11) As Integer
    Private _LastVerifyError As String = ""
    Private _CurrentFormat As String = ""

    ''' <summary>
    ''' Acts as the schema template: BuildDataTables gives it Value and Description string columns
    ''' and then clones it into each lookup table below.
    ''' </summary>
    Private _JobCat As New DataTable("_JobCat")
    ''' <summary>
    ''' This instance and the six after it are replaced by clones of _JobCat when BuildDataTables
    ''' runs, so their columns exist only from then on.
    ''' </summary>
    Private _Credential As New DataTable("_Credential")
    Private _DegreeType As New DataTable("_DegreeType")
    Private _Program As New DataTable("_Program")
    Private _Subject As New DataTable("_Subject")
    Private _Skills As New DataTable("_Skills")
    Private _TestInfo As New DataTable("_TestInfo")
    Private _Experience As New DataTable("_Experience")


    ''' <summary>
    ''' The setter swallows every exception, so a failure while updating the status strip never
    ''' reaches the edit handler that set the flag.
    ''' </summary>
    Public Property Dirty() As Boolean
    Get
        Return _Dirty
    End Get
    Set(ByVal value As Boolean)
        Try
            ' Inquire mode can never become dirty, so closing the form in that mode never prompts.
            If Me.Mode = DATA_FORM_MODE.MODE_INQUIRE Then
                value = False
            End If

            _Dirty = value

            ' The "*" marker is updated only when both the manager and an item keyed "DirtyPanel"
            ' exist; otherwise only the flag changes.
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

    ''' <summary>
    ''' Used as the caption of every abandon-changes prompt; the MasterFile setter fills it in.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _MyTitle
        End Get
        Set(ByVal Value As String)
            _MyTitle = Value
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

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter reads value.SecurityID straight away, so value must not be Nothing.
    ''' </summary>
    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value

            ' When SecurityID is Nothing, Title keeps whatever it held before. For example,
            ' Description "Job Codes  " with SecurityID " JC " gives "Job Codes (JC)", because
            ' both parts are trimmed.
            If Not value.SecurityID Is Nothing Then
                Title = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
            End If

        End Set
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form Events"


    ''' <summary>
    ''' Prompts only when the form is dirty in add or error-correction mode; answering No cancels
    ''' the close.
    ''' </summary>
    Private Sub frmJCMF_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If _Dirty Then
            If Mode = DATA_FORM_MODE.MODE_ADD OrElse Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                If _Dirty Then
                    Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                    If RetVal = MsgBoxResult.No Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        ' Runs on every closing attempt, including one the user has just cancelled.
        SaveSettings()
    End Sub

    ''' <summary>
    ''' The order matters: settings and the status strip come first, then the lookup tables, then
    ''' the loader calls, then the record, and field enabling comes last so it sees the final mode
    ''' and data.
    ''' </summary>
    Private Sub frmJCMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        ' Gives the lookup tables their columns before the loader calls that follow.
        BuildDataTables()

        LoadHardCodedDropDowns()

        LoadMasterFiles()

        ' Preloaded error correction relabels the sibling combo as the code being corrected.
        If Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION AndAlso Not Me.ModeAddNoPreload Then
            'Deal with master file with Id Description
            lblSiblings.Text = "Using Code:"
        End If

        ' Error correction with no preload leaves the form empty. Every other case loads a record
        ' and remembers the combo's key, so a later declined change can restore it.
        If Not (Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION AndAlso ModeAddNoPreload) Then
            GetComplicatedMasterFileRecord()
            _SiblingValue = cboSiblings.SelectedValue
        End If

        EnableDisableFields()

    End Sub
#End Region

#Region "Toolstrip and Menu Bar Events"
    ''' <summary>
    ''' The wait cursor check makes a second click ignored while a save is running. Inquire mode
    ''' never saves, and the status message is cleared before the save so stale text does not
    ''' remain. Errors are swallowed, and Finally always restores the cursor.
    ''' </summary>
    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click, mnuSave.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                If Me.Mode <> DATA_FORM_MODE.MODE_INQUIRE Then
                    DisplayStatusMessage("")
                    IComplicatedMasterFileSave()
                End If

            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which can still prompt about unsaved changes and cancel the exit.
    ''' </summary>
    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                Me.Close()
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbClear_Click(sender As Object, e As EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                ClearScreen()
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Set to True only for the duration of the IComplicatedMasterFileSave call made from Delete,
    ''' so that shared save routine runs with it raised.
    ''' </summary>
    Dim _boofromDelete As Boolean = False
    ''' <summary>
    ''' Holds the key of the record last loaded. cboSiblings_SelectedIndexChanged puts it back when
    ''' the user refuses to abandon changes.
    ''' </summary>
    Private _SiblingValue As Object = Nothing

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                _boofromDelete = True
                IComplicatedMasterFileSave()
                _boofromDelete = False
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This is the pattern shared by the four navigation handlers. It asks before dropping changes
    ''' in add or error-correction mode. It then gets a key from the main form and, when that key is
    ''' non-blank, selects it, loads the record and remembers the key. The early Exit Sub still runs
    ''' Finally, so the cursor and _FormLoading are reset either way.
    ''' </summary>
    Private Sub tsbFirst_Click(sender As Object, e As EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                If Me.Mode = DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                    If _Dirty Then
                        Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                        If RetVal = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Must be set before cboSiblings.SelectedValue is assigned; otherwise the combo
                ' handler would also navigate and load.
                _FormLoading = True
                Dim NewKey As String = EntryPoint._mainForm.GoToFirstRow(1)
                ' A blank key leaves the current record and the combo unchanged.
                If NewKey.Trim <> "" Then
                    cboSiblings.SelectedValue = NewKey
                    GetComplicatedMasterFileRecord()
                    _SiblingValue = cboSiblings.SelectedValue
                End If
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
                _FormLoading = False
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but it moves to the previous row.
    ''' </summary>
    Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles tsbPrevious.Click, mnuPrevious.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                If Me.Mode = DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                    If _Dirty Then
                        Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                        If RetVal = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim NewKey As String = EntryPoint._mainForm.GoToPreviousRow(1)
                If NewKey.Trim <> "" Then
                    cboSiblings.SelectedValue = NewKey
                    GetComplicatedMasterFileRecord()
                    _SiblingValue = cboSiblings.SelectedValue
                End If
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but it moves to the next row.
    ''' </summary>
    Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles tsbNext.Click, mnuNext.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                If Me.Mode = DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                    If _Dirty Then
                        Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                        If RetVal = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim NewKey As String = EntryPoint._mainForm.GoToNextRow(1)
                If NewKey.Trim <> "" Then
                    cboSiblings.SelectedValue = NewKey
                    GetComplicatedMasterFileRecord()
                    _SiblingValue = cboSiblings.SelectedValue
                End If
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same flow as tsbFirst_Click, but it moves to the last row.
    ''' </summary>
    Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles tsbLast.Click, mnuLast.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                If Me.Mode = DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                    If _Dirty Then
                        Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                        If RetVal = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If
                _FormLoading = True
                Dim NewKey As String = EntryPoint._mainForm.GoToLastRow(1)
                If NewKey.Trim <> "" Then
                    cboSiblings.SelectedValue = NewKey
                    GetComplicatedMasterFileRecord()
                    _SiblingValue = cboSiblings.SelectedValue
                End If
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Prints this form through TELTANORFormPrinter, under the same wait cursor guard as the other
    ''' commands.
    ''' </summary>
    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click, mnuPrintScreen.Click
        If Not Cursor = Cursors.WaitCursor Then
            Try
                Cursor = Cursors.WaitCursor
                TELTANORFormPrinter.PrintForm(Me, True, True)
            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub
#End Region

#Region   "Objects on Form"

    ''' <summary>
    ''' Runs on SelectedValueChanged for both user picks and code assignments. It does nothing while
    ''' _FormLoading is set or while the wait cursor is showing, which covers the navigation
    ''' handlers and this handler's own revert. Otherwise it moves the main form to the chosen code,
    ''' loads that record and remembers the key.
    ''' </summary>
    Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedValueChanged
        If Not Cursor = Cursors.WaitCursor Then
            Try
                If _FormLoading Then
                    Exit Sub
                End If
                Cursor = Cursors.WaitCursor
                ' Selections are ignored in error correction with no preload; Finally still
                ' restores the cursor.
                If Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION AndAlso ModeAddNoPreload Then Exit Sub
                If Me.Mode = DATA_FORM_MODE.MODE_ADD OrElse Me.Mode = DATA_FORM_MODE.MODE_ERROR_CORRECTION Then
                    If _Dirty Then
                        Dim RetVal As MsgBoxResult = MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle)
                        If RetVal = MsgBoxResult.No Then
                            ' The wait cursor is still set, so this change does not re-enter.
                            If Not _SiblingValue Is Nothing Then cboSiblings.SelectedValue = _SiblingValue
                            Exit Sub
                        End If
                    End If
                End If

                ' The main form is positioned first, so that later First, Previous, Next and Last
                ' moves start from the chosen code.
                EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)
                GetComplicatedMasterFileRecord()
                _SiblingValue = cboSiblings.SelectedValue

            Catch ex As Exception
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub

#End Region

#Region "Dirty Events"

    ''' <summary>
    ''' Any value change in these combos marks the form dirty, whether it came from the user or from
    ''' code. In inquire mode, the Dirty setter forces the flag back to False.
    ''' </summary>
    Private Sub qcmbCodeCred1_SelectedValueChanged(sender As Object, e As EventArgs) _
        Handles cmbJobCat.SelectedValueChanged, qcmbEduProgram3.SelectedValueChanged, qcmbEduProgram2.SelectedValueChanged, qcmbEduProgram1.SelectedValueChanged, qcmbEduDegree3.SelectedValueChanged, qcmbEduDegree2.SelectedValueChanged, qcmbEduDegree1.SelectedValueChanged, qcmbCodeCred3.SelectedValueChanged, qcmbCodeCred2.SelectedValueChanged, qcmbCodeCred1.SelectedValueChanged, qcmbCodeSkill3.SelectedValueChanged, qcmbCodeSkill2.SelectedValueChanged, qcmbCodeSkill1.SelectedValueChanged, qcmbCodeSub6.SelectedValueChanged, qcmbCodeSub5.SelectedValueChanged, qcmbCodeSub4.SelectedValueChanged, qcmbCodeSub3.SelectedValueChanged, qcmbCodeSub2.SelectedValueChanged, qcmbCodeSub1.SelectedValueChanged, qcmbCodeExp3.SelectedValueChanged,
            qcmbCodeExp2.SelectedValueChanged, qcmbCodeExp1.SelectedValueChanged, qcmbCodeTI6.SelectedValueChanged, qcmbCodeTI5.SelectedValueChanged, qcmbCodeTI4.SelectedValueChanged, qcmbCodeTI3.SelectedValueChanged, qcmbCodeTI2.SelectedValueChanged, qcmbCodeTI1.SelectedValueChanged
        Dirty = True
    End Sub

    ''' <summary>
    ''' Text changes in these boxes mark the form dirty in the same way as the combos.
    ''' </summary>
    Private Sub qtxtAbbr_TextChanged(sender As Object, e As EventArgs) _
        Handles qtxtAbbr.TextChanged, txtName.TextChanged, txtCode.TextChanged, qtxtEEO1.TextChanged, qtxtEEO2.TextChanged, qtxtYears3.TextChanged, qtxtYears2.TextChanged, qtxtYears1.TextChanged

        Dirty = True
    End Sub

    ''' <summary>
    ''' Toggling any Required check box marks the form dirty.
    ''' </summary>
    Private Sub RequiredCheckBox_CheckedChanged(sender As Object, e As EventArgs) _
        Handles qchkEduRequired2.CheckedChanged, qchkEduRequired3.CheckedChanged, qchkEduRequired1.CheckedChanged, qchkCredRequired2.CheckedChanged, qchkCredRequired3.CheckedChanged, qchkCredRequired1.CheckedChanged, qchkSKillRequired2.CheckedChanged, qchkSKillRequired3.CheckedChanged, qchkSKillRequired1.CheckedChanged, qchkSubRequired6.CheckedChanged, qchkSubRequired5.CheckedChanged, qchkSubRequired4.CheckedChanged, qchkSubRequired2.CheckedChanged, qchkSubRequired3.CheckedChanged, qchkSubRequired1.CheckedChanged, qchkExpRequired2.CheckedChanged, qchkExpRequired3.CheckedChanged, qchkExpRequired1.CheckedChanged, qchkTIRequired6.CheckedChanged, qchkTIRequired5.CheckedChanged, qchkTIRequired4.CheckedChanged, qchkTIRequired2.CheckedChanged, qchkTIRequired3.CheckedChanged, qchkTIRequired1.CheckedChanged
        Dirty = True
    End Sub

#End Region

#Region "Save and Load Settings on Form"

    ''' <summary>
    ''' Errors are ignored, so a settings failure can never block the form from closing.
    ''' </summary>
    Private Sub SaveSettings()

        Try
            'Save the settings of this form
            SaveCustomSettings.SaveFormSettings(Me, "")

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Errors are ignored, so Load continues even when the stored settings cannot be applied.
    ''' </summary>
    Private Sub LoadSettings()

        Try
            'Get the settings and place this form
            SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Set up Dropdowns and Lists"
    ''' <summary>
    ''' Must run only once per form instance. Clear removes rows but not columns, so a second call
    ''' would throw when it tried to add "Value" again. Clone copies the schema without any rows, so
    ''' the seven lookup tables start empty with the same two string columns. The function always
    ''' returns "".
    ''' </summary>
    Private Function BuildDataTables() As String
        With _JobCat
            .Clear()

            .Columns.Add("Value", Type.GetType("System.String"))
            .Columns.Add("Description", Type.GetType("System.String"))

            _Credential = .Clone
            _DegreeType = .Clone
            _Program = .Clone
            _Subject = .Clone
            _Skills = .Clone
            _TestInfo = .Clone
            _Experience = .Clone

        End With
        Return ""
    End Function

    Private Function LoadHardCodedDropDowns() As String

        Return ""
    End Function

#End Region


End Class
