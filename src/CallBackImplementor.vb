''' <summary>
''' Receives server messages through _ICallback.MessageFromServer and forwards each one to the form
''' set in CallerForm via DisplayMessage, keeping the latest text for Message. While CallerForm is
''' Nothing, incoming messages are dropped and Message keeps its previous value.
''' </summary>
Friend Class CallBackImplementor
    Implements _ICallback

    Private mCallerForm As _IComplicatedMasterFile
    Private mMsg As String

    Property CallerForm() As _IComplicatedMasterFile
        Get
            Return mCallerForm
        End Get
        Set(ByVal Value As _IComplicatedMasterFile)
            mCallerForm = Value
        End Set
    End Property

    ReadOnly Property Message() As String
        Get
            Return mMsg
        End Get
    End Property
    Private Sub MessageFromServer(ByRef msg As String) Implements _ICallback.MessageFromServer
        If Not mCallerForm Is Nothing Then
            mMsg = msg
            mCallerForm.DisplayMessage(msg)
        End If
    End Sub

End Class
