' Stand-in for the vendor's record classes (TELTANORSystem.Databases.* / QSSSystem.Databases.*):
' the one fixed-width engine that every record class of this project uses. Not the vendor's code.
'
' A record class declares its fields as Public fields and one RecordLayout: "Name:width" items in
' record order, key fields first. How a field is written follows its declared type:
'   String            left-aligned, space-padded (cut to the width); read back with trailing spaces removed
'   Integer/Long/Short/Double/Decimal
'                     "Name:width.decimals": digits with implied decimals, zero-filled, a "-" in the first
'                     place when negative (so width 5.2 holds -9.99 .. 999.99); blank reads as 0
'   Date              CCYYMMDD; Date.MinValue is "00000000", and "00000000"/blank/invalid read as Date.MinValue
'   Boolean           "Y" / "N"
'   Object            (element of an array the program allocates As Object) a Double as above; Nothing is blank
' "Name:width*n" is an array field of n elements (element 0 first); callers may ReDim it, missing
' elements are written blank/zero, extra ones are not written. Fields may be Private (key parts no caller reads).
' A record whose layout differs by server data type (QDBI/QDBN) declares one RecordLayout for each.
Imports System.Globalization
Imports System.Reflection
Imports TELTANORSystem.TELTANORNetBase

Namespace TELTANORSystem.Databases

    ''' <summary>One field of a record layout.</summary>
    Public NotInheritable Class RecordField
        Public ReadOnly Name As String
        Public ReadOnly Width As Integer
        Public ReadOnly Decimals As Integer
        Public ReadOnly Occurs As Integer
        Public ReadOnly Offset As Integer
        Friend ReadOnly Member As FieldInfo
        Friend ReadOnly ValueType As Type

        Friend Sub New(owner As Type, spec As String, offset As Integer)
            Dim colon As Integer = spec.IndexOf(":"c)
            Name = spec.Substring(0, colon)
            Dim rest As String = spec.Substring(colon + 1)
            Occurs = 1
            Dim star As Integer = rest.IndexOf("*"c)
            If star >= 0 Then
                Occurs = Integer.Parse(rest.Substring(star + 1), CultureInfo.InvariantCulture)
                rest = rest.Substring(0, star)
            End If
            Dim dot As Integer = rest.IndexOf("."c)
            If dot >= 0 Then
                Decimals = Integer.Parse(rest.Substring(dot + 1), CultureInfo.InvariantCulture)
                rest = rest.Substring(0, dot)
            End If
            Width = Integer.Parse(rest, CultureInfo.InvariantCulture)
            Me.Offset = offset
            Member = owner.GetField(Name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If Member Is Nothing Then Throw New ArgumentException(owner.FullName & " has no field " & Name)
            ValueType = Member.FieldType
            If ValueType.IsArray Then ValueType = ValueType.GetElementType()
            If ValueType Is GetType(Date) AndAlso Width <> 8 Then Throw New ArgumentException(owner.FullName & "." & Name & ": a date is 8 wide")
        End Sub

        ''' <summary>Characters the field takes in the record string (Width × Occurs).</summary>
        Public ReadOnly Property Size As Integer
            Get
                Return Width * Occurs
            End Get
        End Property

        ''' <summary>One value as its fixed-width text.</summary>
        Public Function Format(value As Object) As String
            Dim text As String
            If ValueType Is GetType(String) Then
                text = If(value Is Nothing, "", CStr(value))
                If text.Length > Width Then text = text.Substring(0, Width)
                Return text.PadRight(Width)
            ElseIf ValueType Is GetType(Date) Then
                Dim d As Date = If(value Is Nothing, Date.MinValue, CDate(value))
                If d = Date.MinValue Then Return "00000000"
                Return d.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
            ElseIf ValueType Is GetType(Boolean) Then
                Return If(value IsNot Nothing AndAlso CBool(value), "Y", "N")
            ElseIf ValueType Is GetType(Object) AndAlso value Is Nothing Then
                Return New String(" "c, Width)
            Else
                Dim n As Decimal = If(value Is Nothing, 0D, Convert.ToDecimal(value, CultureInfo.InvariantCulture))
                Dim scaled As Decimal = Math.Round(n * CDec(10 ^ Decimals), 0, MidpointRounding.AwayFromZero)
                Dim digits As String = Math.Abs(scaled).ToString("0", CultureInfo.InvariantCulture)
                If scaled < 0 Then
                    If digits.Length > Width - 1 Then digits = digits.Substring(digits.Length - (Width - 1))
                    Return "-" & digits.PadLeft(Width - 1, "0"c)
                End If
                If digits.Length > Width Then digits = digits.Substring(digits.Length - Width)
                Return digits.PadLeft(Width, "0"c)
            End If
        End Function

        ''' <summary>One value read back from its fixed-width text.</summary>
        Public Function Parse(text As String) As Object
            If ValueType Is GetType(String) Then Return text.TrimEnd()
            If ValueType Is GetType(Date) Then
                Dim d As Date
                If Date.TryParseExact(text.Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return Date.MinValue
            End If
            If ValueType Is GetType(Boolean) Then Return text.Trim().ToUpperInvariant() = "Y"
            Dim t As String = text.Trim()
            If ValueType Is GetType(Object) AndAlso t.Length = 0 Then Return Nothing
            Dim n As Decimal = 0D
            If t.Length > 0 Then
                Dim negative As Boolean = t.StartsWith("-", StringComparison.Ordinal)
                If negative Then t = t.Substring(1)
                If Decimal.TryParse(t, NumberStyles.None, CultureInfo.InvariantCulture, n) Then
                    n = n / CDec(10 ^ Decimals)
                    If negative Then n = -n
                Else
                    n = 0D
                End If
            End If
            ' An Object element (an array the program allocates As Object) holds a Double.
            If ValueType Is GetType(Object) Then Return CDbl(n)
            Return Convert.ChangeType(n, ValueType, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The empty value of the field (what a new record holds).</summary>
        Public Function Empty() As Object
            Return Parse("")
        End Function
    End Class

    ''' <summary>The ordered fields of one record class (or structure) and its fixed width.</summary>
    Public NotInheritable Class RecordLayout
        Private Shared ReadOnly _registry As New Dictionary(Of Type, RecordLayout)

        Public ReadOnly RecordType As Type
        Public ReadOnly Fields As IList(Of RecordField)
        Public ReadOnly Size As Integer

        ''' <summary>spec = "Name:width[.decimals][*occurs] ..." separated by spaces, in record order.</summary>
        Public Sub New(recordType As Type, spec As String)
            Me.RecordType = recordType
            Dim list As New List(Of RecordField)
            Dim offset As Integer = 0
            For Each item As String In spec.Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim f As New RecordField(recordType, item, offset)
                list.Add(f)
                offset += f.Size
            Next
            Fields = list.AsReadOnly()
            Size = offset
            SyncLock _registry
                _registry(recordType) = Me
            End SyncLock
        End Sub

        ''' <summary>The layout of a record type; an older-name class without its own layout uses its base's.</summary>
        Public Shared Function [Of](recordType As Type) As RecordLayout
            Dim t As Type = recordType
            Do While t IsNot Nothing
                ' Runs the type's Shared initialisers, which create (and so register) its layout.
                Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(t.TypeHandle)
                SyncLock _registry
                    If _registry.ContainsKey(t) Then Return _registry(t)
                End SyncLock
                t = t.BaseType
            Loop
            Throw New InvalidOperationException(recordType.FullName & " has no record layout")
        End Function

        ''' <summary>The field of that name (case-insensitive), Nothing when the layout has none.</summary>
        Public Function Field(name As String) As RecordField
            For Each f As RecordField In Fields
                If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function

        ''' <summary>Sets every field of a record (a class instance) to its empty value, arrays to their full occurs.</summary>
        Public Sub Clear(record As MasterfileRecord)
            Fill(record, Nothing, Nothing)
        End Sub

        ''' <summary>Fills the fields of a record (a class instance) from a record string; a short string reads as blank at the end.</summary>
        Public Sub Load(record As MasterfileRecord, recordString As String)
            Fill(record, Nothing, If(recordString, ""))
        End Sub

        ''' <summary>A new record of this layout's type read from a record string (boxed, for a structure).</summary>
        Public Function Read(recordString As String) As Object
            Dim record As Object = Activator.CreateInstance(RecordType)
            ' A boxed structure is handled through a ValueType reference: Visual Basic copies a boxed value
            ' whenever it is passed on as Object, and the fields would be set in that copy.
            Dim box As ValueType = TryCast(record, ValueType)
            Fill(If(box Is Nothing, record, Nothing), box, If(recordString, ""))
            If box IsNot Nothing Then Return box
            Return record
        End Function

        ''' <summary>Sets the fields of record (or of box, a boxed structure) from s, or to their empty values when s is Nothing.</summary>
        Private Sub Fill(record As Object, box As ValueType, s As String)
            If s IsNot Nothing AndAlso s.Length < Size Then s = s.PadRight(Size)
            For Each f As RecordField In Fields
                Dim value As Object
                If f.Member.FieldType.IsArray Then
                    Dim arr As Array = Array.CreateInstance(f.ValueType, f.Occurs)
                    For i As Integer = 0 To f.Occurs - 1
                        arr.SetValue(If(s Is Nothing, f.Empty(), f.Parse(s.Substring(f.Offset + i * f.Width, f.Width))), i)
                    Next
                    value = arr
                Else
                    value = If(s Is Nothing, f.Empty(), f.Parse(s.Substring(f.Offset, f.Width)))
                End If
                If box IsNot Nothing Then
                    f.Member.SetValue(box, value)
                Else
                    f.Member.SetValue(record, value)
                End If
            Next
        End Sub

        ''' <summary>The record as its fixed-width string (Size characters).</summary>
        Public Function Write(record As Object) As String
            Dim sb As New System.Text.StringBuilder(Size)
            For Each f As RecordField In Fields
                Dim v As Object = f.Member.GetValue(record)
                If f.Member.FieldType.IsArray Then
                    Dim arr As Array = CType(v, Array)
                    For i As Integer = 0 To f.Occurs - 1
                        If arr IsNot Nothing AndAlso i < arr.Length Then
                            sb.Append(f.Format(arr.GetValue(i)))
                        Else
                            sb.Append(f.Format(Nothing))
                        End If
                    Next
                Else
                    sb.Append(f.Format(v))
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>A field's text as it stands in the record string, trailing spaces removed; "" for no such field.</summary>
        Public Function FieldText(record As Object, fieldName As String) As String
            Dim f As RecordField = Field(fieldName)
            If f Is Nothing Then Return ""
            Return Write(record).Substring(f.Offset, f.Size).TrimEnd()
        End Function
    End Class

    ''' <summary>Base of every record class: fixed-width string in and out, IMasterfileRetriever.
    ''' (The few records the program uses as value types are Structures with the same members.)</summary>
    Public MustInherit Class MasterfileRecord
        Implements IMasterfileRetriever

        Public ReadOnly Property Layout As RecordLayout
            Get
                Return RecordLayout.Of(Me.GetType())
            End Get
        End Property

        ''' <summary>A new record holds Nothing in text and array fields, 0 in numbers and Date.MinValue in dates (as the
        ''' program expects: it tests fields for Nothing to see whether a record was read). New(initialValue) of a record
        ''' class, FromString and Clear give "" in text fields and arrays of their full occurs.</summary>
        Protected Sub New()
        End Sub

        ''' <summary>Reads a record string into a new record of type T.</summary>
        Protected Shared Function Read(Of T As {MasterfileRecord, New})(recordString As String) As T
            Dim r As New T
            r.Layout.Load(r, recordString)
            Return r
        End Function

        ''' <summary>The record as its fixed-width string (GetSize characters).</summary>
        Public Function AsString(serverDataType As String) As String
            Return Layout.Write(Me)
        End Function

        Public Function RetrieveFromString(recordString As String, serverDataType As String) As IMasterfileRetriever Implements IMasterfileRetriever.RetrieveFromString
            Dim r As MasterfileRecord = CType(Activator.CreateInstance(Me.GetType()), MasterfileRecord)
            Layout.Load(r, recordString)
            Return r
        End Function

        Public Function RetrieveAsString(serverDataType As String) As String Implements IMasterfileRetriever.RetrieveAsString
            Return Layout.Write(Me)
        End Function

        Public Function RetrieveFieldValue(fieldName As String) As String Implements IMasterfileRetriever.RetrieveFieldValue
            Return Layout.FieldText(Me, fieldName)
        End Function
    End Class

End Namespace
