' Declares six form fields on frmMain with WithEvents, so that Handles clauses elsewhere in the
' class can receive these forms' events.
#Region "   Imports"

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "   Toolstrip Controls"

#End Region

    ''' <summary>
    ''' Each field stays Nothing until a form is assigned, and assigning one through WithEvents
    ''' attaches any matching Handles methods.
    ''' </summary>
    Private WithEvents frmDeleteNewSalarySchedule As frmDeleteSSN
    Private WithEvents frmDeleteOriginalSalarySchedule As frmDeleteSS
    Private WithEvents frmDeleteFederalTaxTable As frmDeleteTT01
    Private WithEvents frmDeleteArizonaTaxTable As frmDeleteTT02
    Private WithEvents frmDeleteFicaTable As frmDeleteTT03
    Private WithEvents frmDeleteArizonaRetirementTable As frmDeleteTT04
End Class
