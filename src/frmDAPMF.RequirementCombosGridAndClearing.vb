' Fills the skill, degree and credential lookup tables from cached masterfile dictionaries, builds
' the 24-row account grid, and resets form controls. The three Populate methods share one
' handshake. Each waits while __XDSBusy is set, then sets it and registers _XDSCB. If its
' dictionary is empty it requests the masterfile and pumps messages until _masterfilesReceived
' becomes True. Each then rebuilds its table with a leading blank row and makes two sorted copies.
' LoadGrid and BuildBlankGrid write the same 24 grid rows, and ClearTab and ClearScreen reset
' controls, with ClearScreen holding _MySetup True while it works.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.GUI.Data
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a two-column table of Value and Description from the skill dictionary, keeping only
    ''' entries of the current district, then makes two sorted copies of it.
    ''' </summary>
    Private Sub PopulateSkills()
        ' Busy-wait on the shared flag; DoEvents keeps window messages flowing so the UI stays
        ' responsive while another masterfile operation finishes.
        While __XDSBusy
            System.Windows.Forms.Application.DoEvents()
        End While
        'make sure we don't re-enter this method
        __XDSBusy = True
        ' The callback is registered before GetRequestedMF is issued, so it is in place for the
        ' reply.
        TELTANORGlobal.RegisterXDSCallBack(Me._XDSCB)
        Dim _NeedMasterFile As Boolean = False

        'If Dictionary empty then add request

        If _SkillDictionary.Count <= 0 Then
            ' A request is queued only when the dictionary is empty; a filled dictionary is reused
            ' without contacting the server, and _requestedSkills records whether this call asked
            ' for skills.
            QSSXDSProxy.ADDMF("PERPAY.M_SKILL_CODE", " ")
            Me._requestedSkills = True
            _NeedMasterFile = True
        Else
            Me._requestedSkills = False
        End If

        If _NeedMasterFile = True Then
            ' Reset before requesting so a True left over from an earlier request cannot end the
            ' wait loop at once.
            _masterfilesReceived = False
            System.Windows.Forms.Application.DoEvents()

            QSSXDSProxy.GetRequestedMF()
            ' The loop ends only when _masterfilesReceived becomes True; this method never sets it
            ' itself.
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' __XDSBusy is cleared here only on the no-request path; on the request path this
            ' method leaves it set.
            __XDSBusy = False
        End If

        ' Clear removes rows but keeps columns, which is why the column flag below guards against
        ' adding Value and Description twice; a second Add of the same name would throw.
        _SkillsDataSet.Clear()

        If Me._SkillsColumnsAdded = False Then
            _SkillsDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _SkillsDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._SkillsColumnsAdded = True
        End If

        Dim NewRow As System.Data.DataRow

        'Create new blank row
        NewRow = _SkillsDataSet.NewRow
        ' The blank entry goes in first, with an empty Value and a Description of seven spaces.
        NewRow("Value") = ""
        NewRow("Description") = "       "
        _SkillsDataSet.Rows.Add(NewRow)

        'loop thru all masterfiles
        Dim _NextSkills As TELTANORSystem.Databases.PERPAY.M_SKILL_CODE
        _NextSkills = New TELTANORSystem.Databases.PERPAY.M_SKILL_CODE
        ' Each cached entry is checked against CurrentDistrict after trimming Dist, e.g. Dist " 12
        ' " matches "12"; a match with Code "WELD" and Name "Welding" becomes Value "WELD" and
        ' Description "WELD - Welding".
        For Each de As KeyValuePair(Of String, IMasterfileRetriever) In _SkillDictionary
            ' CType throws if a dictionary value is not an M_SKILL_CODE, and nothing here catches
            ' it.
            _NextSkills = CType(de.Value, TELTANORSystem.Databases.PERPAY.M_SKILL_CODE)
            If CurrentDistrict = _NextSkills.Dist.ToString.Trim Then
                NewRow = _SkillsDataSet.NewRow
                NewRow("Value") = _NextSkills.Code
                NewRow("Description") = _NextSkills.Code & " - " & _NextSkills.Name
                _SkillsDataSet.Rows.Add(NewRow)
            End If
        Next

        Dim sortString As String
        Dim sortFields As String
        Dim sortCommand As String

        sortString = ""
        sortFields = ""
        sortCommand = ""

        ' The format produces "Description  ASC", an ascending sort on the display text; any error
        ' from setting Sort is swallowed and the view stays unsorted.
        sortFields = "Description"
        sortString = " ASC"
        sortCommand = "{0} {1}"

        Try
            _SkillsDataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

        ' Copy duplicates schema and current rows into an independent table with its own
        ' DefaultView, so the sort must be set again on each copy; later changes to _SkillsDataSet
        ' do not reach the copies until this method runs again.
        Me._Skills2DataSet = _SkillsDataSet.Copy

        Try
            _Skills2DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

        Me._Skills3DataSet = _SkillsDataSet.Copy

        Try
            _Skills3DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same handshake and table layout as PopulateSkills, driven by _DegreeDictionary and
    ''' M_DEGREE_TYPE entries, with _requestedDegree marking whether a request was made.
    ''' </summary>
    Private Sub PopulateDegrees()

        'wait while something is already running
        While __XDSBusy = True
            System.Windows.Forms.Application.DoEvents()
        End While
        'make sure we don't re-enter this method
        __XDSBusy = True
        TELTANORGlobal.RegisterXDSCallBack(Me._XDSCB)
        Dim _NeedMasterFile As Boolean = False

        'If Dictionary empty then add request

        If _DegreeDictionary.Count <= 0 Then
            ' Only an empty degree dictionary causes a server request; otherwise the cached
            ' entries are reused.
            QSSXDSProxy.ADDMF("PERPAY.M_DEGREE_TYPE", " ")
            Me._requestedDegree = True
            _NeedMasterFile = True
        Else
            Me._requestedDegree = False
        End If

        If _NeedMasterFile = True Then
            ' Reset before requesting so only a new reply ends the wait below.
            _masterfilesReceived = False
            System.Windows.Forms.Application.DoEvents()

            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If

        ' Rows are cleared but columns kept, so the _DegreeColumnsAdded flag prevents a duplicate
        ' column add on repeat calls.
        _DegreeDataSet.Clear()

        If Me._DegreeColumnsAdded = False Then
            _DegreeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _DegreeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            Me._DegreeColumnsAdded = True
        End If

        Dim NewRow As System.Data.DataRow

        'Create new blank row
        NewRow = _DegreeDataSet.NewRow
        NewRow("Value") = ""
        NewRow("Description") = "       "
        _DegreeDataSet.Rows.Add(NewRow)

        'loop thru all masterfiles
        Dim _NextDegree As TELTANORSystem.Databases.PERPAY.M_DEGREE_TYPE
        _NextDegree = New TELTANORSystem.Databases.PERPAY.M_DEGREE_TYPE
        For Each de As KeyValuePair(Of String, IMasterfileRetriever) In _DegreeDictionary
            _NextDegree = CType(de.Value, TELTANORSystem.Databases.PERPAY.M_DEGREE_TYPE)
            ' Degrees are filtered by trimmed district just like skills; entries of other
            ' districts are left out of all three tables.
            If CurrentDistrict = _NextDegree.Dist.ToString.Trim Then
                NewRow = _DegreeDataSet.NewRow
                NewRow("Value") = _NextDegree.Code
                NewRow("Description") = _NextDegree.Code & " - " & _NextDegree.Name
                _DegreeDataSet.Rows.Add(NewRow)
            End If
        Next


        Dim sortString As String
        Dim sortFields As String
        Dim sortCommand As String

        sortString = ""
        sortFields = ""
        sortCommand = ""

        sortFields = "Description"
        sortString = " ASC"
        sortCommand = "{0} {1}"

        Try
            _DegreeDataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

        ' Two independent copies are taken after filling, each needing its own sort.
        Me._Degree2DataSet = _DegreeDataSet.Copy

        Try
            _Degree2DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

        Me._Degree3DataSet = _DegreeDataSet.Copy

        Try
            _Degree3DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds a four-column credential table (Value, Description, Type, Level) with the same
    ''' handshake, then two sorted copies.
    ''' </summary>
    Private Sub PopulateCredentials()
        'wait while something is already running
        While __XDSBusy = True
            System.Windows.Forms.Application.DoEvents()
        End While

        'make sure we don't re-enter this method
        __XDSBusy = True
        TELTANORGlobal.RegisterXDSCallBack(Me._XDSCB)
        Dim _NeedMasterFile As Boolean = False


        'If Dictionary empty then add request

        If _CredentialsTypeDictionary.Count <= 0 Then
            ' The credential request is made only when _CredentialsTypeDictionary is empty, and
            ' _requestedCredentials records it.
            QSSXDSProxy.ADDMF("PERPAY.M_CREDENTIAL", " ")
            Me._requestedCredentials = True
            _NeedMasterFile = True
        Else
            Me._requestedCredentials = False
        End If

        If _NeedMasterFile = True Then
            _masterfilesReceived = False
            System.Windows.Forms.Application.DoEvents()

            QSSXDSProxy.GetRequestedMF()
            While _masterfilesReceived = False
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            __XDSBusy = False
        End If

        _CredentialsDataSet.Clear()

        If Me._CredentialsColumnsAdded = False Then
            _CredentialsDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            ' Type and Level columns carry the credential's Kind and Level alongside the code.
            _CredentialsDataSet.Columns.Add("Type", System.Type.GetType("System.String"))
            _CredentialsDataSet.Columns.Add("Level", System.Type.GetType("System.String"))
            Me._CredentialsColumnsAdded = True
        End If

        Dim NewRow As System.Data.DataRow

        'Create new blank row
        NewRow = _CredentialsDataSet.NewRow
        NewRow("Value") = ""
        NewRow("Description") = "       "
        ' The blank row fills Type and Level with two spaces each rather than leaving them empty.
        NewRow("Type") = "  "
        NewRow("Level") = "  "
        _CredentialsDataSet.Rows.Add(NewRow)

        'loop thru all masterfiles, which are identical for all districts
        Dim _NextCredentials As TELTANORSystem.Databases.PERPAY.M_CREDENTIAL
        _NextCredentials = New TELTANORSystem.Databases.PERPAY.M_CREDENTIAL
        ' No district check here, unlike skills and degrees, so every cached credential is added
        ' whatever CurrentDistrict is.
        For Each de As KeyValuePair(Of String, IMasterfileRetriever) In _CredentialsTypeDictionary
            _NextCredentials = CType(de.Value, TELTANORSystem.Databases.PERPAY.M_CREDENTIAL)
            NewRow = _CredentialsDataSet.NewRow
            NewRow("Value") = _NextCredentials.Code
            NewRow("Description") = _NextCredentials.Code & " - " & _NextCredentials.Name
            NewRow("Type") = _NextCredentials.Kind
            NewRow("Level") = _NextCredentials.Level
            _CredentialsDataSet.Rows.Add(NewRow)
        Next

        Dim sortString As String
        Dim sortFields As String
        Dim sortCommand As String

        sortString = ""
        sortFields = ""
        sortCommand = ""

        sortFields = "Description"
        sortString = " ASC"
        sortCommand = "{0} {1}"

        Try
            _CredentialsDataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try

        ' Copies are independent tables made from the filled, sorted table; each gets its own sort
        ' below.
        Me._Credentials2DataSet = _CredentialsDataSet.Copy

        Try
            _Credentials2DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try
        'This is an additional copy needed for the grid
        Me._Credentials3DataSet = _CredentialsDataSet.Copy

        Try
            _Credentials3DataSet.DefaultView.Sort = String.Format(sortCommand, sortFields, sortString)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the 24 grid rows and fills each one from _AccountRecord, using the money and
    ''' account controls to format values, then refreshes the totals.
    ''' </summary>
    Private Sub LoadGrid()
        With Me.internalMoneyControl
            .DisplayZeroWhenEmpty = False
            .DisplayDollarSign = False
            .DisplayCommas = False
            .MoneyPrecision = 2
            .AllowNegativeNumbers = False
        End With
        Dim I As Integer = 0
        Try
            grdMain.ClearGrid()
            ' Always exactly 24 rows, indexes 0 to 23; account records past index 23 are never
            ' shown.
            For I = 0 To 23 Step 1
                grdMain.AddRow()

                'Set Default Start and End Dates
                Try
                    ' Placeholders are written first, so a row whose stored date is zero keeps
                    ' "<Select Date>".
                    grdMain.SetCellValue(CStart, I, "<Select Date>")
                    grdMain.SetCellValue(CEnd, I, "<Select Date>")
                Catch ex As System.Exception
                End Try


                ' Labels are one-based, so row 0 shows "1.".
                grdMain.SetCellValue(CLineNum, I, CStr(I + 1) + ".")

                If Not IsNothing(_AccountRecord) Then

                    ' With three account records UBound is 2, so rows 0 to 2 get data and rows 3
                    ' to 23 keep only their number and placeholders.
                    If I <= UBound(_AccountRecord) Then
                        'Account entitlement
                        internalMoneyControl.MoneyPrecision = 2
                        ' Precision is set back to 2 on each pass because the FTE step below
                        ' switches it to 4.
                        Me.internalMoneyControl.ClipText = _AccountRecord(I).Percent.ToString
                        grdMain.SetCellValue(CPercent, I, Me.internalMoneyControl.Text)

                        'Calculated FTE
                        internalMoneyControl.MoneyPrecision = 4
                        Dim CalculatedFTE As Double = 0.0
                        If Not IsNothing(_PositionRecord) Then
                            Try
                                ' FTE is the position's JobFte times this account's Percent over
                                ' 100, e.g. 1.0 × 50 / 100 = 0.5, shown with four decimals; if the
                                ' calculation throws, 0 is shown.
                                CalculatedFTE = _PositionRecord.JobFte * _AccountRecord(I).Percent / 100.0
                            Catch ex As Exception

                            End Try
                        End If

                        Me.internalMoneyControl.ClipText = CalculatedFTE.ToString
                        grdMain.SetCellValue(CFTE, I, Me.internalMoneyControl.Text)

                        'Account classification

                        internalAcctControl.ClipText = _AccountRecord(I).Acctclass
                        ' The account class is passed through internalAcctControl so the grid gets
                        ' its formatted text.
                        grdMain.SetCellValue(CAccount, I, Me.internalAcctControl.Text)

                        'Start and End Dates
                        If isZeroDate(_AccountRecord(I).DateStart) = False Then
                            ' Only non-zero dates replace the placeholder.
                            grdMain.SetCellValue(CStart, I, _AccountRecord(I).DateStart)
                        End If
                        If isZeroDate(_AccountRecord(I).DateEnd) = False Then
                            grdMain.SetCellValue(CEnd, I, _AccountRecord(I).DateEnd)
                        End If


                        ' The location flag is written unformatted.
                        grdMain.SetCellValue(CXColumn, I, _AccountRecord(I).WkLocFlag)
                    End If
                End If

            Next I
        Catch ex As Exception
        End Try
        ' Runs even when filling stopped early, because the outer Try swallows the exception and
        ' execution continues here.
        ShowAcctTotals()
    End Sub

    ''' <summary>
    ''' Writes the same 24 numbered rows as LoadGrid with date placeholders and no account data; an
    ''' exception stops the loop silently, leaving fewer rows.
    ''' </summary>
    Private Sub BuildBlankGrid()
        Try
            grdMain.ClearGrid()

            Dim i As Integer = 0
            For i = 0 To 23 Step 1

                grdMain.AddRow()


                grdMain.SetCellValue(CLineNum, i, CStr(i + 1) + ".")
                grdMain.SetCellValue(CStart, i, "<Select Date>")
                grdMain.SetCellValue(CEnd, i, "<Select Date>")
            Next i
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the controls on the selected tab, and only when Mode is not Nothing: tab 1 holds
    ''' credential, education and subject fields, tab 2 holds skill, test and experience fields, tab
    ''' 3 the grid; any other tab is left alone.
    ''' </summary>
    Private Sub ClearTab()
        If Mode <> Nothing Then
            'Added on 11/17/06
            If (Me.TabAddresses.SelectedIndex >= 1 AndAlso TabAddresses.SelectedIndex <= 3) Then
                ' One Try covers each tab's resets, so if any SelectedIndex assignment throws, for
                ' example on an empty list, the remaining controls of that tab stay unchanged.
                Try
                    If (Me.TabAddresses.SelectedIndex = 1) Then
                        Me.cboCredReq1.SelectedIndex = 0
                        Me.cboCredReq2.SelectedIndex = 0
                        Me.cboCredReq3.SelectedIndex = 0
                        Me.cboCredentials1.SelectedIndex = 0
                        Me.cboCredentials2.SelectedIndex = 0
                        Me.cboCredentials3.SelectedIndex = 0
                        Me.txtCredType1.Clear()
                        Me.txtCredType2.Clear()
                        Me.txtCredType3.Clear()
                        Me.txtCredLevel1.Clear()
                        Me.txtCredLevel2.Clear()
                        Me.txtCredLevel3.Clear()

                        Me.cboEdRequired1.SelectedIndex = 0
                        Me.cboEdRequired2.SelectedIndex = 0
                        Me.cboEdRequired3.SelectedIndex = 0
                        Me.cboEdDegree1.SelectedIndex = 0
                        Me.cboEdDegree2.SelectedIndex = 0
                        Me.cboEdDegree3.SelectedIndex = 0
                        Me.cboEdProgram1.SelectedIndex = 0
                        Me.cboEdProgram2.SelectedIndex = 0
                        Me.cboEdProgram3.SelectedIndex = 0
                        Me.cboSubRequired1.SelectedIndex = 0
                        Me.cboSubRequired2.SelectedIndex = 0
                        Me.cboSubRequired3.SelectedIndex = 0
                        Me.cboSubRequired4.SelectedIndex = 0
                        Me.cboSubRequired5.SelectedIndex = 0
                        Me.cboSubRequired6.SelectedIndex = 0

                        Me.cboSubject1.SelectedIndex = 0
                        Me.cboSubject2.SelectedIndex = 0
                        Me.cboSubject3.SelectedIndex = 0
                        Me.cboSubject4.SelectedIndex = 0
                        Me.cboSubject5.SelectedIndex = 0
                        Me.cboSubject6.SelectedIndex = 0

                    End If

                    If (Me.TabAddresses.SelectedIndex = 2) Then
                        Me.cboSkRequired1.SelectedIndex = 0
                        Me.cboSkRequired2.SelectedIndex = 0
                        Me.cboSkRequired3.SelectedIndex = 0
                        Me.cboSkills1.SelectedIndex = 0
                        Me.cboSkills2.SelectedIndex = 0
                        Me.cboSkills3.SelectedIndex = 0
                        Me.cboTestRequired1.SelectedIndex = 0
                        Me.cboTestRequired2.SelectedIndex = 0
                        Me.cboTestRequired3.SelectedIndex = 0
                        Me.cboTestRequired4.SelectedIndex = 0
                        Me.cboTestRequired5.SelectedIndex = 0
                        Me.cboTestRequired6.SelectedIndex = 0

                        Me.cboTest1.SelectedIndex = 0
                        Me.cboTest2.SelectedIndex = 0
                        Me.cboTest3.SelectedIndex = 0
                        Me.cboTest4.SelectedIndex = 0
                        Me.cboTest5.SelectedIndex = 0
                        Me.cboTest6.SelectedIndex = 0

                        Me.txtTest1.Clear()
                        Me.txtTest2.Clear()
                        Me.txtTest3.Clear()
                        Me.txtTest4.Clear()
                        Me.txtTest5.Clear()
                        Me.txtTest6.Clear()

                        Me.cboExpRequired1.SelectedIndex = 0
                        Me.cboExpRequired2.SelectedIndex = 0
                        Me.cboExpRequired3.SelectedIndex = 0
                        Me.cboExperience1.SelectedIndex = 0
                        Me.cboExperience2.SelectedIndex = 0
                        Me.cboExperience3.SelectedIndex = 0

                        Me.txtYears1.Clear()
                        Me.txtYears2.Clear()
                        Me.txtYears3.Clear()
                    End If
                    If Me.TabAddresses.SelectedIndex = 3 Then
                        ' BuildBlankGrid clears the grid again itself before adding its 24 rows.
                        grdMain.ClearGrid()
                        BuildBlankGrid()
                    End If
                Catch ex As System.Exception

                End Try
            End If
        End If
    End Sub

    Private Sub ClearScreen()
        Try
            ' _MySetup stays True for the whole reset and is set back to False after the Try, so
            ' it is released even if a step throws.
            _MySetup = True
            Me.UcD_Dist_Position1.PositionNumber = ""

            ClearTextBoxes(Me)
            ClearComboBoxes(Me)

            ClearDates(Me)
            Me.chkMultiplierEnabled.Checked = False

            ' The grid is emptied in every mode; only add mode with ModeAddNoPreload refills it
            ' with blank rows.
            Me.grdMain.ClearGrid()

            If (Mode = TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE) Then
                If ModeAddNoPreload Then BuildBlankGrid()
            End If
            ' Inside the Try, so an exception earlier leaves Dirty as it was.
            Dirty = False
        Catch ex As Exception

        End Try
        _MySetup = False
    End Sub

    ''' <summary>
    ''' Sets every TELTANORComboBox on the form to its first item, except cboSelectPosition, then
    ''' restores cboFY to the current year.
    ''' </summary>
    Friend Sub ClearComboBoxes(ByRef theForm As System.Windows.Forms.Form)
        Dim controls As System.Collections.ArrayList
        ' Collects the form's controls into one list so the loop can type-check each one.
        controls = modGlobal.getAllControlsOnForm(theForm)
        For Each ctl As System.Windows.Forms.Control In controls
            ' The type match is exact, so classes derived from TELTANORComboBox are skipped.
            If ctl.GetType Is GetType(TELTANORComboBox) Then
                ' Matched by name, so cboSelectPosition keeps its current selection.
                If ctl.Name <> Me.cboSelectPosition.Name Then
                    Dim qcmb As TELTANORComboBox
                    qcmb = CType(ctl, TELTANORComboBox)
                    Try
                        ' An empty list is skipped because setting SelectedIndex to 0 on it would
                        ' throw.
                        If qcmb.Items.Count = 0 Then
                            'nothing to select
                        Else
                            qcmb.SelectedIndex = 0
                        End If
                    Catch ex As Exception

                    End Try
                    qcmb = Nothing
                End If
            End If
        Next ctl
        'code can be called before cboFY is properly initialized
        Try
            ' Runs after the loop, so it overrides the index-0 selection the loop gave cboFY; if
            ' the assignment fails, that first-item selection stays.
            cboFY.SelectedValue = _CurrentYear2Digits
        Catch ex As Exception

        End Try

    End Sub


End Class
