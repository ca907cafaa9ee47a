Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' The program's XDS callback: passes the XDS proxy's notices on as the DoneGettingMF and
''' DoneGettingSettings events.
''' </summary>
Public Class MyXDSCallBack
    Implements ITELTANORXDSCallBack

    Public Event DoneGettingMF(ByVal sender As Object)
    Public Event DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET)

    Public Sub MasterfilesReceived(ByVal sender As Object) Implements ITELTANORXDSCallBack.MasterfilesReceived
        RaiseEvent DoneGettingMF(sender)
    End Sub

    Public Sub SettingsReceived(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET) Implements ITELTANORXDSCallBack.SettingsReceived
        RaiseEvent DoneGettingSettings(sender, settingsEntry)
    End Sub

End Class
