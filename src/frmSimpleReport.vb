' Builds a small report-request dialog whose inputs depend on the report code passed to the
' constructor, and sends that request to the server when the user submits. The constructor stores
' the trimmed code in MFID and hides every optional input. It binds a default Code/Name table to
' the sort combo, then a Select on MFID resizes the form, replaces or extends that table and shows
' only the inputs that report reads. On submit, LaunchReport reads those same controls, keyed by
' the same MFID, and builds a parameter string that usually starts with the report title padded to
' 30 characters. The server's return code then chooses the closing message, which goes to a status
' strip that exists only after Load.
#Region "Imports statements"

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
#End Region

Partial Friend Class frmSimpleReport
#Region "Declarations and Setups"

    #Region "Constants"
    Private Const COOL_PROCESS As Short = 0
    Private Const COOL_CANCEL As Short = 1
    #End Region

    #Region "Variables"
    ''' <summary>
    ''' Created in SetUpStatusStrips during Load, so it is Nothing while the constructor runs;
    ''' DisplayStatus checks for that.
    ''' </summary>
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Report code that drives both the constructor's layout Select and LaunchReport's send Select;
    ''' the constructor may shorten it to "TT".
    ''' </summary>
    Private _MFID As String
    Private _MasterFileName As String

    ''' <summary>
    ''' Key/Description table bound to cboSortOption. Most cases replace it with a new table, but
    ''' BMCL, BMPL and BMCA add rows to the default one built first.
    ''' </summary>
    Private _SortOption As DataTable
    ''' <summary>
    ''' Only built for BMFT; LaunchReport sends its selected key as classstr.
    ''' </summary>
    Private _Type As DataTable
    ''' <summary>
    ''' Only built for BMPL and BMCA, with keys N and Y; LaunchReport sends the selected key as
    ''' classstr.
    ''' </summary>
    Private _ActiveRecords As DataTable

    #End Region
    ''' <summary>
    ''' Set from the constructor's SecurityID argument; both Select statements compare against this
    ''' value.
    ''' </summary>
    Public Property MFID() As String
      Get
        MFID = _MFID
      End Get
      Set(ByVal Value As String)
        _MFID = Value
      End Set
    End Property
    ''' <summary>
    ''' Only read by the Activated handler, which puts it in the window caption.
    ''' </summary>
    Public Property MasterFileName() As String
      Get
        MasterFileName = _MasterFileName
      End Get
      Set(ByVal Value As String)
        _MasterFileName = Value
      End Set
    End Property

    #End Region

    #Region "Form Creation"

    ''' <summary>
    ''' Both arguments are trimmed, so a null SecurityID or Name throws before any layout work. The
    ''' form starts at 568 by 330; each report case then sets its own size, with Case Else using 570
    ''' by 220.
    ''' </summary>
    Sub New(ByVal SecurityID As String, ByVal Name As String)
      MyBase.New()

      'This call is required by the designer.
      Me.InitializeComponent()

      'Assign a Master Number 
      MFID = SecurityID.Trim()
      MasterFileName = Name.Trim()

      Me.Width = 568
      Me.Height = 330

      ' Every optional input starts hidden and disabled, so each case below only has to switch on
      ' what its report uses; anything a case leaves alone stays off.
      lblActiveRecords.Visible = False : cboActiveRecords.Enabled = False : cboActiveRecords.Visible = False
      lblStartDateCutoff.Visible = False : dtpStartDateCutoff.Enabled = False : dtpStartDateCutoff.Visible = False
      lblType.Visible = False : cboType.Enabled = False : cboType.Visible = False
      lblFY.Visible = False : txtFY.Visible = False : txtFY.Enabled = False
      lblBlankforAll.Visible = False
      lblClass.Visible = False
      For i As Integer = 1 To 5
        ' FindControlByName must return a TELTANORTextBox for every index. Otherwise the With
        ' block works on Nothing and the constructor throws. Renaming these boxes breaks the
        ' lookup.
        With TryCast(FindControlByName(Me, "txtClass" & i), TELTANORTextBox)
          .Enabled = False : .Visible = False
        End With
      Next i

      ' Same lookup rule as the class boxes: txtLG1 to txtLG10 must all resolve, or the With block
      ' works on Nothing.
      lblLG.Visible = False
      For i As Integer = 1 To 10
        With TryCast(FindControlByName(Me, "txtLG" & i), TELTANORTextBox)
          .Enabled = False : .Visible = False
        End With
      Next
      '================================================================================================ 
      Dim keycolumn As String = "Description"
      Dim orderstr As String = " ASC"
      Dim filtr As String = "{0} {1}"
      Try
        Dim newrow As DataRow

        ' This default table stays bound for any case that does not rebuild it, including the ones
        ' that only hide the combo. Its selected key is still what RE and Case Else send.
        _SortOption = New DataTable
        With _SortOption
          .Clear()
          .Columns.Add("Key", GetType(System.String))
          .Columns.Add("Description", GetType(System.String))

          newrow = .NewRow
          newrow("Key") = "1"
          newrow("Description") = "Code"
          .Rows.Add(newrow)

          newrow = .NewRow
          newrow("Key") = "2"
          newrow("Description") = "Name"
          .Rows.Add(newrow)
        End With

        ' A combo bound to a DataTable shows the table's DefaultView, so a later change to
        ' _SortOption.DefaultView.Sort reorders the items the user sees.
        With cboSortOption
          .DataSource = _SortOption
          .ValueMember = "Key"
          .DisplayMember = "Description"
          ' The inner Try keeps a failure to preselect from skipping the rest of the setup. If
          ' nothing is selected, SelectedValue stays Nothing and the .ToString call in
          ' LaunchReport throws; the submit handler then reports that as a failed submission.
          Try
            .SelectedValue = "1"
          Catch ex As Exception
          End Try
        End With
      Catch ex As Exception
      End Try

      ' Any code starting with TT, for example "TT2", becomes plain "TT", so one case serves that
      ' whole family in both Selects. A shorter code is left unchanged because Mid returns only
      ' the characters that exist.
      If Mid(MFID, 1, 2) = "TT" Then
        MFID = "TT"
      End If

      Select Case MFID
      '================================================================================================
        Case "LG", "AF", "AC", "AS", "IR" ''local group
          ' These codes get a one-row table holding a single space, and the combo is hidden.
          ' LaunchReport sends them through Case Else, so SelectedValue.ToString yields " "
          ' instead of throwing on an empty selection.
          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = " "
              newrow("Description") = " "
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = " "
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          lblSortOption.Visible = False : cboSortOption.Enabled = False : cboSortOption.Visible = False
          ' With the sort row hidden, the form shrinks to 200 pixels tall.
          Me.Height = 200
          '================================================================================================
        Case "AI"
          ' AI hides the sort combo the same way as the group above, but shows all ten txtLG
          ' boxes. LaunchReport turns them into a 20-character classstr.
          Me.Width = 570
          Me.Height = 222

          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = " "
              newrow("Description") = " "
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = " "
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          cboSortOption.Enabled = False : cboSortOption.Visible = False
          lblSortOption.Visible = False

          'Employee Address report uses local groups.
          lblLG.Location = New Point(lblLG.Location.X, 118)
          lblLG.Visible = True
          For i As Integer = 1 To 10
            With TryCast(FindControlByName(Me, "txtLG" & i), TELTANORTextBox)
              .Enabled = True : .Visible = True
              .Location = New Point(.Location.X, 115)
            End With
          Next i
          '================================================================================================
        Case "BMCL"
          Me.Width = 570
          Me.Height = 230

          Try
            Dim newrow As DataRow
            ' Adds key 5 to the default Code/Name table instead of replacing it. After sorting the
            ' view by Description, the combo lists Class, Code, Name, with keys 5, 1, 2.
            newrow = _SortOption.NewRow
            newrow("Key") = "5"
            newrow("Description") = "Class"
            _SortOption.Rows.Add(newrow)

            Try
              ' A bad sort expression would throw here. The inner Try leaves the rows unsorted
              ' without skipping the class-box setup below.
              _SortOption.DefaultView.Sort = String.Format(filtr, keycolumn, orderstr)
            Catch ex As Exception
            End Try
          Catch ex As Exception
          End Try
          ' The five txtClass boxes become visible on one row at y 142, with the label at y 145.
          ' LaunchReport pads each entry to two digits.
          lblClass.Visible = True
          lblClass.Location = New Point(lblClass.Location.X, 145)
          For i As Integer = 1 To 5
            With TryCast(FindControlByName(Me, "txtClass" & i), TELTANORTextBox)
              .Enabled = True : .Visible = True
              .Location = New Point(.Location.X, 142)
            End With
          Next i
          '================================================================================================
        Case "BMFT"
          ' BMFT gets its own three-key sort table (1 Code, 2 Start Date, 3 Type), plus a
          ' start-date cutoff and a Type filter.
          Me.Width = 550
          Me.Height = 270

          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = "1"
              newrow("Description") = "Code"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "2"
              newrow("Description") = "Start Date"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "3"
              newrow("Description") = "Type"
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = "1"
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          ' The date picker is optional here: LaunchReport adds a date only when the picker does
          ' not hold a zero date.
          lblStartDateCutoff.Visible = True
          dtpStartDateCutoff.Enabled = True : dtpStartDateCutoff.Visible = True
          dtpStartDateCutoff.TabIndex = 61
          lblType.Visible = True
          cboType.Enabled = True : cboType.Visible = True
          Try
            Dim newrow As DataRow

            ' The first row's key is a single space and is preselected, so the Type filter sends "
            ' " unless Employee (E) or Plan Level (L) is picked.
            _Type = New DataTable
            With _Type
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = " "
              newrow("Description") = " "
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "E"
              newrow("Description") = "Employee"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "L"
              newrow("Description") = "Plan Level"
              .Rows.Add(newrow)
            End With

            With cboType
              .DataSource = _Type
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = " "
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          '================================================================================================
        Case "BMPL", "BMCA"
          Me.Width = 550
          Me.Height = 270

          Try
            Dim newrow As DataRow

            ' Adds key 3 to the default table, giving Code 1, Name 2 and Start Date 3. Sorting by
            ' Description leaves them in that order, since C, N and S are already alphabetical.
            newrow = _SortOption.NewRow
            newrow("Key") = "3"
            newrow("Description") = "Start Date"
            _SortOption.Rows.Add(newrow)

            Try
              _SortOption.DefaultView.Sort = String.Format(filtr, keycolumn, orderstr)
            Catch ex As Exception
            End Try
          Catch ex As Exception
          End Try
          ' These two reports show both the active-records choice and the start-date cutoff.
          ' LaunchReport sends the active-records key (N or Y) as classstr.
          lblActiveRecords.Visible = True
          cboActiveRecords.Enabled = True : cboActiveRecords.Visible = True
          lblStartDateCutoff.Visible = True
          dtpStartDateCutoff.Enabled = True : dtpStartDateCutoff.Visible = True
          Try
            Dim newrow As DataRow

            _ActiveRecords = New DataTable
            With _ActiveRecords
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              ' The preselected "N" is the key sent when the user leaves this choice alone.
              newrow = .NewRow
              newrow("Key") = "N"
              newrow("Description") = "No"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "Y"
              newrow("Description") = "Yes"
              .Rows.Add(newrow)
            End With

            With cboActiveRecords
              .DataSource = _ActiveRecords
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = "N"
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          '================================================================================================
        Case "DP", "RE", "VMAP", "OMAP", "BCT", "RTDI", "GMAP" ''re
          ' The sort combo is hidden but keeps the default Code/Name table. RE sends that table's
          ' selected key, while the other codes here send only the title.
          Me.Height = 210
          cboSortOption.Visible = False : cboSortOption.Enabled = False
          lblSortOption.Visible = False
          '================================================================================================
        Case "RTAL"
          ' RTAL uses just the first local-group box and relabels it. LaunchReport appends that
          ' box's text without padding.
          Me.Width = 570
          Me.Height = 220

          cboSortOption.Visible = False : cboSortOption.Enabled = False
          lblSortOption.Visible = False

          'Applicant Address Report uses local group.
          txtLG1.Enabled = True : txtLG1.Visible = True : txtLG1.Location = New Point(txtLG1.Location.X, 114)
          lblLG.Visible = True : lblLG.Text = "Retirement System:"
          ' The label is given a fixed x of 35, unlike the AI case, which keeps the label's
          ' existing x.
          lblLG.Location = New Point(35, 117)
          '================================================================================================
        Case "LO" ''LO
          ' LO shares its send format with many other codes in LaunchReport: title, MFID, then the
          ' selected sort key.
          Me.Width = 570
          Me.Height = 220

          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = "1"
              newrow("Description") = "Code"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "2"
              newrow("Description") = "Alpha"
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = "1"
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          '================================================================================================
        Case "PYN"
          ' PYN trades the sort combo for the fiscal-year box. LaunchReport refuses to send while
          ' that box is blank.
          Me.Width = 570
          Me.Height = 220

          cboSortOption.Enabled = False : cboSortOption.Visible = False
          lblSortOption.Visible = False
          lblFY.Visible = True : txtFY.Enabled = True : txtFY.Visible = True
          '================================================================================================
        Case "PS"
          ' PS also shows the fiscal-year box, with the blank-for-all hint moved to x 180 beside
          ' it. Unlike PYN, a blank year is sent, padded to "00".
          Me.Width = 570
          Me.Height = 220

          lblBlankforAll.Visible = True : lblBlankforAll.Location = New Point(180, lblBlankforAll.Location.Y)
          cboSortOption.Enabled = False : cboSortOption.Visible = False
          lblSortOption.Visible = False
          lblFY.Visible = True : txtFY.Enabled = True : txtFY.Visible = True
          '================================================================================================
        Case "DR"
          Me.Width = 570
          Me.Height = 220

          ' Both modes use keys 1 and 2, and only the labels and combo width differ. LaunchReport
          ' separately appends "P" in plan mode, so the server can tell which pair was meant.
          If Not USERSEC_PDMODE.isPlanMode Then
            Try
              Dim newrow As DataRow

              _SortOption = New DataTable
              With _SortOption
                .Clear()
                .Columns.Add("Key", GetType(System.String))
                .Columns.Add("Description", GetType(System.String))

                newrow = .NewRow
                newrow("Key") = "1"
                newrow("Description") = "Bargaining Unit/Deduction #"
                .Rows.Add(newrow)

                newrow = .NewRow
                newrow("Key") = "2"
                newrow("Description") = "Deduction #/Bargaining Unit"
                .Rows.Add(newrow)
              End With

              With cboSortOption
                .Width = 170
                .DataSource = _SortOption
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                  .SelectedValue = "1"
                Catch ex As Exception
                End Try
              End With
            Catch ex As Exception
            End Try
          Else
            Try
              Dim newrow As DataRow

              _SortOption = New DataTable
              With _SortOption
                .Clear()
                .Columns.Add("Key", GetType(System.String))
                .Columns.Add("Description", GetType(System.String))

                newrow = .NewRow
                newrow("Key") = "1"
                newrow("Description") = "Plan Code/Deduction #"
                .Rows.Add(newrow)

                newrow = .NewRow
                newrow("Key") = "2"
                newrow("Description") = "Deduction #/Plan Code"
                .Rows.Add(newrow)
              End With

              With cboSortOption
                .Width = 150
                .DataSource = _SortOption
                .ValueMember = "Key"
                .DisplayMember = "Description"
                Try
                  .SelectedValue = "1"
                Catch ex As Exception
                End Try
              End With
            Catch ex As Exception
            End Try
          End If
          '================================================================================================
        Case "VD"
          ' VD lists Name under key 1 and Number under key 2, reversed from the default table's
          ' Code/Name meaning of key 1.
          Me.Width = 570
          Me.Height = 220

          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = "1"
              newrow("Description") = "Name"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "2"
              newrow("Description") = "Number"
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = "1"
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          '================================================================================================
        Case "TT"
          ' TT reuses the start-date controls as a required Effective Date, and the sort combo as
          ' a Summary (S) or Detail (D) format picker.
          Me.Width = 570
          Me.Height = 250

          lblStartDateCutoff.Visible = True : lblStartDateCutoff.Text = "Effective Date:"
          lblStartDateCutoff.Location = New Point(60, 145)
          dtpStartDateCutoff.Visible = True : dtpStartDateCutoff.Enabled = True
          dtpStartDateCutoff.Location = New Point(dtpStartDateCutoff.Location.X, 142)

          lblSortOption.Text = "Report Format:"
          lblSortOption.Location = New Point(58, 119)
          Try
            Dim newrow As DataRow

            _SortOption = New DataTable
            With _SortOption
              .Clear()
              .Columns.Add("Key", GetType(System.String))
              .Columns.Add("Description", GetType(System.String))

              newrow = .NewRow
              newrow("Key") = "S"
              newrow("Description") = "Summary"
              .Rows.Add(newrow)

              newrow = .NewRow
              newrow("Key") = "D"
              newrow("Description") = "Detail"
              .Rows.Add(newrow)
            End With

            With cboSortOption
              .DataSource = _SortOption
              .ValueMember = "Key"
              .DisplayMember = "Description"
              Try
                .SelectedValue = "S"
              Catch ex As Exception
              End Try
            End With
          Catch ex As Exception
          End Try
          '================================================================================================
        Case "BPR"
          ' BPR reuses the first four local-group boxes as year entries. LaunchReport requires the
          ' first box and pads each entry to two digits.
          Me.Width = 570
          Me.Height = 220

          cboSortOption.Visible = False : cboSortOption.Enabled = False
          lblSortOption.Visible = False

          'Employee Rate Print Report uses local groups
          lblLG.Visible = True : lblLG.Text = "Print for years:"
          lblLG.Location = New Point(60, 118)
          For i As Integer = 1 To 4
            With TryCast(FindControlByName(Me, "txtLG" & i), TELTANORTextBox)
              .Enabled = True : .Visible = True
              .Location = New Point(.Location.X, 115)
            End With
          Next i
          '================================================================================================
        Case Else
          ' Codes not listed keep the default Code/Name sort table and every optional input stays
          ' hidden. LaunchReport sends them through its generic SendReport call.
          Me.Width = 570
          Me.Height = 220
      End Select
    End Sub

    ''' <summary>
    ''' Runs each time the form activates, so the caption is rebuilt from _MasterFileName rather
    ''' than set once.
    ''' </summary>
    Private Sub frmSimpleReport_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
      SetupFormCaption(Me, "Report for " & Trim(_MasterFileName), "", "")
    End Sub
    ''' <summary>
    ''' The status strip must exist before anything calls DisplayStatus; until this runs, status
    ''' messages are dropped.
    ''' </summary>
    Private Sub frmSimpleReport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
      SetUpStatusStrips()
      Call LoadIcons()
    End Sub
    Public Sub mnuOptionsCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCancel.Click, tsbCancel.Click
      ' The wait cursor doubles as a busy flag: a second Cancel while a submit or close is running
      ' returns at once.
      If Me.Cursor = Cursors.WaitCursor Then Exit Sub
      Try
        Me.Cursor = Cursors.WaitCursor
        Close()
      Catch ex As Exception
      Finally
        Me.Cursor = Cursors.Default
      End Try
    End Sub
    Public Sub mnuOptionsSendReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSubmit.Click, tsbSubmit.Click
      ' The same busy guard applies here: a repeated Ctrl+S or toolbar click during LaunchReport
      ' does nothing. Any exception from the send is shown to the user, and the cursor is always reset.
      If Me.Cursor = Cursors.WaitCursor Then Exit Sub
      Try
        Me.Cursor = Cursors.WaitCursor
        LaunchReport()
      Catch ex As Exception
        DisplayStatus("Report was not submitted: " & ex.Message)
        MessageBox.Show("Report was not submitted: " & ex.Message, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Finally
        Me.Cursor = Cursors.Default
      End Try
    End Sub
    #End Region

    ''' <summary>
    ''' The first Select collects extra fields into classstr, stdt and ft for the codes that need
    ''' them. The second Select builds the request for the code and sends it. Then the return code
    ''' chooses the final message. Every string read from a combo uses SelectedValue.ToString, which
    ''' throws if that combo has no selection; the caller catches this.
    ''' </summary>
    Private Sub LaunchReport()
      Dim classstr As String = ""
      Dim stdt As String = ""
      Dim lgstr As String = ""
      Dim ft As String = ""
      Dim rcode As String = ""

      '***** get classes and leave groups
      lgstr = Space(30)
      Select Case MFID
        Case "BMCL"
          ' Each class box adds two characters, and an empty box becomes "00". For example,
          ' entries 1, 12, empty, 3, empty give "0112000300".
          For i As Integer = 1 To 5
            Dim txtClass As TELTANORTextBox = TryCast(FindControlByName(Me, "txtClass" & i), TELTANORTextBox)
            classstr &= txtClass.Text.PadLeft(2, "0"c)
          Next
          ' ft is a two-digit format code placed right after the title in the bm0100st request.
          ' Only the codes listed in that later branch send it.
          ft = "02"
        Case "BMLC"
          ft = "01"
        Case "BMDC"
          ft = "03"
        Case "BMPK"
          ft = "05"
        Case "BMPC"
          ft = "06"
        Case "BMFT"
          ' A blank Type sends a single space, so the field keeps its one-character width.
          classstr = cboType.SelectedValue.ToString
          ft = "04"
          ' Exit Select leaves only this first Select; stdt stays empty and the send Select still
          ' runs.
          If isZeroDate(dtpStartDateCutoff.DateOnScreen) Then Exit Select
          stdt = getMMDDYYYYDateNoFormatFromDate(dtpStartDateCutoff.DateOnScreen)
        Case "BMPL", "BMCA"
          ' BMCA sets classstr and stdt here but is not in the bm0100st list below, so it falls
          ' through to Case Else, where both are padded to 60 characters.
          classstr = cboActiveRecords.SelectedValue.ToString
          If isZeroDate(dtpStartDateCutoff.DateOnScreen) Then Exit Select
          stdt = getMMDDYYYYDateNoFormatFromDate(dtpStartDateCutoff.DateOnScreen)
        Case "BMBS"
          ft = "09"
        Case "BMPA"
          ft = "10"
        Case "AI"
          ' Ten boxes of two characters each give a 20-character classstr. AI has no branch of its
          ' own below, so Case Else pads it to 60.
          For i As Integer = 1 To 10
            Dim txtLG As TELTANORTextBox = TryCast(FindControlByName(Me, "txtLG" & i), TELTANORTextBox)
            classstr &= txtLG.Text.PadLeft(2, "0"c)
          Next
      End Select

      Select Case MFID
        Case "FL01"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          ' Clears the server-response flag before sending, so the DidServerRespond check after
          ' this Select reflects this request.
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pc0100st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "FL02"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("vd0100st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "FL03"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("vf0101st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "FL04"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("ps0100st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "FL05"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("sp0100st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "FL06"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("ds0100st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "BMLC", "BMCL", "BMDC", "BMPL", "BMPC", "BMPK", "BMFT"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' Parameter layout: 30-character title, two-digit ft, one sort key, then classstr and
          ' stdt. For BMCL with classes 1 and 2 only, sorted by Class, this is title & "02" & "5"
          ' & "0102000000".
          rcode = SendReportComplex("bm0100st.!pjsch.!pact         ", lgstr & ft & cboSortOption.SelectedValue.ToString & classstr & stdt)
        Case "RE"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' The report code sits between the title and the sort key, for example title & "RE" &
          ' "1".
          rcode = SendReportComplex("re0100st.!pjsch.!pact         ", lgstr & MFID & cboSortOption.SelectedValue.ToString)
        Case "PS"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' The year is padded to two digits, and one character taken from position 3 of the
          ' pay-control buffer is appended. With FY "5" the tail reads "PS 05" plus that
          ' character.
          rcode = SendReportComplex("pp0100st.!pjsch.!pact         ", lgstr & MFID & " " & txtFY.Text.PadLeft(2, "0"c) & Mid(USERSEC_PAYCTL.Buffer, 3, 1))
        Case "PYN"
          ' In a single-line If, every statement after the colons belongs to Then, so Exit Select
          ' runs only when the year is blank. rcode then stays empty and neither closing message
          ' appears.
          If Trim(txtFY.Text) = "" Then DisplayStatus("Fiscal Year is required.") : txtFY.Focus() : Exit Select
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pn0100st.!pjsch.!pact         ", lgstr & txtFY.Text.PadLeft(2, "0"c) & Mid(USERSEC_PAYCTL.Buffer, 3, 1))
        Case "DP"
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("dp0100st.!pjsch.!pact         ", txtReportTitle.Text.PadRight(30, " "c))
        Case "DR"
          ' Non-plan mode sends a single space in this last position, keeping the string the same
          ' length as the "P" form.
          Dim groupstr As String = " "
          If USERSEC_PDMODE.isPlanMode Then
            groupstr = "P"
          End If
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' DR uses the same request name as the LO group below, but adds the mode character after
          ' the sort key.
          rcode = SendReportComplex("pp0100st.!pjsch.!pact         ", lgstr & MFID & cboSortOption.SelectedValue.ToString & groupstr)
        Case "LO", "BD", "PF", "PA", "PD", "JC", "HO", "CV", "CB", "CW", "CA", "CR", "PP", "SD", "SP", "DS", "BC", "PB" ''LO
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pp0100st.!pjsch.!pact         ", lgstr & MFID & cboSortOption.SelectedValue.ToString)
        Case "VF"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' The literal "1 " before the sort key and the "0" after it are fixed parts of this
          ' request.
          rcode = SendReportComplex("vf0100st.!pjsch.!pact         ", lgstr & "1 " & cboSortOption.SelectedValue.ToString & "0")
        Case "VD"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("vd0300st.!pjsch.!pact         ", lgstr & cboSortOption.SelectedValue.ToString)
        Case "VMAP", "GMAP"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pay381st.!pjsch.!pact         ", lgstr)
        Case "C"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pay380st.!pjsch.!pact         ", lgstr)
        Case "BCT"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("pay385st.!pjsch.!pact         ", lgstr)
        Case "RTDI"
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' Here the number from the main form, padded to two digits, comes before the title
          ' rather than after it.
          rcode = SendReportComplex("rca520st.!pjsch.!pact         ", _mainForm.qtbDiNo.Text.PadLeft(2, "0"c) & lgstr)
        Case "TT" ''TT
          ' Unlike the optional cutoff for BMFT and BMPL, a zero effective date blocks the TT
          ' request and moves focus to the picker.
          If isZeroDate(dtpStartDateCutoff.DateOnScreen) Then DisplayStatus("Effective Date is required.") : dtpStartDateCutoff.Focus() : Exit Select
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' Layout: 30-character title, the date from getMMDDYYYYDateNoFormatFromDate, two spaces,
          ' then the S or D format key.
          rcode = SendReportComplex("txr100st.!pjsch.!pact         ", lgstr & getMMDDYYYYDateNoFormatFromDate(dtpStartDateCutoff.DateOnScreen) & "  " & cboSortOption.SelectedValue.ToString)
        Case "BPR" ''3.4
          If txtLG1.Text.Trim() = "" Then DisplayStatus("Print for year is required.") : txtLG1.Focus() : Exit Select
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          ' Four years of two digits each; a blank later box becomes "00". For example, 23, 24 and
          ' two blanks give "23240000".
          rcode = SendReportComplex("pp0055st.!pjsch.!pact         ", lgstr & txtLG1.Text.PadLeft(2, "0"c) & txtLG2.Text.PadLeft(2, "0"c) & txtLG3.Text.PadLeft(2, "0"c) & txtLG4.Text.PadLeft(2, "0"c))
        Case "RTAL" ''3.4
          lgstr = txtReportTitle.Text.PadRight(30, " "c)
          _MySocketProxy.ResetServerRespondFlag(False)
          rcode = SendReportComplex("rca530st.!pjsch.!pact         ", _mainForm.qtbDiNo.Text.PadLeft(2, "0"c) & lgstr & txtLG1.Text)
        Case Else
          _MySocketProxy.ResetServerRespondFlag(False)
          ' The generic path passes MFID, the padded title and the sort key as separate arguments.
          ' The extra field is classstr and stdt each padded to 60, so 120 characters in all.
          rcode = SendReport(MFID, txtReportTitle.Text.PadRight(30, " "c), cboSortOption.SelectedValue.ToString, classstr.PadRight(60, " "c) & stdt.PadRight(60, " "c))
      End Select

      ' it is normal to get a return code from the dataserver, to report
      ' back on the status of the command that was issued. Since, all
      ' that follows hereafter is an informational MessageBox, we don't
      ' need to do anything, if a return code was not received. We should
      ' not display a message box just because of this.
      ' 
      If Not _mainForm.DidServerRespond() Then
        ' Returning here skips the closing dialog, so a missing response is reported only in the
        ' status strip.
        DisplayStatus("Server did not respond")
        Exit Sub
      End If

      '****** show ending dialog.
      Select Case rcode
        ' Only "03" (created) and "04" (failed) produce a message; any other code, including the
        ' empty one left by a validation exit, ends silently.
        Case "03"
          ' NUL characters are removed before trimming, because Trim does not strip them from the
          ' reply text.
          DisplayStatus("Report created: " & Replace(_LastSuccessInfo, Chr(0), "", 1, -1, CompareMethod.Binary).Trim)
          MessageBox.Show("Report created: " & Replace(_LastSuccessInfo, Chr(0), "", 1, -1, CompareMethod.Binary).Trim, "Report Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Case "04"
          DisplayStatus(Replace(_LastErrorInfo, Chr(0), "", 1, -1, CompareMethod.Binary).Trim)
          MessageBox.Show(Replace(_LastErrorInfo, Chr(0), "", 1, -1, CompareMethod.Binary).Trim, "Report Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      End Select
    End Sub

    ''' <summary>
    ''' Safe to call before Load only because it checks for Nothing; messages sent then are lost.
    ''' </summary>
    Sub DisplayStatus(ByVal msg As String)
      If _SSManager IsNot Nothing Then
        _SSManager.setStatusMessage(msg)
      End If
    End Sub

    Private Sub SetUpStatusStrips()
      _SSManager = New TELTANORStatusStripManager(Me)

      ' No data mode applies to this dialog, so the data-access panel is hidden right after setup.
      Call _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.ModalHideBoth, DATA_FORM_MODE.MODE_UNDEFINED)
      _SSManager.DataAccessModePanel.Visible = False
    End Sub
    Private Sub LoadIcons()
      ' Icons are fetched by resource name. The Submit and Cancel items share one image each
      ' between the menu and the toolbar, converted to bitmaps because menu and toolbar images are
      ' Image objects.
      Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")

      mnuSubmit.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap()
      tsbSubmit.Image = GetTELTANORIcon("icoEXECUTE24").ToBitmap()
      ' The tooltips only name the shortcut keys; the shortcuts themselves are set on the
      ' designer's menu items.
      tsbSubmit.ToolTipText = "Submit [Ctrl+S]"

      mnuCancel.Image = GetTELTANORIcon("icoEXITS24").ToBitmap()
      tsbCancel.Image = GetTELTANORIcon("icoEXITS24").ToBitmap()
      tsbCancel.ToolTipText = "Cancel/Close [F12]"
    End Sub
End Class
