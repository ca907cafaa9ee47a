Option Strict Off
Option Explicit On

''' <summary>
''' One complex master-file record on its way to the server. The form fills the key parts and the
''' record text, then SaveRecord sends them as command 05 (02 update, 03 delete, 04 add) through
''' GlobalServerCalls.CallForMasterfileRecord. The key parts are padded by RecordCall: MFID to 4,
''' district and year to 2, MFKey to 30.
''' </summary>
Public Class ComplexMasterFileData

    Public mstrmasterfileID As String = ""
    Public mstrDistrict As String = ""
    Public mstrFY As String = ""
    Public MFKey As String = ""
    ''' <summary>
    ''' The code as the form shows it. It is not sent; after an add the main grid is moved to it.
    ''' </summary>
    Public code As String = ""
    Public mstrRecordToSave As String = ""

    ''' <summary>
    ''' Sends the record and waits for the server. Returns True when the server ends with status 03.
    ''' On success the main form's grid is refreshed for MasterFile. On failure the server's error
    ''' text is shown in the form's status line and False is returned, so the form keeps its changes.
    ''' The two counts are passed on as the record counts of the message (MessParm_4_3, 6_2).
    ''' </summary>
    Public Function SaveRecord(ByVal pOption As GlobalServerCalls.MFOption, ByVal MasterFile As CMasterfile, ByVal frmCaller As Form, _
                               Optional ByVal pstrNumRecs1 As String = "0", Optional ByVal pstrNumRecs2 As String = "0") As Boolean
        Dim Rec As New GlobalServerCalls.RecordCall
        Dim strReturn As String

        With Rec
            .MFID = mstrmasterfileID
            .District = mstrDistrict
            .FY = mstrFY
            .MFKey = MFKey
            .RC_AdditionalData = mstrRecordToSave
        End With

        strReturn = GlobalServerCalls.CallForMasterfileRecord(Rec, pOption, CInt(Val(pstrNumRecs1)), CInt(Val(pstrNumRecs2)))

        If strReturn <> "03" Then
            Dim strAction As String = "Update"
            If pOption = GlobalServerCalls.MFOption.MF_OPTION_ADD Then strAction = "Add"
            If pOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE Then strAction = "Delete"
            Dim iForm As _IComplicatedMasterFile = TryCast(frmCaller, _IComplicatedMasterFile)
            If iForm IsNot Nothing Then
                If strReturn = "04" Then
                    iForm.DisplayMessage(strAction & " failed: " & Trim(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, " ")))
                Else
                    iForm.DisplayMessage(strAction & " failed: Server did not respond")
                End If
            End If
            Return False
        End If

        ' The grid is refreshed only when it shows this master file (see RefreshGridAfterMFChange).
        Try
            If MasterFile IsNot Nothing Then
                Select Case pOption
                    Case GlobalServerCalls.MFOption.MF_OPTION_ADD
                        EntryPoint._mainForm.MFAdded(MasterFile.Key, Trim(code), 0)
                    Case GlobalServerCalls.MFOption.MF_OPTION_DELETE
                        EntryPoint._mainForm.MFDeleted(MasterFile.Key)
                    Case Else
                        EntryPoint._mainForm.MFChanged(MasterFile.Key)
                End Select
            End If
        Catch ex As Exception
        End Try

        Return True
    End Function

End Class
