' An Arizona retirement table (J42) and an Arizona state income tax table (J40) are added under the key that their
' read, change and delete send: "0000" district/year, then "0000000", the effective date and 15 spaces.

Imports TELTANORSystem.StandIn

Partial Public Class TaxTableTests

    ''' <summary>Hands each request on to the stand-in server and keeps it.</summary>
    Private NotInheritable Class RequestRecorder
        Implements IServerEngine
        Public ReadOnly Server As IServerEngine = ServerLocator.Engine
        Public ReadOnly Requests As New List(Of ServerRequest)
        Public Function Process(request As ServerRequest) As IList(Of ServerReply) Implements IServerEngine.Process
            Requests.Add(request)
            Return Server.Process(request)
        End Function
        Public Function XdsTable(tableName As String) As IList(Of String) Implements IServerEngine.XdsTable
            Return Server.XdsTable(tableName)
        End Function
        Public Function GetSettings(user As String, app As String, moduleName As String) As IDictionary(Of String, String) Implements IServerEngine.GetSettings
            Return Server.GetSettings(user, app, moduleName)
        End Function
        Public Sub SaveSettings(user As String, app As String, moduleName As String, values As IDictionary(Of String, String), clearAll As Boolean) Implements IServerEngine.SaveSettings
            Server.SaveSettings(user, app, moduleName, values, clearAll)
        End Sub
        Public Function UserSec(user As String, id As String) As String Implements IServerEngine.UserSec
            Return Server.UserSec(user, id)
        End Function
        Public Function Session() As IDictionary(Of String, String) Implements IServerEngine.Session
            Return Server.Session()
        End Function
    End Class

    <Fact>
    Public Sub J40_J42_ArizonaTablesAreAddedUnderTheKeyTheyAreReadBy()
        Dim recorder As RequestRecorder = h.Ui(Function() New RequestRecorder)
        h.Ui(Sub() ServerLocator.Engine = recorder)
        Try
            Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXAZRETTable_UpdateAdd("20380701", Table("TXAZRET", #7/1/2038#, "KEYED 2038"), True)))
            h.Ui(Function() GlobalServerCalls.CallForTXAZRETTable("20380701"))
            Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXSIT03Table_UpdateAdd("20380101", Table("TXSIT03", #1/1/2038#, "KEYED 2038"), True)))
            h.Ui(Function() GlobalServerCalls.CallForTXSIT03Table("20380101"))
        Finally
            h.Ui(Sub() ServerLocator.Engine = recorder.Server)
        End Try
        Dim keys As List(Of String) = recorder.Requests.Where(Function(r) r.Cmd = "05").Select(Function(r) r.Opt & " " & Left(r.Data, 38)).ToList()
        Dim retirement As String = "TT04" & "0000" & "0000000" & "20380701" & Space(15), income As String = "TT02" & "0000" & "0000000" & "20380101" & Space(15)
        Assert.Equal({"04 " & retirement, "01 " & retirement, "04 " & income, "01 " & income}, keys)
    End Sub

End Class
