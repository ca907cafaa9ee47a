Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public Class ucD_Dist_Position

    ' --------------------------------------------------------------------------
    ' [define custom object model events]
    ' --------------------------------------------------------------------------
    Public Event PositionChanged(ByVal PositionCode As Integer)
    ''' <summary>
    ''' Both arguments are filled by the handler. Without a handler they stay empty, and the numeric
    ''' conversion in PopulateSupPositionFields then has nothing to convert.
    ''' </summary>
    Public Event WhatIsTheCurrentDistrictAndYear(ByRef DiNo As String, ByRef YrNo As String)
    ''' <summary>
    ''' This is relayed from the lookup form so the host decides the mode it browses in.
    ''' </summary>
    Public Event WhatsMyMode(ByRef myMode As TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE)
    ' --------------------------------------------------------------------------
    ' [define a private member used for storing/retrieving the data form]
    ' --------------------------------------------------------------------------
    Private WithEvents _selectform As frmMasterFileSelect
    ' --------------------------------------------------------------------------
    ' [define a private class used for holding the matched position]
    ' --------------------------------------------------------------------------
    Private Class PosShort
        Public Property Code As Integer
        Public Property Name As String
        Public Property NameAbbr As String
    End Class
    ' --------------------------------------------------------------------------
    ' [local variables used to populate lookup tables ]
    ' --------------------------------------------------------------------------
    Private _PosShort As PosShort
    Private _Editable As Boolean = True
    Private _AllowLookup As Boolean = True
    Private _AllowReadonlyBrowsing As Boolean

    ' --------------------------------------------------------------------------
    ' Description...: Determines if its supervising position [text] is editable [true/false]. 
    ' --------------------------------------------------------------------------
    <ComponentModel.Category("Custom"), _
     ComponentModel.DefaultValueAttribute(True), _
     ComponentModel.Browsable(True)> _
     Public Property Editable() As Boolean
        Get
            Return _Editable
        End Get
        Set(ByVal value As Boolean)
            _Editable = value
            ' The lookup button stays enabled when editing is off, as long as read-only browsing
            ' is allowed.
            Me.txtSupPosition.Editable = _Editable
            ' if set to false this does not mean they cannot browse
            Me.Button1.Enabled = _Editable Or _AllowReadonlyBrowsing
        End Set
    End Property
    ' --------------------------------------------------------------------------
    ' Description...: When a user needs the ability to lookup from the lookup file but
    '                 does not need to edit the database on which this control is based.
    ' --------------------------------------------------------------------------
    <ComponentModel.Category("Custom"), _
     ComponentModel.DefaultValueAttribute(True), _
     ComponentModel.Browsable(True)> _
     Public Property AllowLookup() As Boolean
        Get
            Return _AllowLookup
        End Get
        Set(ByVal value As Boolean)
            _AllowLookup = value
            ' AllowLookup only hides or shows the button; it does not change its enabled state.
            Me.Button1.Visible = _AllowLookup
        End Set
    End Property
    ' --------------------------------------------------------------------------
    ' Description...: If control is to be readonly then allow its button to be 
    '                 enabled so user can browse. 
    ' --------------------------------------------------------------------------
    <ComponentModel.Category("Custom"), _
     ComponentModel.DefaultValueAttribute(False), _
     ComponentModel.Browsable(True)> _
     Public Property AllowReadonlyBrowsing() As Boolean
        Get
            Return _AllowReadonlyBrowsing
        End Get
        Set(ByVal value As Boolean)
            _AllowReadonlyBrowsing = value
            ' This uses the same rule as the Editable setter, so the order in which the two
            ' properties are set does not matter.
            Me.Button1.Enabled = _Editable Or _AllowReadonlyBrowsing
        End Set
    End Property

    ' --------------------------------------------------------------------------
    ' Description...: Return the text from the TextBoxes that are on the user control
    '                 so the user of this control has access to them directly. 
    ' --------------------------------------------------------------------------
    Public Property PositionNumber() As String
        Get
            ' After validation this holds the six-digit zero-padded form, for example "000042" for
            ' 42.
            Return Me.txtSupPosition.Text.Trim
        End Get
        Set(ByVal value As String)
            ' Assigning here goes through validation. Empty, zero or non-numeric text clears every
            ' field and raises no PositionChanged event.
            ValidateSupPosition(value)
        End Set
    End Property
    Public ReadOnly Property PositionName() As String
        Get
            Return Me.txtSupPositionName.Text.Trim
        End Get
    End Property
    Public ReadOnly Property PositionAbbr() As String
        Get
            Return Me.txtSupPositionAbbr.Text.Trim
        End Get
    End Property
    ' --------------------------------------------------------------------------
    ' Description...: Does the actual work of validating a position.
    ' --------------------------------------------------------------------------
    Private Sub ValidateSupPosition(ByVal suppos As String)
        ' -----------------------------------------------------------------------
        ' test if suppos is numeric
        ' -----------------------------------------------------------------------
        If Not IsNumeric(suppos) Then
            ' not numeric so this is not valid
            Me.txtSupPosition.Clear()
            Me.txtSupPositionName.Clear()
            Me.txtSupPositionAbbr.Clear()
            Me.qlSupPosNotFound.Text = ""
            Exit Sub
        End If
        ' -----------------------------------------------------------------------
        ' test if suppos is non zero
        ' -----------------------------------------------------------------------
        Dim ChkSupPosN As Integer = 0
        ' IsNumeric also accepts text such as "1.5" or a number beyond the Integer range. TryParse
        ' turns those into 0, so they are cleared like a zero entry.
        Integer.TryParse(suppos, ChkSupPosN)
        If ChkSupPosN = 0 Then
            ' zero so this is not valid
            Me.txtSupPosition.Clear()
            Me.txtSupPositionName.Clear()
            Me.txtSupPositionAbbr.Clear()
            Me.qlSupPosNotFound.Text = ""
            Exit Sub
        End If

        ' -----------------------------------------------------------------------
        ' pad the literal passed with zeros and move to the user control textbox
        ' -----------------------------------------------------------------------
        Me.txtSupPosition.Text = suppos.PadLeft(6, "0"c)
        ' -----------------------------------------------------------------------
        ' call the populate routine to fill in the name and abbr textboxes
        ' -----------------------------------------------------------------------
        PopulateSupPositionFields()
        ' -----------------------------------------------------------------------
        ' if the position was not found then select the supervising position text
        ' -----------------------------------------------------------------------
        If Me.txtSupPositionAbbr.Text = "" Then
            ' An empty abbreviation is read as not found, so the number stays selected for
            ' retyping. A matched position with a blank abbreviation is selected as well.
            Me.txtSupPosition.SelectAll()
        End If
    End Sub
    ' --------------------------------------------------------------------------
    ' Description...: Used to populate the supervising position combination of
    '                 textboxes and label. 
    ' --------------------------------------------------------------------------
    Private Sub PopulateSupPositionFields()
        ' -----------------------------------------------------------------------
        ' pad the position value with zeroes
        ' -----------------------------------------------------------------------
        Dim ckGivenPos As String = GetFixedLengthString(Trim(Me.txtSupPosition.Text), 6, "0"c, False)
        Dim ckGivenPosN As Integer = 0
        ' TryParse leaves 0 on failure, so text that does not parse as an Integer takes the zero
        ' branch below.
        Integer.TryParse(ckGivenPos, ckGivenPosN)
        ' -----------------------------------------------------------------------
        ' test if the position is zero then clear textboxes and labels
        ' -----------------------------------------------------------------------
        If ckGivenPosN = 0 Then
            ' This branch still reaches the PositionChanged call at the end, so the host is told 0
            ' when the field is emptied.
            Me.txtSupPositionName.Clear()
            Me.txtSupPositionAbbr.Clear()
            Me.qlSupPosNotFound.Text = ""
        Else
            ' -----------------------------------------------------------------------
            ' raise the event to see what the district and year are
            ' -----------------------------------------------------------------------
            Dim DiNo As String = ""
            Dim YrNo As String = ""
            ' Handlers fill DiNo and YrNo by reference. The test below converts both with CType,
            ' so both must hold numeric text. The loaded list is reused only while its first
            ' record's district and full year match these values.
            RaiseEvent WhatIsTheCurrentDistrictAndYear(DiNo, YrNo)
            ' -----------------------------------------------------------------------
            ' check if the positions collection has been populated [first time thru]
            ' or if the current collection is for a different district/year
            ' -----------------------------------------------------------------------
            If _PositionsOriginal Is Nothing OrElse _
                _PositionsOriginal.Length = 0 OrElse _
                _PositionsOriginal(0).Dist <> CType(DiNo, Integer) OrElse _
                CType(getFullYear(_PositionsOriginal(0).Year.ToString), Integer) <> CType(YrNo, Integer) Then
                ' -----------------------------------------------------------------------
                ' the district/year has changed so reload collection
                ' -----------------------------------------------------------------------
                GlobalServerCalls.GetPositionRecordsOriginal(EntryPoint._MySocketProxy, DiNo, YrNo, "")
            End If
            ' -----------------------------------------------------------------------
            ' lets loop thru the collection looking for a match on our PositionID
            ' -----------------------------------------------------------------------
            _PosShort = Nothing
            Dim i As Integer
            ' The loop stops at the first record whose Code equals the number, so a duplicate code
            ' resolves to the earliest record in the list.
            For i = 0 To _PositionsOriginal.Length - 1
                If ckGivenPosN = _PositionsOriginal(i).Code Then
                    ' -----------------------------------------------------------------------
                    ' we have a match so lets take it
                    ' -----------------------------------------------------------------------
                    _PosShort = New PosShort
                    _PosShort.Code = ckGivenPosN
                    ' Name and abbreviation are trimmed here, so the read-only boxes and the
                    ' properties below show no padding from the records.
                    _PosShort.Name = Trim(_PositionsOriginal(i).Name)
                    _PosShort.NameAbbr = Trim(_PositionsOriginal(i).NameAbbr)
                    ' -----------------------------------------------------------------------
                    ' drop thru the collection
                    ' -----------------------------------------------------------------------
                    Exit For
                End If
            Next
            ' _PosShort is cleared before the loop, so it holds a match only when the current
            ' number was found in the loaded list.
            If _PosShort Is Nothing OrElse _PosShort.Code <> ckGivenPosN Then
                ' -----------------------------------------------------------------------
                ' we could not locate the position so clear the textboxes
                ' -----------------------------------------------------------------------
                Me.txtSupPositionName.Clear()
                Me.txtSupPositionAbbr.Clear()
                ' For example, a typed "123" shows "000123 - not found". Exiting here means the
                ' host is never sent PositionChanged for an unknown number.
                Me.qlSupPosNotFound.Text = ckGivenPos & " - not found"
                Exit Sub
            Else
                ' -----------------------------------------------------------------------
                ' populate the user control textboxes
                ' -----------------------------------------------------------------------
                Me.txtSupPositionName.Text = _PosShort.Name
                Me.txtSupPositionAbbr.Text = _PosShort.NameAbbr
                Me.qlSupPosNotFound.Text = ""
            End If
        End If
        ' -----------------------------------------------------------------------
        ' let user of control know that it's position has changed
        ' -----------------------------------------------------------------------
        RaiseEvent PositionChanged(ckGivenPosN)
    End Sub

#Region "Form Select related defs"
    ' --------------------------------------------------------------------------
    ' Description...: Handles the return of data from the child form. 
    ' --------------------------------------------------------------------------
    Private Sub _selectform_ReturnData(ByVal s() As String) Handles _selectform.ReturnData
        ' -----------------------------------------------------------------------
        ' check if reading only
        ' -----------------------------------------------------------------------
        If Me.Editable Then
            ' -----------------------------------------------------------------------
            ' Check if passed position is blank
            ' -----------------------------------------------------------------------
            If s IsNot Nothing AndAlso Not BlankStringValue(s(0)) Then
                ' Setting the text clears name and abbreviation through TextChanged, and the
                ' validation call right after fills them again. Returned data is ignored when the
                ' control is not editable, so read-only browsing cannot change the value.
                Me.txtSupPosition.Text = s(0)
                ValidateSupPosition(s(0))
            End If
        End If
    End Sub
    ' --------------------------------------------------------------------------
    ' Description...: Called by the lookup form. 
    ' --------------------------------------------------------------------------
    Private Sub _selectform_SetupData(ByRef s() As String, ByRef itemCount As Integer) Handles _selectform.SetupData
        ' ReDim makes a single slot, so itemCount is always 1.
        ReDim s(0)
        '  -----------------------------------------------------------------------
        ' we are allowing them to change the scope of the lookup here and pass
        ' it back to the form thru this routine
        '  -----------------------------------------------------------------------
        s(0) = Me.txtSupPosition.Text
        ' -----------------------------------------------------------------------
        ' set the item count on the form
        ' -----------------------------------------------------------------------
        itemCount = s.Length
    End Sub
    ' --------------------------------------------------------------------------
    ' Description...: Opens the lookup form for the current district and year.
    '                 The lookup form reads the records itself, so the positions
    '                 collection does not need to be filled here.
    ' --------------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' -----------------------------------------------------------------------
        ' raise the event to see what the district and year are
        ' -----------------------------------------------------------------------
        Dim DiNo As String = ""
        Dim YrNo As String = ""
        RaiseEvent WhatIsTheCurrentDistrictAndYear(DiNo, YrNo)
        ' -----------------------------------------------------------------------
        '  we are allowing them to change the scope of the lookup here and pass
        '  it back to the form thru this routine
        ' -----------------------------------------------------------------------
        _selectform = New frmMasterFileSelect("useevents", "D_Dist_Position", True, DiNo, YrNo, Editable, False)
        ' The dialog blocks until closed. SetupData, ReturnData and WhatsMyMode arrive as events
        ' while it is open. Each click creates a new form and replaces the previous reference.
        _selectform.ShowDialog()
        _selectform.Dispose()
    End Sub
#End Region

    Private Sub ucD_Dist_Position_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' -----------------------------------------------------------------------
        '  setup the control image properly 
        ' -----------------------------------------------------------------------
        Me.Button1.Text = ""
        Me.Button1.Image = TELTANORGlobal.GetTELTANORIcon("icoPROPS16").ToBitmap()
        Me.txtSupPosition.Text = ""
        ' Empty text takes the non-numeric branch, which clears all fields without a server call
        ' or an event.
        ValidateSupPosition("")
    End Sub

    Private Sub txtSupPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupPosition.KeyPress
        ' Chr(13) is the Enter key. Pressing Enter validates without leaving the field.
        If e.KeyChar = Chr(13) Then
            ' -----------------------------------------------------------------------
            '   If the user changes we have to use the txtxxxxx.Text to verify the
            '   position.
            ' -----------------------------------------------------------------------
            ValidateSupPosition(Me.txtSupPosition.Text)
        End If
    End Sub

    ''' <summary>
    ''' This also fires when the code writes the text, such as the padding in Validating or the
    ''' assignment in ValidateSupPosition, so name and abbreviation must always be refilled after
    ''' any write.
    ''' </summary>
    Private Sub txtSupPosition_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSupPosition.TextChanged
        ' -----------------------------------------------------------------------
        '   when the text in the control changes, clear all the other non-key
        '   fields that are dependent on it to remove the possibility of a 
        '   invalid combination
        ' -----------------------------------------------------------------------
        Me.txtSupPositionName.Clear()
        Me.txtSupPositionAbbr.Clear()

    End Sub

    ''' <summary>
    ''' By this point Validating has already padded or cleared the text. An emptied field reaches
    ''' the zero branch and reports 0 to the host.
    ''' </summary>
    Private Sub txtSupPosition_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSupPosition.Validated
        ' -----------------------------------------------------------------------
        'call the populate routine that takes the key values and populates the 
        ' non-key values
        ' -----------------------------------------------------------------------
        PopulateSupPositionFields()
    End Sub
    ''' <summary>
    ''' e.Cancel is never set, so focus can always leave the field. Validating pads the text first,
    ''' and Validated then looks it up.
    ''' </summary>
    Private Sub txtSupPosition_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupPosition.Validating
        ' -----------------------------------------------------------------------
        ' test if position# is numeric - if not then we will clear the textboxes
        ' -----------------------------------------------------------------------
        If Not IsNumeric(Me.txtSupPosition.Text) Then
            ' our field is not numeric so lets clear the others
            Me.txtSupPositionName.Clear()
            Me.txtSupPosition.Clear()
            Me.txtSupPositionAbbr.Clear()
            Me.qlSupPosNotFound.Text = ""
            ' fix control by clearing invalid entry ---> then exit sub
            Exit Sub
        End If
        ' else insure the position# is padded with zeroes
        Me.txtSupPosition.Text = Me.txtSupPosition.Text.PadLeft(6, "0"c)
    End Sub
    Private Sub _selectform_WhatsMyMode(ByRef myMode As ConstantsAndStructures.TELTANOREnumerations.DATA_FORM_MODE) Handles _selectform.WhatsMyMode
        RaiseEvent WhatsMyMode(myMode)
    End Sub
End Class
