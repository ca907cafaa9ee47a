' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.TELTANORStartup: startup of the control
' center connection, the program's main socket and the settings request.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Namespace TELTANORSystem.TELTANORNetBase

    Public Class TELTANORStartup

        Public Enum TELTANORDisplayType
            QSSDISPMAIN
        End Enum

        Private Shared _clientSocket As TELTANORSocketProxy

        ''' <summary>The main socket, made by SetupComms with the socket callback registered at that time.</summary>
        Public Shared ReadOnly Property ClientSocket As TELTANORSocketProxy
            Get
                Return _clientSocket
            End Get
        End Property

        ''' <summary>Starts the framework on the UI thread and shows the start's progress display.</summary>
        Public Shared Sub TELTANORStartUp(ByVal minimized As Boolean, ByVal displayType As TELTANORDisplayType, ByVal level As Integer)
            UiThread.Capture()
            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Starting ...", 0, True, False, level)
        End Sub

        ''' <summary>Connects to the control center: here, makes sure the stand-in server is there.</summary>
        Public Shared Sub SetupQCC()
            SyncLock UiThread.EngineLock
                If UiThread.Engine Is Nothing Then Throw New InvalidOperationException("No server engine.")
            End SyncLock
            TELTANORGlobal.AddStatus(1, "Control center: connected to server " & UiThread.SessionValue("Server") & ", session " & UiThread.SessionValue("SessionID"))
        End Sub

        ''' <summary>Opens the program's main socket for the task; replies go to the registered socket callback.</summary>
        Public Sub SetupComms(ByVal taskInfo As ServerTaskInfo, ByVal program As String, ByVal securityModule As String)
            If TELTANORGlobal.SocketCallBack Is Nothing Then Throw New InvalidOperationException("No socket callback registered.")
            UiThread.Capture()
            _clientSocket = New TELTANORSocketProxy("CLIENT", taskInfo, TELTANORGlobal.SocketCallBack)
        End Sub

        ''' <summary>Reads the user's settings of an application/module; DoneGettingSettings follows on the
        ''' registered XDS callback.</summary>
        Public Shared Sub GetSettings(ByVal userName As String, ByVal application As String, ByVal moduleName As String, ByVal section As String, ByVal filter As Object, ByVal refresh As Boolean, ByVal includeGlobal As Boolean)
            TELTANORGlobal.AddStatus(2, "XDS service: connected for " & application & "/" & moduleName)
            QSSXDSProxy.LoadSettings(userName, application, moduleName)
        End Sub

        Friend Shared Sub CloseSockets()
            _clientSocket = Nothing
        End Sub

    End Class

    Public Class TELTANORCommandLineParser

        Private Shared _pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Parses KEY=VALUE pairs separated by blanks (a value may be quoted). False when a part is no pair.</summary>
        Public Shared Function ParseCmdLineString(ByVal commandLine As String) As Boolean
            Dim pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim i As Integer = 0
            Dim s As String = If(commandLine, "")
            Do
                While i < s.Length AndAlso Char.IsWhiteSpace(s(i))
                    i += 1
                End While
                If i >= s.Length Then Exit Do
                Dim eq As Integer = s.IndexOf("="c, i)
                Dim blank As Integer = s.IndexOf(" "c, i)
                If eq <= i OrElse (blank >= 0 AndAlso blank < eq) Then Return False
                Dim key As String = s.Substring(i, eq - i)
                i = eq + 1
                Dim value As String
                If i < s.Length AndAlso s(i) = """"c Then
                    Dim close As Integer = s.IndexOf(""""c, i + 1)
                    If close < 0 Then Return False
                    value = s.Substring(i + 1, close - i - 1)
                    i = close + 1
                Else
                    Dim e As Integer = s.IndexOf(" "c, i)
                    If e < 0 Then e = s.Length
                    value = s.Substring(i, e - i)
                    i = e
                End If
                pairs(key) = value
            Loop
            _pairs = pairs
            Return True
        End Function

        ''' <summary>The pairs of the last successful parse.</summary>
        Public Shared Function GetCmdLineKeyPairs() As Dictionary(Of String, String)
            Return New Dictionary(Of String, String)(_pairs, StringComparer.OrdinalIgnoreCase)
        End Function

    End Class

End Namespace
