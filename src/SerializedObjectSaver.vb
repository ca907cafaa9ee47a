' Stores and fetches a string value on the server under a key, as settings records with fixed
' application and module ids, by sending commands through a shared socket proxy and spinning on
' Application.DoEvents until a callback clears the shared _IsSearching flag. A retrieve sends one
' request, and ProcessRetrieve collects the data of each status "02" reply until status "03" or
' "04" arrives. A save sends an opening command through InitSocketConnection, then the string in
' pieces, then an empty closing command. ProcessCommand and HandleTimeout end the waits, and every
' field but the return buffer is Shared, so all instances use the proxy set by the latest
' constructor.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases.SYSCTL
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
Public Class SerializedObjectSaver

    ''' <summary>
    ''' Shared, so constructing any instance replaces the proxy that every existing instance sends
    ''' through.
    ''' </summary>
    Private Shared _socketProxy As TELTANORSocketProxy
    ''' <summary>
    ''' Wait flag: set before a command is sent and cleared by ProcessRetrieve, ProcessCommand or
    ''' HandleTimeout; each DoEvents loop that tests it spins while it is True.
    ''' </summary>
    Private Shared _IsSearching As Boolean
    Private Shared _IsProcessing As Boolean

    ''' <summary>
    ''' Buffer that ProcessRetrieve appends to; it is reset to Nothing for each retrieve, so Nothing
    ''' is returned when no data reply arrives before the wait ends.
    ''' </summary>
    Private _returnString As String = Nothing
    Private _returnStringLength As Integer = 0

    'init the socket callback + proxy
    Public Sub New(ByRef pSearchSocket As TELTANORSocketProxy)

        _socketProxy = pSearchSocket

        ' The callback is set to no caching, with cleared records and suppressed status, before
        ' any command; the retrieve methods apply the same three settings again on each call.
        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

    End Sub


    ''' <summary>
    ''' Fetches the value stored under theKey for TELTANORClass.UserName: the key fields of a
    ''' D_SETTINGS record are filled, its AsString form becomes the payload of a "08"/"01"/"01"
    ''' command, and the caller blocks until ProcessRetrieve or HandleTimeout ends the wait.
    ''' </summary>
    Public Function RetrieveSerializedObject(theKey As String, noOfBytes As Integer) As String

        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        ' Cleared so that data from an earlier call is not kept in front of this call's data.
        _returnString = Nothing
        _returnStringLength = noOfBytes
        Dim retVal As String = ""

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

        kvpSettings.UserId = TELTANORClass.UserName
        kvpSettings.KeyUserId = TELTANORClass.UserName
        kvpSettings.KeyAppId = "QHRE"
        kvpSettings.KeyModId = "HRMFMN2"
        kvpSettings.KeySection = theKey
        kvpSettings.KeyKey = theKey

        kvpSettings.SeAppId = "QHRE"
        kvpSettings.SeModId = "HRMFMN2"
        kvpSettings.SeSection = theKey
        kvpSettings.SeUserId = TELTANORClass.UserName
        ' Value is the empty string at this point, so the request record carries no value.
        kvpSettings.Value = retVal

        ' The record is serialized in the server's data type format and becomes the command
        ' payload; its length sets RecordSize below.
        retVal = kvpSettings.AsString(_MySocketProxy.ServerDataType)

        _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")
        Dim x As New ServerCommandInfo(_socketProxy.TaskInfo, "08", "01", "01", "Y", retVal)
        x.RecordSize = GetFixedLengthString(retVal.Length.ToString, 4, "0"c, False)

        ' The flag and both handlers are set before SendCommand, so no reply can come before
        ' ProcessRetrieve is attached.
        _IsSearching = True
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _socketProxy.SendCommand(x)

        ' Spins on the calling thread and pumps messages until _IsSearching is False; nothing here
        ' limits the wait except the server timeout event.
        Do While _IsSearching
            Application.DoEvents()
        Loop

        ' A handler left attached would keep receiving later replies and append them to this
        ' instance's buffer.
        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return _returnString

    End Function

    ''' <summary>
    ''' Sends the same request as the other overload, but the record's user fields come from userID
    ''' instead of TELTANORClass.UserName.
    ''' </summary>
    Public Function RetrieveSerializedObject(userID As String, theKey As String, noOfBytes As Integer) As String

        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        _returnString = Nothing
        _returnStringLength = noOfBytes
        Dim retVal As String = ""

        _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
        _SCB.ResetRecords()
        _SCB.SuppressStatus = True

        kvpSettings.UserId = userID
        kvpSettings.KeyUserId = userID
        kvpSettings.KeyAppId = "QHRE"
        kvpSettings.KeyModId = "HRMFMN2"
        kvpSettings.KeySection = theKey
        kvpSettings.KeyKey = theKey

        kvpSettings.SeAppId = "QHRE"
        kvpSettings.SeModId = "HRMFMN2"
        kvpSettings.SeSection = theKey
        kvpSettings.SeUserId = userID
        kvpSettings.Value = retVal

        retVal = kvpSettings.AsString(_MySocketProxy.ServerDataType)

        _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")
        Dim x As New ServerCommandInfo(_socketProxy.TaskInfo, "08", "01", "01", "Y", retVal)
        x.RecordSize = GetFixedLengthString(retVal.Length.ToString, 4, "0"c, False)

        _IsSearching = True
        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
        _socketProxy.SendCommand(x)

        Do While _IsSearching
            Application.DoEvents()
        Loop

        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessRetrieve
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Return _returnString

    End Function
    ''' <summary>
    ''' Handles each reply during a retrieve by MH.strStatus: "01" is ignored, "02" appends data,
    ''' and "03" and "04" end the wait; any other code leaves the wait running.
    ''' </summary>
    Private Sub ProcessRetrieve(sender As Object, ByRef MH As MessageHeaderNET, strInfo As String, ServerReqStatus As ServerRequestStatus)
        'Raised by MySocketCallBack during Object.DoEvents() calls while processing a background task.
        Select Case MH.strStatus
            Case "01"
                Exit Select

            Case "02"
                ' The data length is record count times record size. For example, strNum_Recs
                ' "0003" and strRec_Size "0100" give 300 characters taken from the front of
                ' strInfo.
                Dim theLen As Integer = (CInt(MH.strNum_Recs) * CInt(MH.strRec_Size))
                Try

                    ' If strInfo is shorter than theLen, Substring throws and the catch drops this
                    ' reply's data without ending the wait.
                    _returnString += strInfo.Substring(0, theLen)
                Catch ex As Exception
                End Try

                Exit Select
            Case "03"
                Try
                    If IsNothing(_returnString) Then
                    End If

                Catch ex As Exception
                End Try

                ' Status "03" ends the wait whether or not any data was appended.
                _IsSearching = False
                Exit Select
            Case "04"

                ' Status "04" also ends the wait, and _returnString keeps whatever was appended
                ' before it.
                _IsSearching = False
                Exit Select

        End Select
    End Sub
    ''' <summary>
    ''' Saves theString under theKey for TELTANORClass.UserName. Unlike the userID overload, it does
    ''' not wait on _IsSearching after the opening command; instead it waits on the proxy's
    ''' ResponceRecieved after the pieces and again after the closing command.
    ''' </summary>
    Public Sub SaveSerializedObject(theKey As String, theString As String)

        'open connection
        InitSocketConnection(theKey)

        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        Dim retVal As String = ""

        ' The pieces come from SplitStringIntoFixedSizeStringArray with size 8000, and each one
        ' goes out as its own single-record "08"/"02"/"02" command.
        Dim arr() As String = SplitStringIntoFixedSizeStringArray(theString, 8000)

        ' If the split returns Nothing, nothing beyond the opening command is sent.
        If Not arr Is Nothing AndAlso arr.Length >= 0 Then
            Dim theRec As String = Nothing

            _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            _SCB.ResetRecords()
            _SCB.SuppressStatus = True

            kvpSettings.UserId = TELTANORClass.UserName
            kvpSettings.KeyUserId = TELTANORClass.UserName
            kvpSettings.KeyAppId = "QHRE"
            kvpSettings.KeyModId = "HRMFMN2"
            kvpSettings.KeySection = theKey
            kvpSettings.KeyKey = theKey

            kvpSettings.SeAppId = "QHRE"
            kvpSettings.SeModId = "HRMFMN2"
            kvpSettings.SeSection = theKey
            kvpSettings.SeUserId = TELTANORClass.UserName
            kvpSettings.Value = theString

            _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")
            Dim x As New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "02", "Y", theRec)

            ' Pieces are sent back to back with no wait between them; the first null or empty
            ' piece stops the loop, so no later piece is sent.
            For Each item In arr
                If String.IsNullOrEmpty(item) Then
                    Exit For
                End If
                theRec = item
                x = New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "02", "Y", theRec)
                x.NumberOfRecords = "0001"
                x.RecordSize = GetFixedLengthString(item.Length.ToString, 4, "0"c, False)
                _socketProxy.SendCommand(x)
            Next


            ' Spins until the proxy reports a response before the closing command is built.
            While Not _socketProxy.ResponceRecieved
                Application.DoEvents()
            End While
            theRec = ""

            ' The closing command carries an empty record, so its RecordSize comes from a length
            ' of 0.
            x = New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "03", "Y", theRec)
            x.NumberOfRecords = "0001"
            x.RecordSize = GetFixedLengthString(theRec.Length.ToString, 4, "0"c, False)
            _socketProxy.SendCommand(x)


            ' The method returns only once the proxy reports a response again.
            While Not _socketProxy.ResponceRecieved
                Application.DoEvents()
            End While
        End If

    End Sub

    'public save method that takes UserId
    Public Sub SaveSerializedObject(userID As String, theKey As String, theString As String)

        'open connection
        _IsSearching = True
        ' Waits for ProcessCommand or HandleTimeout to answer the opening command before any piece
        ' is sent; _IsSearching is set first because the reply may come during the wait.
        InitSocketConnection(userID, theKey)
        Do While _IsSearching
            Application.DoEvents()
        Loop

        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        Dim retVal As String = ""

        Dim arr() As String = SplitStringIntoFixedSizeStringArray(theString, 8000)

        If Not arr Is Nothing AndAlso arr.Length >= 0 Then
            Dim theRec As String = Nothing

            _SCB.Caching = MySocketCallBack.CACHING_MODE.NO_CACHING
            _SCB.ResetRecords()
            _SCB.SuppressStatus = True

            kvpSettings.UserId = userID
            kvpSettings.KeyUserId = userID
            kvpSettings.KeyAppId = "QHRE"
            kvpSettings.KeyModId = "HRMFMN2"
            kvpSettings.KeySection = theKey
            kvpSettings.KeyKey = theKey

            kvpSettings.SeAppId = "QHRE"
            kvpSettings.SeModId = "HRMFMN2"
            kvpSettings.SeSection = theKey
            kvpSettings.SeUserId = userID
            kvpSettings.Value = theString

            _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")
            Dim x As New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "02", "Y", theRec)

            For Each item In arr
                If String.IsNullOrEmpty(item) Then
                    Exit For
                End If
                theRec = item
                x = New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "02", "Y", theRec)
                x.NumberOfRecords = "0001"
                x.RecordSize = GetFixedLengthString(item.Length.ToString, 4, "0"c, False)
                _socketProxy.SendCommand(x)
            Next

            ' The handlers are attached again because ProcessCommand removed them when the opening
            ' command was answered; the wait below then ends on the reply to the closing command.
            _IsSearching = True
            AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessCommand
            AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout
            theRec = ""

            x = New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "03", "Y", theRec)
            x.NumberOfRecords = "0001"
            x.RecordSize = GetFixedLengthString(theRec.Length.ToString, 4, "0"c, False)
            _socketProxy.SendCommand(x)


            Do While _IsSearching
                Application.DoEvents()
            Loop

        End If

    End Sub

    ''' <summary>
    ''' Builds a settings record with an empty value for the key and sends it as the single-record
    ''' "08"/"02"/"01" opening command. ProcessCommand and HandleTimeout are attached before the
    ''' send, and ProcessCommand detaches both on the first reply.
    ''' </summary>
    Private Sub InitSocketConnection(theKey As String)
        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        kvpSettings.UserId = TELTANORClass.UserName
        kvpSettings.KeyUserId = TELTANORClass.UserName
        kvpSettings.KeyAppId = "QHRE"
        kvpSettings.KeyModId = "HRMFMN2"
        kvpSettings.KeySection = theKey
        kvpSettings.KeyKey = theKey

        kvpSettings.SeAppId = "QHRE"
        kvpSettings.SeModId = "HRMFMN2"
        kvpSettings.SeSection = theKey
        kvpSettings.SeUserId = TELTANORClass.UserName
        kvpSettings.Value = ""

        _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")

        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessCommand
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim retVal As String = kvpSettings.AsString(_MySocketProxy.ServerDataType)

        _socketProxy.SendCommand(New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "01", "Y", retVal) With {.NumberOfRecords = "0001", .RecordSize = GetFixedLengthString(retVal.Length.ToString, 4, "0"c, False)})

    End Sub

    ''' <summary>
    ''' Sends the same opening command, with the user fields taken from userID.
    ''' </summary>
    Private Sub InitSocketConnection(userID As String, theKey As String)
        Dim kvpSettings As New TELTANORSystem.Databases.SYSCTL.D_SETTINGS(Nothing)

        kvpSettings.UserId = userID
        kvpSettings.KeyUserId = userID
        kvpSettings.KeyAppId = "QHRE"
        kvpSettings.KeyModId = "HRMFMN2"
        kvpSettings.KeySection = theKey
        kvpSettings.KeyKey = theKey

        kvpSettings.SeAppId = "QHRE"
        kvpSettings.SeModId = "HRMFMN2"
        kvpSettings.SeSection = theKey
        kvpSettings.SeUserId = userID
        kvpSettings.Value = ""

        _socketProxy.TaskInfo = New ServerTaskInfo("QHRE", "PROSET", "GENERAL")

        AddHandler _SCB.NotifyProcessCommand, AddressOf ProcessCommand
        AddHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        Dim retVal As String = kvpSettings.AsString(_MySocketProxy.ServerDataType)

        _socketProxy.SendCommand(New ServerCommandInfo(_socketProxy.TaskInfo, "08", "02", "01", "Y", retVal) With {.NumberOfRecords = "0001", .RecordSize = GetFixedLengthString(retVal.Length.ToString, 4, "0"c, False)})

    End Sub

    ''' <summary>
    ''' Shared, so one handler serves every instance: on any reply, whatever its status, it detaches
    ''' itself and HandleTimeout from _SCB and clears both flags, which ends whichever wait is
    ''' running.
    ''' </summary>
    Protected Friend Shared Sub ProcessCommand(sender As Object, ByRef MH As MessageHeaderNET, strInfo As String, ServerReqStatus As ServerRequestStatus)
        'Raised by MySocketCallBack during Object.DoEvents() calls while processing a background task.

        RemoveHandler _SCB.NotifyProcessCommand, AddressOf ProcessCommand
        RemoveHandler _SCB.NotifyServerTimeout, AddressOf HandleTimeout

        _IsSearching = False
        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Ends any running wait on a server timeout and shows a status message; it detaches no
    ''' handler, leaving that to the callers or to ProcessCommand.
    ''' </summary>
    Private Shared Sub HandleTimeout(sender As Object)
        _IsSearching = False
        _IsProcessing = False

        _MainForm.DisplayStatus("Server timed out")

    End Sub
End Class
