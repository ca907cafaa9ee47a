' Declares the controls and the working state of a Windows Forms master-file editor form that
' implements _IComplicatedMasterFile, as a designer-generated partial class. The amount inputs are
' money text boxes grouped by a numeric suffix from 10 to 16, each holding NotOver, Over and
' TaxBase amounts where present. Alongside them sit a PERPAY TXFIT00 record, a CMasterfile
' reference and the form's DATA_FORM_MODE. Boolean flags track permissions, dirty state, closing
' and whether a save succeeded.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TeltanorLabel49 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel48 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel47 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel46 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel45 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel33 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel44 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel32 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel43 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel59 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel41 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel42 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel40 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel39 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel38 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel37 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel36 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel35 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel34 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel20 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Suffixes 12 to 16 each have TaxBase, NotOver and Over boxes, so code that walks the suffixes
    ''' must handle the lower ones, where some of the three are absent.
    ''' </summary>
    Friend WithEvents qmb20WCTaxBase16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver16 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver15 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver14 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver13 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCTaxBase12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCNotOver12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver12 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    ''' <summary>
    ''' Suffix 11 has NotOver and Over boxes but no TaxBase box.
    ''' </summary>
    Friend WithEvents qmb20WCNotOver11 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmb20WCOver11 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    ''' <summary>
    ''' Suffix 10 has only a NotOver box, with no Over or TaxBase box.
    ''' </summary>
    Friend WithEvents qmb20WCNotOver10 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel293 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel294 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel58 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel130 As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' A single money box outside the numbered groups, so any per-suffix handling leaves it out.
    ''' </summary>
    Friend WithEvents qmbTxfit00NraWageAdj2020 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    ''' <summary>
    ''' These two are plain WinForms labels, not TELTANORLabel controls, so they lack whatever that
    ''' control type adds.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private _txfit00 As TELTANORSystem.Databases.PERPAY.TXFIT00
    ''' <summary>
    ''' Dim at class level makes this Private, and with no initializer it holds Date.MinValue
    ''' (1/1/0001), the default for Date.
    ''' </summary>
    Dim zerodate As Date

    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Starts at the enumeration's zero value until it is assigned.
    ''' </summary>
    Private _Mode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE

    ''' <summary>
    ''' Integer with no initializer, so it starts at 0.
    ''' </summary>
    Private _InitialRow As Integer
    ''' <summary>
    ''' Like every Boolean field in this class, these flags start False because none has an
    ''' initializer.
    ''' </summary>
    Private _CalledGetRecord As Boolean
    Private _MySetup As Boolean
    Private _ModeAddNoPreload As Boolean
    Private _Dirty As Boolean
    Private _MyTitle As String
    ''' <summary>
    ''' One statement declares two Private String fields, and both start as Nothing.
    ''' </summary>
    Private Header, DistStr As String
    Private _MyDefaultTitle As String
    Private _FormIsClosing As Boolean
    Private _IgnoreQddSiblingsChange As Boolean
    Private _SaveSuceeded As Boolean
    ''' <summary>
    ''' The three permission flags also begin False, so each grants nothing until some code sets it.
    ''' </summary>
    Private _CanChange As Boolean
    Private _CanAdd As Boolean
    Private _CanDelete As Boolean
    Private _AddedOnLoad As Boolean
    Private _GettingTT01Tables As Boolean
    Private _PopulateCfromA As Boolean
    ''' <summary>
    ''' Starts at 0.0, the Double default.
    ''' </summary>
    Private dblamt As Double
    ''' <summary>
    ''' The only field with an initializer. The integer literal widens to the Double 999999.0 when
    ''' the form is constructed, while every other value field keeps its type default.
    ''' </summary>
    Private dblamtedit As Double = 999999 ' the last bracket of a table ends here ("must be: 999,999")
End Class
