Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy

''' <summary>
''' Reads a setting too long for the XDS settings (such as the QuikPeek id list) for one
''' application and module. It is asked for the same way SerializedObjectSaver asks for a saved
''' object: a D_SETTINGS key sent to QHRE/PROSET 08.01, the value coming back in "02" chunks.
''' </summary>
Public Class LargeStringSaver

    Private ReadOnly _AppId As String
    Private ReadOnly _ModId As String

    Private _IsSearching As Boolean
    Private _returnString As String

    Public Sub New(ByVal pAppId As String, ByVal pModId As String)
        _AppId = pAppId
        _ModId = pModId
    End Sub

    ''' <summary>
    ''' Returns the stored value of the setting, or pDefault when the server has none. The call
    ''' waits (pumping messages) until the server ends its reply.
    ''' </summary>
    Public Function RetrieveLargeStringSetting(ByVal pSection As String, ByVal pKey As String, ByVal pDefault As String) As String
        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        kvpSettings.UserId = TELTANORClass.UserName
        kvpSettings.KeyUserId = TELTANORClass.UserName
        kvpSettings.KeyAppId = _AppId
        kvpSettings.KeyModId = _ModId
        kvpSettings.KeySection = pSection
        kvpSettings.KeyKey = pKey

        kvpSettings.SeAppId = _AppId
        kvpSettings.SeModId = _ModId
        kvpSettings.SeSection = pSection
        kvpSettings.SeUserId = TELTANORClass.UserName
        kvpSettings.Value = ""

        Dim strRequest As String = kvpSettings.AsString(_MySocketProxy.ServerDataType)
        Dim ti As New ServerTaskInfo("QHRE", "PROSET", "GENERAL")
        Dim ci As New ServerCommandInfo(ti, "08", "01", "01", "Y", strRequest)
        ci.RecordSize = CoreRoutines.GetFixedLengthString(strRequest.Length.ToString, 4, "0"c, False)

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True
        _returnString = Nothing
        _IsSearching = True
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve
        _MySocketProxy.SendCommand(ti, ci)
        Do While _IsSearching
            Application.DoEvents()
        Loop
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve

        If _returnString Is Nothing Then
            Return pDefault
        End If
        Return _returnString
    End Function

    ''' <summary>
    ''' "02" appends a chunk (Num_Recs times Rec_Size characters), "03" or "04" ends the wait.
    ''' </summary>
    Private Sub ProcessRetrieve(ByVal sender As Object, ByRef MH As MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As ServerRequestStatus)
        If MH.strTask_Module.Trim <> "PROSET" OrElse MH.strCmd <> "08" OrElse MH.strOption <> "01" Then
            Exit Sub
        End If
        Select Case MH.strStatus
            Case "02"
                Try
                    _returnString &= Left(strInfo, CInt(MH.strNum_Recs) * CInt(MH.strRec_Size))
                Catch ex As Exception
                End Try
            Case "03", "04"
                _IsSearching = False
        End Select
    End Sub

End Class
