' Stands in for the vendor's application server: the file-backed store of the in-process stand-in server
' (masterfile records by masterfile id, district, fiscal year and key; XDS tables; settings; USERSEC strings;
' settings blobs; the report log) and the seed it is made from on first use. Not the vendor's code.

Namespace TELTANORSystem.StandIn

    ''' <summary>One additional field of a simple masterfile (HRMFMNT 03.04).</summary>
    Friend Class AdditionalField
        Public Number As Integer
        Public Label As String = ""
        Public Length As Integer
        Public Validation As String = ""
    End Class

    ''' <summary>A masterfile as its security row describes it.</summary>
    Friend Class MasterfileDefinition
        Public MFID As String = ""
        Public Name As String = ""
        Public Complexity As String = ""
        Public KeyLength As Integer
        Public KeyType As String = ""
        Public MasterfileType As String = ""
        Public CodeBegin As Integer = 1
        Public CodeLength As Integer
        Public HasFY As Boolean
        Public Fields As New List(Of AdditionalField)

        Public ReadOnly Property IsSimple As Boolean
            Get
                Return Complexity = "S"
            End Get
        End Property

        Public ReadOnly Property IsCounty As Boolean
            Get
                Return MasterfileType = "C"
            End Get
        End Property

        Public ReadOnly Property FieldsLength As Integer
            Get
                Return Fields.Sum(Function(f) f.Length)
            End Get
        End Property
    End Class

    ''' <summary>One stored masterfile record and the header values the program sent with it.</summary>
    Friend Class MasterfileRecord
        Public Dist As String = ""
        Public FY As String = ""
        Public Key As String = ""
        Public Body As String = ""
        Public RecordSize As String = ""
        Public NumberOfRecords As String = ""
        Public Parm4_2 As String = ""
        Public Parm4_3 As String = ""
        Public Parm6_2 As String = ""

        Public ReadOnly Property Identity As String
            Get
                Return Dist & "|" & FY & "|" & Key
            End Get
        End Property
    End Class

    Partial Friend Class StandInStore
        Private ReadOnly _folder As String
        Private ReadOnly _seed As String
        Private ReadOnly _records As New Dictionary(Of String, Dictionary(Of String, MasterfileRecord))(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _xds As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

        Public Session As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public TreeRows As New List(Of String)
        Public SecurityRows As New List(Of String)
        Public Definitions As New Dictionary(Of String, MasterfileDefinition)(StringComparer.OrdinalIgnoreCase)
        Public Lookups As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Layouts As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
        Public UserSecs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Settings As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Public Blobs As New Dictionary(Of String, String)

        Public Sub New(folder As String)
            _folder = folder
            _seed = FindSeed()
            Directory.CreateDirectory(_folder)
            Directory.CreateDirectory(Path.Combine(_folder, "mf"))
            Directory.CreateDirectory(Path.Combine(_folder, "xds"))
            If Not File.Exists(StorePath("session.txt")) Then MakeFromSeed()
            Load()
        End Sub

        Public ReadOnly Property Folder As String
            Get
                Return _folder
            End Get
        End Property

        Private Function StorePath(name As String) As String
            Return Path.Combine(_folder, name)
        End Function

        Private Shared Function FindSeed() As String
            Dim candidates As New List(Of String) From {
                Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed"),
                Path.Combine(Path.GetDirectoryName(GetType(StandInStore).Assembly.Location), "seed")}
            For Each candidate In candidates
                If File.Exists(Path.Combine(candidate, "session.txt")) Then Return candidate
            Next
            Return candidates(0)
        End Function

#Region "Seed"
        ''' <summary>The current fiscal year (July to June, named by the year it ends), two digits.</summary>
        Public Shared Function CurrentFiscalYear() As String
            Dim year As Integer = Date.Today.Year
            If Date.Today.Month >= 7 Then year += 1
            Return (year Mod 100).ToString("00")
        End Function

        Private Function Fill(text As String) As String
            Dim fy As String = If(Session.ContainsKey("UserYear"), Session("UserYear"), CurrentFiscalYear())
            Return text.Replace("{FY}", fy).Replace("{FY+1}", ((CInt(fy) + 1) Mod 100).ToString("00"))
        End Function

        Private Function SeedLines(name As String) As List(Of String)
            Dim file As String = Path.Combine(_seed, name)
            If Not IO.File.Exists(file) Then Throw New FileNotFoundException("STANDIN: seed file not found", file)
            Return IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("#")).Select(Function(l) Fill(l)).ToList()
        End Function

        Private Sub MakeFromSeed()
            File.WriteAllLines(StorePath("usersec.txt"), SeedLines("usersec.txt"))
            File.WriteAllLines(StorePath("fields.txt"), SeedLines("fields.txt"))
            File.WriteAllLines(StorePath("lookups.txt"), SeedLines("lookups.txt"))
            File.WriteAllLines(StorePath("layouts.txt"), SeedLines("layouts.txt"))

            Dim fieldCounts As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim fieldLengths As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For Each line In SeedLines("fields.txt")
                Dim p() As String = line.Split("|"c)
                If p.Length < 4 Then Continue For
                fieldCounts(p(0).Trim) = If(fieldCounts.ContainsKey(p(0).Trim), fieldCounts(p(0).Trim), 0) + 1
                fieldLengths(p(0).Trim) = If(fieldLengths.ContainsKey(p(0).Trim), fieldLengths(p(0).Trim), 0) + CInt(p(3))
            Next

            ' Tree rows: p1 type, p2-5 id, p6-55 description, p56-57 version, p58-61/62-65/66-69 categories.
            ' Security rows: p2-17 data set, p18-21 id, p22-23 key length, p24 key type, p25 type, p26-27 line,
            ' p29-32 audit position, p33-62 name, p63 flag, p64-66 code begin, p67-68 code length, p89-91 has FY,
            ' p92-93 code type, p96 complexity, p97 additional fields, p98 global flag, p99 edit here.
            Dim tree As New List(Of String)
            Dim security As New List(Of String)
            For Each line In SeedLines("masterfiles.txt")
                Dim p() As String = line.Split("|"c)
                If p(0) = "G" AndAlso p.Length >= 4 Then
                    tree.Add(("G" & Space(4) & FixedText(p(3), 50) & "01" & FixedText(p(1), 4) & FixedText(p(2), 4)).PadRight(100))
                ElseIf p(0) = "M" AndAlso p.Length >= 13 Then
                    Dim mfid As String = FixedText(p(1), 4)
                    Dim hasFields As Boolean = fieldCounts.ContainsKey(p(1).Trim)
                    Dim keyLength As Integer = CInt(p(5))
                    Dim auditPos As Integer = 0
                    If p(2) = "S" Then auditPos = keyLength + 38 + If(hasFields, fieldLengths(p(1).Trim), 0) + 1
                    tree.Add(("M" & mfid & FixedText(p(12), 50) & "01" & FixedText(p(3), 4) & FixedText(p(4), 4)).PadRight(100))
                    security.Add(("S" & FixedText("PERPAY." & p(1).Trim, 16) & mfid & keyLength.ToString("00") & FixedText(p(6), 1) &
                                  FixedText(p(7), 1) & "01" & " " & auditPos.ToString("0000") & FixedText(p(12), 30) & "W" &
                                  CInt(p(8)).ToString("000") & CInt(p(9)).ToString("00") & Space(20) &
                                  CInt(p(10)).ToString("000") & FixedText(p(11), 2) & Space(2) & FixedText(p(2), 1) &
                                  If(hasFields, "Y", "N") & "W" & "Y" & " ").PadRight(100))
                End If
            Next
            File.WriteAllLines(StorePath("tree.txt"), tree)
            File.WriteAllLines(StorePath("security.txt"), security)

            ' Records the site holds from the start (seed/mf/<MFID>.txt, in the store's own format).
            If Directory.Exists(Path.Combine(_seed, "mf")) Then
                For Each seeded In Directory.GetFiles(Path.Combine(_seed, "mf"), "*.txt")
                    File.WriteAllLines(StorePath(Path.Combine("mf", Path.GetFileName(seeded))), SeedLines(Path.Combine("mf", Path.GetFileName(seeded))))
                Next
            End If

            ' Session last: its presence marks a finished store.
            File.WriteAllLines(StorePath("session.txt"), SeedLines("session.txt"))
        End Sub

        Private Shared Function FixedText(text As String, length As Integer) As String
            Return Left(text & Space(length), length)
        End Function

        ''' <summary>Builds the record strings of a seeded XDS table through its record class.</summary>
        Private Function BuildXdsFromSeed(tableName As String) As List(Of String)
            Dim file As String = Path.Combine(_seed, "xds", tableName & ".txt")
            Dim result As New List(Of String)
            If Not IO.File.Exists(file) Then Return result
            Dim recordType As Type = Type.GetType("TELTANORSystem.Databases." & tableName & ", TELTANORSystem.Databases", True)
            Dim blocks As New List(Of List(Of String)) From {New List(Of String)}
            For Each line In IO.File.ReadAllLines(file)
                If line.StartsWith("#") Then Continue For
                If line.Trim = "" Then
                    If blocks.Last.Count > 0 Then blocks.Add(New List(Of String))
                Else
                    blocks.Last.Add(Fill(line))
                End If
            Next
            For Each block In blocks.Where(Function(b) b.Count > 0)
                Dim record As Object = Activator.CreateInstance(recordType)
                For Each line In block
                    Dim eq As Integer = line.IndexOf("="c)
                    Try
                        SetMember(record, line.Substring(0, eq).Trim, line.Substring(eq + 1))
                    Catch ex As Exception
                        Log("XDS SEED " & tableName & ": " & line & " not set: " & ex.Message)
                    End Try
                Next
                Dim dataType As String = Value(Session, "ServerDataType")
                If TypeOf record Is TELTANORNetBase.IMasterfileRetriever Then
                    result.Add(CType(record, TELTANORNetBase.IMasterfileRetriever).RetrieveAsString(dataType))
                Else
                    result.Add(CStr(recordType.GetMethod("AsString", New Type() {GetType(String)}).Invoke(record, New Object() {dataType})))
                End If
            Next
            Return result
        End Function

        ''' <summary>Sets a field or property ("Name" or "Name(index)") of a (boxed) record from seed text.</summary>
        Private Shared Sub SetMember(record As Object, name As String, text As String)
            Dim index As Integer = -1
            If name.EndsWith(")") Then
                index = CInt(name.Substring(name.IndexOf("("c) + 1).TrimEnd(")"c))
                name = name.Substring(0, name.IndexOf("("c))
            End If
            Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim prop As PropertyInfo = record.GetType().GetProperty(name, flags)
            Dim fld As FieldInfo = record.GetType().GetField(name, flags)
            If prop Is Nothing AndAlso fld Is Nothing Then Throw New MissingMemberException(record.GetType().FullName, name)
            Dim memberType As Type = If(prop IsNot Nothing, prop.PropertyType, fld.FieldType)
            Dim current As Object = If(prop IsNot Nothing, prop.GetValue(record, Nothing), fld.GetValue(record))
            Dim newValue As Object
            If index >= 0 Then
                Dim arr As Array = CType(current, Array)
                If arr Is Nothing OrElse arr.Length <= index Then
                    Dim grown As Array = Array.CreateInstance(memberType.GetElementType(), Math.Max(16, index + 1))
                    If arr IsNot Nothing Then Array.Copy(arr, grown, arr.Length)
                    arr = grown
                End If
                arr.SetValue(ConvertText(text, memberType.GetElementType()), index)
                newValue = arr
            Else
                newValue = ConvertText(text, memberType)
            End If
            If prop IsNot Nothing Then prop.SetValue(record, newValue, Nothing) Else fld.SetValue(record, newValue)
        End Sub

        Private Shared Function ConvertText(text As String, target As Type) As Object
            If target Is GetType(String) OrElse target Is GetType(Object) Then Return text
            If target Is GetType(Char) Then Return If(text = "", " "c, text(0))
            If target Is GetType(Boolean) Then Return text.Trim.ToUpper = "Y" OrElse text.Trim.ToUpper = "TRUE"
            If target Is GetType(Date) Then Return Date.ParseExact(text.Trim, "yyyyMMdd", CultureInfo.InvariantCulture)
            Return Convert.ChangeType(text.Trim, target, CultureInfo.InvariantCulture)
        End Function
#End Region

#Region "Load and save"
        Private Sub Load()
            For Each line In File.ReadAllLines(StorePath("session.txt"))
                Dim eq As Integer = line.IndexOf("="c)
                If eq > 0 Then Session(line.Substring(0, eq).Trim) = line.Substring(eq + 1)
            Next
            TreeRows = File.ReadAllLines(StorePath("tree.txt")).Where(Function(l) l.Trim <> "").Select(Function(l) l.PadRight(100)).ToList()
            SecurityRows = File.ReadAllLines(StorePath("security.txt")).Where(Function(l) l.Trim <> "").Select(Function(l) l.PadRight(100)).ToList()
            For Each row In SecurityRows
                Dim d As New MasterfileDefinition With {
                    .MFID = Mid(row, 18, 4), .KeyLength = CInt(Val(Mid(row, 22, 2))), .KeyType = Mid(row, 24, 1),
                    .MasterfileType = Mid(row, 25, 1), .Name = Mid(row, 33, 30).Trim, .CodeBegin = Math.Max(1, CInt(Val(Mid(row, 64, 3)))),
                    .CodeLength = CInt(Val(Mid(row, 67, 2))), .HasFY = Val(Mid(row, 89, 3)) > 0, .Complexity = Mid(row, 96, 1)}
                Definitions(d.MFID.Trim) = d
            Next
            For Each line In Lines("fields.txt")
                Dim p() As String = line.Split("|"c)
                If p.Length >= 4 AndAlso Definitions.ContainsKey(p(0).Trim) Then
                    Definitions(p(0).Trim).Fields.Add(New AdditionalField With {.Number = CInt(p(1)), .Label = p(2), .Length = CInt(p(3)), .Validation = If(p.Length > 4, p(4), "")})
                End If
            Next
            For Each line In Lines("lookups.txt")
                Dim p() As String = line.Split("|"c)
                If p.Length >= 2 Then Lookups(p(0).Trim) = p(1).Trim
            Next
            For Each line In Lines("layouts.txt")
                Dim p() As String = line.Split("|"c)
                If p.Length < 6 Then Continue For
                If Not Layouts.ContainsKey(p(0).Trim) Then Layouts(p(0).Trim) = New List(Of String)
                Layouts(p(0).Trim).Add("C" & CInt(p(1)).ToString("00") & CInt(p(2)).ToString("000") & CInt(p(3)).ToString("00") & FixedText(p(4), 1) & FixedText(p(5), 60))
            Next
            For Each line In Lines("usersec.txt")
                Dim p() As String = line.Split("|"c)
                If p.Length >= 3 Then UserSecs(p(0).Trim & "|" & p(1).Trim) = p(2)
            Next
            For Each line In Lines("settings.txt")
                Dim p() As String = line.Split(ControlChars.Tab)
                If p.Length < 5 Then Continue For
                Dim owner As String = Unescape(p(0)) & "|" & Unescape(p(1)) & "|" & Unescape(p(2))
                If Not Settings.ContainsKey(owner) Then Settings(owner) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Settings(owner)(Unescape(p(3))) = Unescape(p(4))
            Next
            For Each line In Lines("blobs.txt")
                Dim p() As String = line.Split(ControlChars.Tab)
                If p.Length >= 2 Then Blobs(Unescape(p(0))) = Unescape(p(1))
            Next
        End Sub

        Private Function Lines(name As String) As IEnumerable(Of String)
            If Not File.Exists(StorePath(name)) Then Return New String() {}
            Return File.ReadAllLines(StorePath(name)).Where(Function(l) l.Trim <> "" AndAlso Not l.StartsWith("#"))
        End Function

        Public Shared Function Value(dic As IDictionary(Of String, String), key As String) As String
            Dim result As String = Nothing
            If dic.TryGetValue(key, result) Then Return result
            Return ""
        End Function

        Public Sub SaveSettings()
            Dim sb As New StringBuilder
            For Each owner In Settings
                Dim p() As String = owner.Key.Split("|"c)
                For Each entry In owner.Value
                    sb.Append(Escape(p(0))).Append(ControlChars.Tab).Append(Escape(p(1))).Append(ControlChars.Tab).Append(Escape(p(2))).Append(ControlChars.Tab)
                    sb.Append(Escape(entry.Key)).Append(ControlChars.Tab).Append(Escape(entry.Value)).AppendLine()
                Next
            Next
            File.WriteAllText(StorePath("settings.txt"), sb.ToString)
        End Sub

        Public Sub SaveBlobs()
            File.WriteAllLines(StorePath("blobs.txt"), Blobs.Select(Function(b) Escape(b.Key) & ControlChars.Tab & Escape(b.Value)))
        End Sub

        ''' <summary>The stored records of a masterfile, keyed by Dist|FY|Key (loaded on first use).</summary>
        Public Function Records(mfid As String) As Dictionary(Of String, MasterfileRecord)
            mfid = mfid.Trim
            Dim result As Dictionary(Of String, MasterfileRecord) = Nothing
            If _records.TryGetValue(mfid, result) Then Return result
            result = New Dictionary(Of String, MasterfileRecord)
            For Each line In Lines(Path.Combine("mf", mfid & ".txt"))
                Dim p() As String = line.Split(ControlChars.Tab)
                If p.Length < 9 Then Continue For
                Dim r As New MasterfileRecord With {
                    .Dist = Unescape(p(0)), .FY = Unescape(p(1)), .Key = Unescape(p(2)), .RecordSize = Unescape(p(3)),
                    .NumberOfRecords = Unescape(p(4)), .Parm4_2 = Unescape(p(5)), .Parm4_3 = Unescape(p(6)),
                    .Parm6_2 = Unescape(p(7)), .Body = Unescape(p(8))}
                result(r.Identity) = r
            Next
            _records(mfid) = result
            Return result
        End Function

        Public Sub SaveRecords(mfid As String)
            mfid = mfid.Trim
            File.WriteAllLines(StorePath(Path.Combine("mf", mfid & ".txt")),
                Records(mfid).Values.Select(Function(r) String.Join(ControlChars.Tab,
                    New String() {r.Dist, r.FY, r.Key, r.RecordSize, r.NumberOfRecords, r.Parm4_2, r.Parm4_3, r.Parm6_2, r.Body}.Select(Function(s) Escape(s)))))
        End Sub

        ''' <summary>Record strings of an XDS table; a seeded table is built on first use.</summary>
        Public Function XdsTable(tableName As String) As List(Of String)
            Dim result As List(Of String) = Nothing
            If _xds.TryGetValue(tableName, result) Then Return result
            Dim file As String = StorePath(Path.Combine("xds", tableName & ".txt"))
            If IO.File.Exists(file) Then
                result = IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToList()
            Else
                Try
                    result = BuildXdsFromSeed(tableName)
                Catch ex As Exception
                    ' Not kept, so the table is built again on the next request.
                    Log("XDS SEED " & tableName & " not built: " & ex.ToString)
                    Return New List(Of String)
                End Try
                IO.File.WriteAllLines(file, result)
            End If
            _xds(tableName) = result
            Return result
        End Function

        ''' <summary>Appends a report to the report log and returns its number (1, 2, ...).</summary>
        Public Function LogReport(user As String, command As String, data As String) As Integer
            Dim number As Integer = Lines("reports.txt").Count + 1
            File.AppendAllText(StorePath("reports.txt"), String.Join(ControlChars.Tab, New String() {
                number.ToString, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), Escape(user), command, Escape(data)}) & Environment.NewLine)
            Return number
        End Function

        Public Sub Log(text As String)
            Try
                File.AppendAllText(StorePath("server.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff ") & text & Environment.NewLine)
            Catch ex As IOException
            End Try
        End Sub

        Public Shared Function Escape(text As String) As String
            If text Is Nothing Then Return ""
            Return text.Replace("\", "\\").Replace(ControlChars.Tab, "\t").Replace(ControlChars.Cr, "\r").Replace(ControlChars.Lf, "\n")
        End Function

        Public Shared Function Unescape(text As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < text.Length
                If text(i) = "\"c AndAlso i + 1 < text.Length Then
                    Select Case text(i + 1)
                        Case "t"c : sb.Append(ControlChars.Tab)
                        Case "r"c : sb.Append(ControlChars.Cr)
                        Case "n"c : sb.Append(ControlChars.Lf)
                        Case Else : sb.Append(text(i + 1))
                    End Select
                    i += 2
                Else
                    sb.Append(text(i))
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function
#End Region

    End Class

End Namespace
