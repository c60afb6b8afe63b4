' Stand-in for VistaDB's direct data access (namespace VistaDB.DDA): VistaDBEngine, databases and
' table cursors. Each table handle has its own cursor, active index, filter and scope over the rows
' of one SQLite table; indexes are the SQLite indexes of the file (their columns give the order).
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports VistaDB.Diagnostic
Imports VistaDB.Engine

Namespace VistaDB.DDA
    Public Enum VistaDBXmlWriteMode
        All
    End Enum

    Public Enum VistaDBXmlReadMode
        All
    End Enum

    Public Interface IVistaDBDDA
        Function OpenDatabase(fileName As String, mode As VistaDBDatabaseOpenMode, encryptionKey As String) As IVistaDBDatabase
        Sub PackDatabase(fileName As String, encryptionKey As String, backup As Boolean, callback As Object)
    End Interface

    Public NotInheritable Class VistaDBEngine
        Implements IVistaDBDDA
        Public Shared ReadOnly Property Connections As New VistaDBEngine

        Public Function OpenDDA() As IVistaDBDDA
            Return Me
        End Function

        ''' <summary>DDA connections hold nothing between calls: a file closes with its last handle.</summary>
        Public Sub Clear()
        End Sub

        ''' <summary>
        ''' The encryption key is ignored here, where VistaDB uses it to open an encrypted database.
        ''' Any mode other than ExclusiveReadWrite opens the file the same way, so a database opened
        ''' read-only in this stub still accepts writes.
        ''' </summary>
        Private Function OpenDatabase(fileName As String, mode As VistaDBDatabaseOpenMode, encryptionKey As String) As IVistaDBDatabase Implements IVistaDBDDA.OpenDatabase
            Return New Database(DataFile.Open(fileName, mode = VistaDBDatabaseOpenMode.ExclusiveReadWrite))
        End Function

        ''' <summary>
        ''' The backup flag and the callback are ignored. The file is compacted with the SQLite
        ''' VACUUM command.
        ''' </summary>
        Private Sub PackDatabase(fileName As String, encryptionKey As String, backup As Boolean, callback As Object) Implements IVistaDBDDA.PackDatabase
            Dim f = DataFile.Open(fileName, True)
            Try
                f.Exec("VACUUM")
            Finally
                f.Release()
            End Try
        End Sub
    End Class

    Public Interface IVistaDBDatabase
        Inherits IDisposable
        Function OpenTable(name As String, exclusive As Boolean, [readOnly] As Boolean) As IVistaDBTable
        Sub Close()
        Function TableSchema(name As String) As IVistaDBTableSchema
        Sub ClearXmlTransferList()
        Sub AddToXmlTransferList(tableName As String)
        Sub ExportXml(xmlFile As String, mode As VistaDBXmlWriteMode)
        Sub ImportXml(xmlFile As String, mode As VistaDBXmlReadMode, interruptOnError As Boolean)
    End Interface

    Public Interface IVistaDBTableSchema
        ReadOnly Property ColumnCount As Integer
        Default ReadOnly Property Item(index As Integer) As IVistaDBColumnAttributes
    End Interface

    Public Interface IVistaDBColumnAttributes
        ReadOnly Property Name As String
    End Interface

    Public Interface IVistaDBIndexInformation
        ReadOnly Property Name As String
    End Interface

    Public Interface IVistaDBIndexCollection
        Inherits IEnumerable(Of IVistaDBIndexInformation)
    End Interface

    Public Interface IVistaDBRow
        ReadOnly Property RowId As Long
        Default ReadOnly Property Item(columnName As String) As IVistaDBValue
    End Interface

    Public Interface IVistaDBTable
        Inherits IDisposable
        WriteOnly Property ActiveIndex As String
        Function Find(keyExpr As String, indexName As String, partialMatching As Boolean, softPosition As Boolean) As Boolean
        Sub SetFilter(expression As String, optimize As Boolean)
        Sub ResetFilter()
        Sub SetScope(lowKeyExpr As String, highKeyExpr As String)
        Sub ResetScope()
        Sub First()
        Sub Last()
        Sub [Next]()
        Sub MoveBy(rows As Integer)
        ReadOnly Property EndOfTable As Boolean
        ReadOnly Property StartOfTable As Boolean
        ReadOnly Property RowCount As Long
        Function [Get](columnName As String) As IVistaDBValue
        Sub PutString(columnName As String, value As String)
        Sub PutDouble(columnName As String, value As Double)
        Sub PutInt64(columnName As String, value As Long)
        Sub PutBoolean(columnName As String, value As Boolean)
        Sub PutDateTime(columnName As String, value As DateTime)
        Sub PutNull(columnName As String)
        Sub GetToFile(columnName As String, fileName As String)
        Sub PutFromFile(columnName As String, fileName As String)
        Sub Insert()
        Sub Post()
        Sub Delete()
        Sub Lock(rowId As Long)
        Sub Unlock(rowId As Long)
        ReadOnly Property CurrentRow As IVistaDBRow
        Sub CreateIndex(name As String, keyExpr As String, primary As Boolean, unique As Boolean)
        Sub DropIndex(name As String)
        ReadOnly Property RegularIndexes As IVistaDBIndexCollection
        Sub Close()
    End Interface

    Friend NotInheritable Class Value
        Implements IVistaDBValue
        Private ReadOnly V As Object
        Friend Sub New(v As Object)
            Me.V = v
        End Sub
        Public ReadOnly Property Value As Object Implements IVistaDBValue.Value
            Get
                Return V
            End Get
        End Property
        Public ReadOnly Property IsNull As Boolean Implements IVistaDBValue.IsNull
            Get
                Return V Is Nothing
            End Get
        End Property
    End Class

    Friend NotInheritable Class Named
        Implements IVistaDBColumnAttributes, IVistaDBIndexInformation
        Friend Sub New(n As String)
            Name = n
        End Sub
        Public ReadOnly Property Name As String Implements IVistaDBColumnAttributes.Name, IVistaDBIndexInformation.Name
    End Class

    Friend NotInheritable Class Schema
        Implements IVistaDBTableSchema, IVistaDBIndexCollection
        Private ReadOnly Names As List(Of Named)
        Friend Sub New(names As IEnumerable(Of String))
            Me.Names = names.Select(Function(n) New Named(n)).ToList()
        End Sub
        Public ReadOnly Property ColumnCount As Integer Implements IVistaDBTableSchema.ColumnCount
            Get
                Return Names.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As IVistaDBColumnAttributes Implements IVistaDBTableSchema.Item
            Get
                Return Names(index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of IVistaDBIndexInformation) Implements IEnumerable(Of IVistaDBIndexInformation).GetEnumerator
            Return Names.Cast(Of IVistaDBIndexInformation).GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Friend NotInheritable Class Row
        Implements IVistaDBRow
        Private ReadOnly T As Table
        Friend Sub New(t As Table, id As Long)
            Me.T = t
            RowId = id
        End Sub
        Public ReadOnly Property RowId As Long Implements IVistaDBRow.RowId
        Default Public ReadOnly Property Item(columnName As String) As IVistaDBValue Implements IVistaDBRow.Item
            Get
                Return T.Get(columnName)
            End Get
        End Property
    End Class

    Friend NotInheritable Class Database
        Implements IVistaDBDatabase
        Private File As DataFile
        Private ReadOnly Tables As New List(Of Table)
        Private ReadOnly Transfer As New List(Of String)

        Friend Sub New(f As DataFile)
            File = f
        End Sub

        ''' <summary>
        ''' The exclusive and readOnly flags are ignored, so a table opened read-only still accepts
        ''' Post and Delete, which VistaDB refuses on such a table.
        ''' </summary>
        Public Function OpenTable(name As String, exclusive As Boolean, [readOnly] As Boolean) As IVistaDBTable Implements IVistaDBDatabase.OpenTable
            Dim t As New Table(File, File.Table(name).Name)
            Tables.Add(t)
            Return t
        End Function

        Public Sub Close() Implements IVistaDBDatabase.Close
            If File Is Nothing Then Return
            For Each t In Tables
                t.Close()
            Next
            File.Release()
            File = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function TableSchema(name As String) As IVistaDBTableSchema Implements IVistaDBDatabase.TableSchema
            Return New Schema(File.Table(name).Cols)
        End Function

        Public Sub ClearXmlTransferList() Implements IVistaDBDatabase.ClearXmlTransferList
            Transfer.Clear()
        End Sub

        Public Sub AddToXmlTransferList(tableName As String) Implements IVistaDBDatabase.AddToXmlTransferList
            Transfer.Add(tableName)
        End Sub

        ''' <summary>Writes the tables of the transfer list, with their schema, as one DataSet XML file.</summary>
        Public Sub ExportXml(xmlFile As String, mode As VistaDBXmlWriteMode) Implements IVistaDBDatabase.ExportXml
            Dim ds As New DataSet("VistaDB")
            For Each n In Transfer
                Dim d = File.Table(n), dt = ds.Tables.Add(d.Name)
                For i = 0 To d.Cols.Count - 1
                    dt.Columns.Add(d.Cols(i), DataFile.Type(d.Types(i)))
                Next
                For Each r In d.Rows.Values
                    dt.Rows.Add(r.Select(Function(v) If(v, DBNull.Value)).ToArray())
                Next
            Next
            ds.WriteXml(xmlFile, XmlWriteMode.WriteSchema)
        End Sub

        ''' <summary>Adds the rows of an exported file to the tables of the transfer list, matching columns by name.</summary>
        Public Sub ImportXml(xmlFile As String, mode As VistaDBXmlReadMode, interruptOnError As Boolean) Implements IVistaDBDatabase.ImportXml
            Dim ds As New DataSet()
            ds.ReadXml(xmlFile)
            For Each n In Transfer.Where(Function(x) ds.Tables.Contains(x))
                Dim d = File.Table(n)
                For Each r As DataRow In ds.Tables(n).Rows
                    Dim v As New Dictionary(Of Integer, Object)
                    For Each c As DataColumn In r.Table.Columns
                        If d.Col(c.ColumnName) >= 0 AndAlso Not IsDBNull(r(c)) Then v(d.Col(c.ColumnName)) = r(c)
                    Next
                    File.InsertRow(d, v)
                Next
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Filter expressions: column op literal, joined by AND, with parentheses. Literals are quoted
    ''' text (dates such as 'January 05 2010 11:59:59 PM' are compared as dates), True/False or numbers.
    ''' </summary>
    Friend NotInheritable Class Filter
        Private ReadOnly Tok As New List(Of String)
        Private P As Integer
        Friend ReadOnly Cols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Test As Func(Of TableData, Object(), Boolean)

        Friend Sub New(expr As String)
            For Each m As Match In Regex.Matches(expr, "'(?:[^']|'')*'|<=|>=|<>|[=<>()]|[^\s=<>()']+")
                Tok.Add(m.Value)
            Next
            Test = ParseAnd()
        End Sub

        Private Function ParseAnd() As Func(Of TableData, Object(), Boolean)
            Dim f = ParseTerm()
            While P < Tok.Count AndAlso Tok(P).Equals("AND", StringComparison.OrdinalIgnoreCase)
                P += 1
                Dim a = f, b = ParseTerm()
                f = Function(t, r) a(t, r) AndAlso b(t, r)
            End While
            Return f
        End Function

        Private Function ParseTerm() As Func(Of TableData, Object(), Boolean)
            If Tok(P) = "(" Then
                P += 1
                Dim f = ParseAnd()
                P += 1
                Return f
            End If
            Dim col = Tok(P), op = Tok(P + 1), s = Tok(P + 2), lit As Object = s
            P += 3
            Cols.Add(col)
            If s.StartsWith("'") Then
                lit = s.Substring(1, s.Length - 2).Replace("''", "'")
            ElseIf s.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("False", StringComparison.OrdinalIgnoreCase) Then
                lit = CBool(s)
            Else
                lit = Double.Parse(s, CultureInfo.InvariantCulture)
            End If
            Return Function(t, r)
                       Dim v = r(t.Col(col))
                       If v Is Nothing Then Return False
                       If TypeOf v Is Date AndAlso TypeOf lit Is String Then lit = DataFile.ToDate(lit)
                       Dim c = DataFile.Compare(v, lit)
                       Select Case op
                           Case "=" : Return c = 0
                           Case "<>" : Return c <> 0
                           Case "<" : Return c < 0
                           Case ">" : Return c > 0
                           Case "<=" : Return c <= 0
                       End Select
                       Return c >= 0
                   End Function
        End Function
    End Class

    Friend NotInheritable Class Table
        Implements IVistaDBTable
        Private File As DataFile
        Private ReadOnly Name As String
        Private IndexName As String
        Private Filt As Filter
        Private ScopeIx As String, ScopeLow, ScopeHigh As List(Of Object)
        Private View As List(Of Long), ViewData As TableData, ViewVersion As Integer
        ''' <summary>Position in View: -1 before the first row, Integer.MaxValue after the last.</summary>
        Private Pos As Integer
        Private CurId As Long
        Private ReadOnly Pending As New Dictionary(Of Integer, Object)
        Private Inserting As Boolean

        Friend Sub New(f As DataFile, name As String)
            File = f
            Me.Name = name
        End Sub

        Private Function Data() As TableData
            Return File.Table(Name)
        End Function

        Private Shared Function Index(d As TableData, name As String) As Integer()
            Dim ix As Integer() = Nothing
            If name Is Nothing OrElse Not d.Indexes.TryGetValue(name, ix) Then Throw New VistaDBException(141, "Index " & name & " not found in " & d.Name)
            Return ix
        End Function

        ''' <summary>Key expression NAME:'text';NAME:number; the parts match the index columns by position.</summary>
        Private Shared Function ParseKey(key As String) As List(Of Object)
            Dim l As New List(Of Object)
            For Each m As Match In Regex.Matches(key, "[^:;]*:\s*(?:'((?:[^']|'')*)'|([^;]*))")
                If m.Groups(1).Success Then
                    l.Add(m.Groups(1).Value.Replace("''", "'"))
                Else
                    Dim d As Double, s = m.Groups(2).Value.Trim
                    l.Add(If(Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d), CObj(d), s))
                End If
            Next
            Return l
        End Function

        Private Shared Function CompareKey(ix As Integer(), r As Object(), key As List(Of Object)) As Integer
            For k = 0 To Math.Min(ix.Length, key.Count) - 1
                Dim c = DataFile.Compare(r(ix(k)), key(k))
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        Private Shared Function CompareRows(d As TableData, ix As Integer(), a As Long, b As Long) As Integer
            Dim ra = d.Rows(a), rb = d.Rows(b)
            For Each i In ix
                Dim c = DataFile.Compare(ra(i), rb(i))
                If c <> 0 Then Return c
            Next
            Return a.CompareTo(b)
        End Function

        Private Function Visible(d As TableData, r As Object()) As Boolean
            If Filt IsNot Nothing AndAlso Not Filt.Test(d, r) Then Return False
            If ScopeIx Is Nothing Then Return True
            Dim ix = Index(d, ScopeIx)
            Return CompareKey(ix, r, ScopeLow) >= 0 AndAlso CompareKey(ix, r, ScopeHigh) <= 0
        End Function

        Private Function Uses(d As TableData, i As Integer) As Boolean
            Return (IndexName IsNot Nothing AndAlso Index(d, IndexName).Contains(i)) OrElse
                   (ScopeIx IsNot Nothing AndAlso Index(d, ScopeIx).Contains(i)) OrElse
                   (Filt IsNot Nothing AndAlso Filt.Cols.Contains(d.Cols(i)))
        End Function

        ''' <summary>
        ''' The visible rows in active-index order, built again after a write that may move or hide
        ''' rows; the cursor stays on its row, or on the row that took the place of a deleted one.
        ''' </summary>
        Private Function Walk() As List(Of Long)
            Dim d = Data()
            If View IsNot Nothing AndAlso ViewData Is d AndAlso (ViewVersion = d.Version OrElse
                (ViewVersion = d.Version - 1 AndAlso d.LastCols IsNot Nothing AndAlso Not d.LastCols.Any(Function(i) Uses(d, i)))) Then
                ViewVersion = d.Version
                Return View
            End If
            View = d.Rows.Where(Function(kv) Visible(d, kv.Value)).Select(Function(kv) kv.Key).ToList()
            If IndexName IsNot Nothing Then
                Dim ix = Index(d, IndexName)
                View.Sort(Function(a, b) CompareRows(d, ix, a, b))
            End If
            ViewData = d
            ViewVersion = d.Version
            Dim p = If(CurId = 0, -1, View.IndexOf(CurId))
            Go(If(p >= 0, p, Math.Min(Pos, View.Count)), False)
            Return View
        End Function

        Private Sub Go(p As Integer, Optional refresh As Boolean = True)
            Dim v = If(refresh, Walk(), View)
            Pos = If(p < 0, -1, If(p >= v.Count, Integer.MaxValue, p))
            CurId = If(Pos >= 0 AndAlso Pos < v.Count, v(Pos), 0)
            If refresh Then
                Pending.Clear()
                Inserting = False
            End If
        End Sub

        Public WriteOnly Property ActiveIndex As String Implements IVistaDBTable.ActiveIndex
            Set(value As String)
                Index(Data(), value)
                Walk()
                IndexName = value
                View = Nothing
            End Set
        End Property

        ''' <summary>
        ''' The partialMatching and softPosition flags are ignored: a key that matches no visible
        ''' row always leaves the cursor after the last row, where VistaDB with softPosition set
        ''' would stand on the nearest row instead.
        ''' </summary>
        Public Function Find(keyExpr As String, indexName As String, partialMatching As Boolean, softPosition As Boolean) As Boolean Implements IVistaDBTable.Find
            Dim d = Data(), ix = Index(d, indexName), key = ParseKey(keyExpr), found As Long = 0
            For Each kv In d.Rows
                If CompareKey(ix, kv.Value, key) = 0 AndAlso Visible(d, kv.Value) AndAlso (found = 0 OrElse CompareRows(d, ix, kv.Key, found) < 0) Then found = kv.Key
            Next
            Go(If(found = 0, Integer.MaxValue, Walk().IndexOf(found)))
            Return found <> 0
        End Function

        Public Sub SetFilter(expression As String, optimize As Boolean) Implements IVistaDBTable.SetFilter
            Dim f As New Filter(expression), d = Data()
            For Each c In f.Cols.Where(Function(x) d.Col(x) < 0)
                Throw New VistaDBException(150, "Column " & c & " not found in " & Name)
            Next
            Walk()
            Filt = f
            View = Nothing
        End Sub

        Public Sub ResetFilter() Implements IVistaDBTable.ResetFilter
            Walk()
            Filt = Nothing
            View = Nothing
        End Sub

        Public Sub SetScope(lowKeyExpr As String, highKeyExpr As String) Implements IVistaDBTable.SetScope
            Index(Data(), IndexName)
            Walk()
            ScopeIx = IndexName
            ScopeLow = ParseKey(lowKeyExpr)
            ScopeHigh = ParseKey(highKeyExpr)
            View = Nothing
        End Sub

        Public Sub ResetScope() Implements IVistaDBTable.ResetScope
            Walk()
            ScopeIx = Nothing
            View = Nothing
        End Sub

        Public Sub First() Implements IVistaDBTable.First
            Go(0)
        End Sub

        Public Sub Last() Implements IVistaDBTable.Last
            Go(Walk().Count - 1)
        End Sub

        Public Sub [Next]() Implements IVistaDBTable.Next
            MoveBy(1)
        End Sub

        Public Sub MoveBy(rows As Integer) Implements IVistaDBTable.MoveBy
            Dim v = Walk()
            Go(Math.Min(Pos, v.Count) + rows)
        End Sub

        Public ReadOnly Property EndOfTable As Boolean Implements IVistaDBTable.EndOfTable
            Get
                Return Pos >= Walk().Count
            End Get
        End Property

        Public ReadOnly Property StartOfTable As Boolean Implements IVistaDBTable.StartOfTable
            Get
                Walk()
                Return Pos < 0
            End Get
        End Property

        Public ReadOnly Property RowCount As Long Implements IVistaDBTable.RowCount
            Get
                Return Data().Rows.Count
            End Get
        End Property

        ''' <summary>A value put and not yet posted, else the current row's; Nothing off the rows.</summary>
        Public Function [Get](columnName As String) As IVistaDBValue Implements IVistaDBTable.Get
            Dim d = Data(), i = d.Col(columnName), v As Object = Nothing, r As Object() = Nothing
            If i < 0 Then Throw New VistaDBException(181, "Column " & columnName & " not found in " & Name)
            Walk()
            If Not Pending.TryGetValue(i, v) AndAlso Not Inserting AndAlso d.Rows.TryGetValue(CurId, r) Then v = r(i)
            Return New Value(v)
        End Function

        ''' <summary>A column the table does not have is ignored.</summary>
        Private Sub Put(columnName As String, value As Object)
            Dim i = Data().Col(columnName)
            If i >= 0 Then Pending(i) = value
        End Sub

        Public Sub PutString(columnName As String, value As String) Implements IVistaDBTable.PutString
            Put(columnName, value)
        End Sub

        Public Sub PutDouble(columnName As String, value As Double) Implements IVistaDBTable.PutDouble
            Put(columnName, value)
        End Sub

        Public Sub PutInt64(columnName As String, value As Long) Implements IVistaDBTable.PutInt64
            Put(columnName, value)
        End Sub

        Public Sub PutBoolean(columnName As String, value As Boolean) Implements IVistaDBTable.PutBoolean
            Put(columnName, value)
        End Sub

        Public Sub PutDateTime(columnName As String, value As Date) Implements IVistaDBTable.PutDateTime
            Put(columnName, value)
        End Sub

        Public Sub PutNull(columnName As String) Implements IVistaDBTable.PutNull
            Put(columnName, Nothing)
        End Sub

        ''' <summary>Writes a binary column to a file; nothing is written for a null value or an unknown column.</summary>
        Public Sub GetToFile(columnName As String, fileName As String) Implements IVistaDBTable.GetToFile
            If Data().Col(columnName) < 0 Then Return
            Dim b = TryCast([Get](columnName).Value, Byte())
            If b IsNot Nothing Then IO.File.WriteAllBytes(fileName, b)
        End Sub

        Public Sub PutFromFile(columnName As String, fileName As String) Implements IVistaDBTable.PutFromFile
            Put(columnName, IO.File.ReadAllBytes(fileName))
        End Sub

        Public Sub Insert() Implements IVistaDBTable.Insert
            Walk()
            Pending.Clear()
            Inserting = True
        End Sub

        ''' <summary>Writes the pending insert or edit; the cursor then stands on that row.</summary>
        Public Sub Post() Implements IVistaDBTable.Post
            Dim d = Data()
            If Inserting Then
                CurId = File.InsertRow(d, Pending)
            ElseIf Pending.Count > 0 AndAlso d.Rows.ContainsKey(CurId) Then
                File.UpdateRow(d, CurId, Pending)
            End If
            Pending.Clear()
            Inserting = False
        End Sub

        Public Sub Delete() Implements IVistaDBTable.Delete
            Walk()
            Pending.Clear()
            Inserting = False
            ' A deleted row's lock goes with it; the Unlock that follows is on the next row.
            If CurId <> 0 Then File.Unlock(Name, CurId, Me) : File.DeleteRow(Data(), CurId)
        End Sub

        Public Sub Lock(rowId As Long) Implements IVistaDBTable.Lock
            File.Lock(Name, rowId, Me)
        End Sub

        Public Sub Unlock(rowId As Long) Implements IVistaDBTable.Unlock
            File.Unlock(Name, rowId, Me)
        End Sub

        Public ReadOnly Property CurrentRow As IVistaDBRow Implements IVistaDBTable.CurrentRow
            Get
                Walk()
                Return New Row(Me, CurId)
            End Get
        End Property

        ''' <summary>
        ''' The primary and unique flags are ignored, so every index is a plain SQLite index and
        ''' accepts duplicate keys, where a unique or primary index in VistaDB rejects them.
        ''' </summary>
        Public Sub CreateIndex(name As String, keyExpr As String, primary As Boolean, unique As Boolean) Implements IVistaDBTable.CreateIndex
            File.Exec("CREATE INDEX [" & name & "] ON [" & Me.Name & "] (" & String.Join(",", keyExpr.Split(";"c).Select(Function(c) "[" & c.Trim & "]")) & ")")
            File.Invalidate()
        End Sub

        Public Sub DropIndex(name As String) Implements IVistaDBTable.DropIndex
            File.Exec("DROP INDEX [" & name & "]")
            File.Invalidate()
        End Sub

        Public ReadOnly Property RegularIndexes As IVistaDBIndexCollection Implements IVistaDBTable.RegularIndexes
            Get
                Return New Schema(Data().Indexes.Keys)
            End Get
        End Property

        Public Sub Close() Implements IVistaDBTable.Close
            If File Is Nothing Then Return
            File.UnlockAll(Me)
            File = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
