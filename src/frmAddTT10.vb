' Collects a single name in a text box and reports the outcome to the owner through two events:
' AddTT10 with the entered text when Save and Return is used, or AddTT10Cancelled when the form
' closes any other way. Load clears the saved flag, builds the status strips in Add mode and sets
' the toolbar and menu images. Save and Return sets the flag before calling Close, so the closing
' handler can tell a save from a cancel. Clear Form resets the text box and the mode panel, using
' the status strip manager that Load creates.
Option Strict On

Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal

Imports TELTANORSystem.DataAccess

Imports TELTANORSystem.UserSecurity
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.StatusStrips

Partial Public Class frmAddTT10


#Region "Private Class Members"

    Private _SSManager As TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager

    ''' <summary>
    ''' Only Save and Return sets this to True, and it does so just before Close, so FormClosing
    ''' skips the cancel event after a save.
    ''' </summary>
    Private _Saved As Boolean


#End Region


#Region " Exposed Events "

    Friend Event AddTT10(ByVal Description As String)

    Friend Event AddTT10Cancelled()

#End Region

#Region " Event Handlers "

    '===========================================================
    '   toolbar and menu actions
    '===========================================================

    '"Cancel"
    Private Sub mnuFile_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click

        Me.Close()

    End Sub

    ' "Save and return"
    Private Sub mnuOptions_SaveAndReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click

        RaiseEvent AddTT10(qtbName.Text)
        ' Must be set before Close, because Close runs the FormClosing handler, which reads this
        ' flag to decide whether to raise AddTT10Cancelled.
        _Saved = True
        Me.Close()

    End Sub
    ' "Clear Form"
    Private Sub tsbClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click

        Me.InitValues()

    End Sub
#End Region

#Region " Subroutines/functions "

    Public Sub DisplayMessage(ByVal pstrMessage As String)

        ' The manager exists only after Load runs SetUpStatusStrips, so messages sent before then
        ' are dropped.
        If Not _SSManager Is Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If

    End Sub


    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me, TELTANORStatusStripMode.ModeAndUser, DATA_FORM_MODE.Add)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, _
                                     True, True, True, _
                                     TELTANORStatusStripMode.ModeAndUser, DATA_FORM_MODE.Add)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.Add)

    End Sub


    Private Sub InitValues()

        ' Unlike DisplayMessage this does not check for Nothing, so it depends on Load having
        ' created the manager.
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.Add)

        qtbName.Clear()

    End Sub

    ''' <summary>
    ''' Sets or updates the icon to the the correct appearance for
    ''' the enable/disable state
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupIcons()

        'File Menu = note this not also has a ToolBar Button
        mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap

        'Save and return
        tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap()
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap()

        'clear form
        tsbClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap()
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap()


    End Sub

#End Region

#Region " Form Event Handlers "


    Private Sub frmAddTT10_FormClosing(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                       Handles Me.FormClosing
        ' Closing through the Cancel menu item, the window's close box or any other path without
        ' saving counts as a cancel.
        If Not _Saved Then
            RaiseEvent AddTT10Cancelled()
        End If

    End Sub

    Private Sub frmAddTT10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Saved = False

        SetUpStatusStrips()

        SetupIcons()
    End Sub


#End Region

End Class
