' Stands in for the vendor framework's TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures: the task and
' command of one request to an application server.
Namespace TELTANORSystem.ConstantsAndStructures

    ''' <summary>A module, so that its types are also reached where only ConstantsAndStructures is imported.</summary>
    Public Module TELTANORDataStructures


    ''' <summary>Application, module and task of a server. A Structure: EntryPoint fills one field by field
    ''' without New.</summary>
    Public Structure ServerTaskInfo
        Public Task_App As String
        Public Task_Module As String
        Public Task_Task As String

        Public Sub New(ByVal app As String, ByVal moduleName As String, ByVal task As String)
            Task_App = app
            Task_Module = moduleName
            Task_Task = task
        End Sub
    End Structure

    ''' <summary>One command: task, command, option, status (sub-function), flag, data and header extras.</summary>
    Public Class ServerCommandInfo
        Public TaskInfo As ServerTaskInfo
        Public Command As String
        Public [Option] As String
        Public Status As String
        Public Flag As String
        Public Data As String
        Public MessParm_2_1 As String = ""
        Public MessParm_2_2 As String = ""
        Public MessParm_4_2 As String = ""
        Public MessParm_4_3 As String = ""
        Public MessParm_6_2 As String = ""
        Public NumberOfRecords As String = ""
        Public RecordSize As String = ""
        Public DatabaseName As String = ""
        Public RecordName As String = ""

        Public Sub New(ByVal taskInfo As ServerTaskInfo, ByVal command As String, ByVal opt As String, ByVal status As String, ByVal flag As String, ByVal data As String)
            Me.TaskInfo = taskInfo
            Me.Command = command
            Me.Option = opt
            Me.Status = status
            Me.Flag = flag
            Me.Data = data
        End Sub
    End Class

    End Module

End Namespace
