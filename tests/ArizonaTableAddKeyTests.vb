' An Arizona retirement table (J42) and an Arizona state income tax table (J40) are added under the key that their
' read, change and delete send: "0000" district/year, then "0000000", the effective date and 15 spaces.

Partial Public Class TaxTableTests

    <Fact>
    Public Sub J40_J42_ArizonaTablesAreAddedUnderTheKeyTheyAreReadBy()
        Dim log As String = IO.Path.Combine(h.Store, "server.log")
        Dim before As Integer = IO.File.ReadAllLines(log).Length
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXAZRETTable_UpdateAdd("20380701", Table("TXAZRET", #7/1/2038#, "KEYED 2038"), True)))
        h.Ui(Function() GlobalServerCalls.CallForTXAZRETTable("20380701"))
        Assert.Equal("03", h.Ui(Function() GlobalServerCalls.CallForTXSIT03Table_UpdateAdd("20380101", Table("TXSIT03", #1/1/2038#, "KEYED 2038"), True)))
        h.Ui(Function() GlobalServerCalls.CallForTXSIT03Table("20380101"))
        ' The server's log keeps each request's command and the start of its data.
        Dim keys As List(Of String) = IO.File.ReadAllLines(log).Skip(before).Where(Function(l) l.Contains("GENERAL 05.")) _
            .Select(Function(l) Mid(l, l.IndexOf("GENERAL 05.") + 12, 2) & " " & Mid(l, l.IndexOf("data=[") + 7, 38)).ToList()
        Dim retirement As String = "TT04" & "0000" & "0000000" & "20380701" & Space(15), income As String = "TT02" & "0000" & "0000000" & "20380101" & Space(15)
        Assert.Equal({"04 " & retirement, "01 " & retirement, "04 " & income, "01 " & income}, keys)
    End Sub

End Class
