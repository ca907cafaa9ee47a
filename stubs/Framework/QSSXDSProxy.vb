' Stands in for the vendor framework's XDS proxy (TELTANORSystem.TELTANORNetBase.QSSXDSProxy): masterfile tables,
' user settings and module security, read from and written to the stand-in server.
Imports TELTANORSystem.StandIn

Namespace TELTANORSystem.TELTANORNetBase

    Public Class QSSXDSProxy

        ''' <summary>One setting as DoneGettingSettings reports it.</summary>
        Public Class SettingsEntryNET
            Public Section As String
            Public Key As String
            Public Value As String
        End Class

        Private Const TableKey As String = "StandIn.Table"
        Private Const KeyFieldKey As String = "StandIn.KeyField"
        Private Const RecordsKey As String = "StandIn.Records"

        Private Shared ReadOnly _lock As New Object
        Private Shared ReadOnly _requested As New List(Of String)
        Private Shared ReadOnly _tables As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

        ' Settings of the user/application/module last read; keys are SECTION (upper case) & "|" & KEY.
        Private Shared _settingsUser As String = ""
        Private Shared _settingsApp As String = ""
        Private Shared _settingsModule As String = ""
        Private Shared ReadOnly _settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _pending As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared _pendingClearAll As Boolean

        Private Shared ReadOnly _moduleAccess As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

#Region "Masterfiles"

        ''' <summary>Queues a masterfile table (such as "PERPAY.DISTRICT") for the next GetRequestedMF.</summary>
        Public Shared Sub ADDMF(ByVal tableName As String, ByVal filter As String)
            SyncLock _lock
                If Not _requested.Contains(tableName) Then _requested.Add(tableName)
            End SyncLock
        End Sub

        ''' <summary>Loads the queued tables; DoneGettingMF follows on the XDS callback registered now.</summary>
        Public Shared Sub GetRequestedMF()
            Dim callBack As ITELTANORXDSCallBack = TELTANORGlobal.XDSCallBack
            Dim names() As String
            SyncLock _lock
                names = _requested.ToArray()
                _requested.Clear()
            End SyncLock
            For Each name As String In names
                Dim rows As IList(Of String)
                SyncLock UiThread.EngineLock
                    rows = UiThread.Engine.XdsTable(name)
                End SyncLock
                SyncLock _lock
                    _tables(name) = If(rows Is Nothing, New List(Of String), New List(Of String)(rows))
                End SyncLock
            Next
            If callBack IsNot Nothing Then UiThread.Post(Sub() callBack.MasterfilesReceived(names))
        End Sub

        ''' <summary>Prepares the dictionary for ReturnMFAsObjectDictionary: the loaded records of the table and the
        ''' field that keys them.</summary>
        Public Shared Sub SetupMF(ByVal tableName As String, ByVal tag As String, ByVal dic As Dictionary(Of String, Object), ByVal keyField As String,
                                  ByVal replaceKeys As String, ByVal useDefault1 As String, ByVal default1 As String, ByVal replace2 As String,
                                  ByVal useDefault2 As String, ByVal default2 As String, ByVal replace3 As String, ByVal useDefault3 As String,
                                  ByVal default3 As String, ByVal filter As String)
            Dim rows As List(Of String) = Nothing
            SyncLock _lock
                If Not _tables.TryGetValue(tableName, rows) Then rows = New List(Of String)
                rows = New List(Of String)(rows)
            End SyncLock
            dic(TableKey) = tableName
            dic(KeyFieldKey) = keyField
            dic(RecordsKey) = rows
        End Sub

        ''' <summary>The records prepared by SetupMF as objects of the template's class, keyed by the key field's value
        ''' (a repeated key gets "#n" appended).</summary>
        Public Shared Function ReturnMFAsObjectDictionary(ByVal dic As Dictionary(Of String, Object), ByVal template As IMasterfileRetriever, ByVal serverDataType As String) As Dictionary(Of String, IMasterfileRetriever)
            Dim result As New Dictionary(Of String, IMasterfileRetriever)
            If Not dic.ContainsKey(RecordsKey) Then Return result
            Dim keyField As String = CStr(dic(KeyFieldKey))
            For Each row As String In CType(dic(RecordsKey), List(Of String))
                Dim rec As IMasterfileRetriever = template.RetrieveFromString(row, serverDataType)
                Dim key As String = If(rec.RetrieveFieldValue(keyField), "")
                Dim unique As String = key
                Dim n As Integer = 1
                While result.ContainsKey(unique)
                    n += 1
                    unique = key & "#" & n.ToString
                End While
                result.Add(unique, rec)
            Next
            Return result
        End Function

#End Region

#Region "Settings"

        Friend Shared Sub LoadSettings(ByVal userName As String, ByVal application As String, ByVal moduleName As String)
            Dim callBack As ITELTANORXDSCallBack = TELTANORGlobal.XDSCallBack
            Dim values As IDictionary(Of String, String)
            SyncLock UiThread.EngineLock
                values = UiThread.Engine.GetSettings(userName, application, moduleName)
            End SyncLock
            Dim entries As New List(Of SettingsEntryNET)
            SyncLock _lock
                _settingsUser = userName : _settingsApp = application : _settingsModule = moduleName
                _settings.Clear()
                If values IsNot Nothing Then
                    For Each kv As KeyValuePair(Of String, String) In values
                        _settings(kv.Key) = kv.Value
                        Dim bar As Integer = kv.Key.IndexOf("|"c)
                        entries.Add(New SettingsEntryNET With {.Section = If(bar < 0, "", kv.Key.Substring(0, bar)), .Key = kv.Key.Substring(bar + 1), .Value = kv.Value})
                    Next
                End If
            End SyncLock
            If callBack IsNot Nothing Then UiThread.Post(Sub() callBack.SettingsReceived(Nothing, entries.ToArray()))
        End Sub

        Friend Shared Function SettingKey(ByVal section As String, ByVal key As String) As String
            Return If(section, "").ToUpperInvariant & "|" & key
        End Function

        ''' <summary>A setting read by the last GetSettings (or written since); defaultValue when absent.</summary>
        Public Shared Function SettingValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
            Dim value As String = Nothing
            SyncLock _lock
                If _settings.TryGetValue(SettingKey(section, key), value) Then Return value
            End SyncLock
            Return defaultValue
        End Function

        ''' <summary>Queues a setting for UpdateSettings. firstOfBatch starts a new batch; an empty section and key
        ''' (with firstOfBatch True) clear every setting of the user/application/module instead.</summary>
        Public Shared Sub AddSettingsUpdate(ByVal section As String, ByVal key As String, ByVal value As String, ByVal description As String, ByVal firstOfBatch As Boolean)
            SyncLock _lock
                If firstOfBatch Then
                    _pending.Clear()
                    _pendingClearAll = False
                End If
                If String.IsNullOrEmpty(section) AndAlso String.IsNullOrEmpty(key) Then
                    _pending.Clear()
                    _pendingClearAll = True
                Else
                    _pending(SettingKey(section, key)) = If(value, "")
                End If
            End SyncLock
        End Sub

        ''' <summary>Sends the queued settings to the server.</summary>
        Public Shared Sub UpdateSettings()
            Dim batch As Dictionary(Of String, String)
            Dim clearAll As Boolean
            SyncLock _lock
                batch = New Dictionary(Of String, String)(_pending, StringComparer.OrdinalIgnoreCase)
                clearAll = _pendingClearAll
                _pending.Clear()
                _pendingClearAll = False
            End SyncLock
            SaveSettings(batch, clearAll)
        End Sub

        ''' <summary>Writes settings (keys as SettingKey makes them) for the current user/application/module.</summary>
        Friend Shared Sub SaveSettings(ByVal batch As Dictionary(Of String, String), ByVal clearAll As Boolean)
            Dim user, app, moduleName As String
            SyncLock _lock
                If _settingsUser = "" Then _settingsUser = TELTANORClass.UserName
                user = _settingsUser : app = _settingsApp : moduleName = _settingsModule
                If clearAll Then _settings.Clear()
                For Each kv As KeyValuePair(Of String, String) In batch
                    _settings(kv.Key) = kv.Value
                Next
            End SyncLock
            SyncLock UiThread.EngineLock
                UiThread.Engine.SaveSettings(user, app, moduleName, batch, clearAll)
            End SyncLock
        End Sub

#End Region

#Region "Security"

        ''' <summary>Asks for the user's access to a program module.</summary>
        Public Shared Sub SecurityRequestForModule(ByVal program As String, ByVal moduleName As String)
            Dim flag As String = UiThread.SessionValue("ACCESS:" & program & "/" & moduleName)
            SyncLock _lock
                _moduleAccess(program & "/" & moduleName) = flag
            End SyncLock
        End Sub

        ''' <summary>Takes in the answer of SecurityRequestForModule; True when the module is known.</summary>
        Public Shared Function SecurityRetrieveForModule(ByVal program As String, ByVal moduleName As String, ByVal showMessage As Boolean, ByVal wait As Boolean) As Boolean
            SyncLock _lock
                Return _moduleAccess.ContainsKey(program & "/" & moduleName)
            End SyncLock
        End Function

        ''' <summary>The user's access flag for a module ("W" write, "R" read …; "" none).</summary>
        Public Shared Function SecurityRetrieveAccessFlag(ByVal program As String, ByVal moduleName As String, ByVal subModule As String, ByVal refresh As Boolean) As String
            Dim flag As String = Nothing
            SyncLock _lock
                If Not refresh AndAlso _moduleAccess.TryGetValue(program & "/" & moduleName, flag) Then Return flag
            End SyncLock
            SecurityRequestForModule(program, moduleName)
            SyncLock _lock
                Return _moduleAccess(program & "/" & moduleName)
            End SyncLock
        End Function

#End Region

    End Class

End Namespace
