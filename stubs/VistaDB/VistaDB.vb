' Stands in for the VistaDB 5 engine's root namespace (VistaDB): the open-mode and column-type
' enumerations, and the shared plumbing of this stand-in, which keeps every .VDB5 file as an
' SQLite database reached through Mono.Data.Sqlite.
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

    ''' <summary>
    ''' Lists only six column types, far fewer than the engine's own VistaDBType enumeration.
    ''' </summary>
    Public Enum VistaDBType
        BigInt
        [Char]
        Money
        Numeric
        Memo
        DateTime
    End Enum

    ''' <summary>What a declared SQLite column type gives back as a .NET value.</summary>
    Friend Enum Kind
        Auto
        Str
        Dbl
        I32
        I64
        Bool
        Dte
        Bin
    End Enum

    Friend Class ColInfo
        Public Name As String, Decl As String, Width As Integer, K As Kind

        Public Sub New(cName As String, cDecl As String)
            Name = cName
            Decl = If(cDecl, "").ToUpperInvariant()
            K = Sq.KindOf(Decl)
            If K = Kind.Str AndAlso (Decl.StartsWith("CHAR(") OrElse Decl.StartsWith("NCHAR(")) Then
                Dim i As Integer = Decl.IndexOf("("c), j As Integer = Decl.IndexOf(")"c)
                Integer.TryParse(Decl.Substring(i + 1, j - i - 1), Width)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Shared helpers: SQLite connections, value conversion by declared type, the in-process
    ''' register of open files (exclusive opens), row locks and change counters.
    ''' </summary>
    Friend Module Sq
        Public Const DateFmt As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly Holders As New Dictionary(Of String, Integer)
        Private ReadOnly Exclusive As New HashSet(Of String)
        Private ReadOnly Versions As New Dictionary(Of String, Long)
        Public ReadOnly RowLocks As New Dictionary(Of String, Object)

        ''' <summary>Full path of a data file; the program writes Windows separators.</summary>
        Public Function Norm(cPath As String) As String
            If Path.DirectorySeparatorChar = "/"c Then cPath = cPath.Replace("\"c, "/"c)
            Return Path.GetFullPath(cPath)
        End Function

        Public Function Connect(cPath As String, lReadOnly As Boolean, lPool As Boolean) As SqliteConnection
            If Not File.Exists(cPath) Then Throw New VistaDBException(0, "Database file not found: " & cPath)
            Dim oConn As New SqliteConnection("Data Source=" & cPath & ";Version=3;FailIfMissing=True" &
                If(lReadOnly, ";Read Only=True", "") & If(lPool, ";Pooling=True", ""))
            Try
                oConn.Open()
                Exec(oConn, "PRAGMA busy_timeout=10000")
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message)
            End Try
            Return oConn
        End Function

        ''' <summary>Registers a holder of the file; an exclusive open fails with 117 while anyone else holds it.</summary>
        Public Sub Hold(cPath As String, lExclusive As Boolean)
            SyncLock Holders
                Dim n As Integer = 0
                Holders.TryGetValue(cPath, n)
                If Exclusive.Contains(cPath) OrElse (lExclusive AndAlso n > 0) Then
                    Throw New VistaDBException(117, "Database is open by another connection: " & cPath)
                End If
                Holders(cPath) = n + 1
                If lExclusive Then Exclusive.Add(cPath)
            End SyncLock
        End Sub

        Public Sub Release(cPath As String)
            SyncLock Holders
                Dim n As Integer = 0
                If Holders.TryGetValue(cPath, n) Then
                    If n <= 1 Then Holders.Remove(cPath) Else Holders(cPath) = n - 1
                End If
                Exclusive.Remove(cPath)
            End SyncLock
        End Sub

        ''' <summary>Change counter of a table ("*" counts SQL statements, which may touch any table).</summary>
        Public Function Ver(cPath As String, cTable As String) As Long
            Dim a As Long = 0, b As Long = 0
            Versions.TryGetValue(cPath & "|" & cTable.ToUpperInvariant(), a)
            Versions.TryGetValue(cPath & "|*", b)
            Return a + b
        End Function

        Public Sub Bump(cPath As String, cTable As String)
            Dim cKey As String = cPath & "|" & cTable.ToUpperInvariant(), n As Long = 0
            Versions.TryGetValue(cKey, n)
            Versions(cKey) = n + 1
        End Sub

        Public Function KindOf(cDecl As String) As Kind
            If cDecl = "" Then Return Kind.Auto
            If cDecl.Contains("CHAR") OrElse cDecl.Contains("TEXT") OrElse cDecl.Contains("MEMO") OrElse cDecl.Contains("CLOB") Then Return Kind.Str
            If cDecl.StartsWith("BIGINT") OrElse cDecl = "INTEGER" Then Return Kind.I64
            If cDecl.Contains("INT") Then Return Kind.I32
            If cDecl.StartsWith("BIT") OrElse cDecl.StartsWith("BOOL") Then Return Kind.Bool
            If cDecl.Contains("DATE") OrElse cDecl.Contains("TIME") Then Return Kind.Dte
            If cDecl.Contains("IMAGE") OrElse cDecl.Contains("BINARY") OrElse cDecl.Contains("BLOB") Then Return Kind.Bin
            Return Kind.Dbl
        End Function

        ''' <summary>A stored value as the program reads it, typed by the column's declared type.</summary>
        Public Function FromDb(oVal As Object, oCol As ColInfo) As Object
            If oVal Is Nothing OrElse TypeOf oVal Is DBNull Then Return DBNull.Value
            Try
                Select Case oCol.K
                    Case Kind.Str
                        Dim c As String = If(TypeOf oVal Is Byte(), Text.Encoding.UTF8.GetString(CType(oVal, Byte())), Convert.ToString(oVal, CultureInfo.InvariantCulture))
                        Return If(oCol.Width > 0, c.PadRight(oCol.Width), c)
                    ' A MONEY column falls through KindOf to Kind.Dbl and reads back as Double,
                    ' unlike the engine, where Money values come back as Decimal, so digits past
                    ' Double precision are lost.
                    Case Kind.Dbl : Return Convert.ToDouble(oVal, CultureInfo.InvariantCulture)
                    Case Kind.I32 : Return Convert.ToInt32(oVal, CultureInfo.InvariantCulture)
                    Case Kind.I64 : Return Convert.ToInt64(oVal, CultureInfo.InvariantCulture)
                    Case Kind.Bool
                        If TypeOf oVal Is String Then Return CStr(oVal) = "1" OrElse String.Equals(CStr(oVal), "True", StringComparison.OrdinalIgnoreCase)
                        Return Convert.ToDouble(oVal, CultureInfo.InvariantCulture) <> 0
                    Case Kind.Dte
                        If TypeOf oVal Is Date Then Return oVal
                        Dim d As Date
                        If Date.TryParseExact(CStr(oVal), {DateFmt, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                        If Date.TryParse(CStr(oVal), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                        Return DBNull.Value
                    Case Kind.Bin
                        If TypeOf oVal Is Byte() Then Return oVal
                        Return Text.Encoding.UTF8.GetBytes(CStr(oVal))
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
            If TypeOf oVal Is Decimal Then Return CDbl(oVal)
            Return oVal
        End Function

        ''' <summary>A value the program puts, in the form it is stored in (CHAR padded, dates as text, Booleans 0/1).</summary>
        Public Function ToDb(oVal As Object, oCol As ColInfo) As Object
            If oVal Is Nothing OrElse TypeOf oVal Is DBNull Then Return DBNull.Value
            Dim k As Kind = If(oCol Is Nothing, Kind.Auto, oCol.K)
            Select Case k
                Case Kind.Str
                    Dim c As String = CStr(oVal)
                    If oCol.Width > 0 Then c = If(c.Length > oCol.Width, c.Substring(0, oCol.Width), c.PadRight(oCol.Width))
                    Return c
                Case Kind.Dbl : Return CDbl(oVal)
                Case Kind.I32, Kind.I64 : Return CLng(oVal)
                Case Kind.Bool : Return If(CBool(oVal), 1L, 0L)
                Case Kind.Dte : Return CDate(oVal).ToString(DateFmt, CultureInfo.InvariantCulture)
                Case Kind.Bin : Return oVal
            End Select
            If TypeOf oVal Is Date Then Return CDate(oVal).ToString(DateFmt, CultureInfo.InvariantCulture)
            If TypeOf oVal Is Boolean Then Return If(CBool(oVal), 1L, 0L)
            ' Decimal values are bound as Double, so a value with more significant digits than a
            ' Double holds is rounded before it is stored, unlike the engine, which keeps Decimal
            ' values exact.
            If TypeOf oVal Is Decimal OrElse TypeOf oVal Is Single Then Return CDbl(oVal)
            Return oVal
        End Function

        Public Function Cmd(oConn As SqliteConnection, cSql As String, ParamArray aArgs() As Object) As SqliteCommand
            Dim oCmd As New SqliteCommand(cSql, oConn)
            For i As Integer = 0 To aArgs.Length - 1
                oCmd.Parameters.Add(New SqliteParameter("@p" & i, If(aArgs(i), DBNull.Value)))
            Next
            Return oCmd
        End Function

        Public Function Exec(oConn As SqliteConnection, cSql As String, ParamArray aArgs() As Object) As Integer
            Try
                Using oCmd As SqliteCommand = Cmd(oConn, cSql, aArgs)
                    Return oCmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cSql & ")")
            End Try
        End Function

        Public Function Scalar(oConn As SqliteConnection, cSql As String, ParamArray aArgs() As Object) As Object
            Try
                Using oCmd As SqliteCommand = Cmd(oConn, cSql, aArgs)
                    Return oCmd.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cSql & ")")
            End Try
        End Function

        ''' <summary>First column of every row.</summary>
        Public Function Column(oConn As SqliteConnection, cSql As String, ParamArray aArgs() As Object) As List(Of Object)
            Dim aOut As New List(Of Object)
            Try
                Using oCmd As SqliteCommand = Cmd(oConn, cSql, aArgs), r As SqliteDataReader = oCmd.ExecuteReader()
                    While r.Read()
                        aOut.Add(r.GetValue(0))
                    End While
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cSql & ")")
            End Try
            Return aOut
        End Function

        Public Function Quote(cName As String) As String
            Return """" & cName.Replace("""", """""") & """"
        End Function

        ''' <summary>Columns of a table in declared order, looked up case-blind.</summary>
        Public Function Columns(oConn As SqliteConnection, cTable As String) As List(Of ColInfo)
            Dim aCols As New List(Of ColInfo)
            Using oCmd As SqliteCommand = Cmd(oConn, "PRAGMA table_info(" & Quote(cTable) & ")"), r As SqliteDataReader = oCmd.ExecuteReader()
                While r.Read()
                    aCols.Add(New ColInfo(r.GetString(1), If(r.IsDBNull(2), "", r.GetString(2))))
                End While
            End Using
            Return aCols
        End Function

        ''' <summary>Index key "A;B;DESC(C)" as an SQL column list.</summary>
        Public Function KeyList(cKey As String) As String
            Dim aParts As New List(Of String)
            For Each cPart As String In cKey.Split(";"c)
                cPart = cPart.Trim()
                If cPart = "" Then Continue For
                If cPart.ToUpperInvariant().StartsWith("DESC(") Then
                    aParts.Add(Quote(cPart.Substring(5).TrimEnd(")"c).Trim()) & " DESC")
                Else
                    aParts.Add(Quote(cPart))
                End If
            Next
            Return String.Join(", ", aParts)
        End Function
    End Module

End Namespace

Namespace VistaDB.Engine
    ''' <summary>The program only imports this namespace.</summary>
    Public NotInheritable Class EngineInfo
        Public Const Name As String = "SQLite"
    End Class
End Namespace

Namespace VistaDB.Engine.Core
    ''' <summary>The program only imports this namespace.</summary>
    Public NotInheritable Class CoreInfo
        Public Const Name As String = "SQLite"
    End Class
End Namespace

Namespace VistaDB.Engine.VistaDatabase
    ''' <summary>The program only imports this namespace.</summary>
    Public NotInheritable Class DatabaseInfo
        Public Const FileKind As String = "SQLite"
    End Class
End Namespace
