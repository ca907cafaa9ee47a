' Stands in for the vendor framework's TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager: exception details,
' an exception log file in the temp directory, and the application-wide exception handlers.
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace TELTANORSystem.TELTANORNetBase

    Public Class TELTANORExceptionManager

        Private Shared ReadOnly _programmerInfo As New List(Of String)
        Private Shared ReadOnly _logLock As New Object

        ''' <summary>The exception log: TELTANOR\exceptions.log in the temp directory.</summary>
        Friend Shared ReadOnly Property LogFilePath As String
            Get
                Return Path.Combine(TELTANORGlobal.TELTANORPathDataQCCUser, "exceptions.log")
            End Get
        End Property

        ''' <summary>Type, message, stack trace and inner exceptions as text.</summary>
        Public Shared Function GetExceptionDetail(ByVal ex As Exception) As String
            Dim sb As New StringBuilder()
            Dim level As Integer = 0
            While ex IsNot Nothing
                If level > 0 Then sb.AppendLine("--- inner exception " & level.ToString & " ---")
                sb.AppendLine(ex.GetType().FullName & ": " & ex.Message)
                If ex.StackTrace IsNot Nothing Then sb.AppendLine(ex.StackTrace)
                ex = ex.InnerException
                level += 1
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Appends the exception (and any programmer-defined information) to the log.</summary>
        Public Shared Sub LogException(ByVal ex As Exception, ByVal showMessage As Boolean)
            WriteLog("EXCEPTION", GetExceptionDetail(ex))
            If showMessage Then MessageBox.Show(ex.Message, TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>Adds text that goes with the next logged or mailed exception.</summary>
        Public Shared Sub AddProgrammerDefinedInfo(ByVal source As String, ByVal info As String, ByVal clearFirst As Boolean)
            SyncLock _logLock
                If clearFirst Then _programmerInfo.Clear()
                _programmerInfo.Add(source & ": " & info)
            End SyncLock
        End Sub

        ''' <summary>There is no mail service here: the report that would be mailed is written to the log.</summary>
        Public Shared Sub EmailException(ByVal ex As Exception)
            WriteLog("REPORT", GetExceptionDetail(ex))
        End Sub

        Private Shared Sub WriteLog(ByVal kind As String, ByVal detail As String)
            SyncLock _logLock
                Dim sb As New StringBuilder()
                sb.AppendLine("==== " & kind & " " & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & TELTANORGlobal.ApplicationFriendlyName)
                For Each line As String In _programmerInfo
                    sb.AppendLine(line)
                Next
                _programmerInfo.Clear()
                sb.Append(detail)
                Directory.CreateDirectory(Path.GetDirectoryName(LogFilePath))
                File.AppendAllText(LogFilePath, sb.ToString())
            End SyncLock
        End Sub

        Public Shared Sub TELTANORUnhandledApplicationExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
            Dim ex As Exception = TryCast(e.ExceptionObject, Exception)
            If ex IsNot Nothing Then LogException(ex, False)
        End Sub

        Public Shared Sub TELTANORThreadExceptionHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
            LogException(e.Exception, True)
        End Sub

    End Class

End Namespace
