Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' The program's socket callback. The socket proxy calls ProcessCommand for every reply message and
''' ReceiveComplete once after the last one; both are passed on as events to whatever handlers the
''' server calls have attached. With Caching = CACHE_RECORDS the data ("02") messages are also kept in
''' Records, one element per message.
''' </summary>
Public Class MySocketCallBack
    Implements ITELTANORSocketCallBack

    Public Enum CACHING_MODE
        NO_CACHING = 0
        CACHE_RECORDS = 1
    End Enum

    Public Event NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyServerTimeout(ByVal sender As Object)
    Public Event NotifyErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Int32, ByVal strErrorInformation As String)

    Public Caching As CACHING_MODE = CACHING_MODE.NO_CACHING
    Public SuppressStatus As Boolean = False

    Private _Records As String() = {Nothing}

    ''' <summary>
    ''' The cached "02" payloads. After ResetRecords, and while nothing has arrived, this is {Nothing}.
    ''' </summary>
    Public ReadOnly Property Records() As String()
        Get
            Return _Records
        End Get
    End Property

    Public Sub ResetRecords()
        _Records = New String() {Nothing}
    End Sub

    Public Sub ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Implements ITELTANORSocketCallBack.ProcessCommand
        If Caching = CACHING_MODE.CACHE_RECORDS AndAlso MH.strStatus = "02" Then
            If _Records(LBound(_Records)) Is Nothing Then
                _Records = New String() {strInfo}
            Else
                ReDim Preserve _Records(_Records.Length)
                _Records(_Records.Length - 1) = strInfo
            End If
        End If
        RaiseEvent NotifyProcessCommand(sender, MH, strInfo, ServerReqStatus)
    End Sub

    Public Sub ReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Implements ITELTANORSocketCallBack.ReceiveComplete
        RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)
    End Sub

End Class
