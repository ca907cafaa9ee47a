' Implements _IComplicatedMasterFile with fixed return values and no side effects, apart from
' storing a CMasterfile reference. Every property setter except MasterFile discards its input, so
' reads always give the same constants: False, -1 or the enum default. The methods do nothing:
' Verify reports False, Save returns Nothing, and ByRef arguments are left as passed.
Imports System.Windows.Forms
Imports TELTANORSystem.ConstantsAndStructures
Class IComplicatedMasterFile
    Implements _IComplicatedMasterFile

#Region "IComplicatedMasterFileBase Properties"

    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            ' Reads as -1 whatever value was assigned, since the setter stores nothing.
            Return -1
        End Get
        Set(value As Integer)

        End Set
    End Property

#End Region

#Region "IComplicatedMasterFileBase Methods"

    Public Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage

    End Sub
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord

    End Sub
    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings

    End Sub

    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord

    End Sub

    ''' <summary>
    ''' Returns False without writing to msg, so the caller's string is unchanged.
    ''' </summary>
    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Return False
    End Function

#End Region
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Return Nothing
    End Function

    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata

    End Sub

    ''' <summary>
    ''' The only stored state in the class; a value assigned through MasterFile is read back as
    ''' given.
    ''' </summary>
    Private _MasterFile As CMasterfile
    Public Property MasterFile As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(value As CMasterfile)
            _MasterFile = value
        End Set
    End Property

    Public Property Mode As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            ' Nothing converts to the enum's zero value, so Mode reads as whichever DATA_FORM_MODE
            ' member equals 0, if one does.
            Return Nothing
        End Get
        Set(value As TELTANOREnumerations.DATA_FORM_MODE)

        End Set
    End Property
End Class
