' Runs a dialog that deletes one dated entry of a tax table through a server call. A caller fills
' the dropdown with one of the two LoadSiblings overloads. The user picks an entry and confirms.
' Delete then reads the date from the front of the entry's text and sends it with UserDiNo and
' UserYear to CallForTXSUI05Table_Delete. A reply of "03" removes the entry and raises
' TXSUI05Table_Deleted. Any other reply, or an exception, raises DeleteFailed instead, and the
' _CallingServer flag blocks a second delete while one is in progress.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobalFunctions
Imports TELTANORSystem.TELTANORNetBase.TELTANORMessageBoxes
Imports TELTANORSystem.TELTANORNetDatabases
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls.SharedClasses
Imports TELTANORSystem.TELTANOR.Printing.PrintClasses
Imports TELTANORSystem.CustomEvents
Imports TELTANORSystem.GUI.Controls


Partial Public Class frmDeleteTT07


    Public Event TXSUI05Table_Deleted(ByVal DeletedItem As String)

    Public Event DeleteFailed(ByVal msg As String)

    ''' <summary>
    ''' Adds a blank first entry, then the source items whose text is not blank. The list is not
    ''' cleared first, so a second call appends again.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings As System.Windows.Forms.ComboBox.ObjectCollection, ByVal SelectedItem As String)
#Region "Returns: "
        'Nothing
#End Region
        Dim ccID As TELTANORListItem

        ccID = New TELTANORListItem("")
        qddSiblings.Items.Add(ccID)
        ' Each source element is cast to TELTANORListItem, so any other item type throws here.
        For Each ccID In Siblings
            If BlankStringValue(ccID.ToString) = False Then qddSiblings.Items.Add(ccID)
        Next

        If SelectedItem.Trim <> "" Then
            SelectItemByString(qddSiblings, SelectedItem, True, True, -1)
        End If

    End Sub

    ''' <summary>
    ''' Each string holds a date in its first 30 characters and a label from character 31 on. For
    ''' example, a date padded to 30 characters followed by "2020" becomes "&lt;formatted date&gt; :
    ''' 2020". Entries come out in date order because the SortedDictionary keeps its keys sorted.
    ''' </summary>
    Friend Sub LoadSiblings(ByVal Siblings() As String, ByVal SelectedItem As String)
#Region "Returns: "
        'Nothing
#End Region
        Dim ccID As TELTANORListItem
        Dim DateList As SortedDictionary(Of Date, String)
        Dim thisDate As Date
        Dim thisYear As String
        Dim nWater As Int32
        Dim i As Integer

        ccID = New TELTANORListItem("")
        With qddSiblings
            .Items.Clear()
            .Items.Add(ccID)
            DateList = New SortedDictionary(Of Date, String)
            For i = 0 To UBound(Siblings)
                ' A string whose first 30 characters are not a date is skipped. Two strings with
                ' the same date make Add throw.
                If IsDate(Trim(Mid(Siblings(i), 1, 30))) Then DateList.Add(CDate(Trim(Mid(Siblings(i), 1, 30))), Trim(Mid(Siblings(i), 31)))
            Next i

            For Each thisDate In DateList.Keys
                thisYear = DateList.Item(thisDate)
                ccID = New TELTANORListItem(FormatTELTANORDate(thisDate) & " : " & thisYear.ToString)
                .Items.Add(ccID)
            Next
            ' The blank entry added above keeps this true, so the form is always resized.
            If .Items.Count > 0 Then
                nWater = modGlobal.GetLongestItem(qddSiblings) + 20
                ' Sets a floor of 350 on the form width. A longest item of 300 gives nWater 320
                ' and a width of max(350, 364) = 364, while short items leave the width at 350.
                Dim nMin As Integer = Math.Max(350, nWater + 44)
                Me.Width = nMin
            End If
            If SelectedItem.Trim <> "" Then
                SelectItemByString(qddSiblings, SelectedItem.Trim, True, True, -1)
            End If

        End With
    End Sub


    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.Standard, DATA_FORM_MODE.AddMode)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.Standard, DATA_FORM_MODE.AddMode)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = "Delete"

    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public Di As String = ""
    Public FY As String = ""
    Public MFID As String = ""


    ''' <summary>
    ''' ParseDate returns this when the text before the colon is not a date.
    ''' </summary>
    Private zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Stays true for the length of a server call, so a repeated click returns early from Delete.
    ''' </summary>
    Private _CallingServer As Boolean
    Private _Title As String = "California State Unemployment Insurance Tax Table (TT07/C)"

    Private Sub frmDeleteTT07_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetUpStatusStrips()
        SetupIcons()

        Label1.Text = "Delete this " & _Title
    End Sub

    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click, mnuOptions_Delete.Click

        Try
            Delete()
        Catch ex As Exception
            ' Resets the flag so that an exception inside Delete does not lock the form against
            ' later attempts.
            _CallingServer = False
            RaiseEvent DeleteFailed(ex.Message)
            MessageBox.Show(ex.Message, "Delete", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFile_Exit_Click(sender As Object, e As EventArgs) Handles mnuFile_Exit.Click

        Me.Close()


    End Sub

    Private Sub SetupIcons()
        Me.Icon = GetTELTANORIcon("icoDELETE24")
        mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        tsbDelete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
        mnuOptions_Delete.Image = GetTELTANORIcon("icoDELETE24").ToBitmap
    End Sub

    Private Sub Delete()
        If _CallingServer = True Then
            Exit Sub
        End If

        Dim msg As String
        Dim ItemToDelete As String
        Dim rslt As String
        Dim selecteditemdate As Date

        If qddSiblings.Text = "" Then
            MessageBox.Show("An existing Tax Table must be selected")
            Exit Sub
        End If

        ItemToDelete = qddSiblings.Text

        msg = "Delete " & ItemToDelete & "?"

        If MessageBox.Show(msg, "Confirm Delete " & _Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        _CallingServer = True

        ' Reads the date from the text before the first colon, then sends it in CCYYMMDD form.
        selecteditemdate = ParseDate(ItemToDelete)

        rslt = CallForTXSUI05Table_Delete(UserDiNo, UserYear, getCCYYMMDDStringFromDate(selecteditemdate))

        ' Only the reply "03" counts as success. The event fires before the entry leaves the list.
        If rslt = "03" Then
            MessageBox.Show("Record Deleted", "Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent TXSUI05Table_Deleted(ItemToDelete)
            RemoveListitem(qddSiblings, ItemToDelete, "")
        Else
            RaiseEvent DeleteFailed(_LastErrorInfo)
            MessageBox.Show(_LastErrorInfo)
        End If

        ' Not reached when the server call throws, which is why the Click handler also clears the
        ' flag.
        _CallingServer = False

    End Sub

    Private Function ParseDate(ByVal SelectedItem As String) As Date
        Dim nCharPos As Int32
        Dim tmpDate As String

        tmpDate = SelectedItem
        ' "01/15/2020 : 2020" yields "01/15/2020". Text without a colon is tested whole.
        nCharPos = InStr(tmpDate, ":")
        If nCharPos > 0 Then
            tmpDate = Strings.Left(tmpDate, nCharPos - 1).Trim
        End If

        If IsDate(tmpDate) Then
            Return CDate(tmpDate)
        Else
            Return Me.zerodate
        End If


    End Function

End Class
