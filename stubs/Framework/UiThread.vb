' Stands in for the vendor framework's message pump: replies from the (stand-in) servers reach the program later,
' on the UI thread, inside whatever DoEvents loop is waiting for them.
Imports System.Threading
Imports System.Windows.Forms
Imports TELTANORSystem.StandIn

Namespace TELTANORSystem.TELTANORNetBase

    Friend NotInheritable Class UiThread
        Private Shared _context As SynchronizationContext
        ''' <summary>Serialises every call into the server engine (the UI thread and the background worker both call).</summary>
        Friend Shared ReadOnly EngineLock As New Object

        ''' <summary>Remembers the UI thread's context; called on the UI thread at startup.</summary>
        Friend Shared Sub Capture()
            If _context IsNot Nothing Then Return
            If TypeOf SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
                _context = SynchronizationContext.Current
            Else
                Dim ctx As New WindowsFormsSynchronizationContext()
                SynchronizationContext.SetSynchronizationContext(ctx)
                _context = ctx
            End If
        End Sub

        ''' <summary>Runs the action later on the UI thread, whichever thread asks.</summary>
        Friend Shared Sub Post(ByVal action As Action)
            If _context Is Nothing Then Capture()
            _context.Post(Sub(state) action(), Nothing)
        End Sub

        Friend Shared ReadOnly Property Engine As IServerEngine
            Get
                Return ServerLocator.Engine
            End Get
        End Property

        ''' <summary>A session value of the stand-in server ("" when absent).</summary>
        Friend Shared Function SessionValue(ByVal key As String) As String
            Dim values As IDictionary(Of String, String)
            SyncLock EngineLock
                values = Engine.Session()
            End SyncLock
            Dim value As String = Nothing
            If values IsNot Nothing AndAlso values.TryGetValue(key, value) AndAlso value IsNot Nothing Then Return value
            Return ""
        End Function
    End Class

End Namespace
