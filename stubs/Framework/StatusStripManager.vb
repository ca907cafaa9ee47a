' Stands in for the vendor framework's status strip managers (QSSSystem.QSSNetBase.QSSStatusStripManager and
' TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager): an upper status strip on a form with message, data
' access mode, dirty flag and user panels.
Imports System.Windows.Forms
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Namespace QSSSystem.QSSNetBase

    ''' <summary>The implementation; TELTANORStatusStripManager derives from it, so either fits a field of this type.</summary>
    Public Class QSSStatusStripManager

        Private ReadOnly _strip As StatusStrip
        Private ReadOnly _message As ToolStripStatusLabel
        Private ReadOnly _mode As ToolStripStatusLabel
        Private ReadOnly _dirty As ToolStripStatusLabel
        Private ReadOnly _user As ToolStripStatusLabel
        Private ReadOnly _usersec As ToolStripStatusLabel

        Public Sub New(ByVal frm As Form)
            Me.New(frm, TELTANORStatusStripMode.Normal, DATA_FORM_MODE.NONE)
        End Sub

        Public Sub New(ByVal frm As Form, ByVal stripMode As ConstantsAndStructures.QSSEnumerations.QSSStatusStripMode, ByVal dataMode As ConstantsAndStructures.QSSEnumerations.DATA_FORM_MODE)
            Me.New(frm, CType(stripMode, TELTANORStatusStripMode), CType(CInt(dataMode), DATA_FORM_MODE))
        End Sub

        Protected Sub New(ByVal frm As Form, ByVal stripMode As TELTANORStatusStripMode, ByVal dataMode As DATA_FORM_MODE)
            _strip = New StatusStrip With {.Name = "UpperStatusStrip", .Dock = DockStyle.Bottom, .SizingGrip = False, .Visible = False}
            _message = New ToolStripStatusLabel With {.Name = "MessagePanel", .Spring = True, .TextAlign = Drawing.ContentAlignment.MiddleLeft}
            _usersec = New ToolStripStatusLabel With {.Name = "UsersecPanel", .Visible = False}
            _mode = New ToolStripStatusLabel With {.Name = "DataAccessModePanel", .BorderSides = ToolStripStatusLabelBorderSides.Left}
            _dirty = New ToolStripStatusLabel With {.Name = "DirtyPanel", .BorderSides = ToolStripStatusLabelBorderSides.Left, .AutoSize = False, .Width = 16}
            _user = New ToolStripStatusLabel With {.Name = "UserPanel", .BorderSides = ToolStripStatusLabelBorderSides.Left}
            _strip.Items.AddRange(New ToolStripItem() {_message, _usersec, _mode, _dirty, _user})
            setDataAccessMode(dataMode)
            frm.Controls.Add(_strip)
        End Sub

        Public ReadOnly Property UpperStatusStrip As StatusStrip
            Get
                Return _strip
            End Get
        End Property

        Public ReadOnly Property DataAccessModePanel As ToolStripStatusLabel
            Get
                Return _mode
            End Get
        End Property

        Public ReadOnly Property getStatusMessage As String
            Get
                Return _message.Text
            End Get
        End Property

        Public Sub setStatusMessage(ByVal message As String)
            _message.Text = message
        End Sub

        ''' <summary>Shows the mode in words, as the main window and the program's ModeString word it; no words for no mode.</summary>
        Public Sub setDataAccessMode(ByVal dataMode As DATA_FORM_MODE)
            Dim words() As String = {"", "Inspect", "Add", "Change", "Delete", "Copy"}
            _mode.Text = If(dataMode >= 0 AndAlso dataMode < words.Length, words(CInt(dataMode)), "")
        End Sub

        Public Sub setUsersecString(ByVal text As String)
            _usersec.Text = text
            _usersec.Visible = Not String.IsNullOrEmpty(text)
        End Sub

        ''' <summary>Shows the strip with its panels (the eight flags name the panels shown; all are shown).</summary>
        Public Sub SetUpStatusStrips(ByVal BUM1 As Boolean, ByVal BUM2 As Boolean, ByVal BUM3 As Boolean, ByVal BUM4 As Boolean,
                                     ByVal BN1 As Boolean, ByVal BN2 As Boolean, ByVal BN3 As Boolean, ByVal BN4 As Boolean)
            ShowStrip()
        End Sub

        ''' <summary>Shows the strip with all its panels.</summary>
        Public Sub SetUpStatusStrips()
            ShowStrip()
        End Sub

        ''' <summary>Shows the strip for a data form: the user panel and the data access mode; True once shown.</summary>
        Public Function SetUpStatusStrips(ByVal CanOpenClose As Boolean, ByVal CanSave As Boolean, ByVal CanDelete As Boolean, ByVal CanUndelete As Boolean,
                                     ByVal CanAdd As Boolean, ByVal CanChange As Boolean, ByVal CanLookup As Boolean, ByVal CanClear As Boolean,
                                     ByVal OnFirstRecord As Boolean, Optional ByVal DatabaseType As TELTANORStatusStripMode = TELTANORStatusStripMode.Normal,
                                     Optional ByVal DMode As DATA_FORM_MODE = DATA_FORM_MODE.NONE)
            setDataAccessMode(DMode)
            ShowStrip()
            Return True
        End Function

        Private Sub ShowStrip()
            Dim ti As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserName
            _user.Text = ti & " " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & "/" & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear
            _strip.Visible = True
        End Sub

    End Class

End Namespace

Namespace TELTANORSystem.TELTANORNetBase

    Public Class TELTANORStatusStripManager
        Inherits QSSSystem.QSSNetBase.QSSStatusStripManager

        Public Sub New(ByVal frm As Form, Optional ByVal stripMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStatusStripMode.Normal, Optional ByVal dataMode As DATA_FORM_MODE = DATA_FORM_MODE.NONE)
            MyBase.New(frm, stripMode, dataMode)
        End Sub

    End Class

End Namespace
