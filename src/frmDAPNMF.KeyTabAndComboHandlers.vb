' Handles the position form's toolbar, keyboard, tab-selection, paint and fiscal-year combo
' events. Tab changes are gated by the PP0022 user-security object, and the employee-search
' commands are switched on only when the Employee List tab is entered. The Tab-key and fiscal-year
' drop-down flags are set here for other handlers to read. Clearing an account line blanks its
' grid cells and then recomputes the totals.
#Region "Imports statements"

Imports TELTANOR.UI
Imports TELTANORDataObjects
Imports QSSNETDatabases.DataObjects
Imports VelriLia.ConstantsAndEnumerations.TELTANOREnumerations
Imports VelriLia.ConstantsAndStructures.TELTANOREnumerations
Imports VelriLia.HRConstantsAndEnumerations
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls

#End Region

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Structures"

    ''' <summary>
    ''' Every field is a String, including the dates and FTE, so no parsing or type checking happens
    ''' in this structure.
    ''' </summary>
    Private Structure EmployeeList

        Dim SSN As String
        Dim Name As String
        Dim StartDate As String
        Dim EndDate As String
        Dim FTE As String

    End Structure

#End Region

#Region "Member Variables"

#End Region

#Region "Controls"

#End Region

#Region "Form Delegates"

    Private Delegate Sub UpdateAcctClassClipText(ByVal clipText As String)

#End Region

#Region "Control Event Handlers"

    Private Sub tsmClearAccountLine_Click(sender As System.Object, e As System.EventArgs) Handles tsmClearAccountLine.Click, tsbClearAccountLine.Click

        ' Clears the current line in the Account grid.

        Dim Row As Integer = Me.grdMain.RowIndex

        ' RowIndex is -1 when the grid has no current row. The clear is also refused in
        ' zero-records mode and when account-screen security is denied.
        If Row <> -1 AndAlso Mode <> DATA_FORM_MODE.ZERO_RECORDS_MODE AndAlso Me._USERSEC_PP0022.AccountScreenOK Then

            Try

                ' All six editable columns of the current row are blanked, so the line stays in
                ' the grid but carries no values.
                With Me.grdMain
                    .SetCellValue(.Columns("Percent").Index, Row, "")
                    .SetCellValue(.Columns("FTE").Index, Row, "")
                    .SetCellValue(.Columns("Account").Index, Row, "")
                    .SetCellValue(.Columns("Start").Index, Row, "")
                    .SetCellValue(.Columns("End").Index, Row, "")
                    .SetCellValue(.Columns("X").Index, Row, "")
                End With

                ' Totals are recomputed after the blanking so the cleared line no longer counts
                ' toward them.
                ShowAcctTotals()


            Catch ex As Exception
            End Try

        End If

    End Sub

    Private Sub frmDAPNMF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData includes modifiers, so plain Tab sets the flag but Shift+Tab (Keys.Tab Or
        ' Keys.Shift) does not.
        If e.KeyData = Keys.Tab Then _TabKeyIsDown = True
    End Sub

    Private Sub frmDAPNMF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing any key clears the flag, not just the Tab key.
        _TabKeyIsDown = False
    End Sub

    ''' <summary>
    ''' Adds a row only when nothing is selected, which lets a stored value that is missing from the
    ''' lookup table still be shown and selected.
    ''' </summary>
    Private Sub AddNotOnFileToCombo(ByVal cbo As TELTANORSystem.GUI.Controls.TELTANORComboBox, ByVal dt As DataTable, ByVal value As String, Optional ByVal description As String = "**Not on file**", Optional ByVal othervalues() As String = Nothing)
        Try
            If cbo.SelectedIndex = -1 Then

                Dim row As DataRow = dt.NewRow()
                row("Value") = value
                ' Description is filled only when the table has at least two columns. For example,
                ' value "123" with the default text becomes "123 - **Not on file**".
                If dt.Columns.Count >= 2 Then
                    row("Description") = value & " - " & description

                    Try
                        If othervalues IsNot Nothing Then
                            For i As Integer = 0 To othervalues.Length - 1
                                ' Extra values fill columns from index 2 onward, and only where
                                ' that column exists. A four-column table given three extra values
                                ' takes the first two and drops the third.
                                If row.ItemArray.Length > i + 2 Then row(i + 2) = othervalues(i)
                            Next
                        End If
                    Catch ex As Exception
                    End Try
                End If
                dt.Rows.Add(row)
                ' AcceptChanges marks the added row as unchanged, so it is not reported as a
                ' pending change in the table.
                dt.AcceptChanges()
                cbo.SelectedValue = value
                ' The placeholder row can change the widest item, so the drop-down width is
                ' recalculated.
                SetDroppedWidth(cbo, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsmLoadDummyPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLoadDummyPosition.Click
        ' LoadScreen(True) runs before the required tab is loaded.
        LoadScreen(True)
        LoadRequiredTab()
    End Sub

    Private Sub frmDAPNMF_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            TELTANORSystem.TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, Title, GetDistrictName(), "TELTANOR/OASIS")
        Catch ex As Exception ' Catches possible exception accessing district name from database table whose format has already changed.
        End Try
    End Sub

#End Region

#Region "Tab Event Handlers"

    ''' <summary>
    ''' Prohibit direct access to a tabpage according to USERSEC records.
    ''' </summary>
    Private Sub TabAddresses_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabAddresses.Selecting
        DisplayMessage("")
        ' AccessOK is checked first. When it fails, every tab is refused, whatever its own
        ' permission.
        e.Cancel = Not _USERSEC_PP0022.AccessOK
        If e.Cancel Then
            DisplayMessage("PP0022 usersec says Access is not allowed")
            Exit Sub
        End If

        ' The search commands are enabled only when the Employee List tab is entered. Any other
        ' tab that is allowed disables them, and a refused tab leaves them as they were.
        Select Case e.TabPage.Name
            Case "tabDesc"
                e.Cancel = Not _USERSEC_PP0022.DescriptionOK
                If e.Cancel Then
                    DisplayMessage("PP0022 usersec says Access to the Description tab is not allowed")
                Else
                    Me.tsmSearchForEmployees.Enabled = False
                    Me.tsbSearchForEmployees.Enabled = False
                End If

            Case "tabReq1", "tabReq2"
                e.Cancel = Not _USERSEC_PP0022.RequirementScreenOK
                If e.Cancel Then
                    DisplayMessage("PP0022 usersec says Access to the Requirements tabs is not allowed")
                Else
                    Me.tsmSearchForEmployees.Enabled = False
                    Me.tsbSearchForEmployees.Enabled = False
                End If

            Case "tabAccounts"
                e.Cancel = Not _USERSEC_PP0022.AccountScreenOK
                If e.Cancel Then
                    DisplayMessage("PP0022 usersec says Access to the Accounts Distribution tab is not allowed")
                Else
                    Me.tsmSearchForEmployees.Enabled = False
                    Me.tsbSearchForEmployees.Enabled = False
                End If

            Case "tabList"
                e.Cancel = Not _USERSEC_PP0022.ListOK
                If e.Cancel Then
                    DisplayMessage("PP0022 usersec says Access to the Employee List tab is not allowed")
                Else
                    Me.tsmSearchForEmployees.Enabled = True
                    Me.tsbSearchForEmployees.Enabled = True
                End If

            Case Else
                Me.tsmSearchForEmployees.Enabled = False
                Me.tsbSearchForEmployees.Enabled = False
        End Select
    End Sub

#End Region

#Region " ComboBox DropDown event handlers"

    Private Sub cboFY_DropDown(sender As Object, e As System.EventArgs) Handles cboFY.DropDown
        ' The flag stays True for as long as the fiscal-year list is open.
        _FYDroppedDown = True
    End Sub

    Private Sub cboFY_DropDownClosed(sender As Object, e As System.EventArgs) Handles cboFY.DropDownClosed
        _FYDroppedDown = False
        ' Closing the list always triggers the employee search through the menu item, so picking a
        ' fiscal year reruns the search.
        tsmSearchForEmployees.PerformClick()
    End Sub

#End Region

End Class
