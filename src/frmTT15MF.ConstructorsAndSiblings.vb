' A Windows form for maintaining payroll tax rate records. It fills a siblings drop-down from the
' main form's grid, with records grouped by effective date, newest date first. It selects the
' record at InitialRow and loads it, or starts a new record when opened in add mode. Status text
' goes to the status strip manager that the constructor sets up.
Imports System.Collections.Generic
Imports Microsoft.VisualBasic.FileIO
Imports TELTANORSystem
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Controls.SharedClasses

Partial Public Class frmTT15MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    '********************************************************************************
    '*  OBJECT STATE VARIABLES                                                      *
    '********************************************************************************

    Dim zerodate As Date = TELTANORDateTimePicker2.ZERO_DATE
    Dim nulldate As Date = DateTime.MinValue
    Dim Header As String = ""
    Dim DistStr As String = ""

    Protected ReadOnly Property MyDefaultTitle As String = "Payroll Tax Rate Maintenance - State Tax Utah (TT16)"

    Dim _UtahSingleRates As DataTable = New DataTable("_UtahSingleRates")
    Dim _UtahMarriedRates As DataTable = New DataTable("_UtahMarriedRates")
    ''' <summary>
    ''' Sets up the status strips and icons before anything else, and defaults the form to display
    ''' mode.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        SetUpStatusStrips()

        SetupIcons()

        _Mode = TELTANOREnumerations.DATA_FORM_MODE.TransactionDisplay

    End Sub


    ''' <summary>
    ''' Chains to the parameterless constructor first, so the mode is set after the form's controls
    ''' exist.
    ''' </summary>
    Public Sub New(ByVal datamode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)

        'called using sender.new(mode)

        Me.New()

        Me.Mode = datamode

    End Sub
    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

        Try
            ' If the status manager has not been created yet, the message is dropped; any error
            ' from the manager is swallowed.
            If _SSManager Is Nothing Then Exit Sub

            _SSManager.setStatusMessage(pstrMessage)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional ByVal pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

        Dim strCurrentRec As String = ""
        Dim strDateTmp As String
        Dim strNameTmp As String

        Dim arrSiblings() As String
        Dim lstiTmp As TELTANORListItem
        Dim i As Integer

        ' Returns at once if the form is closing, so the drop-down is never refilled while it is
        ' being torn down.
        If Me._FormIsClosing Then Exit Sub

        Try
            If Not Me.ModeAddNoPreload Then
                ' First get current record
                strDateTmp = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(ConstantsAndStructures.GridColumns.EFFECTIVE_DATE, _InitialRow).ToString.Trim
                strNameTmp = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(ConstantsAndStructures.GridColumns.NAME, _InitialRow).ToString.Trim
                ' A cell that does not parse as a date is kept as raw text, and then it will not
                ' match any list entry.
                If IsDate(strDateTmp) Then
                    strDateTmp = FormatTELTANORDate(CDate(strDateTmp))
                End If

                ' Builds the same "date : name" text as each list item, so SelectItemByString can
                ' find the current record.
                strCurrentRec = strDateTmp & " : " & strNameTmp
            End If

        Catch ex As Exception

        End Try

        arrSiblings = EntryPoint._mainForm.GetAllSiblings(ConstantsAndStructures.GridColumns.EFFECTIVE_DATE, ConstantsAndStructures.GridColumns.NAME, -1)

        With Me.qddSiblings
            ' Without a reload, new items are stacked above the ones already in the list.
            If pblnReload Then
                .Clear()
            End If
            ' The dictionary sorts dates ascending; names that share a date are kept together
            ' under that date, and this loop is outside the Try.
            Dim SortedDictionary As New SortedDictionary(Of Date, List(Of String))

            For i = 0 To UBound(arrSiblings)
                ' Each entry holds the date in characters 1–30 and the name from character 31 on;
                ' an entry without a valid date is skipped.
                If IsDate(Trim(Mid(arrSiblings(i), 1, 30))) Then
                    Dim dteKey As Date = CDate(Trim(Mid(arrSiblings(i), 1, 30)))
                    If Not SortedDictionary.ContainsKey(dteKey) Then SortedDictionary.Add(dteKey, New List(Of String))
                    SortedDictionary(dteKey).Add(Trim(Mid(arrSiblings(i), 31)))
                End If
            Next

            For Each key In SortedDictionary.Keys
                For Each tmp In SortedDictionary.Item(key)
                    lstiTmp = New SharedClasses.TELTANORListItem(FormatTELTANORDate(key) & " : " & tmp.ToString())
                    ' Inserting at the top reverses the order. With 2020 and 2021 entries, 2021 is
                    ' shown first, and names on one date appear in reverse order.
                    .Items.Insert(0, lstiTmp)
                Next
            Next

            SetSiblingsLabel()

            If Not Me.ModeAddNoPreload Then
                SelectItemByString(Me.qddSiblings, strCurrentRec, True, True, -1)  ' select current record in siblings list box

                If Me.qddSiblings.Items.Count > 0 Then
                    ' The record is loaded only if the current record was actually found and
                    ' selected.
                    If Me.qddSiblings.SelectedIndex >= 0 Then LoadRecord()
                End If
            End If

            Select Case Me.Mode

                Case TELTANOREnumerations.DATA_FORM_MODE.TransactionAdd

                    If Me.ModeAddNoPreload Then
                        InitTT15Structure(_txsit45)
                    End If

                    ' Suppresses sibling-change handling while the new record is added and the
                    ' selection is cleared; it is turned back on below.
                    _IgnoreQddSiblingsChange = True

                    ' _AddedOnLoad makes AddTT15 run only once, even if LoadSiblings is called
                    ' again.
                    If _AddedOnLoad = False Then
                        _AddedOnLoad = True

                        ' Pumps Windows messages until _GettingTT15Tables clears, so the tables
                        ' are ready before AddTT15 uses them.
                        Do While _GettingTT15Tables
                            Application.DoEvents()
                        Loop
                        AddTT15()

                    End If

                    ' The mode is checked again after AddTT15, and the selection is cleared only
                    ' while the form is still in add mode.
                    If Me.Mode = TELTANOREnumerations.DATA_FORM_MODE.TransactionAdd Then
                        .SelectedIndex = -1
                    End If

                    _IgnoreQddSiblingsChange = False

                Case TELTANOREnumerations.DATA_FORM_MODE.TransactionDisplay

                Case TELTANOREnumerations.DATA_FORM_MODE.TransactionEdit

            End Select
        End With

    End Sub

End Class
