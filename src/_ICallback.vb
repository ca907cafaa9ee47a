' Friend contract for receiving a server message; the ByRef string lets implementers alter it.
Option Strict Off
Option Explicit On

Friend Interface _ICallback
  Sub MessageFromServer(ByRef msg As String)
End Interface
