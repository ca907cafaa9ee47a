' Value type grouping a message command's fields: identifying strings, a socket proxy, a request
' buffer with its record size, and command, option and pass/fail status texts.
Option Strict Off
Option Explicit On
Namespace DataManager
'DataManager
Public Structure MESSAGE_COMMAND
#Region "Constants"

#End Region
#Region "Member variables"
  Public Application As String
  Public [Module] As String
  Public Task As String
  Public SearchSocket As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
  ''' <summary>
  ''' Typed Object, so it accepts any value, and with Option Strict Off its members bind late.
  ''' </summary>
  Public RequestBuffer As Object
  Public RecordSize As Integer
  Public MessageCommand As String
  Public MessageOption As String
  Public MessageStatusPass As String
  Public MessageStatusFail As String
#End Region
#Region "Property procedures"
#Region " Set "

#End Region
#Region " Get "

#End Region
#End Region
#Region "Method statements"

#End Region
#Region "Class statements"

#End Region
End Structure
End Namespace
