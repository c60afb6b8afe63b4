' Stand-in for VistaDB's ADO.NET provider (namespace VistaDB.Provider). SQL runs on the SQLite
' connection of the data file that the DDA handles share, so both see the same rows at once. Text
' columns compare without case (COLLATE NOCASE); text parameters lose their trailing blanks, as
' fixed-width values are stored without them.
Imports System.Data.Common
Imports VistaDB.Engine

Namespace VistaDB.Provider
    Public Class VistaDBConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Public WriteOnly Property DataSource As String
            Set(value As String)
                Me("Data Source") = value
            End Set
        End Property

        Public WriteOnly Property OpenMode As VistaDBDatabaseOpenMode
            Set(value As VistaDBDatabaseOpenMode)
                Me("Open Mode") = value.ToString
            End Set
        End Property

        ''' <summary>
        ''' Pooling, Min Pool Size and Max Pool Size are only stored in the string, and Open reads
        ''' just Data Source and Open Mode, so this stub keeps no pool, unlike VistaDB, which pools
        ''' connections when Pooling is on.
        ''' </summary>
        Public WriteOnly Property Pooling As Boolean
            Set(value As Boolean)
                Me("Pooling") = value
            End Set
        End Property

        Public WriteOnly Property MinPoolSize As Integer
            Set(value As Integer)
                Me("Min Pool Size") = value
            End Set
        End Property

        Public WriteOnly Property MaxPoolSize As Integer
            Set(value As Integer)
                Me("Max Pool Size") = value
            End Set
        End Property
    End Class

    Public Class VistaDBConnection
        Implements IDisposable
        Friend File As DataFile
        Friend Pending As VistaDBTransaction
        Public Property ConnectionString As String

        Public Sub Open()
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim mode As Object = Nothing
            b.TryGetValue("Open Mode", mode)
            ' NonexclusiveReadOnly opens the file just as NonexclusiveReadWrite does, so writes
            ' still succeed, unlike VistaDB, where a read-only open refuses them; only
            ' ExclusiveReadWrite is told apart.
            File = DataFile.Open(CStr(b("Data Source")), CStr(mode) = VistaDBDatabaseOpenMode.ExclusiveReadWrite.ToString)
        End Sub

        ''' <summary>SQL on this connection joins the transaction until Commit or Rollback; Close rolls back one still open.</summary>
        Public Function BeginTransaction() As VistaDBTransaction
            Pending = New VistaDBTransaction(Me)
            Return Pending
        End Function

        Public Sub Close()
            If Pending IsNot Nothing Then Pending.Rollback()
            If File IsNot Nothing Then File.Release()
            File = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Nothing is pooled: Close already releases the file.</summary>
        Public Shared Sub ClearAllPools()
        End Sub
    End Class

    Public Class VistaDBTransaction
        Private ReadOnly Connection As VistaDBConnection

        Friend Sub New(connection As VistaDBConnection)
            Me.Connection = connection
            connection.File.Exec("BEGIN")
        End Sub

        Public Sub Commit()
            Connection.File.Exec("COMMIT")
            Connection.Pending = Nothing
        End Sub

        Public Sub Rollback()
            Connection.File.Exec("ROLLBACK")
            Connection.File.Invalidate()
            Connection.Pending = Nothing
        End Sub
    End Class

    Public Class VistaDBParameterCollection
        Inherits Dictionary(Of String, Object)

        Public Sub AddWithValue(parameterName As String, value As Object)
            Me(parameterName) = value
        End Sub
    End Class

    Public Class VistaDBCommand
        Public Property CommandText As String
        Public Property Connection As VistaDBConnection
        Public Property Transaction As VistaDBTransaction
        Public ReadOnly Property Parameters As New VistaDBParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As VistaDBConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            ExecuteNonQuery = Connection.File.Exec(CommandText, Parameters)
            Connection.File.Invalidate()
        End Function
    End Class

    Public Class VistaDBDataAdapter
        Implements IDisposable
        Public Property SelectCommand As VistaDBCommand
        Public Property UpdateCommand As VistaDBCommand

        ''' <summary>Adds the selected rows to the named table: dates as Date, bits as Boolean, integers as Long, floats as Double, char(n) padded.</summary>
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim t = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable)), n = 0
            Using c = SelectCommand.Connection.File.Command(SelectCommand.CommandText, SelectCommand.Parameters), r = c.ExecuteReader()
                Dim kinds(r.FieldCount - 1) As Char, widths(r.FieldCount - 1) As Integer
                For i = 0 To r.FieldCount - 1
                    kinds(i) = DataFile.Kind(r.GetDataTypeName(i), widths(i))
                    If Not t.Columns.Contains(r.GetName(i)) Then t.Columns.Add(r.GetName(i), DataFile.Type(kinds(i)))
                Next
                While r.Read()
                    Dim row = t.NewRow()
                    For i = 0 To r.FieldCount - 1
                        row(r.GetName(i)) = If(DataFile.FromDb(r.GetValue(i), kinds(i), widths(i)), DBNull.Value)
                    Next
                    t.Rows.Add(row)
                    n += 1
                End While
            End Using
            Return n
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
