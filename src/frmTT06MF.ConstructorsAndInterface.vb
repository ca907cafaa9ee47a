' Sets up the form's start-up state: both constructors prepare the status strips and icons and
' default to display mode, and the overload then applies the caller's mode.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORInstaPrint
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI
Imports TELTANORSystem
Imports TELTANORSystem.QSSDB


Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Keeps the picker's zero date separate from Date.MinValue, so there are two distinct
    ''' empty-date markers.
    ''' </summary>
    Private zerodate As DateTime = TELTANORDateTimePicker2.ZERO_DATE
    Private nulldate As DateTime = Date.MinValue


    Private Header As String = ""
    Private DistStr As String = ""

    Private _MyDefaultTitle As String = "Payroll Tax Rate Maintenance - State Tax California (TT06)"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetUpStatusStrips()
        SetupIcons()

        _Mode = ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE.DisplayMode


    End Sub


    Public Sub New(ByVal datamode As ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
        ' Chaining first means the components, status strips and icons exist before the requested
        ' mode is applied.
        Me.New()


        ' Goes through the Mode property, whereas the parameterless constructor writes the field
        ' directly.
        Mode = datamode

    End Sub

    Public Sub DisplayMessage(ByVal pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            ' Without a status strip manager the message is dropped, and any exception raised
            ' while setting it is swallowed.
            If _SSManager Is Nothing Then Return
            _SSManager.setStatusMessage(pstrMessage)
        Catch ex As Exception
            ''do nothing
        End Try
    End Sub

    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get
        Set(ByVal value As Integer)
            _InitialRow = value
        End Set
    End Property

End Class
