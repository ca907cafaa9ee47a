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
' "Name:width*n" is an array field of n elements (element 0 first); callers may ReDim it, missing
' elements are written blank/zero, extra ones are not written.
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
            Member = owner.GetField(Name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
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
            Return Convert.ChangeType(n, ValueType, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The empty value of the field (what a new record holds).</summary>
        Public Function Empty() As Object
            Return Parse("")
        End Function
    End Class

    ''' <summary>The ordered fields of one record class and its fixed width.</summary>
    Public NotInheritable Class RecordLayout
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
        End Sub

        ''' <summary>The field of that name (case-insensitive), Nothing when the layout has none.</summary>
        Public Function Field(name As String) As RecordField
            For Each f As RecordField In Fields
                If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>Base of every record class: fixed-width string in and out, IMasterfileRetriever.</summary>
    Public MustInherit Class MasterfileRecord
        Implements IMasterfileRetriever

        Private Shared ReadOnly _layouts As New Dictionary(Of Type, RecordLayout)

        ''' <summary>Registers the layout of a record class (each class does so once, from its Shared field).</summary>
        Protected Shared Function Define(recordType As Type, spec As String) As RecordLayout
            Dim layout As New RecordLayout(recordType, spec)
            SyncLock _layouts
                _layouts(recordType) = layout
            End SyncLock
            Return layout
        End Function

        ''' <summary>The layout of a record class; a class without its own layout (an older-name class) uses its base's.</summary>
        Public Shared Function LayoutOf(recordType As Type) As RecordLayout
            Dim t As Type = recordType
            Do While t IsNot Nothing
                ' Touching a Shared member runs the class's Shared initialisers, which call Define.
                Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(t.TypeHandle)
                SyncLock _layouts
                    If _layouts.ContainsKey(t) Then Return _layouts(t)
                End SyncLock
                t = t.BaseType
            Loop
            Throw New InvalidOperationException(recordType.FullName & " has no record layout")
        End Function

        Public ReadOnly Property Layout As RecordLayout
            Get
                Return LayoutOf(Me.GetType())
            End Get
        End Property

        ''' <summary>A new record holds "" in text fields, 0 in numbers, Date.MinValue in dates, and arrays of its occurs.</summary>
        Protected Sub New()
            Clear()
        End Sub

        ''' <summary>Sets every field of the layout to its empty value.</summary>
        Public Sub Clear()
            For Each f As RecordField In Layout.Fields
                If f.Member.FieldType.IsArray Then
                    Dim arr As Array = Array.CreateInstance(f.ValueType, f.Occurs)
                    For i As Integer = 0 To f.Occurs - 1
                        arr.SetValue(f.Empty(), i)
                    Next
                    f.Member.SetValue(Me, arr)
                Else
                    f.Member.SetValue(Me, f.Empty())
                End If
            Next
        End Sub

        ''' <summary>Fills the fields from a record string (short strings read as blank at the end).</summary>
        Protected Sub Load(recordString As String)
            Dim s As String = If(recordString, "")
            Dim lay As RecordLayout = Layout
            If s.Length < lay.Size Then s = s.PadRight(lay.Size)
            For Each f As RecordField In lay.Fields
                If f.Member.FieldType.IsArray Then
                    Dim arr As Array = Array.CreateInstance(f.ValueType, f.Occurs)
                    For i As Integer = 0 To f.Occurs - 1
                        arr.SetValue(f.Parse(s.Substring(f.Offset + i * f.Width, f.Width)), i)
                    Next
                    f.Member.SetValue(Me, arr)
                Else
                    f.Member.SetValue(Me, f.Parse(s.Substring(f.Offset, f.Width)))
                End If
            Next
        End Sub

        ''' <summary>Reads a record string into a new record of type T.</summary>
        Protected Shared Function Read(Of T As {MasterfileRecord, New})(recordString As String) As T
            Dim r As New T
            r.Load(recordString)
            Return r
        End Function

        ''' <summary>The record as its fixed-width string (GetSize characters).</summary>
        Public Function AsString(Optional serverDataType As String = "") As String
            Dim sb As New System.Text.StringBuilder(Layout.Size)
            For Each f As RecordField In Layout.Fields
                Dim v As Object = f.Member.GetValue(Me)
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

        Public Overloads Function ToString(serverDataType As String) As String
            Return AsString(serverDataType)
        End Function

        ''' <summary>The key of the record: the text of its first fields up to keyLength characters.</summary>
        Public Function KeyString(keyLength As Integer) As String
            Return AsString().Substring(0, Math.Min(keyLength, Layout.Size))
        End Function

        Public Function RetrieveFromString(recordString As String, serverDataType As String) As IMasterfileRetriever Implements IMasterfileRetriever.RetrieveFromString
            Dim r As MasterfileRecord = CType(Activator.CreateInstance(Me.GetType()), MasterfileRecord)
            r.Load(recordString)
            Return r
        End Function

        Public Function RetrieveAsString(serverDataType As String) As String Implements IMasterfileRetriever.RetrieveAsString
            Return AsString(serverDataType)
        End Function

        ''' <summary>The field's text as it stands in the record string, trailing spaces removed; "" for no such field.</summary>
        Public Function RetrieveFieldValue(fieldName As String) As String Implements IMasterfileRetriever.RetrieveFieldValue
            Dim f As RecordField = Layout.Field(fieldName)
            If f Is Nothing Then Return ""
            Return AsString().Substring(f.Offset, f.Size).TrimEnd()
        End Function
    End Class

End Namespace
