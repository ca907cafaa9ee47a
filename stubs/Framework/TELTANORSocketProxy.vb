' Stands in for the vendor framework's socket proxy (TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy) and the
' callback interfaces through which it, and the XDS proxy, report to the program. Requests go to the in-process
' stand-in server (TELTANORSystem.StandIn.ServerLocator.Engine); replies are posted to the UI thread.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.StandIn

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>What a socket callback (the program's MySocketCallBack) is told about each reply.</summary>
    Public Interface ITELTANORSocketCallBack
        ''' <summary>Once per reply message (01, 02…, then 03 or 04), in order.</summary>
        Sub ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ''' <summary>Once per request, after its last message, with that message's header and text.</summary>
        Sub ReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    End Interface

    ''' <summary>What an XDS callback (the program's MyXDSCallBack) is told.</summary>
    Public Interface ITELTANORXDSCallBack
        ''' <summary>Once per GetRequestedMF, after every queued table is loaded.</summary>
        Sub MasterfilesReceived(ByVal sender As Object)
        ''' <summary>Once per GetSettings, with the settings read.</summary>
        Sub SettingsReceived(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET)
    End Interface

    ''' <summary>Server timer callback (the program's MyServerTimerCallBack). The stand-in server always answers,
    ''' so no timeout is ever reported.</summary>
    Public Interface ITELTANORServerTimerCallBack
    End Interface

    ''' <summary>Client/server status callback (the program's MyServerStatusCallBack); nothing is reported to it.</summary>
    Public Interface ITELTANORServerStatusCallBack
    End Interface

    ''' <summary>One connection to an application server.</summary>
    Public Class TELTANORSocketProxy
        Inherits QSSSystem.QSSNetBase.QSSSocketProxy

        ''' <summary>Header of one reply message.</summary>
        Public Class MessageHeaderNET
            Public strTask_App As String = ""
            Public strTask_Module As String = ""
            Public strTask_Task As String = ""
            Public strCmd As String = ""
            Public strOption As String = ""
            Public strStatus As String = ""
            Public strRec_Size As String = "0000"
            Public strNum_Recs As String = "0000"
            Public strParm4_2 As String = ""
            Public strParm4_3 As String = ""
            Public strParm6_1 As String = ""
            Public strParm6_2 As String = ""
        End Class

        ''' <summary>Busy while more messages of the reply follow, Idle with the last one.</summary>
        Public Enum ServerRequestStatus
            Idle = 0
            Busy = 1
        End Enum

        Private ReadOnly _socketName As String
        Private ReadOnly _callBack As ITELTANORSocketCallBack
        Private _responseReceived As Boolean

        Public TaskInfo As ServerTaskInfo
        Public CommandInfo As ServerCommandInfo

        Friend Sub New(ByVal socketName As String, ByVal taskInfo As ServerTaskInfo, ByVal callBack As ITELTANORSocketCallBack)
            _socketName = socketName
            Me.TaskInfo = taskInfo
            _callBack = callBack
            TELTANORGlobal.AddStatus(2, "Socket " & socketName & ": connected to " & taskInfo.Task_App & "/" & taskInfo.Task_Module & "/" & taskInfo.Task_Task)
        End Sub

        ''' <summary>Opens another connection whose replies go to the given callback.</summary>
        Public Shared Function GetAdditionalSocket(ByVal socketName As String, ByVal taskInfo As ServerTaskInfo, ByVal serverIP As String, ByVal serverPort As String, ByVal callBack As ITELTANORSocketCallBack) As TELTANORSocketProxy
            If callBack Is Nothing Then Throw New ArgumentNullException(NameOf(callBack))
            UiThread.Capture()
            Return New TELTANORSocketProxy(socketName, taskInfo, callBack)
        End Function

        ''' <summary>Record-string layout family of the server ("QDBI"/"QDBN").</summary>
        Public ReadOnly Property ServerDataType As String
            Get
                Return UiThread.SessionValue("ServerDataType")
            End Get
        End Property

        ''' <summary>True once the last message of a reply has been delivered; SendCommand clears it.</summary>
        Public ReadOnly Property ResponceRecieved As Boolean
            Get
                Return _responseReceived
            End Get
        End Property

        Public Sub ResetServerRespondFlag(ByVal value As Boolean)
            _responseReceived = value
        End Sub

        Public Sub SendCommand(ByVal commandInfo As ServerCommandInfo)
            SendCommand(commandInfo.TaskInfo, commandInfo)
        End Sub

        ''' <summary>Hands the request to the server now; its reply messages are raised later on the UI thread.</summary>
        Public Sub SendCommand(ByVal taskInfo As ServerTaskInfo, ByVal commandInfo As ServerCommandInfo)
            Dim request As New ServerRequest With {
                .SocketName = _socketName, .App = If(taskInfo.Task_App, ""), .ModuleName = If(taskInfo.Task_Module, ""),
                .Task = If(taskInfo.Task_Task, ""), .Cmd = If(commandInfo.Command, ""), .Opt = If(commandInfo.Option, ""),
                .Status = If(commandInfo.Status, ""), .Flag = If(commandInfo.Flag, ""), .Data = If(commandInfo.Data, ""),
                .NumberOfRecords = commandInfo.NumberOfRecords, .RecordSize = commandInfo.RecordSize,
                .MessParm_2_1 = commandInfo.MessParm_2_1, .MessParm_2_2 = commandInfo.MessParm_2_2,
                .MessParm_4_2 = commandInfo.MessParm_4_2, .MessParm_4_3 = commandInfo.MessParm_4_3,
                .MessParm_6_2 = commandInfo.MessParm_6_2, .DatabaseName = commandInfo.DatabaseName,
                .RecordName = commandInfo.RecordName}
            Dim replies As IList(Of ServerReply)
            SyncLock UiThread.EngineLock
                replies = ServerLocator.Engine.Process(request)
            End SyncLock
            If replies Is Nothing OrElse replies.Count = 0 Then
                replies = New List(Of ServerReply) From {New ServerReply With {.Status = "04", .Info = "STANDIN: no reply to " & request.Cmd & "." & request.Opt}}
            End If
            _responseReceived = False
            For i As Integer = 0 To replies.Count - 1
                Dim reply As ServerReply = replies(i)
                Dim isLast As Boolean = (i = replies.Count - 1)
                UiThread.Post(Sub() Deliver(request, reply, isLast))
            Next
        End Sub

        Private Sub Deliver(ByVal request As ServerRequest, ByVal reply As ServerReply, ByVal isLast As Boolean)
            Dim status As ServerRequestStatus = If(isLast, ServerRequestStatus.Idle, ServerRequestStatus.Busy)
            Dim info As String = If(reply.Info, "")
            Dim mh As MessageHeaderNET = NewHeader(request, reply)
            If isLast Then _responseReceived = True
            _callBack.ProcessCommand(Me, mh, info, status)
            If isLast Then
                Dim mhLast As MessageHeaderNET = NewHeader(request, reply)
                _callBack.ReceiveComplete(Me, mhLast, info, status)
            End If
        End Sub

        Private Shared Function NewHeader(ByVal request As ServerRequest, ByVal reply As ServerReply) As MessageHeaderNET
            Return New MessageHeaderNET With {
                .strTask_App = request.App, .strTask_Module = request.ModuleName, .strTask_Task = request.Task,
                .strCmd = request.Cmd, .strOption = request.Opt, .strStatus = If(reply.Status, ""),
                .strRec_Size = If(reply.RecSize, "0000"), .strNum_Recs = If(reply.NumRecs, "0000"),
                .strParm4_2 = If(reply.Parm4_2, ""), .strParm4_3 = If(reply.Parm4_3, ""),
                .strParm6_1 = If(reply.Parm6_1, ""), .strParm6_2 = If(reply.Parm6_2, "")}
        End Function
    End Class

End Namespace
