Option Explicit On

Module APILib

    '$DESCRIPTION 'API library of common routines
    ' This library should contain only general low-level
    ' routines. Common, universal, vb.net variables are also
    ' acceptable here.

    ' - [FUNCTIONS][OBJECTS]

    Public Const API_NULL As Int32 = 0

    ' START: TELTANOR-specific messages
    Private Const TELTANORSock_Success As Int32 = 0
    ' END:   TELTANOR-specific messages

    Private Const IGNORE As Int32 = 0


    '// Sub-library code43: FormatMessage function flags
    Private Const FMT_MSG_FROM_SYSTEM As Int16 = &H1000S
    Private Const FMT_MSG_BUF_SIZE As Int16 = 512S
    Private Const ERR_CODE_OFFSET_API As Int16 = &H6A00S

#Region "Windows API Wrappers"
    Private Declare Function GetLastError Lib "kernel32" () As Int32

    ''' <summary>
    ''' The ANSI entry point writes into the String buffer passed ByVal. It returns the number of
    ''' characters stored, not counting the terminating null, or 0 on failure.
    ''' </summary>
    Private Declare Function FormatMessage Lib "kernel32" Alias "FormatMessageA" _
     (ByVal dwFlags As Int32, _
       ByRef lpSource As Int32, _
       ByVal dwMessageId As Int32, _
       ByVal dwLanguageId As Int32, _
       ByVal lpBuffer As String, _
       ByVal nSize As Int32, _
       ByRef Arguments As Int32 _
     ) As Int32

    Private Declare Sub SetLastError Lib "kernel32" (ByVal dwErrCode As Int32)
#End Region

    '$TAGS --should be prefortified to [BrainTags]--


    '$BEGIN_DECLARATIONS [Common_Var]
    Public ReadOnly Property ErrorDesc(ByVal ErrCode As Int32) As String

        Get

            Dim iRtn As Int32

            ' The buffer is pre-sized to 512 null characters because the API writes into it and
            ' never grows it. Len(sBuf) passes that same 512 as nSize.
            Dim sBuf As String = New String(vbNullChar, FMT_MSG_BUF_SIZE)

            ' Language id 0 lets the system pick the message language.
            iRtn = FormatMessage(FMT_MSG_FROM_SYSTEM Or &H200, API_NULL, ErrCode, API_NULL, sBuf, Len(sBuf), API_NULL)
            If iRtn > API_NULL Then
                ' Keeps only the characters written, dropping the null padding.
                ErrorDesc = Left(sBuf, iRtn)
            Else
                ' API did not provide an error description, we'll try our own

                sBuf = New String(vbNullChar, FMT_MSG_BUF_SIZE)

                ' The first lookup failed, so this formats the error from that failed
                ' FormatMessage call, not ErrCode. The text then describes why the lookup failed.
                iRtn = FormatMessage(FMT_MSG_FROM_SYSTEM Or &H200, API_NULL, System.Runtime.InteropServices.Marshal.GetLastWin32Error(), API_NULL, sBuf, Len(sBuf), IGNORE)


                If iRtn > API_NULL Then
                    'Successfully grabbed the system error description.
                    ErrorDesc = "Error retrieving system error description: " & Left(sBuf, iRtn)
                Else
                    ' No suitable description could be found for this error condition
                    ErrorDesc = "Unable to retrieve system error description for error code [" & ErrCode & "]"
                End If
            End If
        End Get
    End Property


    Public ReadOnly Property HasLastError() As Boolean
        Get
            ' The thread's last-error value can be overwritten by any later API call, so this must
            ' be read right after the call being checked.
            HasLastError = Not (LastError = 0)
        End Get
    End Property

    Public Property LastError() As Int32
        ' Gives you read-only access to LastDllError value as set by the Windows API
        ' or write access where you simulate last error codes in your DLL or to
        ' clear any error condition by setting LastError = 0
        Get
            LastError = System.Runtime.InteropServices.Marshal.GetLastWin32Error()
        End Get
        Set(ByVal Value As Int32)
            ' Setting 0 clears the condition, the same as ClearLastError.
            SetLastError(Value)
        End Set
    End Property

    Public ReadOnly Property LastErrorDesc() As String
        Get
            LastErrorDesc = ErrorDesc(LastError)
        End Get
    End Property

    Public Sub ClearLastError()
        SetLastError(0)
    End Sub

    ''' <summary>
    ''' Raises only when the thread's last-error value is non-zero. HasLastError, LastError and
    ''' LastErrorDesc each read the last error again, so call this straight after the API call.
    ''' Because APICall is ByRef, a caller's variable holding "" is changed to "API".
    ''' </summary>
    Public Sub RaiseLastError( _
     ByRef source As String, _
     Optional ByRef APICall As String = "")
        ' Each time you make a Windows API call from VB use this routine
        ' to immediately check and report on any error conditions:
        ' 
        '    If Not cSomeClass.OpenFile( ... ) Then RaiseLastError "cSomeClass.OpenFile"
        '    If Not LocalAlloc( ... ) Then RaiseLastError "LocalAlloc", "LocalAlloc"
        '    If Not LocalFree( ... ) Then RaiseLastError "LocalFree"
        '

        If (HasLastError) Then
            If APICall = "" Then APICall = "API"
            ' The error number is the Win32 code plus &H6A00, e.g. code 5 gives &H6A05 (27141).
            ' The source reads like "cSomeClass.OpenFile(API)".
            Err.Raise(ERR_CODE_OFFSET_API + LastError, _
              source & "(" & APICall & ")", _
              LastErrorDesc)
        End If
    End Sub
End Module
