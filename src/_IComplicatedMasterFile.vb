' Friend contract for a master-file form: it exposes the master file, mode and initial row, and
' declares saving, setting data, verifying, removing records and loading siblings.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase
Friend Interface _IComplicatedMasterFile
  Property MasterFile As CMasterfile
  Property Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE
  Property InitialRow As Integer
  Property ModeAddNoPreload As Boolean
  Function Save() As Object
  Sub Setdata(pvarData As Object)
  Sub DisplayMessage(pstrMessage As String)
  Sub RemoveARecord(pstrCode As String)
  ''' <summary>
  ''' Returns a Boolean; the optional ByRef msg lets the implementer pass text back to the caller.
  ''' </summary>
  Function Verify(Optional ByRef msg As String = "") As Boolean
  Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False)
  Sub GetComplicatedMasterFileRecord()
End Interface
