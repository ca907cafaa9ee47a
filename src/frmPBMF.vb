' Declares a Windows Forms form class, marked designer-generated and partial, that implements
' _IComplicatedMasterFile. It holds combo box controls declared WithEvents, private per-instance
' state, and two Shared fields that all instances of the form have in common.
#Region "Imports Statements"

Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Forms
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANORStringConstants
Imports TELTANORSystem.GUI.Menus
Imports TELTANORSystem.TELTANORStringUtils


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPBMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Component designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these combo boxes through Handles clauses, and Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents qcmbBC7 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC9 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC19 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC17 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC15 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC13 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC11 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC20 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC18 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC16 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC14 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC12 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC10 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC8 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbBC2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qcmbDefaultBonus As TELTANORSystem.GUI.Controls.TELTANORComboBox

#Region "Class Data"

    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' A Boolean field starts as False, so a new form counts as not dirty until code sets it.
    ''' </summary>
    Private _Dirty As Boolean
    ''' <summary>
    ''' Shared, so a single flag is seen by every instance of this form rather than one flag per
    ''' form.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Shared like _IsProcessing, so all instances use the same proxy once it is assigned; before
    ''' that it is Nothing.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
    Private _InitialRow As Integer
    ''' <summary>
    ''' Created with New during construction, so it is not Nothing when the form starts.
    ''' </summary>
    Private _BonusCode As New M_PC_BONUS_CODE
    ''' <summary>
    ''' A two-dimensional array that stays Nothing until it is dimensioned or assigned.
    ''' </summary>
    Private CalMatrix(,) As String
    Private msmfMasterFile As SimpleMasterFileData
    Private _Siblings As DataTable
#End Region

End Class
