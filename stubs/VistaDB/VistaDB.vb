' Stand-in for the VistaDB library (VistaDB.NET20.dll): the shared types of the namespaces VistaDB,
' VistaDB.Diagnostic and VistaDB.Engine. A data file (*.VDB5) is one SQLite database used through
' Mono.Data.Sqlite; DataFile holds the one connection per file that every handle of the process shares.
Imports System.Globalization
Imports System.IO
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB
    Public Enum VistaDBDatabaseOpenMode
        NonexclusiveReadOnly
        NonexclusiveReadWrite
        ExclusiveReadWrite
    End Enum

    Public Interface IVistaDBValue
        ReadOnly Property Value As Object
        ReadOnly Property IsNull As Boolean
    End Interface
End Namespace

Namespace VistaDB.Diagnostic
    ''' <summary>ErrorId 117: the database cannot be opened (in use, exclusive, missing); 164: the row is locked by another handle.</summary>
    Public Class VistaDBException
        Inherits Exception
        Public ReadOnly Property ErrorId As Integer
        Public Sub New(id As Integer, message As String)
            MyBase.New(message)
            ErrorId = id
        End Sub
    End Class
End Namespace

Namespace VistaDB.Engine
    ''' <summary>
    ''' One open data file: the SQLite connection shared by DDA and ADO handles, the open count
    ''' (exclusive opens), the row locks and a cache of each table's rows.
    ''' </summary>
    Public NotInheritable Class DataFile
        Private Shared ReadOnly Files As New Dictionary(Of String, DataFile)
        Private ReadOnly Name As String
        Private ReadOnly Conn As SqliteConnection
        Private Users As Integer
        Private Exclusive As Boolean
        Private DataVersion, Checked As Long
        Private ReadOnly Cache As New Dictionary(Of String, TableData)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly Locks As New Dictionary(Of String, Object)

        Private Sub New(name As String)
            Me.Name = name
            Conn = New SqliteConnection("Data Source=" & name & ";Version=3")
            Conn.Open()
            Try
                Exec("PRAGMA busy_timeout=10000")
                Exec("PRAGMA synchronous=OFF")
                Exec("SELECT count(*) FROM sqlite_master")
            Catch ex As SqliteException
                Conn.Dispose()
                Throw New VistaDBException(117, "Cannot open database " & name & ": " & ex.Message)
            End Try
        End Sub

        ''' <summary>The program's paths use backslashes; SQLite opens native paths.</summary>
        Friend Shared Function FullName(fileName As String) As String
            Return Path.GetFullPath(fileName.Trim.Replace("\"c, Path.DirectorySeparatorChar))
        End Function

        Friend Shared Function Open(fileName As String, exclusive As Boolean) As DataFile
            Dim p = FullName(fileName)
            Dim f As DataFile = Nothing
            If Files.TryGetValue(p, f) Then
                ' Exclusivity is tracked only in this process's Files table, so another process
                ' can still open the same file, unlike VistaDB, where an exclusive open keeps
                ' other processes out too.
                If exclusive OrElse f.Exclusive Then Throw New VistaDBException(117, "Cannot open database " & p & ": it is open elsewhere")
            Else
                If Not File.Exists(p) Then Throw New VistaDBException(117, "Cannot open database " & p & ": file not found")
                f = New DataFile(p)
                Files(p) = f
            End If
            f.Users += 1
            f.Exclusive = exclusive
            Return f
        End Function

        Friend Sub Release()
            Users -= 1
            If Users > 0 Then Return
            Files.Remove(Name)
            Conn.Close()
            Conn.Dispose()
        End Sub

        Friend Function Command(sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As SqliteCommand
            Dim c As New SqliteCommand(sql, Conn)
            If params IsNot Nothing Then
                For Each p In params
                    c.Parameters.AddWithValue(p.Key, ToDb(p.Value, Nothing))
                Next
            End If
            Return c
        End Function

        Friend Function Exec(sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As Integer
            Using c = Command(sql, params)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>After SQL from the program or a change of structure every table is read again.</summary>
        Friend Sub Invalidate()
            Cache.Clear()
        End Sub

        ''' <summary>The rows of a table, read again when another process has written to the file (checked every 200 ms).</summary>
        Friend Function Table(tableName As String) As TableData
            If Math.Abs(Environment.TickCount - Checked) > 200 OrElse Checked = 0 Then
                Using c = Command("PRAGMA data_version")
                    Dim v = CLng(c.ExecuteScalar())
                    If v <> DataVersion Then Cache.Clear() : DataVersion = v
                End Using
                Checked = Environment.TickCount
            End If
            Dim t As TableData = Nothing
            If Not Cache.TryGetValue(tableName, t) Then
                t = New TableData(Me, tableName)
                Cache(tableName) = t
            End If
            Return t
        End Function

        ''' <summary>Writes a new row (column index -> value) and returns its row id.</summary>
        Friend Function InsertRow(t As TableData, values As Dictionary(Of Integer, Object)) As Long
            Dim sql = "INSERT INTO [" & t.Name & "] DEFAULT VALUES"
            If values.Count > 0 Then
                sql = "INSERT INTO [" & t.Name & "] (" & String.Join(",", values.Keys.Select(Function(i) "[" & t.Cols(i) & "]")) &
                      ") VALUES (" & String.Join(",", values.Keys.Select(Function(i) "@p" & i)) & ")"
            End If
            Using c = Command(sql)
                For Each kv In values
                    c.Parameters.AddWithValue("@p" & kv.Key, ToDb(kv.Value, t.Types(kv.Key), t.Widths(kv.Key)))
                Next
                c.ExecuteNonQuery()
            End Using
            Return t.Reload(0, Nothing)
        End Function

        Friend Sub UpdateRow(t As TableData, id As Long, values As Dictionary(Of Integer, Object))
            Using c = Command("UPDATE [" & t.Name & "] SET " & String.Join(",", values.Keys.Select(Function(i) "[" & t.Cols(i) & "]=@p" & i)) & " WHERE rowid=" & id)
                For Each kv In values
                    c.Parameters.AddWithValue("@p" & kv.Key, ToDb(kv.Value, t.Types(kv.Key), t.Widths(kv.Key)))
                Next
                c.ExecuteNonQuery()
            End Using
            t.Reload(id, values.Keys.ToList())
        End Sub

        Friend Sub DeleteRow(t As TableData, id As Long)
            Exec("DELETE FROM [" & t.Name & "] WHERE rowid=" & id)
            Locks.Remove(t.Name.ToUpperInvariant & ":" & id)
            t.Reload(id, Nothing)
        End Sub

        ''' <summary>Row locks are held per table handle; a row held by another handle gives error 164.</summary>
        Friend Sub Lock(tableName As String, id As Long, owner As Object)
            If id = 0 Then Return
            Dim k = tableName.ToUpperInvariant & ":" & id, o As Object = Nothing
            If Locks.TryGetValue(k, o) AndAlso o IsNot owner Then Throw New VistaDBException(164, "Row " & id & " of " & tableName & " is locked by another user.")
            Locks(k) = owner
        End Sub

        Friend Sub Unlock(tableName As String, id As Long, owner As Object)
            Dim k = tableName.ToUpperInvariant & ":" & id, o As Object = Nothing
            If Locks.TryGetValue(k, o) AndAlso o Is owner Then Locks.Remove(k)
        End Sub

        Friend Sub UnlockAll(owner As Object)
            For Each k In Locks.Where(Function(kv) kv.Value Is owner).Select(Function(kv) kv.Key).ToList()
                Locks.Remove(k)
            Next
        End Sub

        ''' <summary>Type letter of a declared SQLite column type: C char(n) (space padded), S text, D date, B bit, I integer, F float, X binary.</summary>
        Friend Shared Function Kind(declared As String, ByRef width As Integer) As Char
            Dim t = If(declared, "").ToUpperInvariant
            width = 0
            If t.StartsWith("CHAR") OrElse t.StartsWith("NCHAR") Then
                Dim m = Text.RegularExpressions.Regex.Match(t, "\d+")
                If m.Success Then width = CInt(m.Value)
                Return "C"c
            End If
            If t.Contains("DATE") Then Return "D"c
            If t.StartsWith("BOOL") OrElse t = "BIT" Then Return "B"c
            If t.Contains("INT") Then Return "I"c
            If t.Contains("REAL") OrElse t.Contains("FLOA") OrElse t.Contains("DOUB") Then Return "F"c
            If t.Contains("BLOB") OrElse t.Contains("IMAGE") Then Return "X"c
            Return "S"c
        End Function

        ''' <summary>Value as stored: dates as ISO text, bits as 0/1, char(n) without trailing blanks (Get pads it again).</summary>
        Friend Shared Function ToDb(v As Object, kind As Char, Optional width As Integer = 0) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If kind = Nothing Then
                If TypeOf v Is Date Then kind = "D"c
                If TypeOf v Is Boolean Then kind = "B"c
                If TypeOf v Is String Then kind = "C"c
            End If
            Select Case kind
                Case "C"c
                    Dim s = CStr(v).TrimEnd()
                    Return If(width > 0 AndAlso s.Length > width, s.Substring(0, width), s)
                Case "S"c : Return CStr(v)
                Case "D"c : Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Case "B"c : Return If(CBool(v), 1L, 0L)
                Case "I"c : Return CLng(v)
                Case "F"c : Return CDbl(v)
            End Select
            Return v
        End Function

        Friend Shared Function FromDb(v As Object, kind As Char, width As Integer) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            Select Case kind
                Case "C"c : Return CStr(v).PadRight(width)
                Case "S"c : Return CStr(v)
                Case "D"c
                    If TypeOf v Is Date Then Return v
                    Return Date.Parse(CStr(v), CultureInfo.InvariantCulture)
                Case "B"c
                    If TypeOf v Is String Then Return CStr(v).Trim.ToUpperInvariant.StartsWith("T") OrElse CStr(v).Trim = "1"
                    Return CDbl(v) <> 0
                Case "I"c : Return CLng(v)
                Case "F"c : Return CDbl(v)
            End Select
            Return v
        End Function

        Friend Shared Function Type(kind As Char) As System.Type
            Select Case kind
                Case "D"c : Return GetType(Date)
                Case "B"c : Return GetType(Boolean)
                Case "I"c : Return GetType(Long)
                Case "F"c : Return GetType(Double)
                Case "X"c : Return GetType(Byte())
            End Select
            Return GetType(String)
        End Function

        ''' <summary>
        ''' Order and equality of stored values: nulls first; text ignores case and trailing blanks;
        ''' a text compared with a date, number or bit is converted (date literals in filters).
        ''' </summary>
        Friend Shared Function Compare(a As Object, b As Object) As Integer
            If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, If(b Is Nothing, 0, -1), 1)
            If TypeOf a Is String AndAlso TypeOf b Is String Then
                Return String.CompareOrdinal(CStr(a).TrimEnd().ToLowerInvariant, CStr(b).TrimEnd().ToLowerInvariant)
            End If
            If TypeOf a Is Date OrElse TypeOf b Is Date Then Return Date.Compare(ToDate(a), ToDate(b))
            If TypeOf a Is Boolean OrElse TypeOf b Is Boolean Then Return CBool(a).CompareTo(CBool(b))
            If Not TypeOf a Is String AndAlso Not TypeOf b Is String Then Return CDbl(a).CompareTo(CDbl(b))
            Dim x, y As Double
            If Double.TryParse(a.ToString, x) AndAlso Double.TryParse(b.ToString, y) Then Return x.CompareTo(y)
            Return String.CompareOrdinal(a.ToString.TrimEnd.ToLowerInvariant, b.ToString.TrimEnd.ToLowerInvariant)
        End Function

        Friend Shared Function ToDate(v As Object) As Date
            If TypeOf v Is Date Then Return CDate(v)
            Dim d As Date
            If Date.TryParse(CStr(v), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
            Return Date.Parse(CStr(v), CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>A table's columns, indexes and rows (row id -> values), shared by every handle on it.</summary>
    Friend NotInheritable Class TableData
        Friend ReadOnly File As DataFile
        Friend ReadOnly Name As String
        Friend ReadOnly Cols As New List(Of String)
        Friend ReadOnly Types As New List(Of Char)
        Friend ReadOnly Widths As New List(Of Integer)
        Private ReadOnly ColIx As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Indexes As New Dictionary(Of String, Integer())(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Rows As New SortedDictionary(Of Long, Object())
        ''' <summary>Raised on every write; LastCols are the columns of the last update (Nothing for insert/delete).</summary>
        Friend Version As Integer
        Friend LastCols As IEnumerable(Of Integer)

        Friend Sub New(f As DataFile, tableName As String)
            File = f
            Using c = f.Command("SELECT name FROM sqlite_master WHERE type='table' AND name=@n COLLATE NOCASE", {New KeyValuePair(Of String, Object)("@n", tableName)})
                Name = CStr(c.ExecuteScalar())
            End Using
            If Name Is Nothing Then Throw New VistaDBException(131, "Table " & tableName & " not found")
            Using c = f.Command("PRAGMA table_info([" & Name & "])"), r = c.ExecuteReader()
                While r.Read()
                    Dim w As Integer
                    ColIx(r.GetString(1)) = Cols.Count
                    Cols.Add(r.GetString(1))
                    Types.Add(DataFile.Kind(r.GetValue(2).ToString, w))
                    Widths.Add(w)
                End While
            End Using
            Dim names As New List(Of String)
            Using c = f.Command("SELECT name FROM sqlite_master WHERE type='index' AND tbl_name=@n AND sql IS NOT NULL ORDER BY rowid", {New KeyValuePair(Of String, Object)("@n", Name)}), r = c.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
            For Each n In names
                Dim ix As New List(Of Integer)
                Using c = f.Command("PRAGMA index_info([" & n & "])"), r = c.ExecuteReader()
                    While r.Read() : ix.Add(Col(r.GetString(2))) : End While
                End Using
                Indexes(n) = ix.ToArray()
            Next
            Load("")
        End Sub

        ''' <summary>Reads rows into the cache and returns the id of the last one read.</summary>
        Private Function Load(where As String) As Long
            Dim id As Long
            Using c = File.Command("SELECT rowid, * FROM [" & Name & "]" & where), r = c.ExecuteReader()
                While r.Read()
                    Dim v(Cols.Count - 1) As Object
                    For i = 0 To Cols.Count - 1
                        v(i) = DataFile.FromDb(r.GetValue(i + 1), Types(i), Widths(i))
                    Next
                    id = r.GetInt64(0)
                    Rows(id) = v
                End While
            End Using
            Return id
        End Function

        ''' <summary>Reads one row again after a write (a deleted row drops out; id 0 is the row just inserted) and returns its id.</summary>
        Friend Function Reload(id As Long, changed As IEnumerable(Of Integer)) As Long
            Rows.Remove(id)
            id = Load(" WHERE rowid=" & If(id = 0, "last_insert_rowid()", CStr(id)))
            Version += 1
            LastCols = changed
            Return id
        End Function

        Friend Function Col(colName As String) As Integer
            Dim i As Integer
            Return If(ColIx.TryGetValue(colName.Trim, i), i, -1)
        End Function
    End Class
End Namespace
