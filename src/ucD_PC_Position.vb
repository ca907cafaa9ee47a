' Shows a supervisor position number with the name and abbreviation that go with it, checked
' against a list of positions for the current district and year. The host answers the control's
' ByRef events to supply that district and year and the form mode, and learns of accepted numbers
' through PositionChanged. Typed text, the PositionNumber setter, Enter and lookup-dialog picks
' all run through ValidateSupPosition, which pads the number to six digits and calls
' PopulateSupPositionFields to search the list and fill the name fields.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class ucD_PC_Position
    ''' <summary>
    ''' Holds the code, name and abbreviation of the last matched position, trimmed of the list's
    ''' padding.
    ''' </summary>
    Private Class PosShort
        Public Property Code As Integer
        Public Property Name As String
        Public Property NameAbbr As String
    End Class
#Region "public Events"
    Public Event PositionChanged(PositionCode As Integer)
    ''' <summary>
    ''' The host fills both ByRef strings, and the control reads them right after raising the event.
    ''' </summary>
    Public Event WhatIsTheCurrentDistrictAndYear(ByRef DiNo As String, ByRef YrNo As String)
    Public Event WhatsMyMode(ByRef myMode As DATA_FORM_MODE)
#End Region
    Private WithEvents _selectform As frmMasterFileSelect
    Private _PosShort As PosShort
#Region "Web properties EditMode, AllowLookup and AllowReadonlyBrowsing"
    Private _Editable As Boolean = True
    <Browsable(True),
    DefaultValue(True),
    Category("Custom")>
    Public Property Editable As Boolean
        Get
            Return _Editable
        End Get
        Set
            _Editable = Value
            txtSupPosition.Editable = _Editable
            ' The button stays usable when either flag is set, so with Editable False and
            ' AllowReadonlyBrowsing True the dialog still opens, but _selectform_ReturnData then
            ' ignores the pick.
            Button1.Enabled = _Editable Or _AllowReadonlyBrowsing
        End Set
    End Property
    Private _AllowLookup As Boolean = True
    <Browsable(True),
    DefaultValue(True),
    Category("Custom")>
    Public Property AllowLookup As Boolean
        Get
            Return _AllowLookup
        End Get
        Set
            _AllowLookup = Value
            Button1.Visible = _AllowLookup
        End Set
    End Property
    Private _AllowReadonlyBrowsing As Boolean = True
    <Browsable(True),
    DefaultValue(True),
    Category("Custom")>
    Public Property AllowReadonlyBrowsing As Boolean
        Get
            Return _AllowReadonlyBrowsing
        End Get
        Set
            _AllowReadonlyBrowsing = Value
            Button1.Enabled = _Editable Or _AllowReadonlyBrowsing
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Get returns the padded form, so setting "42" reads back as "000042", while a non-numeric or
    ''' zero value clears the control.
    ''' </summary>
    Public Property PositionNumber() As String
        Get
            Return txtSupPosition.Text.Trim
        End Get
        Set(ByVal Value As String)
            ValidateSupPosition(Value)
        End Set
    End Property
    Public ReadOnly Property PositionName() As String
        Get
            Return txtSupPositionName.Text.Trim
        End Get
    End Property
    Public ReadOnly Property PositionAbbr() As String
        Get
            Return txtSupPositionAbbr.Text.Trim
        End Get
    End Property
    Private Sub ValidateSupPosition(ByVal suppos As String)
        ' Empty and non-numeric input both clear every field without raising PositionChanged.
        If Not IsNumeric(suppos) Then
            txtSupPosition.Clear()
            txtSupPositionName.Clear()
            txtSupPositionAbbr.Clear()
            qlSupPosNotFound.Text = ""
            Exit Sub
        End If
        Dim supposnumber As Integer
        Integer.TryParse(suppos, supposnumber)
        ' A numeric zero such as "000" is treated as no position and cleared too.
        If supposnumber = 0 Then
            txtSupPosition.Clear()
            txtSupPositionName.Clear()
            txtSupPositionAbbr.Clear()
            qlSupPosNotFound.Text = ""
            Exit Sub
        End If
        ' Setting Text fires txtSupPosition_TextChanged, which blanks name and abbreviation, so
        ' the populate call must follow it to refill them.
        txtSupPosition.Text = suppos.PadLeft(6, "0"c)
        PopulateSupPositionFields()
        ' An empty abbreviation here means the lookup found nothing, so the text is selected for
        ' retyping.
        If txtSupPositionAbbr.Text = "" Then
            txtSupPosition.SelectAll()
        End If
    End Sub
    Private Sub PopulateSupPositionFields()
        ' Parses the padded text again because this is also reached from Validated, where the text
        ' was typed by the user.
        Dim fixedpos As String = GetFixedLengthString(Trim(txtSupPosition.Text), 6, "0"c, False)
        Dim suppos As Integer
        Integer.TryParse(fixedpos, suppos)
        If suppos = 0 Then
            txtSupPositionName.Clear()
            txtSupPositionAbbr.Clear()
            qlSupPosNotFound.Text = ""
        Else
            'is the array of positions defined?
            'if we don't have any positions, or they are for the wrong district
            'then repopulate the array
            Dim mydi As String = ""
            Dim myyr As String = ""
            RaiseEvent WhatIsTheCurrentDistrictAndYear(mydi, myyr)
            ' The list is loaded again when it is empty or its first entry's district or two-part
            ' year differs from what the host reports, so a change of district or year forces a
            ' new load before the search.
            If _Positions Is Nothing OrElse
                _Positions.Length = 0 OrElse
                _Positions(0).Dist <> CInt(mydi) OrElse
                CInt(getFullYear(_Positions(0).Year.ToString)) <> CInt(myyr) Then
                GetPositionRecordsNew(_MySocketProxy, mydi, myyr, "")
            End If

            'see if we can find it in the array
            _PosShort = Nothing
            ' Linear search on Code, stopping at the first match.
            For i As Integer = 0 To _Positions.Length - 1
                If suppos = _Positions(i).Code Then
                    _PosShort = New PosShort
                    _PosShort.Code = suppos
                    _PosShort.Name = Trim(_Positions(i).Name)
                    _PosShort.NameAbbr = Trim(_Positions(i).NameAbbr)
                    Exit For
                End If
            Next

            ' _PosShort is cleared before the loop, so it holds a match only when the current
            ' number was found in the loaded list.
            If _PosShort Is Nothing OrElse _PosShort.Code <> suppos Then
                txtSupPositionName.Clear()
                txtSupPositionAbbr.Clear()
                qlSupPosNotFound.Text = fixedpos + " - not found"
                Exit Sub
            Else
                txtSupPositionName.Text = _PosShort.Name
                txtSupPositionAbbr.Text = _PosShort.NameAbbr
                qlSupPosNotFound.Text = ""
            End If
        End If
        ' Reached only for zero or a found position, so a not-found number never raises
        ' PositionChanged; zero reports PositionCode 0.
        RaiseEvent PositionChanged(suppos)
    End Sub
    Private Sub _selectform_ReturnData(s() As String) Handles _selectform.ReturnData
        ' Only the first returned value is used, and only when the control is editable and that
        ' value is not blank.
        If Editable _
        AndAlso s IsNot Nothing _
        AndAlso Not BlankStringValue(s(0)) Then
            txtSupPosition.Text = s(0)
            ValidateSupPosition(s(0))
        End If
    End Sub
    Private Sub _selectform_SetupData(ByRef s() As String, ByRef itemCount As Integer) Handles _selectform.SetupData
        ' Hands the dialog the current text as a one-element array, so itemCount is always 1.
        ReDim s(0)
        s(0) = txtSupPosition.Text
        itemCount = s.Length
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim mydi As String = ""
        Dim myyr As String = ""
        RaiseEvent WhatIsTheCurrentDistrictAndYear(mydi, myyr)
        _selectform = New frmMasterFileSelect("useevents", "D_PC_Position", True, mydi, myyr, Editable, False)
        _selectform.ShowDialog()
        ' Setting the WithEvents field to Nothing after disposal detaches its handlers until the
        ' next click.
        _selectform.Dispose()
        _selectform = Nothing
    End Sub
    Private Sub ucD_PC_Position_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button1.Text = ""
        Button1.Image = GetTELTANORIcon("icoPROPS16").ToBitmap
        txtSupPosition.Text = ""
        ' An empty string fails IsNumeric, so this clears every field and the not-found label at
        ' startup.
        ValidateSupPosition("")
    End Sub
    Private Sub txtSupPosition_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSupPosition.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ValidateSupPosition(txtSupPosition.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any edit, whether typed or set in code, blanks the name fields until the number is looked up
    ''' again.
    ''' </summary>
    Private Sub txtSupPosition_TextChanged(sender As Object, e As EventArgs) Handles txtSupPosition.TextChanged
        txtSupPositionName.Clear()
        txtSupPositionAbbr.Clear()
    End Sub

    Private Sub txtSupPosition_Validated(sender As Object, e As EventArgs) Handles txtSupPosition.Validated
        PopulateSupPositionFields()
    End Sub

    ''' <summary>
    ''' Only pads here, and Validated then runs the lookup; non-numeric text is wiped so the lookup
    ''' sees zero and just clears.
    ''' </summary>
    Private Sub txtSupPosition_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSupPosition.Validating
        If Not IsNumeric(txtSupPosition.Text) Then
            txtSupPositionName.Clear()
            txtSupPosition.Clear()
            txtSupPositionAbbr.Clear()
            qlSupPosNotFound.Text = ""
            Exit Sub
        End If
        txtSupPosition.Text = txtSupPosition.Text.PadLeft(6, "0"c)
    End Sub
    ''' <summary>
    ''' Passes the dialog's mode question on to the host, which fills the ByRef value.
    ''' </summary>
    Private Sub _selectform_WhatsMyMode(ByRef myMode As DATA_FORM_MODE) Handles _selectform.WhatsMyMode
        RaiseEvent WhatsMyMode(myMode)
    End Sub

End Class
