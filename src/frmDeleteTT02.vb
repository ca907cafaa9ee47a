' Lets the user pick one dated tax table from a drop-down list, confirm, and ask the server to
' delete it, then reports the outcome through events and message boxes. The caller fills the list
' through one of the LoadSiblings overloads; the Load handler sets up the status strip, icons and
' caption. The Delete button and Delete menu item both run Delete. Delete guards against re-entry
' with _CallingServer, takes the date from the selected "date : text" item, and sends it to the
' server.
Option Explicit On

Imports System.Windows.Forms
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Partial Public Class frmDeleteTT02
    Inherits System.Windows.Forms.Form

#Region "Class Variables"

    '------------------------------------------------------------------------------
    '   Object : Class Variables and Routines
    ' Created: 04/11/2006
    '
    '----------------------------------------------------------------------------
    Private _SSManager As TELTANORStatusStripManager
    Public Di As String = "" : Public FY As String = "" : Public MFID As String = ""
    ''' <summary>
    ''' ParseDate returns this when the selected text holds no valid date, so that value is still
    ''' sent to the server.
    ''' </summary>
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE

#End Region


    ''' <summary>
    ''' Raised after a successful delete with the full text of the selected list item, not only its
    ''' date.
    ''' </summary>
    Public Event ArizonaTaxTable_Deleted(ByVal DeletedItem As String)
    ''' <summary>
    ''' Raised when the server does not reply "03" or when Delete throws, carrying the error text.
    ''' </summary>
    Public Event DeleteFailed(ByVal msg As String)

#Region "Form Routines"

    '------------------------------------------------------------------------------
    '
    '   Object: FORM ROUTINES
    '  Purpose: Form or control event
    '     Name: Form_Load
    '  Purpose: Set up the forms specific sattus strip and icons
    'Arguments: Sender - the object sending the event | e - the event arguments
    'Called By: Runtime event 
    'Ancestor : None
    '------------------------------------------------------------------------------
    Private _Title As String = "Arizona Tax Table (TT02/C)"

    Private Sub SetUpStatusStrips()

        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.teltanorStandaloneMode, DATA_FORM_MODE.TransactionMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.teltanorStandaloneMode, DATA_FORM_MODE.TransactionMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"
    End Sub

    Private Sub frmDeleteTT02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()
        Me.Label1.Text = "Delete this " & _Title
    End Sub

    ''' <summary>
    ''' Any exception from Delete lands here, so _CallingServer is reset; otherwise the guard in
    ''' Delete would block every later delete.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click
        Try
            Delete()
        Catch ex As Exception
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    Private Sub SetupIcons()
        Me.Icon = GetTELTANORIcon("icoDELETE24")
        Me.mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        Me.tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        Me.mnuOptions_Delete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

#End Region

#Region "Load Siblings"

    ''' <summary>
    ''' Does not clear the list first. It adds a blank entry, then each non-blank sibling, then
    ''' selects SelectedItem if one is given.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As ComboBox.ObjectCollection, ByVal SelectedItem As String)
        Dim blank As New TELTANORListItem("")
        Me.qddSiblings.Items.Add(blank)
        For Each sib As TELTANORListItem In Siblings
            If Not TELTANORSystem.TELTANORNetBase.CoreRoutines.BlankStringValue(sib.ToString) Then
                Me.qddSiblings.Items.Add(sib)
            End If
        Next
        If SelectedItem.Trim <> "" Then
            SelectItemByString(Me.qddSiblings, SelectedItem, True, True, -1)
        End If
    End Sub

    ''' <summary>
    ''' Each string must hold a date in its first 30 characters and a description after that.
    ''' Strings whose first 30 characters are not a date are dropped. The rest are shown in
    ''' ascending date order as "formatted date : description".
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
        Dim tbl As New SortedDictionary(Of Date, String)
        Dim blank As New TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(blank)
            For i As Integer = 0 To UBound(Siblings)
                If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then
                    ' SortedDictionary.Add throws if two strings carry the same date, so each date
                    ' must appear only once.
                    tbl.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
                End If
            Next
            Dim eff As Date
            Dim v As String
            For Each eff In tbl.Keys
                v = tbl(eff)
                Dim s As New TELTANORListItem(FormatTELTANORDate(eff) & " : " & v.ToString)
                .Items.Add(s)
            Next
            If .Items.Count > 0 Then
                ' Widens the form to fit the longest item, with 350 as the minimum. A longest item
                ' of 200 gives 220, then 264, so the width stays 350. A longest item of 400 gives
                ' 420, then 464.
                Dim lngLength As Integer = GetLongestItem(qddSiblings) + 20
                Dim intNewWidth As Integer = Math.Max(350, lngLength + 44)
                Me.Width = intNewWidth
            End If
            If SelectedItem.Trim() <> "" Then
                SelectItemByString(Me.qddSiblings, SelectedItem.Trim(), True, True, -1)
            End If
        End With
    End Sub

#End Region

#Region "Server Calls"

    '------------------------------------------------------------------------------
    Private _CallingServer As Boolean

#End Region

#Region "Delete f.Specs through the server"
    '------------------------------------------------------------------------------
    '   Object: Delete f.Specs through the server
    '  Purpose: Delete f.Specs server interface
    '     Name: Delete
    '  Purpose: Send a delete command for the selected tax table to the server
    'Arguments: None
    'Called By: Delete button
    'Ancestor : None
    '
    '------------------------------------------------------------------------------

    Private Sub Delete()
        ' Ignores a second click while a server call is still running.
        If _CallingServer Then Return
        If qddSiblings.Text = "" Then MessageBox.Show("An existing Tax Table must be selected") : Exit Sub
        Dim strDate As String = qddSiblings.Text
        If MessageBox.Show("Delete " & strDate & "?", "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' Set before the server call and cleared at the end. On an exception, tsbDelete_Click
        ' clears it instead.
        _CallingServer = True

        ' Only the reply "03" counts as success. The date is parsed from the item text and
        ' converted by getCCYYMMDDStringFromDate before it is sent.
        If GlobalServerCalls.CallForTXSIT03TaxTable_Delete(getCCYYMMDDStringFromDate(ParseDate(strDate))) = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent ArizonaTaxTable_Deleted(strDate)
            ' Removes the deleted entry so it cannot be chosen again.
            RemoveListitem(Me.qddSiblings, strDate, "")
        Else
            RaiseEvent DeleteFailed(GlobalServerCalls._LastErrorInfo)
            MessageBox.Show(GlobalServerCalls._LastErrorInfo)
        End If

        _CallingServer = False
    End Sub

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim strDate As String = SelectedItem
        ' InStr is 1-based. For "01/01/2007 : Rates" the colon is at 12, so Left keeps 11
        ' characters, which trim to "01/01/2007". Text with no colon is parsed whole.
        Dim ichr As Integer = InStr(strDate, ":")
        If ichr > 0 Then strDate = Strings.Left(strDate, ichr - 1).Trim

        If IsDate(strDate) Then
            Return CDate(strDate)
        Else
            Return zerodate
        End If
    End Function

#End Region

End Class
