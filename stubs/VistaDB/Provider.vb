' Stands in for VistaDB.Provider, VistaDB's ADO.NET provider: connection, connection-string
' builder, transaction, command, parameters and data adapter, handing the program's SQL to SQLite.
Imports System.Data.Common
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB.Provider

    Public NotInheritable Class VistaDBConnectionStringBuilder
        Private ReadOnly Items As New DbConnectionStringBuilder()

        Public Sub New()
        End Sub

        Public Sub New(cConnStr As String)
            Items.ConnectionString = cConnStr
        End Sub

        Private Function Item(cKey As String, oDefault As Object) As Object
            Dim oVal As Object = Nothing
            Return If(Items.TryGetValue(cKey, oVal), oVal, oDefault)
        End Function

        Public Property DataSource As String
            Get
                Return CStr(Item("Data Source", ""))
            End Get
            Set(value As String)
                Items("Data Source") = value
            End Set
        End Property

        Public Property OpenMode As VistaDBDatabaseOpenMode
            Get
                Return CType([Enum].Parse(GetType(VistaDBDatabaseOpenMode), CStr(Item("Open Mode", "NonexclusiveReadWrite"))), VistaDBDatabaseOpenMode)
            End Get
            Set(value As VistaDBDatabaseOpenMode)
                Items("Open Mode") = value.ToString()
            End Set
        End Property

        Public Property Pooling As Boolean
            Get
                Return CBool(Item("Pooling", False))
            End Get
            Set(value As Boolean)
                Items("Pooling") = value
            End Set
        End Property

        Public Property MinPoolSize As Integer
            Get
                Return CInt(Item("Min Pool Size", 0))
            End Get
            Set(value As Integer)
                Items("Min Pool Size") = value
            End Set
        End Property

        Public Property MaxPoolSize As Integer
            Get
                Return CInt(Item("Max Pool Size", 100))
            End Get
            Set(value As Integer)
                Items("Max Pool Size") = value
            End Set
        End Property

        Public ReadOnly Property ConnectionString As String
            Get
                Return Items.ConnectionString
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A connection to a data file. A read-only connection does not count as a holder of the file,
    ''' so it never keeps out an exclusive open; a writable one does while it is open.
    ''' </summary>
    Public NotInheritable Class VistaDBConnection
        Implements IDisposable
        Public Property ConnectionString As String = ""
        Friend Sqlite As SqliteConnection
        Friend FilePath As String
        Private Held As Boolean

        Public Sub New()
        End Sub

        Public Sub New(cConnStr As String)
            ConnectionString = cConnStr
        End Sub

        Public Sub Open()
            Dim oCsb As New VistaDBConnectionStringBuilder(ConnectionString)
            Dim nMode As VistaDBDatabaseOpenMode = oCsb.OpenMode
            FilePath = Norm(oCsb.DataSource)
            If nMode <> VistaDBDatabaseOpenMode.NonexclusiveReadOnly Then
                Hold(FilePath, nMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite)
                Held = True
            End If
            Try
                Sqlite = Connect(FilePath, nMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly, oCsb.Pooling)
            Catch
                Close()
                Throw
            End Try
        End Sub

        ''' <summary>Starts an SQLite transaction; Close or Dispose before Commit rolls it back.</summary>
        Public Function BeginTransaction() As VistaDBTransaction
            If Sqlite Is Nothing Then Throw New VistaDBException(0, "The connection is not open")
            Try
                Return New VistaDBTransaction(FilePath, Sqlite.BeginTransaction())
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message)
            End Try
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close() : Sqlite.Dispose() : Sqlite = Nothing
            If Held Then Release(FilePath) : Held = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Releases the pooled read-only connections of this process.</summary>
        Public Shared Sub ClearAllPools()
            SqliteConnection.ClearAllPools()
        End Sub
    End Class

    ''' <summary>
    ''' The connection's SQLite transaction. Other connections see its statements' changes only at
    ''' Commit, so Commit counts as a change to every table.
    ''' </summary>
    Public NotInheritable Class VistaDBTransaction
        Implements IDisposable
        Private ReadOnly FilePath As String
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(cPath As String, oTrans As SqliteTransaction)
            FilePath = cPath
            Sqlite = oTrans
        End Sub

        Public Sub Commit()
            Try
                Sqlite.Commit()
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message)
            Finally
                Bump(FilePath, "*")
            End Try
        End Sub

        Public Sub Rollback()
            Try
                Sqlite.Rollback()
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message)
            End Try
        End Sub

        ''' <summary>Rolls back when neither Commit nor Rollback ran.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Keeps only a name and a value, unlike an ADO.NET DbParameter, which also has DbType,
    ''' Direction and Size; the stored form comes only from the value's own type, through ToDb.
    ''' </summary>
    Public NotInheritable Class VistaDBParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(cName As String, oValue As Object)
            ParameterName = cName
            Value = oValue
        End Sub
    End Class

    Public NotInheritable Class VistaDBParameterCollection
        Inherits List(Of VistaDBParameter)

        Public Overloads Function Add(oParam As VistaDBParameter) As VistaDBParameter
            MyBase.Add(oParam)
            Return oParam
        End Function

        Public Function AddWithValue(cName As String, oValue As Object) As VistaDBParameter
            Return Add(New VistaDBParameter(cName, oValue))
        End Function
    End Class

    ''' <summary>
    ''' Only ExecuteNonQuery runs a statement here; the ExecuteReader and ExecuteScalar that an
    ''' ADO.NET DbCommand offers are not present in this stub.
    ''' </summary>
    Public NotInheritable Class VistaDBCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As VistaDBConnection
        Public Property Transaction As VistaDBTransaction
        Public ReadOnly Property Parameters As New VistaDBParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cSql As String, oConn As VistaDBConnection)
            CommandText = cSql
            Connection = oConn
        End Sub

        ''' <summary>The program's SQL as written, its @name parameters bound (dates as text, Booleans 0/1).</summary>
        Friend Function Build() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then Throw New VistaDBException(0, "The connection is not open")
            Dim oCmd As New SqliteCommand(CommandText, Connection.Sqlite)
            If Transaction IsNot Nothing Then oCmd.Transaction = Transaction.Sqlite
            For Each oParam As VistaDBParameter In Parameters
                oCmd.Parameters.Add(New SqliteParameter(oParam.ParameterName, ToDb(oParam.Value, Nothing)))
            Next
            Return oCmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Try
                Using oCmd As SqliteCommand = Build()
                    Return oCmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                ' Each SQLite failure is rethrown with error number 0 in this stub, unlike the
                ' engine, whose exceptions carry a specific error number in ErrorId.
                Throw New VistaDBException(0, ex.Message)
            Finally
                Bump(Connection.FilePath, "*")
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class VistaDBDataAdapter
        Implements IDisposable
        Public Property SelectCommand As VistaDBCommand
        ''' <summary>
        ''' Only stored in this stub: it has no Update method, so unlike a DbDataAdapter nothing
        ''' here ever runs this command.
        ''' </summary>
        Public Property UpdateCommand As VistaDBCommand

        Public Sub New()
        End Sub

        Public Sub New(oCmd As VistaDBCommand)
            SelectCommand = oCmd
        End Sub

        Public Sub New(cSql As String, oConn As VistaDBConnection)
            SelectCommand = New VistaDBCommand(cSql, oConn)
        End Sub

        ''' <summary>
        ''' Adds the rows of the select to the named table of the data set (made when missing). A
        ''' column typed in the file keeps that type (CHAR padded); a computed one takes the type of
        ''' its values.
        ''' </summary>
        Public Function Fill(oSet As DataSet, cTable As String) As Integer
            Dim aCols As New List(Of ColInfo), aRows As New List(Of Object())
            Try
                Using oCmd As SqliteCommand = SelectCommand.Build(), r As SqliteDataReader = oCmd.ExecuteReader()
                    For i As Integer = 0 To r.FieldCount - 1
                        aCols.Add(New ColInfo(r.GetName(i), r.GetDataTypeName(i)))
                    Next
                    While r.Read()
                        Dim aVals(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            Try
                                aVals(i) = FromDb(r.GetValue(i), aCols(i))
                            Catch ex As FormatException
                                aVals(i) = DBNull.Value
                            End Try
                        Next
                        aRows.Add(aVals)
                    End While
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message)
            End Try
            Dim oTable As DataTable = If(oSet.Tables.Contains(cTable), oSet.Tables(cTable), oSet.Tables.Add(cTable))
            For i As Integer = 0 To aCols.Count - 1
                Dim n As Integer = i
                If Not oTable.Columns.Contains(aCols(n).Name) Then oTable.Columns.Add(aCols(n).Name, TypeOfColumn(aCols(n), aRows.Select(Function(a) a(n))))
            Next
            oTable.BeginLoadData()
            For Each aVals As Object() In aRows
                Dim oRow As DataRow = oTable.NewRow()
                For i As Integer = 0 To aCols.Count - 1
                    oRow(aCols(i).Name) = aVals(i)
                Next
                oTable.Rows.Add(oRow)
            Next
            oTable.EndLoadData()
            Return aRows.Count
        End Function

        Private Shared Function TypeOfColumn(oCol As ColInfo, aVals As IEnumerable(Of Object)) As Type
            Select Case oCol.K
                Case Kind.Str : Return GetType(String)
                Case Kind.Dbl : Return GetType(Double)
                Case Kind.I32 : Return GetType(Integer)
                Case Kind.I64 : Return GetType(Long)
                Case Kind.Bool : Return GetType(Boolean)
                Case Kind.Dte : Return GetType(Date)
                Case Kind.Bin : Return GetType(Byte())
            End Select
            Dim aTypes As List(Of Type) = aVals.Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) v.GetType()).Distinct().ToList()
            ' SQLite hands back whole sums of MONEY columns as integers, so computed numbers are Double.
            If aTypes.Count > 0 AndAlso aTypes.All(Function(t) t Is GetType(Long) OrElse t Is GetType(Double)) Then Return GetType(Double)
            If aTypes.Count = 1 Then Return aTypes(0)
            Return If(aTypes.Count = 0, GetType(String), GetType(Object))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
