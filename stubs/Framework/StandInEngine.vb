' Stand-in for the vendor's application servers: the seam between the stand-in socket proxy / XDS proxy
' (this project) and the in-process stand-in server (stubs/Server). Not the vendor's code.
Namespace TELTANORSystem.StandIn

    ''' <summary>One request as the socket proxy stand-in hands it to the server.</summary>
    Public Class ServerRequest
        Public SocketName As String = ""
        Public App As String = ""
        Public ModuleName As String = ""
        Public Task As String = ""
        Public Cmd As String = ""
        Public Opt As String = ""
        Public Status As String = "00"
        Public Flag As String = "N"
        Public Data As String = ""
        Public NumberOfRecords As String = ""
        Public RecordSize As String = ""
        Public MessParm_2_1 As String = ""
        Public MessParm_2_2 As String = ""
        Public MessParm_4_2 As String = ""
        Public MessParm_4_3 As String = ""
        Public MessParm_6_2 As String = ""
        Public DatabaseName As String = ""
        Public RecordName As String = ""
    End Class

    ''' <summary>One reply message (header fields + strInfo).</summary>
    Public Class ServerReply
        Public Status As String = "03"
        Public RecSize As String = "0000"
        Public NumRecs As String = "0000"
        Public Parm4_2 As String = ""
        Public Parm4_3 As String = ""
        Public Parm6_1 As String = ""
        Public Parm6_2 As String = ""
        Public Info As String = ""
    End Class

    ''' <summary>What the stand-in server offers the framework stand-in.</summary>
    Public Interface IServerEngine
        ''' <summary>Answers a socket request with its reply messages (01, 02…, 03 or 04).</summary>
        Function Process(request As ServerRequest) As IList(Of ServerReply)
        ''' <summary>Record strings of an XDS table such as "PERPAY.DISTRICT".</summary>
        Function XdsTable(tableName As String) As IList(Of String)
        ''' <summary>Settings of a user/application/module; key = SECTION (upper case) &amp; "|" &amp; KEY.</summary>
        Function GetSettings(user As String, app As String, moduleName As String) As IDictionary(Of String, String)
        ''' <summary>Stores settings (same key form); clearAll first removes every setting of that user/app/module.</summary>
        Sub SaveSettings(user As String, app As String, moduleName As String, values As IDictionary(Of String, String), clearAll As Boolean)
        ''' <summary>USERSEC string of a user ("" when not set).</summary>
        Function UserSec(user As String, id As String) As String
        ''' <summary>Session values: UserName, UserDiNo, UserDiName, UserYear, UserSite, Server, SessionID, ServerDataType,
        ''' GlobalWriteAccess (Y/N), and "ACCESS:" &amp; program &amp; "/" &amp; module for module access flags.</summary>
        Function Session() As IDictionary(Of String, String)
    End Interface

    ''' <summary>Finds the stand-in server (stubs/Server) by name: the framework does not reference it.</summary>
    Public NotInheritable Class ServerLocator
        Private Shared _engine As IServerEngine

        Public Shared Property Engine As IServerEngine
            Get
                If _engine Is Nothing Then
                    Dim t As Type = Type.GetType("TELTANORSystem.StandIn.StandInServer, TELTANORSystem.StandInServer", True)
                    _engine = CType(Activator.CreateInstance(t), IServerEngine)
                End If
                Return _engine
            End Get
            Set(value As IServerEngine)
                _engine = value
            End Set
        End Property
    End Class

End Namespace
