' Designer-generated partial class for a Windows Forms maintenance form that implements
' _IComplicatedMasterFile. It declares group boxes, labels and money text boxes whose names refer
' to TXCAPERS rate, survivor-benefit and maximum fields. It also declares private limits, a
' TXCAPERS instance, a CMasterfile, a status strip manager, a mode value and Boolean flags.
' Dispose releases the component container before the base form is disposed.
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.FiscalYear
Imports TELTANORSystem.ValidationRoutines
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTT08MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets event handlers bind to them through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents qlTxcapersRlRedRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersRlRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    ''' <summary>
    ''' Most qmb money boxes have a ql label with the same suffix; qmbTxcapersNewERMaxNOA and
    ''' qmbTxcapersNewEEMaxNOA have no such label.
    ''' </summary>
    Friend WithEvents qmbTxcapersRlRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersRlRedRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel18 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlNewPERSInfo As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersNewERMaxOA As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersNewEEMaxOA As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersNewSurvBen As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersNewSurvBen As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlTxcapersNewErRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersNewEeRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents qlTxcapersNewRlRedRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcapersNewRlRate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersNewRlRedRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersNewRlRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersNewErRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcapersNewEeRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbTxcapersNewERMaxNOA As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcapersNewERMaxOA As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcapersNewEEMaxNOA As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxcapersNewEEMaxOA As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl

#Region "Declarations"

    ''' <summary>
    ''' 999999.99 is the largest amount with six integer digits and two decimals.
    ''' </summary>
    Const MAX_GROSS As Double = 999999.99
    ''' <summary>
    ''' 0.999999 keeps a rate below 1 while allowing six decimal places.
    ''' </summary>
    Const MAX_RATE As Double = 0.999999

    ''' <summary>
    ''' It is never assigned here, so it holds the Date default, Date.MinValue.
    ''' </summary>
    Dim nulldate As Date
    ''' <summary>
    ''' It is Nothing until code assigns a TXCAPERS instance.
    ''' </summary>
    Dim _txcapers As TXCAPERS
    Dim _MasterFile As CMasterfile
    Dim _SSManager As TELTANORStatusStripManager
    Dim _Mode As TELTANOREnumerations.DATA_FORM_MODE 'This needs to exist in *ALL* maint programs
    Dim _InitialRow As Integer
    Dim _CalledGetRecord As Boolean
    ''' <summary>
    ''' In VB a single As clause applies to every name in the list, so all three variables are
    ''' Boolean and start as False.
    ''' </summary>
    Dim _MySetup, _ModeAddNoPreload, _Dirty As Boolean
    Dim _MyTitle As String
    Dim _FormIsClosing As Boolean
    Dim _IgnoreQddSiblingsChange As Boolean
    ''' <summary>
    ''' All four flags are Boolean and start as False because they share one As clause.
    ''' </summary>
    Dim _SaveSuceeded, _CanChange, _CanAdd, _CanDelete As Boolean
    Dim _AddedOnLoad As Boolean
    Dim _GettingTT08Tables As Boolean

#End Region

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if components.Dispose throws.
        Try
            ' components is disposed only on the explicit path, where disposing is True, and only
            ' when a container was created. A finalizer call, with disposing False, skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
