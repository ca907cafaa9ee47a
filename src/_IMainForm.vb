Option Strict Off
Option Explicit On
Imports TELTANORSystem.TELTANORNetBase
''' <summary>
''' The main form as a complex master-file form sees it: the grid navigation (GoToFirstRow ...
''' GoToLastRow, OnFirstRow, OnLastRow) that frmMain implements as ITerminator.
''' </summary>
Friend Interface _IMainForm
  Inherits ITerminator
End Interface
