' Implements _ICallback by keeping a settable caller-form reference and accepting server messages
' without acting on them.
Imports System.Windows.Forms
Class ICallback
    Implements _ICallback

    Private _CallerForm As _IComplicatedMasterFile
    Public Property CallerForm As _IComplicatedMasterFile
        Get
            Return _CallerForm
        End Get
        Set(value As _IComplicatedMasterFile)
            _CallerForm = value
        End Set
    End Property

    ''' <summary>
    ''' The body is empty, so msg comes back unchanged even though it is passed ByRef.
    ''' </summary>
    Public Sub MessageFromServer(ByRef msg As String) Implements _ICallback.MessageFromServer

    End Sub
End Class
