' Loads the form's code lists from server master file data and binds each list to the drop-down
' boxes that pick those codes. LoadMasterFiles handles eight lists in turn with one pattern. It
' fetches the records for a list key, adds a blank first row, and cuts each detail record at fixed
' character positions into a Value and a Description. It then gives every combo its own sorted
' DataView over that list's table. The tables _JobCat, _Credential, _DegreeType, _Program,
' _Subject, _Skills, _TestInfo and _Experience are shared with the rest of the form and must
' already have Value and Description columns when this runs.
Imports System.ComponentModel
Imports NetDataControl
Imports TELTANORSystem.GUI.Dialogs
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetShared
Imports TELTANORSystem.TELTANORNetShared.TELTANORDataShared
Imports TELTANORSystem.TELTANORNetShared.TELTANORDataShared.TELTANORTag
Imports TELTANORSystem.TELTANORNetShared.Timing
Imports QSSNET.QSSNETCrypto

Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "MasterFileAccess"
    ''' <summary>
    ''' The result is always an empty string; the work is done on the tables and combos. Each call
    ''' appends another blank row and another copy of every parsed row, so it must run only once,
    ''' before other code reads or sets these combo values.
    ''' </summary>
    Private Function LoadMasterFiles() As String
        Dim ListOfCodes() As String
        Dim X As Integer
        Dim NewRow As DataRow
        ' Only records whose first character is D become code rows; any other record is skipped.
        ' If the server returns an empty array, UBound gives -1, the loop does not run, and the
        ' table keeps only the blank row.
        ListOfCodes = GlobalServerCalls.CallForMasterFileData("JB  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        ' The blank row lets a combo show no choice. Its empty Description sorts ahead of any
        ' other text under the ascending sort, so it is listed first.
        NewRow = _JobCat.NewRow
        NewRow("Value") = ""
        NewRow("Description") = ""
        _JobCat.Rows.Add(NewRow)
        ' Only this first list is guarded. If a record fails, for example when positions 4 to 7
        ' hold no digits so CInt throws, the loop stops silently, keeps the rows added so far, and
        ' binding still happens. The other seven lists have no handler, so the same failure there
        ' reaches the caller and leaves the later lists unbound.
        Try
            For X = 0 To UBound(ListOfCodes)
                If Mid(ListOfCodes(X), 1, 1) = "D" Then
                    NewRow = _JobCat.NewRow
                    ' Mid counts from 1. CInt drops leading zeros from the stored Value, but the
                    ' Description keeps the padded code. A record with 0012 at positions 4 to 7
                    ' and Welding from position 8 gives Value 12 and Description 0012 - Welding.
                    NewRow("Value") = CInt(Mid(ListOfCodes(X), 4, 4)).ToString()
                    NewRow("Description") = Mid(ListOfCodes(X), 4, 4) & " - " & Mid(ListOfCodes(X), 8, 30)
                    _JobCat.Rows.Add(NewRow)
                End If
            Next X
        Catch ex As Exception
        End Try
        With cmbJobCat
            ' Each combo gets a new DataView rather than a shared one, so each has its own
            ' currency manager and picking an item in one does not move the others. Sorting by
            ' Description, which starts with the zero-padded code, orders items by code: 0005 -
            ' ... comes before 0012 - ....
            .DataSource = New DataView(_JobCat, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With


        ListOfCodes = GlobalServerCalls.CallForMasterFileData("CR  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _Credential.NewRow
        NewRow("Value") = ""
        NewRow("Description") = ""
        _Credential.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _Credential.NewRow
                ' Credential codes are eight characters starting at position 2, not 4, and are not
                ' passed through CInt. The Value therefore keeps the text exactly as received,
                ' including any zeros or spaces, and the description starts at position 10.
                NewRow("Value") = Mid(ListOfCodes(X), 2, 8)
                NewRow("Description") = Mid(ListOfCodes(X), 2, 8) & " - " & Mid(ListOfCodes(X), 10, 30)
                _Credential.Rows.Add(NewRow)
            End If
        Next X
        ' The three credential combos read the same _Credential rows through separate views: they
        ' offer the same codes but hold independent selections.
        With qcmbCodeCred1
            .DataSource = New DataView(_Credential, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeCred2
            .DataSource = New DataView(_Credential, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeCred3
            .DataSource = New DataView(_Credential, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With


        ListOfCodes = GlobalServerCalls.CallForMasterFileData("DT  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _DegreeType.NewRow
        NewRow("Value") = ""
        NewRow("Description") = ""
        _DegreeType.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _DegreeType.NewRow
                ' Degree types use a two-character code at positions 4 and 5, so the description
                ' starts at position 6, not 8.
                NewRow("Value") = Mid(ListOfCodes(X), 4, 2)
                NewRow("Description") = Mid(ListOfCodes(X), 4, 2) & " - " & Mid(ListOfCodes(X), 6, 30)
                _DegreeType.Rows.Add(NewRow)
            End If
        Next X
        With qcmbEduDegree1
            .DataSource = New DataView(_DegreeType, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbEduDegree2
            .DataSource = New DataView(_DegreeType, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbEduDegree3
            .DataSource = New DataView(_DegreeType, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        ListOfCodes = GlobalServerCalls.CallForMasterFileData("PG  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _Program.NewRow
        ' This blank row uses Value 0 rather than an empty string. Code reading an empty program
        ' selection therefore sees 0, which matches the unpadded numbers that CInt gives the real
        ' rows.
        NewRow("Value") = "0"
        NewRow("Description") = ""
        _Program.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _Program.NewRow
                NewRow("Value") = CInt(Mid(ListOfCodes(X), 4, 4)).ToString()
                NewRow("Description") = Mid(ListOfCodes(X), 4, 4) & " - " & Mid(ListOfCodes(X), 8, 30)
                _Program.Rows.Add(NewRow)
            End If
        Next X
        With qcmbEduProgram1
            .DataSource = New DataView(_Program, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbEduProgram2
            .DataSource = New DataView(_Program, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbEduProgram3
            .DataSource = New DataView(_Program, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With
        ListOfCodes = GlobalServerCalls.CallForMasterFileData("SU  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _Subject.NewRow
        NewRow("Value") = "0"
        NewRow("Description") = ""
        _Subject.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _Subject.NewRow
                ' Subjects use the same layout and CInt conversion as programs. The single
                ' _Subject table feeds six combos.
                NewRow("Value") = CInt(Mid(ListOfCodes(X), 4, 4)).ToString()
                NewRow("Description") = Mid(ListOfCodes(X), 4, 4) & " - " & Mid(ListOfCodes(X), 8, 30)
                _Subject.Rows.Add(NewRow)
            End If
        Next X
        With qcmbCodeSub1
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSub2
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSub3
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSub4
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSub5
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSub6
            .DataSource = New DataView(_Subject, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        ListOfCodes = GlobalServerCalls.CallForMasterFileData("SK  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _Skills.NewRow
        ' As for programs and subjects, the blank row's Value is 0. Here, though, the real rows
        ' keep the four-character code unconverted, so an empty pick reads 0 while code 12 reads
        ' 0012.
        NewRow("Value") = "0"
        NewRow("Description") = ""
        _Skills.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _Skills.NewRow
                ' Without CInt, a code that is not numeric is stored as is instead of throwing,
                ' unlike the program and subject lists.
                NewRow("Value") = Mid(ListOfCodes(X), 4, 4)
                NewRow("Description") = Mid(ListOfCodes(X), 4, 4) & " - " & Mid(ListOfCodes(X), 8, 30)
                _Skills.Rows.Add(NewRow)
            End If
        Next X
        With qcmbCodeSkill1
            .DataSource = New DataView(_Skills, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSkill2
            .DataSource = New DataView(_Skills, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeSkill3
            .DataSource = New DataView(_Skills, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        ListOfCodes = GlobalServerCalls.CallForMasterFileData("TM  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _TestInfo.NewRow
        ' The test list goes back to an empty-string Value for its blank row while its codes keep
        ' their four padded characters.
        NewRow("Value") = ""
        NewRow("Description") = ""
        _TestInfo.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _TestInfo.NewRow
                ' The same positions as skills: a four-character code at 4 to 7 and description
                ' from 8.
                NewRow("Value") = Mid(ListOfCodes(X), 4, 4)
                NewRow("Description") = Mid(ListOfCodes(X), 4, 4) & " - " & Mid(ListOfCodes(X), 8, 30)
                _TestInfo.Rows.Add(NewRow)
            End If
        Next X
        ' Six combos share _TestInfo, each through its own view.
        With qcmbCodeTI1
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeTI2
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeTI3
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeTI4
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeTI5
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeTI6
            .DataSource = New DataView(_TestInfo, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        ListOfCodes = GlobalServerCalls.CallForMasterFileData("EX  ", TELTANORClass.UserDiNo, "", "", "", "", "", True)
        NewRow = _Experience.NewRow
        NewRow("Value") = ""
        NewRow("Description") = ""
        _Experience.Rows.Add(NewRow)
        For X = 0 To UBound(ListOfCodes)
            If Mid(ListOfCodes(X), 1, 1) = "D" Then
                NewRow = _Experience.NewRow
                ' Experience codes follow the degree-type layout: two characters at 4 and 5,
                ' description from 6, blank row Value empty.
                NewRow("Value") = Mid(ListOfCodes(X), 4, 2)
                NewRow("Description") = Mid(ListOfCodes(X), 4, 2) & " - " & Mid(ListOfCodes(X), 6, 30)
                _Experience.Rows.Add(NewRow)
            End If
        Next X
        With qcmbCodeExp1
            .DataSource = New DataView(_Experience, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeExp2
            .DataSource = New DataView(_Experience, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        With qcmbCodeExp3
            .DataSource = New DataView(_Experience, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With
        ' No caller can learn from this value whether any list loaded; a failure in the later
        ' lists appears only as an exception.
        Return ""
    End Function
#End Region

End Class
