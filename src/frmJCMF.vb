' Declares the controls and form-level state of a Windows Forms data-entry form that implements
' _IComplicatedMasterFile; this part of the partial class holds only fields and no logic. The
' controls include code, name and abbreviation text boxes, a siblings combo box, two EEO text
' boxes, a job category combo box and a tab control. It also declares three education-program
' combo boxes, three degree combo boxes and three education check boxes, plus three credential
' combo boxes with three credential check boxes. Instance fields track the form's mode, dirty
' flag, title and an initial row number. Two Shared fields hold state common to every open
' instance of the form.
Imports System.ComponentModel
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.DataAccess.DACDataAdapter
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Help
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.Controller_Based

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJCMF
    Inherits System.Windows.Forms.Form

    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so Handles clauses elsewhere in the class bind to
    ''' whatever object the field currently holds. Assigning a new control to one of these fields
    ''' moves the handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents TeltanorLabel41 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAbbr As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCode As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cboSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtEEO1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtEEO2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cmbJobCat As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The three TabPage fields above are declared separately from this control, so adding a page
    ''' needs both a field and an entry in the designer's initialization code.
    ''' </summary>
    Friend WithEvents qtbCntrlPaySub1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbEduProgram3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbEduProgram2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbEduProgram1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbEduDegree3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbEduDegree2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbEduDegree1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qchkEduRequired2 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qchkEduRequired3 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qchkEduRequired1 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qgrpBoxOption As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbCodeCred3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbCodeCred2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbCodeCred1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qchkCredRequired2 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qchkCredRequired3 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qchkCredRequired1 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbCodeSkill3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel24 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel25 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel26 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel20 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel30 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel31 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel32 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel21 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel22 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtYears1 As TELTANORSystem.GUI.Controls.TELTANORTextBox

#Region "Form Level Variables"
    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until it is assigned; any code that uses
    ''' it first must run after that assignment.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' DATA_FORM_MODE is an enumeration, so before any assignment this field holds whichever member
    ''' has the value zero.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' A new form instance starts with this flag False, because Boolean fields default to False.
    ''' </summary>
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' Because this flag is Shared, there is one value for the whole class rather than one per
    ''' form. Setting it in one open instance is seen by every other instance, including instances
    ''' created later.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    ''' <summary>
    ''' As a Shared field, this proxy is a single object used by all instances. Its lifetime is not
    ''' tied to any one form, so closing a form does not clear it.
    ''' </summary>
    Private Shared _SearchSocket As TELTANORSocketProxy
    'Form level variable to test whether the form is in the loading
    'process.
    Private _InitialRow As Integer
    ''' <summary>
    ''' The array is declared with two dimensions but no bounds, so it is Nothing until it is sized
    ''' with ReDim or assigned. Indexing it before then raises a NullReferenceException.
    ''' </summary>
    Private CalMatrix(,) As String
    ''' <summary>
    ''' Like the other object fields here, this one starts as Nothing and needs a guard or an
    ''' earlier assignment before its members are read.
    ''' </summary>
    Private msmfMasterFile As SimpleMasterFileData

    ''' <summary>
    ''' This DataTable starts as Nothing until it is assigned, so code reading its rows must run
    ''' after that assignment.
    ''' </summary>
    Private _Siblings As DataTable

#End Region

End Class
