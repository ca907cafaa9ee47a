#Region " Imports "

Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy
Imports TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases

#End Region ' Imports

Module EntryPoint

#Region "Module Level Constants"

  Friend Const Display_Name As String = "HR Code Maintenance #2"
  Friend Const gs_SECURITY_MODULE As String = "HRCODEMAINT"
  Friend Const gs_TASKMODULE As String = "HRMFMN2"

  Friend Const EMP_EXT_REF_LEN As Int32 = 6
  
  'Security Constants
  Friend Const TREE_SUBMENU As Int32 = 0
  ''' <summary>
  ''' These values double as the imgTree image keys through ToString, so they must stay unique. Each
  ''' _D state is its base value plus one.
  ''' </summary>
  Friend Const TREE_SUBMENU_D As Int32 = 1
  Friend Const TREE_LOCKED As Int32 = 2
  Friend Const TREE_LOCKED_D As Int32 = 3
  Friend Const TREE_NOACCESS As Int32 = 4
  Friend Const TREE_NOACCESS_D As Int32 = 5
  Friend Const TREE_REGULAR As Int32 = 6
  Friend Const TREE_REGULAR_D As Int32 = 7
  Friend Const TREE_SELECTED As Int32 = 8
  Friend Const TREE_SELECTED_D As Int32 = 9
  Friend Const TREE_EXPAND As Int32 = 10
  Friend Const TREE_EXPAND_D As Int32 = 11
  Friend Const TREE_COLLAPSE As Int32 = 12
  Friend Const TREE_COLLAPSE_D As Int32 = 13
  Friend Const TREE_MACRONODE As Int32 = 14

  'Security Related
  Friend Const CHGDIS0 As String = "CHGDIS0"
  Friend Const CHGDIS1 As String = "CHGDIS1"
  Friend Const CHGDIS As String = "CHGDIS"
  Friend Const EMPMASK As String = "EMPMASK"
  Friend Const GUIEMPID As String = "GUIEMPID"
  Friend Const GETEMX As String = "GETEMX"
  Friend Const PP0002KC As String = "PP0002KC"
  Friend Const PP02MAMD As String = "PP02MAMD"
  Friend Const PPNCLOG As String = "PPNCLOG"
  Friend Const PPSECAH As String = "PPSECAH"
  Friend Const PP02CO00 As String = "PP02CO00"
  'Insert
  Friend Const PP02CO01 As String = "PP02CO01"
  'Delete
  Friend Const PP02CO02 As String = "PP02CO02"
  'Next
  Friend Const PP02CO03 As String = "PP02CO03"
  'Search
  Friend Const PP02CO04 As String = "PP02CO04"
  Friend Const PP02CO05 As String = "PP02CO05"
  Friend Const PP02CO06 As String = "PP02CO06"
  Friend Const PP02CO07 As String = "PP02CO07"
  'Print
  Friend Const PP02CO08 As String = "PP02CO08"
  Friend Const PP02CO09 As String = "PP02CO09"
  Friend Const PP02CO10 As String = "PP02CO10"
  'Change District/Year
  Friend Const PP02CO11 As String = "PP02CO11"
  Friend Const PP02CO12 As String = "PP02CO12"
  Friend Const PP02CO13 As String = "PP02CO13"
  Friend Const PP02CO14 As String = "PP02CO14"
  Friend Const PP02TE As String = "PP02TE"
  Friend Const POSTCL As String = "POSTCL"
  Friend Const PPSECPH As String = "PPSECPH"
  Friend Const PP02TC As String = "PP02TC"

#End Region

#Region "Module_Level Variables"
  ''' <summary>
  ''' _SettingsReceived and _MasterfilesReceived are set by the XDS callbacks and polled by the wait
  ''' loops in main. They only ever change from False to True.
  ''' </summary>
  Private _SettingsReceived As Boolean = False
  Private _ReadyToShowForm As Boolean = False
  Private _MasterfilesReceived As Boolean = False
  Private _theQuikPeekDicString As String = Nothing

  Private WithEvents bgrMasterFiles As New System.ComponentModel.BackgroundWorker
  Private WithEvents _XDSCBBackground As New MyXDSCallBack

  ''' <summary>
  ''' _BackgroundMFReceived is reset at the start of each background run and set by
  ''' DoneGettingBackgroundMF.
  ''' </summary>
  Friend _BackgroundMFReceived As Boolean = False
  Private _XDSBusy As Boolean = False

#End Region

#Region "Global Variables"
  ''' <summary>
  ''' TELTANORStartup object.
  ''' </summary>
  Friend _TELTANORStartup As New TELTANORSystem.TELTANORNetBase.TELTANORStartup

  ''' <summary>
  ''' Reference to the main form object.
  ''' </summary>
  Friend _mainForm As New frmMain

  ''' <summary>
  ''' The ServerTaskInfo of the current application.
  ''' </summary>
  Friend _TaskInformation As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
  ''' <summary>
  ''' The socket proxy used for sending and receiving requests.
  ''' </summary>
  Friend _MySocketProxy As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
  Friend _Records As String()
  ''' <summary>
  ''' Filled by GetUserSecurity with the CHGDIS district string.
  ''' </summary>
  Friend _SecuritySettings As New Dictionary(Of String, String)


  ''' <summary>
  ''' Holds a reference to the large string saver which handles retrieving utility strings from the database.
  ''' </summary>
  Friend _MyLargeStringSaver As LargeStringSaver
  ''' <summary>
  ''' Holds a reference to the Security callback object.
  ''' </summary>
  Friend WithEvents _SCB As New MySocketCallBack
  ''' <summary>
  ''' Holds a reference to the XDS callback object.
  ''' </summary>
  Friend WithEvents _XDSCB As New MyXDSCallBack
  ''' <summary>
  ''' Holds a reference to the server timer callback object.
  ''' </summary>
  Friend WithEvents _STCB As New MyServerTimerCallBack
  ''' <summary>
  ''' Holds a reference to the server status callback object.
  ''' </summary>
  Friend WithEvents _SSCB As New MyServerStatusCallBack

  'Used for pulling info from GLDSYS
  Friend _GLSocketProxy As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
  Friend WithEvents _GLSCB As New MySocketCallBack
  Friend WithEvents _GLSTCB As New MyServerTimerCallBack
  Friend WithEvents _GLSSCB As New MyServerStatusCallBack


#End Region

#Region "Global ReadOnly Variables"

  ''' <summary>
  ''' Constant for Exit Normal
  ''' </summary>
  Public Const EXIT_NORMAL As Integer = 0
  ''' <summary>
  ''' Constant for Exit Abortive
  ''' </summary>
  Public Const EXIT_ABORTIVE As Integer = -1
  ''' <summary>
  ''' Constant for Exit Abnormal
  ''' </summary>
  Public Const EXIT_ABNORMAL As Integer = -2

#End Region

#Region "Global Properties"

  ''' <summary>
  ''' Gets the flag which determines when the Background MF was received.
  ''' </summary>
  ''' <returns>The flag which determines when the Background MF was received.</returns>
  Friend ReadOnly Property BackgroundMFReceived() As Boolean
    Get
      Return _BackgroundMFReceived
    End Get
  End Property

#End Region

#Region "Global Functions and Subs"

#Region "Program Area Specific Functions and Subs"

#End Region 'Program Area specific Functions and Subs

#End Region 'Global functions and Subs

#Region "Program Subs and Functions"
  'We need this handler so that we can properly dispose of the MySocketProxy object during unexpected exceptions
  Private Sub TELTANORUnhandledExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
    Dim ex As Exception
    Dim strExceptionDetail As String
    Dim strMsg As String

    Try
      ' A non-Exception ExceptionObject makes this cast throw, and the outer Catch turns that into
      ' an immediate exit with EXIT_ABNORMAL.
      ex = CType(e.ExceptionObject, Exception)
      strExceptionDetail = TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.GetExceptionDetail(ex)
      strMsg = "An exception has occurred in the program. " & vbCrLf & vbCrLf & _
          "Would you like to let TELTANOR know about this?" & vbCrLf & vbCrLf

      'Log the error
      TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.LogException(ex, False)

      ' The exception is already logged at this point, so answering No only skips the user's
      ' description and the email.
      If MsgBox(strMsg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = vbYes Then
        Dim strUserMsg As String = ""
        strUserMsg = GetUserMsg("Please enter what you were doing which led to this exception.")
        If (Not String.IsNullOrEmpty(strUserMsg)) Then
          TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.AddProgrammerDefinedInfo("VelriLia", strUserMsg, False)
        End If

        'Email the error
        TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.EmailException(ex)

        If MsgBox("Would you like to see the exception information?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = vbYes Then
          MsgBox("Exception Information:" & vbCrLf & vbCrLf & strExceptionDetail & vbCrLf, MsgBoxStyle.Information)
        End If
      End If

      If MsgBox("Would you like to close the program? (Recommended)", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = vbYes Then
        ' Errors while closing the control center connection are ignored so that Environment.Exit
        ' still runs.
        Try
          'Dispose of the socket connection
          TELTANORSystem.TELTANORNetBase.TELTANORClass.TELTANORCloseQCC()
        Catch ex1 As Exception
        End Try
        Environment.Exit(EXIT_ABNORMAL)
      End If
    Catch exx As Exception
      ' Any failure while logging or showing the dialogs ends the process with EXIT_ABNORMAL.
      Environment.Exit(EXIT_ABNORMAL)
    End Try
  End Sub

  'Occurs when an thread exception occurs in the System.Windows.Forms.Application class.
  Private Sub TELTANORThreadExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
    Dim ex As Exception
    Dim strExceptionDetail As String
    Dim strThreadExceptionMessage As String

    Try
      ex = e.Exception
      strExceptionDetail = TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.GetExceptionDetail(ex)
      strThreadExceptionMessage = "An exception has occurred in the program. " & vbCrLf & vbCrLf & _
          "Would you like to let TELTANOR know about this?" & vbCrLf & vbCrLf

      'Log the error
      TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.LogException(ex, False)

      ' Unlike the unhandled exception handler, this one sends the email without asking the user
      ' for a description.
      If MsgBox(strThreadExceptionMessage, MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = vbYes Then
        'Email the error
        TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.EmailException(ex)

        If MsgBox("Would you like to see the exception information?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = vbYes Then
          MsgBox("Exception Information:" & vbCrLf & vbCrLf & strExceptionDetail & vbCrLf, MsgBoxStyle.Information)
        End If
      End If

      If MsgBox("Would you like to close the program? (Recommended)", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = vbYes Then
        Try
          'Dispose of the socket connection
          TELTANORSystem.TELTANORNetBase.TELTANORClass.TELTANORCloseQCC()
        Catch exSC As Exception
        End Try
        Environment.Exit(EXIT_ABNORMAL)
      End If
    Catch exx As Exception
      Environment.Exit(EXIT_ABNORMAL)
    End Try
  End Sub

  ''' <summary>
  ''' Launches the application.
  ''' </summary>
  ''' <param name="cmdArgs">Passed in command line arguments. ie: (PORT=####, MENU=####)</param>
  <STAThread()> _
  Public Sub main(ByVal cmdArgs() As String)
    'Set the function to handle all unhandled exceptions
    AddHandler System.AppDomain.CurrentDomain.UnhandledException, AddressOf TELTANORUnhandledExceptionHandler
    AddHandler System.Windows.Forms.Application.ThreadException, AddressOf TELTANORThreadExceptionHandler

    ' Arguments are joined with spaces and parsed as key pairs such as PORT=####. If parsing
    ' fails, the dictionary is left as it was. With no arguments, PORT and SID come from string
    ' resources instead, and Add throws if either key is already present.
    If cmdArgs.Length > 0 Then
      If TELTANORSystem.TELTANORNetBase.TELTANORCommandLineParser.ParseCmdLineString(Join(cmdArgs)) Then
        TELTANORGlobal.CmdLineDictionary = TELTANORCommandLineParser.GetCmdLineKeyPairs()
      End If
    Else
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.CmdLineDictionary.Add("PORT", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORStringRes("PORT"))
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.CmdLineDictionary.Add("SID", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORStringRes("SID"))
    End If

    'Register the Main Form object with TELTANORClass
    TELTANORSystem.TELTANORNetBase.TELTANORClass.RegisterMainForm(_mainForm)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterTerminator(_mainForm)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterSocketCallBack(_SCB)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterServerTimerCallBack(_STCB)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.RegisterClientServerStatusCallBack(_SSCB)

    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName = Display_Name
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.UpdateProgressIcon(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24"))

    TELTANORSystem.TELTANORNetBase.TELTANORStartup.TELTANORStartUp(False, TELTANORSystem.TELTANORNetBase.TELTANORStartup.TELTANORDisplayType.QSSDISPMAIN, -1)
    'Start the common task
    TELTANORSystem.TELTANORNetBase.TELTANORStartup.SetupQCC()
    ' The status line is added only when a form is already open.
    If System.Windows.Forms.Application.OpenForms.Count > 0 Then
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.AddStatus(1, "Setup communication to TELTANORControlCenter")
    End If

    With _TaskInformation
      .Task_App = "HRE"
      .Task_Module = gs_TASKMODULE
      .Task_Task = "GENERAL"
    End With

    'Setup the sockets
    _TELTANORStartup.SetupComms(_TaskInformation, "QPERSONNEL", gs_SECURITY_MODULE)

    With _TaskInformation
      .Task_App = "HRE"
      .Task_Module = gs_TASKMODULE
      .Task_Task = "GENERAL"
    End With
    ' ClientSocket is read only after SetupComms has run.
    _MySocketProxy = TELTANORStartup.ClientSocket
    _MySocketProxy.TaskInfo = _TaskInformation

    'Setup GLLookUp Socket
    SetupGLSocket()

    System.Windows.Forms.Application.DoEvents()
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Retrieving QuikPeek grid layouts ...", 82, True, False, 0)

    ' The QuikPeek id list has to be loaded before GetSettings is sent, since
    ' _XDSCB_DoneGettingSettings splits _theQuikPeekDicString on "|" to decide which settings to
    ' read.
    _MyLargeStringSaver = New LargeStringSaver("HRE", "VELRILIA")
    _theQuikPeekDicString = _MyLargeStringSaver.RetrieveLargeStringSetting("GENERAL", "QUICKPEEKIDS", Nothing)
    'We now get utility strings from the XDS, so DO NOT DELETE _theQuikPeekDicString or it puts a huge .net 3.5 problem when requesting it from the database

    TELTANORStartup.GetSettings(TELTANORClass.UserName, "HRE", "VELRILIA", "GENERAL", Nothing, False, False)

    System.Windows.Forms.Application.DoEvents()
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Requested XDS for Settings. Waiting for reply...", 84, True, False, 0)
    ' DoEvents keeps window messages flowing while waiting. There is no timeout, so startup stays
    ' here until _XDSCB_DoneGettingSettings sets _SettingsReceived.
    Do While _SettingsReceived = False
      System.Windows.Forms.Application.DoEvents()
    Loop

    System.Windows.Forms.Application.DoEvents()
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Settings received. Requesting UserSec from XDS ...", 90, True, False, 0)
    'Get the security for this user.
    GetUserSecurity()

    System.Windows.Forms.Application.DoEvents()
    'Request some needed masterfiles for this program
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received User Security...", 93, True, False, 0)
    LoadMasterFiles()
    System.Windows.Forms.Application.DoEvents()
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Requested XDS for Masterfiles. Waiting for reply...", 96, True, False, 0)

    ' Same wait for _MasterfilesReceived, which is set at the end of _XDSCB_DoneGettingMF after
    ' both dictionaries are stored.
    Do While _MasterfilesReceived = False
      System.Windows.Forms.Application.DoEvents()
    Loop

    'Run the second masterfiles in the background so that it is not waiting for these to show up
    ' when it is needed.
    StartBackgroundWorker()

    SetupImageLists()

    ' __GlobalSecurityFlag is "W" with global write access and "R" otherwise.
    If TELTANORGlobal.GlobalWriteAccess = True Then
      __GlobalSecurityFlag = "W"
    Else
      __GlobalSecurityFlag = "R"
    End If

    'Make sure that background masterfiles are done before showing anything.
    Do While BackgroundMFReceived = False
      System.Windows.Forms.Application.DoEvents()
    Loop

    TELTANORGlobal.CloseProgress()
    ' Blocks until the main form closes.
    System.Windows.Forms.Application.Run(_mainForm)

  End Sub

  ''' <summary>
  ''' Show the about box from the calling task.
  ''' </summary>
  Friend Sub ShowAbout()
    TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout.LaunchAbout()
  End Sub

  ''' <summary>
  ''' User Security via XDS to obtain applicable segments of the table
  ''' </summary>
  Friend Sub GetUserSecurity()
    Dim strSecuritySetting As String = Nothing
    Dim strConvertField As String = Nothing
    Dim sb As System.Text.StringBuilder
    ' Builds a 100-character district flag string stored under CHGDIS. Characters 1 to 50 come
    ' from the CHGDIS0 reply and 51 to 100 from CHGDIS1, each padded with spaces or cut to exactly
    ' 50. The user's own district is then forced to "Y"; for a UserDiNo of 7 that is index 6, the
    ' seventh character.
    strSecuritySetting = TELTANORSystem.TELTANORNetBase.TELTANORClass.ProcessRequestForUSERSEC(CHGDIS0, 1, 70).PadRight(50)
    strConvertField = Microsoft.VisualBasic.Mid$(strSecuritySetting, Start:=1, Length:=50)
    sb = New System.Text.StringBuilder(strConvertField)
    strSecuritySetting = TELTANORSystem.TELTANORNetBase.TELTANORClass.ProcessRequestForUSERSEC(CHGDIS1, 1, 70).PadRight(50)
    strConvertField = Microsoft.VisualBasic.Mid$(strSecuritySetting, Start:=1, Length:=50)
    sb.Append(strConvertField)
    Try
      ' A UserDiNo that is not numeric or falls outside 1 to 100 raises here and is ignored,
      ' leaving the string as received.
      sb(CInt(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo) - 1) = "Y"c
    Catch ex As Exception

    End Try

    ' Add throws if CHGDIS is already present, so a second call to this method would fail here.
    _SecuritySettings.Add(CHGDIS, sb.ToString)

  End Sub

  ''' <summary>
  ''' Split array of records up into 1d array of field values
  ''' WARNING!!! OVERLOADED IN Modules/General_Functions.vb
  ''' </summary>
  ''' <param name="A">Array of Records</param>
  ''' <param name="reclen">Max length of each Record</param>
  ''' <param name="IncludeEmptyRecords">True to also split empty records.</param>
  ''' <returns>String array of Fields</returns>
  Friend Function SplitRecords(ByVal A() As String, ByVal reclen As Integer, Optional ByVal IncludeEmptyRecords As Boolean = False) As String()
    Dim cnt As Integer = 0
    Dim strx As String
    Dim AA() As String = Nothing
    Dim x, y As Integer
    ' Cuts each record into reclen-character fields and flattens them into one array. A
    ' 30-character record with reclen 10 yields three 10-character fields. Returns Nothing for
    ' Nothing input, and also when no record produced a field. reclen must be greater than zero.
    If A Is Nothing Then
      Return Nothing
    Else
      For x = 0 To UBound(A, 1)
        If IncludeEmptyRecords = False And A(x) = "" Then

        Else
          y = 1
          For i = 0 To CInt(Math.Ceiling(A(x).Length() / reclen)) - 1
            cnt += 1
            ReDim Preserve AA(cnt - 1)
            strx = Mid(A(x), y, reclen)
            AA(cnt - 1) = Mid(A(x), y, reclen)
            y = y + reclen
          Next i
        End If
      Next x
      Return AA
    End If
  End Function

#End Region 'Program specific Subs and Functions

#Region "Setup ImageLists"
  ''' <summary>
  ''' Setup all the imagelists needed for this program.
  ''' </summary>
  Private Sub SetupImageLists()
    With _mainForm
      With .imgTree
        .Images.Add(TREE_SUBMENU.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCHILDMENU16"))
        .Images.Add(TREE_SUBMENU_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCHILDMENU16_D"))
        .Images.Add(TREE_LOCKED.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCLOCKED16"))
        .Images.Add(TREE_LOCKED_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCLOCKED16_D"))
        .Images.Add(TREE_NOACCESS.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCNOACCESS16"))
        .Images.Add(TREE_NOACCESS_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCNOACCESS16_D"))
        .Images.Add(TREE_REGULAR.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSJOBMENU16"))
        .Images.Add(TREE_REGULAR_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSJOBMENU16_D"))
        .Images.Add(TREE_SELECTED.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCRIGHTGREEN16"))
        .Images.Add(TREE_SELECTED_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDOCRIGHTGREEN16_D"))
        .Images.Add(TREE_EXPAND.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXPANDBRANCHES16"))
        .Images.Add(TREE_EXPAND_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXPANDBRANCHES16_D"))
        .Images.Add(TREE_COLLAPSE.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCOLLAPSEBRANCHES16"))
        .Images.Add(TREE_COLLAPSE_D.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCOLLAPSEBRANCHES16_D"))
        .Images.Add(TREE_MACRONODE.ToString, TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXECUTE16"))
      End With
      With .imgOther
        .Images.Add("SEARCH4PEOPLE", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("search"))
        .Images.Add("BYEXTREF", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPASTE24"))
        .Images.Add("BYSSN", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATERAWNOGROUP24"))
        .Images.Add("BYEXTREF", TELTANORSystem.TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoFONT24"))
      End With
    End With
  End Sub
#End Region 'Setup ImageLists

#Region "Load Masterfiles from XDS"

  ''' <summary>
  ''' Load all XDS masterfile requests needed by the whole program.
  ''' </summary>
  Private Sub LoadMasterFiles()
    ' Only these two are waited for before the window opens. The rest load later through
    ' BackgroundMasterFiles.
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.DISTRICT", " ")
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_COUNTRY_STATE", " ")
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.GetRequestedMF()
  End Sub

  ''' <summary>
  ''' Splits the stored QuikPeek id list on "|", so "A|B" gives {"A", "B"}. Nothing stays Nothing,
  ''' and the settings handler then skips all QuikPeek layouts.
  ''' </summary>
  Private Function GetArrayOfQPColumnDictionaryKeys(ByVal pDicString As String) As String()
    Dim strSTs() As String = Nothing
    If pDicString Is Nothing Then
      Return Nothing
    End If

    strSTs = Split(pDicString, "|")
    Return strSTs
  End Function

#End Region 'Load Masterfiles from XDS

#Region "Events of MyXDSCallBack Request Complete"

#Region "Event _XDSCB_DoneGettingMF"

  ''' <summary>
  ''' Handles the Done Getting Masterfile event.
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  Private Sub _XDSCB_DoneGettingMF(ByVal sender As Object) Handles _XDSCB.DoneGettingMF
    ' Equals the number of ADDMF calls in LoadMasterFiles; progress reads 50 and then 100 percent.
    Dim iXDSTotalRequest As Int32 = 2
    Dim iXDSRequestCounter As Int32 = 0
    Dim intPercent As Int32 = 0
    Dim dicKPs As New Dictionary(Of String, Object)

    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "XDS has responded. Starting to receive Masterfiles. ...", 0, True, False, 0)

    'District File

    dicKPs.Clear()

    'Set the Primary Keys that XDSProxy needs to populate the QSSNETProxyXDSPrimaryKey object that will be passed to the MySocketProxy.SendRequest method
    dicKPs.Add("KeyFieldsNET", SetListDisplay("No", 1, 2, "", "", "", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))

    'Setup the District Masterfile
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.DISTRICT", "DISTRICT1", dicKPs, "No", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _DistrictsDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.DISTRICT, _MySocketProxy.ServerDataType)
    iXDSRequestCounter += 1
    intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
        & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " Masterfiles ...", intPercent, True, False, 0)

    'Country State Table
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    dicKPs.Clear()
    ' dicKPs is emptied first so the district KeyFieldsNET entry is not carried into the
    ' country/state table.
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_COUNTRY_STATE", "COUNTRYSTATE1", dicKPs, "Code", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _CountryStateDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_COUNTRY_STATE, _MySocketProxy.ServerDataType)
    iXDSRequestCounter += 1
    intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
        & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " Masterfiles ...", intPercent, True, False, 0)

    ' Set after both dictionaries are stored, because this releases the wait loop in main.
    _MasterfilesReceived = True
    System.Windows.Forms.Application.DoEvents()

    TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Done getting Masterfiles. " & _
        "Launching application ...", 99, True, False, 0)

  End Sub

#End Region 'Event _XDSCB_DoneGettingMF

#Region "Event _XDSCB_DoneGettingSettings"

  ''' <summary>
  ''' Handles the Done Getting Settings event.
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  ''' <param name="settingsEntry">The array of settings received.</param>
  Private Sub _XDSCB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingsEntryNET) Handles _XDSCB.DoneGettingSettings
    ' The static flag keeps its value between calls, so the work below runs for the first settings
    ' reply only. Later DoneGettingSettings events return without touching the dictionaries, which
    ' are filled with Add.
    Static bStaticFlagForMFRequest As Boolean = False
    ' Four progress steps: the QuikPeek layouts, LINKNODES_1, LINKNODES_2 and the large string
    ' entry. They show as 25, 50, 75 and 100 percent.
    Dim iXDSTotalRequest As Int32 = 4
    Dim iXDSRequestCounter As Int32 = 0
    Dim intPercent As Int32 = 0

    If bStaticFlagForMFRequest = False Then
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "XDS has responded. Starting to receive settings...", 0, True, False, 0)

      iXDSRequestCounter += 1
      intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
          & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " settings ...", intPercent, True, False, 0)

      'Get the settings that are not held in the large string saver
      Dim strSTs() As String = GetArrayOfQPColumnDictionaryKeys(_theQuikPeekDicString)
      If strSTs IsNot Nothing Then
        'GET THE COLUMN ORDER FOR QUICK PEEK
        For Each strQPColName As String In strSTs
          If strQPColName IsNot Nothing Then
            Dim strColumn_Order As String = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", strQPColName, Nothing)
            ' Column order has no default, so ids without a stored order are left out of this
            ' dictionary.
            If strColumn_Order IsNot Nothing Then
              SettingsQuikPeekColumnOrderDictionary.Add(strQPColName, strColumn_Order)
            End If
          End If
        Next
      End If

      'GET THE COLUMN WIDTH FOR QUICK PEEK
      If (strSTs IsNot Nothing) Then
        For Each strQPColName As String In strSTs
          If strQPColName IsNot Nothing Then
            Dim strColumn_Width As String = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", strQPColName & "W", "-1")
            If strColumn_Width IsNot Nothing Then
              SettingsQuikPeekColumnWidthDictionary.Add(strQPColName, strColumn_Width)
            End If
          End If
        Next
      End If

      'GET THE DIMENSIONS FOR QUICK PEEK
      If (strSTs IsNot Nothing) Then
        For Each strQPColName As String In strSTs
          If strQPColName IsNot Nothing Then
            Dim strQuikPeekDimensions As String = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", strQPColName & "D", "-1|-1|628|476")
            If strQuikPeekDimensions IsNot Nothing Then
              SettingsQuikPeekDimensionsDictionary.Add(strQPColName, strQuikPeekDimensions)
            End If
          End If
        Next
      End If

      'GET THE FIRST LINKED MAPPNG
      Dim strLinkedMnemonics_1 As String = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "LINKNODES_1", Nothing)
      iXDSRequestCounter += 1
      intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
          & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " settings ...", intPercent, True, False, 0)
      If strLinkedMnemonics_1 IsNot Nothing Then
        Dim strLinkedNodeMnemonic_1() As String = Split(strLinkedMnemonics_1, "|")
        Dim strDataMnemonic_1 As String = Nothing
        ' Each name listed in LINKNODES_1 is itself a setting key, and that setting's value
        ' becomes the mapped data mnemonic. The value may be Nothing.
        For Each strLinkedNodeRelation As String In strLinkedNodeMnemonic_1
          strDataMnemonic_1 = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", strLinkedNodeRelation, Nothing)
          ' The ContainsKey check keeps the first mapping for a name, so a name listed in both
          ' LINKNODES_1 and LINKNODES_2 keeps its LINKNODES_1 value.
          If strLinkedNodeRelation IsNot Nothing AndAlso Not SettingsQuikPeekDataFormMappingDictionary.ContainsKey(strLinkedNodeRelation) Then
            Try
              SettingsQuikPeekDataFormMappingDictionary.Add(strLinkedNodeRelation, strDataMnemonic_1)
            Catch ex As Exception
              'Don't add the duplicate to the collection just keep going
            End Try
          End If
        Next
      End If

      'GET THE SECOND LINKED MAPPING
      Dim strLinkedMnemonics_2 As String = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "LINKNODES_2", Nothing)
      iXDSRequestCounter += 1
      intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
          & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " settings ...", intPercent, True, False, 0)
      If strLinkedMnemonics_2 IsNot Nothing Then
        Dim strLinkedNodeMnemonic_2() As String = Split(strLinkedMnemonics_2, "|")
        Dim strDataMnemonic_2 As String = Nothing
        For Each strLinkedNodeRelation As String In strLinkedNodeMnemonic_2
          strDataMnemonic_2 = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", strLinkedNodeRelation, Nothing)
          If strLinkedNodeRelation IsNot Nothing AndAlso Not SettingsQuikPeekDataFormMappingDictionary.ContainsKey(strLinkedNodeRelation) Then
            Try
              SettingsQuikPeekDataFormMappingDictionary.Add(strLinkedNodeRelation, strDataMnemonic_2)
            Catch ex As Exception
              'Don't add the duplicate to the collection just keep going
            End Try
          End If
        Next
      End If

      'The next MF is from the Large String Table. 
      iXDSRequestCounter += 1
      intPercent = CInt((iXDSRequestCounter / iXDSTotalRequest) * 100)
      TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ShowProgress(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, "Received " _
          & iXDSRequestCounter.ToString & " of " & iXDSTotalRequest.ToString & " settings ...", intPercent, True, False, 0)

      ' Set only after all QuikPeek and link dictionaries are filled, because this releases the
      ' wait loop in main, which then goes on to GetUserSecurity.
      _SettingsReceived = True
      bStaticFlagForMFRequest = True
    End If
  End Sub

#End Region 'Event _XDSCB_DoneGettingSettings

#End Region 'Events of MyXDSCallBack Request Complete

#Region "Events of MySCB Status of SocketProxy"

  ''' <summary>
  ''' The security socket callback notifies this sub whenever a notification from
  ''' the server is received.
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  ''' <param name="MH">The message header structure.</param>
  ''' <param name="strInfo">String information.</param>
  ''' <param name="ServerReqStatus">The status of the server.</param>
  Private Sub _SCB_NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, _
      ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus) Handles _SCB.NotifyProcessCommand
  End Sub 'END _SCB_NotifyProcessCommand

  ''' <summary>
  ''' The security socket callback notifies this sub whenever a request to the
  ''' server is complete.
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  ''' <param name="MH">The message header structure.</param>
  ''' <param name="strInfo">String information.</param>
  ''' <param name="ServerReqStatus">The status of the server.</param>
  Private Sub _SCB_NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, _
      ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus) Handles _SCB.NotifyReceiveComplete
  End Sub 'END _SCB_NotifyReceiveComplete

#End Region

#Region "'GLLookUp Socket for CSSF Sizing"

  ''' <summary>
  ''' Opens a second socket to the GLLOOKUP module, registering its own callbacks first. Lookups
  ''' there go through _GLSocketProxy and _GLSCB, not the main _MySocketProxy.
  ''' </summary>
  Private Sub SetupGLSocket()
    'Assign communications to the application for the GL socket
    TELTANORGlobal.RegisterSocketCallBack(_GLSCB)
    TELTANORGlobal.RegisterServerTimerCallBack(_GLSTCB)
    TELTANORGlobal.RegisterClientServerStatusCallBack(_GLSSCB)

    Dim strPort As String
    Dim strIP As String
    'Setup the port for the GL socket
    strPort = TELTANORClass.GetServerPortFromModuleName("QFINANCE", "GLLOOKUP", TELTANORGlobal.CmdLineDictionary("PORT"))
    strIP = TELTANORClass.GetServerIPFromModuleName("QFINANCE", "GLLOOKUP", TELTANORClass.Server)

    'GLLOOKUP DETAILS
    'The module name for FMES (QFINANCE system) is GLLOOKUP.
    'The task name for FMES (QFINANCE system) is GLD.
    'The server name for FMES is task GLD is QGLD.

    Dim strApp As String = "QGLD"
    Dim strTask As String = "GLD"
    Dim strModule As String = "GENERAL"
    Dim ti As New ServerTaskInfo(strApp, strTask, strModule)
    ' If the additional socket cannot be opened, the error is dropped and _GLSocketProxy stays
    ' Nothing. Code that uses it has to allow for Nothing.
    Try
      _GLSocketProxy = TELTANORSocketProxy.GetAdditionalSocket("GLDSOCKET", ti, strIP, strPort, _GLSCB)
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Occurs when the additional socket used to communicate with Data Access reports error information.
  ''' </summary>
  ''' <param name="sender">The calling ojbect.</param>
  ''' <param name="lngErrorNum">The error number of the processed command.</param>
  ''' <param name="strErrorInformation">The information returned from Data Access.  Contains the error description.</param>
  Private Sub _GLSCB_NotifyErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Int32, ByVal strErrorInformation As String) Handles _GLSCB.NotifyErrorInfo

  End Sub

  ''' <summary>
  ''' Implements the events NotifyProcessCommand for the Data Access Socket
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  ''' <param name="MH">MessageHeader structure containing the ClientServerDataType flag, ErrorNumber, and the command being executed on the server.</param>
  ''' <param name="strInfo">String information.</param>
  ''' <param name="ServerReqStatus">States whether the server is currently processing (Busy)</param>
  Private Sub _GLSCB_NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, _
      ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus) Handles _GLSCB.NotifyProcessCommand

  End Sub
  ''' <summary> Implements the events NotifyReceiveComplete for the AdditionalSocket used for sending and recieving data</summary>
  ''' <param name="sender">The calling object.</param>
  ''' <param name="MH">MessageHeader structure containing the ClientServerDataType flag, ErrorNumber, and the command being executed on the server.</param>
  ''' <param name="strInfo">String information.</param>
  ''' <param name="ServerReqStatus">States whether the server is currently processing (Busy)</param>
  Private Sub _GLSCB_NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, _
      ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus) Handles _GLSCB.NotifyReceiveComplete

  End Sub

  ''' <summary>
  ''' Occurs when the additional socket reports a server timeout.
  ''' </summary>
  ''' <param name="sender">The calling object.</param>
  Private Sub _GLSCB_NotifyServerTimeout(ByVal sender As Object) Handles _GLSCB.NotifyServerTimeout

  End Sub

#End Region


#Region "Background MasterFile Requests"

  Private Sub StartBackgroundWorker()
    bgrMasterFiles.WorkerReportsProgress = True
    bgrMasterFiles.WorkerSupportsCancellation = True
    bgrMasterFiles.RunWorkerAsync()
  End Sub

  Private Sub CancelBackgroundWorker()
    bgrMasterFiles.CancelAsync()
  End Sub

  Private Sub bgrMasterFiles_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgrMasterFiles.ProgressChanged
  End Sub

  Private Sub bgrMasterFiles_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgrMasterFiles.RunWorkerCompleted
  End Sub

  ''' <summary>
  ''' The _XDSBusy wait keeps two background runs from overlapping. The flag is cleared only after
  ''' DoneGettingBackgroundMF has set _BackgroundMFReceived.
  ''' </summary>
  Private Sub bgrMasterFiles_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgrMasterFiles.DoWork
    Do While _XDSBusy = True
      System.Windows.Forms.Application.DoEvents()
    Loop
    _XDSBusy = True

    ' Reset before sending, so the wait below covers this request and not an earlier one.
    _BackgroundMFReceived = False
    BackgroundMasterFiles()
    Do While _BackgroundMFReceived = False
      System.Windows.Forms.Application.DoEvents()
    Loop
    _XDSBusy = False
  End Sub

  ' GET MFs as a background task the XDSCB_DoneGettingBackgroundMF will be hit when we get the data
  Private Sub BackgroundMasterFiles()
    ' The background requests use their own callback object, so their completion is handled by
    ' DoneGettingBackgroundMF through _XDSCBBackground.DoneGettingMF.
    TELTANORGlobal.RegisterXDSCallBack(_XDSCBBackground)

    'Contains the Employee Status (Employee or Non-Employee)
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_CREDENTIAL", " ")

    'Degree Type
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_DEGREE_TYPE", " ")

    'Program Grad
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_PROGRAM_GRAD", " ")

    'Subject
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_SUBJECT", " ")

    'Skill Code
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_SKILL_CODE", " ")

    'Contract Type
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_CONTRACT_TYPE", " ")

    'Seniority Class
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("PERPAY.M_SEN_CLASS", " ")

    'DISTRICT MANAGEMENT
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("GLDSYS.DISTRICT", " ")
    'M_FIELD_MASTER
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("GLDSYS.M_FIELD_MASTER", " ")
    'CSSF_OPTION
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ADDMF("GLDSYS.CSSF_OPTION", " ")

    ' Sends all ten queued requests together. Each name queued above is read back by the SetupMF
    ' call with the same name in DoneGettingBackgroundMF.
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.GetRequestedMF()
  End Sub

  Private Sub DoneGettingBackgroundMF(ByVal sender As Object) Handles _XDSCBBackground.DoneGettingMF
    Dim dicKPs As New Dictionary(Of String, Object)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_CREDENTIAL", "CREDENT1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _CredentialsTypeDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_CREDENTIAL, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_DEGREE_TYPE", "DEGREE1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _DegreeDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_DEGREE_TYPE, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_PROGRAM_GRAD", "PROGRAD1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _ProgramGradDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_PROGRAM_GRAD, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_SUBJECT", "SUBJECT1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _SubjectDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_SUBJECT, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_SKILL_CODE", "SKILL1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _SkillDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_SKILL_CODE, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_CONTRACT_TYPE", "CONTRACT1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _ContractTypeDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_CONTRACT_TYPE, _MySocketProxy.ServerDataType)

    dicKPs.Clear()
    'Masterfile name, Key, Dictionary of Keys that will be replaced, Default Value when not found, Value of not to replace utility 2 masterfile
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("PERPAY.M_SEN_CLASS", "SENIOR1", dicKPs, "Code", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _SeniorityClassDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.PERPAY.M_SEN_CLASS, _MySocketProxy.ServerDataType)

    'DISTRICT MANAGMENT
    dicKPs.Clear()
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("GLDSYS.DISTRICT", "DIST1", dicKPs, "No", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _DistrictDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.GLDSYS.DISTRICT, _MySocketProxy.ServerDataType)
    _booDistrictFound = False
    CurrentDistRecord = Nothing
    ' The search stops at the first record whose No matches the user's district and whose YrNo
    ' matches the user's year. If none matches, _booDistrictFound stays False but
    ' CurrentDistRecord still holds the last record examined. It is Nothing only when the
    ' dictionary is empty.
    For Each thekvp As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever) In _DistrictDictionary
      Try
        CurrentDistRecord = thekvp.Value
        If CurrentDistRecord.No = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo AndAlso _
            CurrentDistRecord.YrNo = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
          _booDistrictFound = True
          Exit For
        End If
      Catch ex As Exception
        'Skip a record that cannot be read and keep going
      End Try
    Next


    ' The field table is built only while _FieldMasterDictionary is empty, so a later background
    ' run reuses the first table. This also keeps the three Columns.Add calls below from running
    ' twice on the same table.
    If _FieldMasterDictionary.Count = 0 Then
      'M_FIELD_MASTER
      dicKPs.Clear()
      TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("GLDSYS.M_FIELD_MASTER", "FIELD1", dicKPs, "FieldMnemonic", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
      _FieldMasterDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.GLDSYS.M_FIELD_MASTER, _MySocketProxy.ServerDataType)

      ' Any exception here ends the table build silently and keeps only the rows already added.
      ' When the user's district record was not found, only the blank line is listed.
      Try
        With _dtM_Field_Master
          .Clear()
          .Columns.Add("FieldMnemonic", System.Type.GetType("System.String"))
          .Columns.Add("FieldName", System.Type.GetType("System.String"))
          .Columns.Add("Description", System.Type.GetType("System.String"))
          ' add blank line at the beginning
          Dim r As DataRow = .NewRow
          r("FieldMnemonic") = ""
          r("FieldName") = ""
          r("Description") = ""
          .Rows.Add(r)
          If _FieldMasterDictionary IsNot Nothing Then
            Dim fmrec As New TELTANORSystem.Databases.GLDSYS.M_FIELD_MASTER
            ' Slots 0 to 15 of the district's AcFieldId are checked in order, so rows appear in
            ' slot order. Blank slots are skipped, and each slot adds at most one row, taken from
            ' the first field master whose trimmed FieldId matches. For example, FieldMnemonic
            ' "FD" and FieldName "Fund" give the Description "FD - Fund".
            For i As Integer = 0 To 15
              If _booDistrictFound AndAlso CurrentDistRecord.AcFieldId(i).Trim() <> "" Then
                For Each kvpFM As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever) In _FieldMasterDictionary
                  fmrec = kvpFM.Value
                  If CurrentDistRecord.AcFieldId(i).Trim = fmrec.FieldId.Trim Then
                    r = .NewRow
                    r("FieldMnemonic") = fmrec.FieldMnemonic
                    r("FieldName") = fmrec.FieldName
                    r("Description") = fmrec.FieldMnemonic & " - " & fmrec.FieldName
                    .Rows.Add(r)
                    Exit For
                  End If
                Next
              End If
            Next
          End If
        End With
      Catch ex As Exception
      End Try

    End If

    'CSSF_OPTION
    dicKPs.Clear()
    TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SetupMF("GLDSYS.CSSF_OPTION", "CSSF1", dicKPs, "CssfDiNo", "No", "YES", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
    _CSSFDictionary = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dicKPs, New TELTANORSystem.Databases.GLDSYS.CSSF_OPTION, _MySocketProxy.ServerDataType)

    ' Set last, after every dictionary and the field table are filled, because
    ' bgrMasterFiles_DoWork waits on this flag and BackgroundMFReceived exposes it as the sign
    ' that the background data is complete.
    _BackgroundMFReceived = True
  End Sub
#End Region ' Background Masterfile Requests

End Module 'EntryPoint
