' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.TELTANORClass: the logged-on session (user,
' district, fiscal year, site, server), USERSEC strings and server lookups, read from the stand-in server.
Imports System.Windows.Forms

Namespace TELTANORSystem.TELTANORNetBase

    Public Class TELTANORClass

        Private Shared _mainForm As Form

        Public Shared ReadOnly Property UserName As String
            Get
                Return UiThread.SessionValue("UserName")
            End Get
        End Property

        ''' <summary>The user's district (2 digits).</summary>
        Public Shared ReadOnly Property UserDiNo As String
            Get
                Return UiThread.SessionValue("UserDiNo")
            End Get
        End Property

        Public Shared ReadOnly Property UserDiName As String
            Get
                Return UiThread.SessionValue("UserDiName")
            End Get
        End Property

        ''' <summary>The user's fiscal year (2 digits).</summary>
        Public Shared ReadOnly Property UserYear As String
            Get
                Return UiThread.SessionValue("UserYear")
            End Get
        End Property

        Public Shared ReadOnly Property UserSite As String
            Get
                Return UiThread.SessionValue("UserSite")
            End Get
        End Property

        Public Shared ReadOnly Property Server As String
            Get
                Return UiThread.SessionValue("Server")
            End Get
        End Property

        Public Shared ReadOnly Property SessionID As String
            Get
                Return UiThread.SessionValue("SessionID")
            End Get
        End Property

        Public Shared Sub RegisterMainForm(ByVal mainForm As Form)
            _mainForm = mainForm
            UiThread.Capture()
        End Sub

        ''' <summary>Part of the user's USERSEC string: Mid(string, start, length), "" when not set.</summary>
        Public Shared Function ProcessRequestForUSERSEC(ByVal id As String, ByVal start As Integer, ByVal length As Integer) As String
            Dim value As String
            SyncLock UiThread.EngineLock
                value = UiThread.Engine.UserSec(UserName, id)
            End SyncLock
            Return Mid(If(value, ""), start, length)
        End Function

        ''' <summary>Address of the server that runs a program module: the session's "SERVER:program/module" value,
        ''' else the server given.</summary>
        Public Shared Function GetServerIPFromModuleName(ByVal program As String, ByVal moduleName As String, ByVal server As String) As String
            Dim value As String = UiThread.SessionValue("SERVER:" & program & "/" & moduleName)
            Return If(value <> "", value, server)
        End Function

        ''' <summary>Port of a program module: the session's "PORT:program/module" value, else the port given.</summary>
        Public Shared Function GetServerPortFromModuleName(ByVal program As String, ByVal moduleName As String, ByVal port As String) As String
            Dim value As String = UiThread.SessionValue("PORT:" & program & "/" & moduleName)
            Return If(value <> "", value, port)
        End Function

        ''' <summary>Ends the session with the control center: closes the progress window and the sockets.</summary>
        Public Shared Sub TELTANORCloseQCC()
            TELTANORGlobal.CloseProgress()
            TELTANORStartup.CloseSockets()
        End Sub

    End Class

End Namespace
