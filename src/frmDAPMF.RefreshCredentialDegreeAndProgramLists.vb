' Rebuilds the credential, degree-type and graduate-program drop-down lists on this form when the
' user asks for a refresh from the menu. Each handler follows the same path. It saves the current
' selections and the Dirty flag, waits for the shared __XDSBusy flag to clear, and sends one
' master-file request through QSSXDSProxy. It then pumps messages until _masterfilesReceived turns
' true, rebuilds a table from the matching dictionary, binds three combo boxes to separate copies
' of it, and puts the saved selections and Dirty back before calling EnableDisableFields.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Reloads the PERPAY.M_CREDENTIAL master file and rebinds cboCredentials1 to cboCredentials3,
    ''' keeping whatever codes were selected before the refresh.
    ''' </summary>
    Private Sub mneRefreshCredentials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mneRefreshCredentials.Click

        ' Each hold starts as an empty string. If a combo has no selection, SelectedValue is
        ' Nothing and ToString throws; the empty catch then leaves the hold as "", which later
        ' matches the blank placeholder row.
        Dim hold1 As String = ""
        Dim hold2 As String = ""
        Dim hold3 As String = ""
        Try
            hold1 = cboCredentials1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold2 = cboCredentials2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold3 = cboCredentials3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        ' Rebinding and reselecting below can change control values, so the edit state is captured
        ' here and restored at the end; a refresh alone then leaves Dirty as it was.
        Dim tempdirty As Boolean = Dirty

        ' Waits for any request already in progress to finish, then marks the proxy busy for this
        ' one. DoEvents keeps the UI responsive while it waits.
        Do While __XDSBusy
            Application.DoEvents()
        Loop
        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        QSSXDSProxy.ADDMF("PERPAY.M_CREDENTIAL", " ")
        ' Both flags are set before GetRequestedMF runs, so they already hold their new values
        ' when the request goes out. Resetting _masterfilesReceived to False is what keeps a
        ' result left over from an earlier request from ending the wait loop at once.
        _requestedCredentials = True
        _masterfilesReceived = False
        Application.DoEvents()

        QSSXDSProxy.GetRequestedMF()
        ' This method never sets _masterfilesReceived itself, so the loop spins, pumping messages,
        ' until something else sets it to True.
        Do Until _masterfilesReceived
            Application.DoEvents()
        Loop

        ' DataTable.Clear removes rows but keeps columns, so the columns are added only on the
        ' first refresh; adding them again would fail with duplicate column names.
        _CredentialsDataSet.Clear()
        If Not _CredentialsColumnsAdded Then
            _CredentialsDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Type", Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Level", Type.GetType("System.String"))
            _CredentialsColumnsAdded = True
        End If
        ' The placeholder row has an empty Value, which gives each combo an entry meaning no
        ' credential and matches an empty hold when selections are restored.
        Dim mRow As DataRow = _CredentialsDataSet.NewRow
        mRow("Value") = ""
        mRow("Description") = "       "
        mRow("Type") = "  "
        mRow("Level") = "  "
        _CredentialsDataSet.Rows.Add(mRow)
        Dim item As M_CREDENTIAL
        ' Unlike degrees and programs, credentials are not filtered by district; every entry in
        ' _CredentialsTypeDictionary becomes a row. Type and Level are kept in the row but are not
        ' shown by the combos.
        For Each item In _CredentialsTypeDictionary.Values
            mRow = _CredentialsDataSet.NewRow
            mRow("Value") = item.Code
            mRow("Description") = item.Code & " - " & item.Name
            mRow("Type") = item.Kind
            mRow("Level") = item.Level
            _CredentialsDataSet.Rows.Add(mRow)
        Next

        Dim SortColumn As String = ""
        Dim SortDir As String = ""
        Dim SortParameter As String = ""
        SortColumn = "Description"
        SortDir = " ASC"
        SortParameter = "{0} {1}"
        Try
            ' With these values the sort string is "Description  ASC", with two spaces, because
            ' SortDir already begins with a space. The list then orders by the "code - name" text.
            _CredentialsDataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        ' Each combo gets its own copy of the table. Combos bound to the same data source on one
        ' form share a position, so picking a credential in one would also change the others.
        _Credentials2DataSet = _CredentialsDataSet.Copy
        Try
            _Credentials2DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        _Credentials3DataSet = _CredentialsDataSet.Copy
        Try
            _Credentials3DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try


        cboCredentials1.DataSource = _CredentialsDataSet
        cboCredentials1.DisplayMember = "Description"
        cboCredentials1.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboCredentials1, "Description", 0, False)

        'Second fields
        cboCredentials2.DataSource = _Credentials2DataSet
        cboCredentials2.DisplayMember = "Description"
        cboCredentials2.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboCredentials2, "Description", 0, False)

        'Third fields
        cboCredentials3.DataSource = _Credentials3DataSet
        cboCredentials3.DisplayMember = "Description"
        cboCredentials3.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboCredentials3, "Description", 0, False)

        ' The saved codes are written back after binding. A code that no longer exists in the
        ' refreshed list cannot be selected, and any exception from setting it is swallowed.
        Try
            cboCredentials1.SelectedValue = hold1
        Catch ex As Exception

        End Try
        Try
            cboCredentials2.SelectedValue = hold2
        Catch ex As Exception

        End Try
        Try
            cboCredentials3.SelectedValue = hold3
        Catch ex As Exception

        End Try

        ' Restoring Dirty here undoes any change that the rebinding above made to the form's edit
        ' state.
        Dirty = tempdirty

        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Same sequence as the credential refresh, but for PERPAY.M_DEGREE_TYPE feeding cboEdDegree1
    ''' to cboEdDegree3. The table has only Value and Description columns, and rows are limited to
    ''' the current district.
    ''' </summary>
    Private Sub mnuRefreshDegreeTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshDegreeTypes.Click

        Dim hold1 As String = ""
        Dim hold2 As String = ""
        Dim hold3 As String = ""
        Try
            hold1 = cboEdDegree1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold2 = cboEdDegree2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold3 = cboEdDegree3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        ' The edit state is saved before any control is rebound, so it can be put back unchanged
        ' at the end.
        Dim tempdirty As Boolean = Dirty

        Do While __XDSBusy
            Application.DoEvents()
        Loop
        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        QSSXDSProxy.ADDMF("PERPAY.M_DEGREE_TYPE", " ")
        ' Sets _requestedDegree instead of the credential flag. The received flag is reset before
        ' the request for the same reason as in the credential handler.
        _requestedDegree = True
        _masterfilesReceived = False
        Application.DoEvents()

        QSSXDSProxy.GetRequestedMF()
        Do Until _masterfilesReceived
            Application.DoEvents()
        Loop

        _DegreeDataSet.Clear()
        ' _DegreeColumnsAdded guards against adding the two columns a second time, because Clear
        ' keeps the columns.
        If Not _DegreeColumnsAdded Then
            _DegreeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _DegreeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _DegreeColumnsAdded = True
        End If
        Dim mRow As DataRow = _DegreeDataSet.NewRow
        mRow("Value") = ""
        mRow("Description") = "       "
        _DegreeDataSet.Rows.Add(mRow)
        Dim item As M_DEGREE_TYPE
        For Each item In _DegreeDictionary.Values
            ' Dist is trimmed before comparison, so a Dist whose text is " 12 " matches
            ' CurrentDistrict "12", but "012" would not. Items from other districts are skipped.
            If CurrentDistrict = item.Dist.ToString.Trim Then

                mRow = _DegreeDataSet.NewRow
                mRow("Value") = item.Code
                mRow("Description") = item.Code & " - " & item.Name
                _DegreeDataSet.Rows.Add(mRow)
            End If
        Next

        Dim SortColumn As String = ""
        Dim SortDir As String = ""
        Dim SortParameter As String = ""
        SortColumn = "Description"
        SortDir = " ASC"
        SortParameter = "{0} {1}"
        Try
            _DegreeDataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        ' The copies hold the already filtered rows, so all three degree combos show the same
        ' district list while keeping separate selections.
        _Degree2DataSet = _DegreeDataSet.Copy
        Try
            _Degree2DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        _Degree3DataSet = _DegreeDataSet.Copy
        Try
            _Degree3DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try


        cboEdDegree1.DataSource = _DegreeDataSet
        cboEdDegree1.DisplayMember = "Description"
        cboEdDegree1.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdDegree1, "Description", 0, False)

        'Second fields
        cboEdDegree2.DataSource = _Degree2DataSet
        cboEdDegree2.DisplayMember = "Description"
        cboEdDegree2.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdDegree2, "Description", 0, False)

        'Third fields
        cboEdDegree3.DataSource = _Degree3DataSet
        cboEdDegree3.DisplayMember = "Description"
        cboEdDegree3.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdDegree3, "Description", 0, False)

        ' If a degree code saved earlier is no longer in the filtered list, it cannot be
        ' reselected, and the empty catch swallows any exception.
        Try
            cboEdDegree1.SelectedValue = hold1
        Catch ex As Exception

        End Try
        Try
            cboEdDegree2.SelectedValue = hold2
        Catch ex As Exception

        End Try
        Try
            cboEdDegree3.SelectedValue = hold3
        Catch ex As Exception

        End Try

        Dirty = tempdirty

        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Same sequence again for PERPAY.M_PROGRAM_GRAD feeding cboEdProgram1 to cboEdProgram3, also
    ''' filtered to the current district through the trimmed Dist value.
    ''' </summary>
    Private Sub mnuRefreshProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshProgram.Click

        Dim hold1 As String = ""
        Dim hold2 As String = ""
        Dim hold3 As String = ""
        Try
            hold1 = cboEdProgram1.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold2 = cboEdProgram2.SelectedValue.ToString
        Catch ex As Exception

        End Try
        Try
            hold3 = cboEdProgram3.SelectedValue.ToString
        Catch ex As Exception

        End Try

        Dim tempdirty As Boolean = Dirty

        Do While __XDSBusy
            Application.DoEvents()
        Loop
        __XDSBusy = True

        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)

        QSSXDSProxy.ADDMF("PERPAY.M_PROGRAM_GRAD", " ")
        ' _requestedProgram is set, and _masterfilesReceived is cleared, before GetRequestedMF, so
        ' the wait below ends only on a later change to True.
        _requestedProgram = True
        _masterfilesReceived = False
        Application.DoEvents()

        QSSXDSProxy.GetRequestedMF()
        Do Until _masterfilesReceived
            Application.DoEvents()
        Loop

        ' Rows from the previous refresh are removed, and the two columns are created only the
        ' first time, as tracked by _ProgramColumnsAdded.
        _ProgramDataSet.Clear()
        If Not _ProgramColumnsAdded Then
            _ProgramDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _ProgramDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _ProgramColumnsAdded = True
        End If
        Dim mRow As DataRow = _ProgramDataSet.NewRow
        mRow("Value") = ""
        mRow("Description") = "       "
        _ProgramDataSet.Rows.Add(mRow)
        Dim item As M_PROGRAM_GRAD
        For Each item In _ProgramGradDictionary.Values
            ' A program is listed only when its trimmed Dist text equals CurrentDistrict exactly;
            ' the comparison is a plain string match.
            If CurrentDistrict = item.Dist.ToString.Trim Then

                mRow = _ProgramDataSet.NewRow
                mRow("Value") = item.Code
                mRow("Description") = item.Code & " - " & item.Name
                _ProgramDataSet.Rows.Add(mRow)
            End If
        Next

        Dim SortColumn As String = ""
        Dim SortDir As String = ""
        Dim SortParameter As String = ""
        SortColumn = "Description"
        SortDir = " ASC"
        SortParameter = "{0} {1}"
        Try
            _ProgramDataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        ' Separate copies keep the three program combos from moving together when one selection
        ' changes.
        _Program2DataSet = _ProgramDataSet.Copy
        Try
            _Program2DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try

        _Program3DataSet = _ProgramDataSet.Copy
        Try
            _Program3DataSet.DefaultView.Sort = String.Format(SortParameter, SortColumn, SortDir)
        Catch ex As Exception

        End Try


        cboEdProgram1.DataSource = _ProgramDataSet
        cboEdProgram1.DisplayMember = "Description"
        cboEdProgram1.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdProgram1, "Description", 0, False)

        'Second fields
        cboEdProgram2.DataSource = _Program2DataSet
        cboEdProgram2.DisplayMember = "Description"
        cboEdProgram2.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdProgram2, "Description", 0, False)

        'Third fields
        cboEdProgram3.DataSource = _Program3DataSet
        cboEdProgram3.DisplayMember = "Description"
        cboEdProgram3.ValueMember = "Value"
        'configure the dropped width (so that the long descriptions display completely within the dropdown box)
        SetDroppedWidth(cboEdProgram3, "Description", 0, False)

        ' Saved program codes are restored after all three combos are bound, so each value is
        ' looked up in that combo's own refreshed list.
        Try
            cboEdProgram1.SelectedValue = hold1
        Catch ex As Exception

        End Try
        Try
            cboEdProgram2.SelectedValue = hold2
        Catch ex As Exception

        End Try
        Try
            cboEdProgram3.SelectedValue = hold3
        Catch ex As Exception

        End Try

        ' Dirty goes back to its value from before the refresh, so reloading a list alone does not
        ' leave the form looking edited.
        Dirty = tempdirty

        ' EnableDisableFields runs last, after the lists, selections and Dirty are all final.
        EnableDisableFields()

    End Sub

End Class
