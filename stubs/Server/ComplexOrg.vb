' Stands in for the vendor's application server: what the organisation and ledger masterfile forms ask for besides
' their records (organisation-level formats 11.04, the GL district 14.01 and the object-code check 14.03 of the GL
' mapping, the data dictionary's tables, fields and item check 12.60-12.62), computed from the stored records, the
' district settings and the GL district records. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    Partial Public Class StandInServer

#Region "Organisation levels (11.04)"
        ''' <summary>HRMFMN2 / HRMFMNT 11.04: UserDiNo. One 02: the five 12-character level formats of the district
        ''' (maximum length 1, "R" when required, label 10; session setting OrgLevels&lt;Di&gt; = "LABEL length [R]"
        ''' items separated by commas), then one 58-character row per stored organisation level of the district
        ''' (LO, M_ORG_LEVEL after Di2: five 4-character level codes, name 30, abbreviation 8).</summary>
        Private Function OrgLevelFormats(data As String) As List(Of ServerReply)
            Dim dist As String = data.Trim.PadLeft(2, "0"c)
            Dim info As New StringBuilder
            Dim levels As String() = StandInStore.Value(_store.Session, "OrgLevels" & dist).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To 4
                If i >= levels.Length Then
                    info.Append(Space(12))
                Else
                    Dim p() As String = levels(i).Trim.Split(" "c)
                    info.Append(Left(p(1), 1)).Append(If(p.Length > 2 AndAlso p(2) = "R", "R", " ")).Append(Left(p(0).PadRight(10), 10))
                End If
            Next
            For Each r In _store.Records("LO").Values.OrderBy(Function(x) x.Key, StringComparer.Ordinal)
                If Left(r.Body, 2) = dist Then info.Append(Mid(r.Body, 3, 58).PadRight(58))
            Next
            Return New List(Of ServerReply) From {Message("01", "", info.Length, 1), Message("02", info.ToString, info.Length, 1), Message("03", "", info.Length, 1)}
        End Function
#End Region

#Region "GL mapping (GMAP records, 14.01, 14.03)"
        ''' <summary>05.01, 05.02, 05.04 of GMAP: the server keeps the mapping as code 8 + the 120 lines as sent +
        ''' audit (id 4, date CCYYMMDD, time HHMMSSCC), so that the list (04.01) shows the code; a get returns the
        ''' lines and the audit.</summary>
        Private Function GlMapRecord(request As ServerRequest, command As String) As List(Of ServerReply)
            Dim data As String = request.Data
            If command.EndsWith("05.01") Then
                Dim replies As List(Of ServerReply) = GetRecord(data)
                For Each r In replies.Where(Function(x) x.Status = "02")
                    r.Info = Mid(r.Info, 9)
                    r.RecSize = r.Info.Length.ToString("0000")
                Next
                Return replies
            End If
            Dim audit As String = Left(StandInStore.Value(_store.Session, "UserName") & Space(4), 4) & Date.Now.ToString("yyyyMMddHHmmssff", CultureInfo.InvariantCulture)
            request.Data = Left(data.PadRight(38), 38) & Part(data, 9, 30).Trim.PadRight(8) & If(data.Length > 38, data.Substring(38), "") & audit
            If command.EndsWith("05.04") Then Return AddRecord(request)
            Return UpdateRecord(request)
        End Function

        ''' <summary>HRMFMNT 14.01: Di2 + yr2; the GL district record (account structure: does it use sub-objects)
        ''' of that district and year, 04 when there is none.</summary>
        Private Function GlDistrictRecord(data As String) As List(Of ServerReply)
            Dim d As Databases.GLDSYS.DISTRICT = GlDistrict(Part(data, 1, 2), Part(data, 3, 2))
            If d Is Nothing Then Return Failure("NO GL DISTRICT RECORD FOR DISTRICT " & Part(data, 1, 2) & " YEAR " & Part(data, 3, 2))
            Return Rows(New List(Of String) From {d.AsString(DataType)})
        End Function

        ''' <summary>HRMFMNT 14.03: Di2 + yr2 + 17-character items (object 8, sub-object 8, one space). 03 with one
        ''' record: Di2 yr2, then each item with its last place "N" when the object or sub-object does not fit the
        ''' district's account structure (object field length and type; no sub-object where the district has none),
        ''' "Y" otherwise; 04 when the district has no GL record.</summary>
        Private Function CheckGlObjects(data As String) As List(Of ServerReply)
            Dim d As Databases.GLDSYS.DISTRICT = GlDistrict(Part(data, 1, 2), Part(data, 3, 2))
            If d Is Nothing Then Return Failure("NO GL DISTRICT RECORD FOR DISTRICT " & Part(data, 1, 2) & " YEAR " & Part(data, 3, 2))
            Dim result As New StringBuilder(Left(data, 4))
            For start As Integer = 5 To data.Length Step 17
                Dim item As String = Part(data, start, 17)
                Dim valid As Boolean = FitsGlField(d, d.ObjectLoc, Left(item, 8)) AndAlso FitsGlField(d, d.SubobjectLoc, Mid(item, 9, 8))
                result.Append(Left(item, 16)).Append(If(valid, "Y", "N"))
            Next
            Return Rows(New List(Of String) From {result.ToString})
        End Function

        ''' <summary>A blank value fits; else the account field (1-based, 0 = none) must exist, and the value, zero-padded
        ''' to 8, must hold at most the field's length in significant places, of the field's type.</summary>
        Private Shared Function FitsGlField(d As Databases.GLDSYS.DISTRICT, field As Integer, value As String) As Boolean
            If value.Trim = "" Then Return True
            If field < 1 OrElse field > d.AcNoFields Then Return False
            Dim length As Integer = d.AcFieldLen(field - 1)
            If Left(value, 8 - length).Trim("0"c) <> "" Then Return False
            Return UCase(d.AcFieldType(field - 1)) = "A" OrElse Right(value, length).All(Function(c) Char.IsDigit(c))
        End Function
#End Region

#Region "Data dictionary (12.60-12.62)"
        ''' <summary>The tables of the personnel and payroll database: the record layouts of PERPAY, by name (data-set
        ''' names are 16 characters at most, as M_DICTIONARY holds them).</summary>
        Private Shared Function DatabaseTables() As List(Of Databases.RecordLayout)
            Dim result As New List(Of Databases.RecordLayout)
            For Each t In GetType(Databases.PERPAY.LOCATION).Assembly.GetTypes().Where(Function(x) x.Namespace = "TELTANORSystem.Databases.PERPAY" AndAlso x.Name.Length <= 16).OrderBy(Function(x) x.Name, StringComparer.Ordinal)
                Try
                    Dim layout As Databases.RecordLayout = Databases.RecordLayout.Of(t)
                    If layout.RecordType Is t Then result.Add(layout)
                Catch ex As InvalidOperationException
                End Try
            Next
            Return result
        End Function

        ''' <summary>12.60: the table names, 32 characters each.</summary>
        Private Function DictionaryTables(data As String) As List(Of ServerReply)
            Return Rows(DatabaseTables().Select(Function(l) l.RecordType.Name.PadRight(32)).ToList(), 32)
        End Function

        ''' <summary>12.61: 32 spaces + table 32; its fields: name 32, type 2 ("NN" number, "X " text and dates),
        ''' length 6 (all occurrences); 04 when there is no such table.</summary>
        Private Function DictionaryFields(data As String) As List(Of ServerReply)
            Dim table As String = Part(data, 33, 32).Trim
            Dim layout As Databases.RecordLayout = DatabaseTables().FirstOrDefault(Function(l) String.Equals(l.RecordType.Name, table, StringComparison.OrdinalIgnoreCase))
            If layout Is Nothing Then Return Failure("TABLE " & table & " NOT FOUND")
            Return Rows(layout.Fields.Select(Function(f) f.Name.PadRight(32) & FieldType(layout, f) & f.Size.ToString("000000")).ToList(), 40)
        End Function

        Private Shared Function FieldType(layout As Databases.RecordLayout, f As Databases.RecordField) As String
            Dim t As Type = layout.RecordType.GetField(f.Name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).FieldType
            If t.IsArray Then t = t.GetElementType()
            Return If(t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Boolean), "X ", "NN")
        End Function

        ''' <summary>12.62: 128 spaces + item 32; "Y" when a table of the database has a field of that name, else "N".</summary>
        Private Function DictionaryItemExists(data As String) As List(Of ServerReply)
            Dim item As String = Part(data, 129, 32).Trim
            Dim found As Boolean = item <> "" AndAlso DatabaseTables().Any(Function(l) l.Field(item) IsNot Nothing)
            Return Rows(New List(Of String) From {If(found, "Y", "N")}, 1)
        End Function
#End Region

    End Class

End Namespace
