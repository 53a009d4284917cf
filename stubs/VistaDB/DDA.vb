' Stands in for VistaDB.DDA, VistaDB's direct data access: the engine entry point, databases,
' table cursors ordered by an index, schema calls and XML transfer. Storage is an SQLite file.
Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB.DDA

    Public Enum VistaDBXmlReadMode
        All
        IgnoreSchema
        InsertRows
    End Enum

    Public Enum VistaDBXmlWriteMode
        All
    End Enum

    Public NotInheritable Class VistaDBEngine
        Public Shared ReadOnly Property Connections As New DDAConnections
    End Class

    Public NotInheritable Class DDAConnections
        Public Function OpenDDA() As DDAEngine
            Return New DDAEngine()
        End Function

        ''' <summary>Releases pooled connections this process keeps on data files.</summary>
        Public Sub Clear()
            SqliteConnection.ClearAllPools()
        End Sub
    End Class

    Public NotInheritable Class DDAEngine
        Public Function OpenDatabase(cPath As String, nMode As VistaDBDatabaseOpenMode, oKey As Object) As IVistaDBDatabase
            ' oKey is ignored, so the file is a plain SQLite database with no encryption. VistaDB
            ' uses this argument as the encryption phrase for an encrypted database.
            Return New VdbDatabase(Norm(cPath), nMode)
        End Function

        ''' <summary>Compacts the file (SQLite VACUUM); the file must not be held by this process.</summary>
        Public Sub PackDatabase(cPath As String, oKey As Object, lBackup As Boolean, oCallback As Object)
            cPath = Norm(cPath)
            Hold(cPath, True)
            Try
                Using oConn As SqliteConnection = Connect(cPath, False, False)
                    Exec(oConn, "VACUUM")
                End Using
            Finally
                Release(cPath)
            End Try
        End Sub
    End Class

    Public Interface IVistaDBDatabase
        Inherits IDisposable
        Function OpenTable(cName As String, lExclusive As Boolean, lReadOnly As Boolean) As IVistaDBTable
        Function ContainsTable(cName As String) As Boolean
        Sub ImportXml(cFile As String, nMode As VistaDBXmlReadMode, lRows As Boolean)
        Sub ExportXml(cFile As String, nMode As VistaDBXmlWriteMode)
        Sub AddToXmlTransferList(cTable As String)
        Sub ClearXmlTransferList()
        Function TableSchema(cName As String) As IVistaDBTableSchema
        Sub AlterTable(cName As String, oSchema As IVistaDBTableSchema)
        Function NewTable(cName As String) As IVistaDBTableSchema
        Function CreateTable(oSchema As IVistaDBTableSchema, lExclusive As Boolean, lReadOnly As Boolean) As IVistaDBTable
        Sub Close()
    End Interface

    Public Interface IVistaDBTable
        Inherits IDisposable
        Function Find(cKey As String, cIndex As String, Optional lPartial As Boolean = False, Optional lSoft As Boolean = False) As Boolean
        Function [Get](cField As String) As VdbValue
        Sub PutString(cField As String, cVal As String)
        Sub PutDouble(cField As String, nVal As Double)
        Sub PutInt64(cField As String, nVal As Long)
        Sub PutInt32(cField As String, nVal As Integer)
        Sub PutDateTime(cField As String, dVal As Date)
        Sub PutBoolean(cField As String, lVal As Boolean)
        Sub PutNull(cField As String)
        Sub GetToFile(cField As String, cFile As String)
        Sub First()
        Sub [Next]()
        Sub Last()
        Sub MoveBy(nRows As Integer)
        ReadOnly Property EndOfTable As Boolean
        ReadOnly Property StartOfTable As Boolean
        ReadOnly Property RowCount As Long
        Property ActiveIndex As String
        Sub SetFilter(cExpr As String, lOptimize As Boolean)
        Sub ResetFilter()
        Sub Insert()
        Sub Post()
        Sub Delete()
        Sub Lock(nRowId As Long)
        Sub Unlock(nRowId As Long)
        ReadOnly Property CurrentRow As VdbRow
        Sub CreateIndex(cName As String, cKey As String, lPrimary As Boolean, lUnique As Boolean)
        Sub DropIndex(cName As String)
        ReadOnly Property RegularIndexes As IVistaDBIndexCollection
        Sub Close()
    End Interface

    Public Interface IVistaDBTableSchema
        Inherits IDisposable
        Sub AddColumn(cName As String, nType As VistaDBType, Optional nMaxLen As Integer = 0, Optional nCodePage As Integer = 0)
        Sub DefineIndex(cName As String, cKey As String, lPrimary As Boolean, lUnique As Boolean)
    End Interface

    Public Interface IVistaDBIndexInformation
        ReadOnly Property Name As String
    End Interface

    Public Interface IVistaDBIndexCollection
        Inherits IEnumerable(Of IVistaDBIndexInformation)
    End Interface

    ''' <summary>A field value as Get returns it.</summary>
    Public NotInheritable Class VdbValue
        Public ReadOnly Property Value As Object

        Friend Sub New(oVal As Object)
            Value = oVal
        End Sub

        Public ReadOnly Property IsNull As Boolean
            Get
                Return Value Is Nothing OrElse TypeOf Value Is DBNull
            End Get
        End Property
    End Class

    Public NotInheritable Class VdbRow
        Public ReadOnly Property RowId As Long

        Friend Sub New(nRowId As Long)
            RowId = nRowId
        End Sub
    End Class

    Friend NotInheritable Class VdbIndexInfo
        Implements IVistaDBIndexInformation
        Public ReadOnly Property Name As String Implements IVistaDBIndexInformation.Name

        Public Sub New(cName As String)
            Name = cName
        End Sub
    End Class

    Friend NotInheritable Class VdbIndexList
        Inherits List(Of IVistaDBIndexInformation)
        Implements IVistaDBIndexCollection
    End Class

    Friend NotInheritable Class VdbSchema
        Implements IVistaDBTableSchema
        Public Name As String
        Public ReadOnly Cols As New List(Of KeyValuePair(Of String, String))
        Public ReadOnly Indexes As New List(Of String())

        Public Sub New(cName As String)
            Name = cName
        End Sub

        Public Sub AddColumn(cName As String, nType As VistaDBType, Optional nMaxLen As Integer = 0, Optional nCodePage As Integer = 0) Implements IVistaDBTableSchema.AddColumn
            Dim cSql As String
            ' Every type not named in the cases below becomes a DATETIME column, whatever it is,
            ' and nCodePage is ignored. VistaDB creates the column with the type it is given.
            Select Case nType
                Case VistaDBType.BigInt : cSql = "BIGINT"
                Case VistaDBType.Char : cSql = "CHAR(" & If(nMaxLen > 0, nMaxLen, 20) & ") COLLATE RTRIM"
                Case VistaDBType.Money : cSql = "MONEY"
                Case VistaDBType.Numeric : cSql = "NUMERIC"
                Case VistaDBType.Memo : cSql = "TEXT"
                Case Else : cSql = "DATETIME"
            End Select
            Cols.Add(New KeyValuePair(Of String, String)(cName, cSql))
        End Sub

        Public Sub DefineIndex(cName As String, cKey As String, lPrimary As Boolean, lUnique As Boolean) Implements IVistaDBTableSchema.DefineIndex
            ' A primary index is recorded only as a unique index, so the table made from this
            ' schema gets no primary key. In VistaDB a primary index is the table's primary key.
            Indexes.Add({cName, cKey, If(lPrimary OrElse lUnique, "1", "")})
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend NotInheritable Class VdbDatabase
        Implements IVistaDBDatabase
        Friend ReadOnly FilePath As String
        Friend Conn As SqliteConnection
        Private ReadOnly Tables As New List(Of VdbTable)
        Private ReadOnly Transfer As New List(Of String)

        Public Sub New(cPath As String, nMode As VistaDBDatabaseOpenMode)
            FilePath = cPath
            Hold(cPath, nMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite)
            Try
                Conn = Connect(cPath, nMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly, False)
            Catch
                Release(cPath)
                Throw
            End Try
        End Sub

        Private Sub CheckOpen()
            If Conn Is Nothing Then Throw New VistaDBException(0, "Database is closed")
        End Sub

        ''' <summary>
        ''' lExclusive and lReadOnly are ignored. Another handle can open the same table, and a
        ''' table opened read-only still writes on Post, where VistaDB would refuse writes to it.
        ''' </summary>
        Public Function OpenTable(cName As String, lExclusive As Boolean, lReadOnly As Boolean) As IVistaDBTable Implements IVistaDBDatabase.OpenTable
            If Not ContainsTable(cName) Then Throw New VistaDBException(0, "Table not found: " & cName)
            Dim oTable As New VdbTable(Me, CStr(Scalar(Conn, "SELECT name FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", cName)))
            Tables.Add(oTable)
            Return oTable
        End Function

        Friend Sub Forget(oTable As VdbTable)
            Tables.Remove(oTable)
        End Sub

        Public Function ContainsTable(cName As String) As Boolean Implements IVistaDBDatabase.ContainsTable
            CheckOpen()
            Return CLng(Scalar(Conn, "SELECT COUNT(*) FROM sqlite_master WHERE type='table' AND name=@p0 COLLATE NOCASE", cName)) > 0
        End Function

        Public Sub AddToXmlTransferList(cTable As String) Implements IVistaDBDatabase.AddToXmlTransferList
            Transfer.Add(cTable.Trim().ToUpperInvariant())
        End Sub

        Public Sub ClearXmlTransferList() Implements IVistaDBDatabase.ClearXmlTransferList
            Transfer.Clear()
        End Sub

        Private Function Transfers(cTable As String) As Boolean
            Return Transfer.Count = 0 OrElse Transfer.Contains(cTable.ToUpperInvariant())
        End Function

        ''' <summary>
        ''' Writes the tables of the transfer list (all when it is empty) in the stand-in's XML form:
        ''' &lt;VistaDBXml&gt;&lt;Table Name=".."&gt;&lt;Schema&gt;CREATE TABLE..&lt;/Schema&gt;&lt;Index&gt;CREATE INDEX..&lt;/Index&gt;
        ''' &lt;Row&gt;&lt;COLUMN&gt;value&lt;/COLUMN&gt;..&lt;/Row&gt;&lt;/Table&gt;&lt;/VistaDBXml&gt;; a NULL field is left out.
        ''' </summary>
        Public Sub ExportXml(cFile As String, nMode As VistaDBXmlWriteMode) Implements IVistaDBDatabase.ExportXml
            CheckOpen()
            Using w As XmlWriter = XmlWriter.Create(Norm(cFile), New XmlWriterSettings With {.Indent = True})
                w.WriteStartElement("VistaDBXml")
                For Each oName As Object In Column(Conn, "SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite%' ORDER BY name")
                    Dim cTable As String = CStr(oName)
                    If Not Transfers(cTable) Then Continue For
                    w.WriteStartElement("Table")
                    w.WriteAttributeString("Name", cTable)
                    w.WriteElementString("Schema", CStr(Scalar(Conn, "SELECT sql FROM sqlite_master WHERE type='table' AND name=@p0", cTable)))
                    For Each oSql As Object In Column(Conn, "SELECT sql FROM sqlite_master WHERE type='index' AND tbl_name=@p0 AND sql IS NOT NULL", cTable)
                        w.WriteElementString("Index", CStr(oSql))
                    Next
                    Dim aCols As List(Of ColInfo) = Columns(Conn, cTable)
                    Using oCmd As SqliteCommand = Cmd(Conn, "SELECT " & RawList(aCols) & " FROM " & Quote(cTable) & " ORDER BY rowid"), r As SqliteDataReader = oCmd.ExecuteReader()
                        While r.Read()
                            w.WriteStartElement("Row")
                            For i As Integer = 0 To aCols.Count - 1
                                If r.IsDBNull(i) Then Continue For
                                Dim oVal As Object = r.GetValue(i)
                                w.WriteElementString(aCols(i).Name, If(TypeOf oVal Is Byte(), Convert.ToBase64String(CType(oVal, Byte())),
                                    If(TypeOf oVal Is Double, CDbl(oVal).ToString("R", CultureInfo.InvariantCulture), Convert.ToString(oVal, CultureInfo.InvariantCulture))))
                            Next
                            w.WriteEndElement()
                        End While
                    End Using
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>
        ''' Reads the stand-in's XML form (see ExportXml). A table missing from the database is made
        ''' from the file's Schema and Index entries; rows go into the columns both sides have.
        ''' </summary>
        Public Sub ImportXml(cFile As String, nMode As VistaDBXmlReadMode, lRows As Boolean) Implements IVistaDBDatabase.ImportXml
            ' nMode and lRows are ignored, so every mode acts like All. IgnoreSchema still builds
            ' a missing table from the file's Schema and Index entries, and rows are always
            ' inserted.
            CheckOpen()
            Dim oDoc As New XmlDocument()
            Try
                oDoc.Load(Norm(cFile))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException
                Throw New VistaDBException(0, "Cannot read " & cFile & ": " & ex.Message)
            End Try
            Exec(Conn, "BEGIN")
            Try
                For Each xTable As XmlElement In oDoc.DocumentElement.SelectNodes("Table")
                    Dim cTable As String = xTable.GetAttribute("Name")
                    If Not Transfers(cTable) Then Continue For
                    If Not ContainsTable(cTable) Then
                        Dim xSchema As XmlNode = xTable.SelectSingleNode("Schema")
                        If xSchema Is Nothing Then Continue For
                        Exec(Conn, xSchema.InnerText)
                        For Each xIndex As XmlNode In xTable.SelectNodes("Index")
                            Exec(Conn, xIndex.InnerText)
                        Next
                    End If
                    Dim aCols As New Dictionary(Of String, ColInfo)(StringComparer.OrdinalIgnoreCase)
                    For Each oCol As ColInfo In Columns(Conn, cTable)
                        aCols(oCol.Name) = oCol
                    Next
                    For Each xRow As XmlElement In xTable.SelectNodes("Row")
                        Dim aNames As New List(Of String), aVals As New List(Of Object)
                        For Each xField As XmlElement In xRow.ChildNodes.OfType(Of XmlElement)()
                            Dim oCol As ColInfo = Nothing
                            If Not aCols.TryGetValue(xField.Name, oCol) Then Continue For
                            aNames.Add(Quote(oCol.Name))
                            aVals.Add(If(oCol.K = Kind.Bin, CObj(Convert.FromBase64String(xField.InnerText)), ToDb(xField.InnerText, If(oCol.K = Kind.Str, oCol, Nothing))))
                        Next
                        If aNames.Count = 0 Then Continue For
                        Exec(Conn, "INSERT INTO " & Quote(cTable) & " (" & String.Join(", ", aNames) & ") VALUES (" &
                             String.Join(", ", Enumerable.Range(0, aNames.Count).Select(Function(i) "@p" & i)) & ")", aVals.ToArray())
                    Next
                    Bump(FilePath, cTable)
                Next
                Exec(Conn, "COMMIT")
            Catch
                Exec(Conn, "ROLLBACK")
                Throw
            End Try
        End Sub

        Friend Shared Function RawList(aCols As List(Of ColInfo)) As String
            ' A unary plus keeps the value but drops the declared type, so the provider hands back
            ' the stored value unconverted.
            Return String.Join(", ", aCols.Select(Function(c) "+" & Quote(c.Name)))
        End Function

        Public Function TableSchema(cName As String) As IVistaDBTableSchema Implements IVistaDBDatabase.TableSchema
            If Not ContainsTable(cName) Then Throw New VistaDBException(0, "Table not found: " & cName)
            ' The returned schema starts empty instead of holding the table's current columns as
            ' VistaDB's does. AlterTable only adds the columns put into it, so a column cannot be
            ' dropped, renamed or retyped through this stub.
            Return New VdbSchema(cName)
        End Function

        ''' <summary>Adds the schema's new columns to the table.</summary>
        Public Sub AlterTable(cName As String, oSchema As IVistaDBTableSchema) Implements IVistaDBDatabase.AlterTable
            Dim aHave As New HashSet(Of String)(Columns(Conn, cName).Select(Function(c) c.Name), StringComparer.OrdinalIgnoreCase)
            For Each oCol As KeyValuePair(Of String, String) In CType(oSchema, VdbSchema).Cols
                If Not aHave.Contains(oCol.Key) Then Exec(Conn, "ALTER TABLE " & Quote(cName) & " ADD COLUMN " & Quote(oCol.Key) & " " & oCol.Value)
            Next
            For Each oTable As VdbTable In Tables
                If String.Equals(oTable.Name, cName, StringComparison.OrdinalIgnoreCase) Then oTable.ResetColumns()
            Next
            Bump(FilePath, cName)
        End Sub

        Public Function NewTable(cName As String) As IVistaDBTableSchema Implements IVistaDBDatabase.NewTable
            Return New VdbSchema(cName)
        End Function

        ''' <summary>
        ''' lExclusive and lReadOnly are passed on to OpenTable, which ignores them.
        ''' </summary>
        Public Function CreateTable(oSchema As IVistaDBTableSchema, lExclusive As Boolean, lReadOnly As Boolean) As IVistaDBTable Implements IVistaDBDatabase.CreateTable
            Dim s As VdbSchema = CType(oSchema, VdbSchema)
            Exec(Conn, "CREATE TABLE " & Quote(s.Name) & " (" & String.Join(", ", s.Cols.Select(Function(c) Quote(c.Key) & " " & c.Value)) & ")")
            For Each aIdx As String() In s.Indexes
                Exec(Conn, "CREATE " & If(aIdx(2) = "1", "UNIQUE ", "") & "INDEX " & Quote(aIdx(0)) & " ON " & Quote(s.Name) & " (" & KeyList(aIdx(1)) & ")")
            Next
            Return OpenTable(s.Name, lExclusive, lReadOnly)
        End Function

        ''' <summary>Closes the database and every table opened from it; a second Close does nothing.</summary>
        Public Sub Close() Implements IVistaDBDatabase.Close
            If Conn Is Nothing Then Return
            For Each oTable As VdbTable In Tables.ToArray()
                oTable.Close()
            Next
            Conn.Close()
            Conn.Dispose()
            Conn = Nothing
            Release(FilePath)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' A cursor over one table in the order of its active index (physical order when none is
    ''' set). The row ids of that order are loaded when first needed and again after the table
    ''' changes; field values are read from the current row on demand.
    ''' </summary>
    Friend NotInheritable Class VdbTable
        Implements IVistaDBTable
        Private Db As VdbDatabase
        Friend ReadOnly Name As String
        Private Cols As Dictionary(Of String, ColInfo)
        Private ColList As List(Of ColInfo)
        Private IndexName As String = ""
        Private OrderBy As String = "rowid"
        Private OrderCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private Filter As String = ""
        Private Ids As List(Of Long)
        Private Where As Dictionary(Of Long, Integer)
        Private Seen As Long
        Private Pos As Integer = -1
        Private PosKnown As Boolean = True
        Private Gone As Boolean
        Private Cur As Long
        Private Eof As Boolean = True, Bof As Boolean
        Private RowVals As Object(), RowId As Long = -1, RowVer As Long
        Private ReadOnly Pend As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private Inserting As Boolean

        Public Sub New(oDb As VdbDatabase, cName As String)
            Db = oDb
            Name = cName
            ResetColumns()
        End Sub

        Friend Sub ResetColumns()
            ColList = Columns(Db.Conn, Name)
            Cols = New Dictionary(Of String, ColInfo)(StringComparer.OrdinalIgnoreCase)
            For Each oCol As ColInfo In ColList
                Cols(oCol.Name) = oCol
            Next
            RowId = -1
        End Sub

        Private ReadOnly Property Conn As SqliteConnection
            Get
                If Db Is Nothing OrElse Db.Conn Is Nothing Then Throw New VistaDBException(0, "Table " & Name & " is closed")
                Return Db.Conn
            End Get
        End Property

        Private Function Col(cField As String) As ColInfo
            Dim oCol As ColInfo = Nothing
            If Not Cols.TryGetValue(cField.Trim(), oCol) Then Throw New VistaDBException(0, "Column not found: " & Name & "." & cField)
            Return oCol
        End Function

        Private Function Version() As Long
            Return Ver(Db.FilePath, Name)
        End Function

        Private Function WhereFilter(cMore As String) As String
            Dim aParts As New List(Of String)
            If Filter <> "" Then aParts.Add("(" & Filter & ")")
            If cMore <> "" Then aParts.Add(cMore)
            Return If(aParts.Count = 0, "", " WHERE " & String.Join(" AND ", aParts))
        End Function

        ''' <summary>Loads the order when it is missing or stale and finds the current row in it.</summary>
        Private Sub Sync()
            If Ids IsNot Nothing AndAlso Seen = Version() Then
                If Not PosKnown Then
                    PosKnown = True
                    If Not Where.TryGetValue(Cur, Pos) Then Pos = -1
                End If
                Return
            End If
            Dim aOld As List(Of Long) = Ids, nOldPos As Integer = Pos
            Seen = Version()
            Ids = Column(Conn, "SELECT rowid FROM " & Quote(Name) & WhereFilter("") & " ORDER BY " & OrderBy).Select(Function(o) CLng(o)).ToList()
            Where = New Dictionary(Of Long, Integer)
            For i As Integer = 0 To Ids.Count - 1
                Where(Ids(i)) = i
            Next
            PosKnown = True
            If Eof OrElse Bof Then
                Pos = If(Eof, Ids.Count, -1)
            ElseIf Not Where.TryGetValue(Cur, Pos) Then
                ' The current row went away: the cursor stands before the next row of the old order.
                Pos = Ids.Count
                If aOld IsNot Nothing AndAlso nOldPos >= 0 Then
                    For j As Integer = nOldPos + 1 To aOld.Count - 1
                        If Where.TryGetValue(aOld(j), Pos) Then Exit For
                        Pos = Ids.Count
                    Next
                End If
                Gone = True
            End If
        End Sub

        Private Sub MoveTo(nPos As Integer)
            Pend.Clear()
            Inserting = False
            Gone = False
            If nPos >= Ids.Count Then
                Pos = Ids.Count : Eof = True
            ElseIf nPos < 0 Then
                Pos = -1 : Bof = True
            Else
                Pos = nPos : Cur = Ids(nPos) : Eof = False : Bof = False
            End If
            If Ids.Count = 0 Then Eof = True : Bof = True
        End Sub

        Public Sub First() Implements IVistaDBTable.First
            Sync()
            Eof = False : Bof = False
            MoveTo(0)
        End Sub

        Public Sub Last() Implements IVistaDBTable.Last
            Sync()
            Eof = False : Bof = False
            MoveTo(Ids.Count - 1)
            If Ids.Count = 0 Then Pos = 0
        End Sub

        Public Sub [Next]() Implements IVistaDBTable.Next
            MoveBy(1)
        End Sub

        Public Sub MoveBy(nRows As Integer) Implements IVistaDBTable.MoveBy
            Sync()
            If nRows > 0 AndAlso Gone Then nRows -= 1
            MoveTo(Pos + nRows)
        End Sub

        Public ReadOnly Property EndOfTable As Boolean Implements IVistaDBTable.EndOfTable
            Get
                Return Eof
            End Get
        End Property

        Public ReadOnly Property StartOfTable As Boolean Implements IVistaDBTable.StartOfTable
            Get
                Return Bof
            End Get
        End Property

        Public ReadOnly Property RowCount As Long Implements IVistaDBTable.RowCount
            Get
                Return CLng(Scalar(Conn, "SELECT COUNT(*) FROM " & Quote(Name)))
            End Get
        End Property

        ''' <summary>Setting the index changes the order and keeps the current row.</summary>
        Public Property ActiveIndex As String Implements IVistaDBTable.ActiveIndex
            Get
                Return IndexName
            End Get
            Set(value As String)
                value = If(value, "").Trim()
                If String.Equals(value, IndexName, StringComparison.OrdinalIgnoreCase) Then Return
                Dim aKeys As New List(Of String)
                OrderCols.Clear()
                If value <> "" Then
                    Using oCmd As SqliteCommand = Cmd(Conn, "PRAGMA index_xinfo(" & Quote(value) & ")"), r As SqliteDataReader = oCmd.ExecuteReader()
                        While r.Read()
                            If Convert.ToInt64(r.GetValue(5)) = 0 OrElse r.IsDBNull(2) Then Continue While
                            aKeys.Add(Quote(r.GetString(2)) & If(Convert.ToInt64(r.GetValue(3)) <> 0, " DESC", ""))
                            OrderCols.Add(r.GetString(2))
                        End While
                    End Using
                    If aKeys.Count = 0 Then Throw New VistaDBException(0, "Index not found: " & Name & "." & value)
                End If
                aKeys.Add("rowid")
                IndexName = value
                OrderBy = String.Join(", ", aKeys)
                Ids = Nothing
                PosKnown = False
            End Set
        End Property

        Public Sub SetFilter(cExpr As String, lOptimize As Boolean) Implements IVistaDBTable.SetFilter
            ' The expression is put as it stands into an SQLite WHERE clause, so SQLite evaluates
            ' it rather than VistaDB's own filter evaluation. lOptimize is ignored.
            Filter = If(cExpr, "").Trim()
            Ids = Nothing
            PosKnown = False
        End Sub

        Public Sub ResetFilter() Implements IVistaDBTable.ResetFilter
            SetFilter("", True)
        End Sub

        ''' <summary>
        ''' Key "COL:'text';COL2:12;COL3:False": positions on the first row in the index's order whose
        ''' leading columns match (trailing spaces ignored) and makes the index active. A partial
        ''' text shorter than its column matches as a prefix.
        ''' </summary>
        Public Function Find(cKey As String, cIndex As String, Optional lPartial As Boolean = False, Optional lSoft As Boolean = False) As Boolean Implements IVistaDBTable.Find
            ' lSoft is ignored. A failed search returns False and leaves the cursor where it was,
            ' where a soft search in VistaDB moves to the nearest following key.
            ActiveIndex = cIndex
            Dim aConds As New List(Of String), aArgs As New List(Of Object)
            For Each cPart As String In SplitKey(cKey)
                Dim nColon As Integer = cPart.IndexOf(":"c)
                If nColon < 0 Then Continue For
                Dim oCol As ColInfo = Col(cPart.Substring(0, nColon))
                Dim cVal As String = cPart.Substring(nColon + 1).Trim()
                Dim oVal As Object
                Dim cArg As String = "@p" & aArgs.Count
                If cVal.StartsWith("'") Then
                    Dim cText As String = cVal.Substring(1, Math.Max(cVal.Length - 2, 0)).Replace("''", "'")
                    If lPartial AndAlso oCol.K = Kind.Str AndAlso cText.Length < oCol.Width Then
                        aConds.Add("substr(" & Quote(oCol.Name) & ", 1, " & cText.Length & ") = " & cArg)
                        aArgs.Add(cText)
                        Continue For
                    End If
                    oVal = If(oCol.K = Kind.Str, CObj(cText), ToDb(cText, oCol))
                ElseIf String.Equals(cVal, "True", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(cVal, "False", StringComparison.OrdinalIgnoreCase) Then
                    oVal = If(String.Equals(cVal, "True", StringComparison.OrdinalIgnoreCase), 1L, 0L)
                Else
                    oVal = Double.Parse(cVal, CultureInfo.InvariantCulture)
                End If
                aConds.Add(Quote(oCol.Name) & " = " & cArg)
                aArgs.Add(oVal)
            Next
            Dim oId As Object = Scalar(Conn, "SELECT rowid FROM " & Quote(Name) & WhereFilter(String.Join(" AND ", aConds)) & " ORDER BY " & OrderBy & " LIMIT 1", aArgs.ToArray())
            If oId Is Nothing OrElse TypeOf oId Is DBNull Then Return False
            Pend.Clear()
            Inserting = False
            Cur = CLng(oId) : Eof = False : Bof = False : Gone = False
            PosKnown = False
            Return True
        End Function

        Private Shared Function SplitKey(cKey As String) As List(Of String)
            Dim aParts As New List(Of String), nStart As Integer = 0, lQuote As Boolean = False
            For i As Integer = 0 To cKey.Length - 1
                If cKey(i) = "'"c Then lQuote = Not lQuote
                If cKey(i) = ";"c AndAlso Not lQuote Then aParts.Add(cKey.Substring(nStart, i - nStart)) : nStart = i + 1
            Next
            aParts.Add(cKey.Substring(nStart))
            Return aParts
        End Function

        ''' <summary>The field as the program reads it: a pending Put first, else the current row.</summary>
        Public Function [Get](cField As String) As VdbValue Implements IVistaDBTable.Get
            Dim oCol As ColInfo = Col(cField)
            Dim oPend As Object = Nothing
            If Pend.TryGetValue(oCol.Name, oPend) Then Return New VdbValue(FromDb(oPend, oCol))
            If Inserting Then Return New VdbValue(DBNull.Value)
            If RowId <> Cur OrElse RowVer <> Version() Then
                RowVals = New Object(ColList.Count - 1) {}
                Using oCmd As SqliteCommand = Cmd(Conn, "SELECT " & VdbDatabase.RawList(ColList) & " FROM " & Quote(Name) & " WHERE rowid = @p0", Cur), r As SqliteDataReader = oCmd.ExecuteReader()
                    If r.Read() Then r.GetValues(RowVals)
                End Using
                RowId = Cur : RowVer = Version()
            End If
            Return New VdbValue(FromDb(RowVals(ColList.IndexOf(oCol)), oCol))
        End Function

        Public Sub GetToFile(cField As String, cFile As String) Implements IVistaDBTable.GetToFile
            Dim oVal As Object = [Get](cField).Value
            File.WriteAllBytes(Norm(cFile), If(TypeOf oVal Is Byte(), CType(oVal, Byte()), New Byte() {}))
        End Sub

        Private Sub Put(cField As String, oVal As Object)
            Dim oCol As ColInfo = Col(cField)
            Pend(oCol.Name) = ToDb(oVal, oCol)
        End Sub

        Public Sub PutString(cField As String, cVal As String) Implements IVistaDBTable.PutString
            Put(cField, cVal)
        End Sub

        Public Sub PutDouble(cField As String, nVal As Double) Implements IVistaDBTable.PutDouble
            Put(cField, nVal)
        End Sub

        Public Sub PutInt64(cField As String, nVal As Long) Implements IVistaDBTable.PutInt64
            Put(cField, nVal)
        End Sub

        Public Sub PutInt32(cField As String, nVal As Integer) Implements IVistaDBTable.PutInt32
            Put(cField, nVal)
        End Sub

        Public Sub PutDateTime(cField As String, dVal As Date) Implements IVistaDBTable.PutDateTime
            Put(cField, dVal)
        End Sub

        Public Sub PutBoolean(cField As String, lVal As Boolean) Implements IVistaDBTable.PutBoolean
            Put(cField, lVal)
        End Sub

        Public Sub PutNull(cField As String) Implements IVistaDBTable.PutNull
            Put(cField, Nothing)
        End Sub

        ''' <summary>Starts a new row; unset fields stay NULL. Post writes it and makes it current.</summary>
        Public Sub Insert() Implements IVistaDBTable.Insert
            Pend.Clear()
            Inserting = True
        End Sub

        Public Sub Post() Implements IVistaDBTable.Post
            If Not Inserting AndAlso (Pend.Count = 0 OrElse Eof OrElse Bof OrElse Cur = 0) Then Pend.Clear() : Return
            Dim aNames As New List(Of String)(Pend.Keys), aVals As New List(Of Object)(Pend.Values)
            Dim lFresh As Boolean = Ids IsNot Nothing AndAlso Seen = Version()
            Pend.Clear()
            Try
                If Inserting Then
                    Inserting = False
                    If aNames.Count = 0 Then
                        Exec(Conn, "INSERT INTO " & Quote(Name) & " DEFAULT VALUES")
                    Else
                        Exec(Conn, "INSERT INTO " & Quote(Name) & " (" & String.Join(", ", aNames.Select(Function(c) Quote(c))) & ") VALUES (" &
                             String.Join(", ", Enumerable.Range(0, aNames.Count).Select(Function(i) "@p" & i)) & ")", aVals.ToArray())
                    End If
                    Cur = CLng(Scalar(Conn, "SELECT last_insert_rowid()"))
                    Eof = False : Bof = False : Gone = False : PosKnown = False
                    Ids = Nothing
                Else
                    aVals.Add(Cur)
                    Exec(Conn, "UPDATE " & Quote(Name) & " SET " & String.Join(", ", aNames.Select(Function(c, i) Quote(c) & " = @p" & i)) &
                         " WHERE rowid = @p" & aNames.Count, aVals.ToArray())
                End If
            Finally
                Bump(Db.FilePath, Name)
            End Try
            ' An edit that leaves the order and the filter alone keeps the loaded order.
            If lFresh AndAlso Ids IsNot Nothing AndAlso Filter = "" AndAlso Not aNames.Any(Function(c) OrderCols.Contains(c)) Then Seen = Version()
        End Sub

        ''' <summary>Deletes the current row and moves to the next row of the order (or the end).</summary>
        Public Sub Delete() Implements IVistaDBTable.Delete
            If Eof OrElse Bof OrElse Cur = 0 Then Return
            Sync()
            Exec(Conn, "DELETE FROM " & Quote(Name) & " WHERE rowid = @p0", Cur)
            RowLocks.Remove(LockKey(Cur))
            Bump(Db.FilePath, Name)
            Sync()
            If Gone Then MoveTo(Pos)
        End Sub

        Private Function LockKey(nRowId As Long) As String
            Return Db.FilePath & "|" & Name.ToUpperInvariant() & "|" & nRowId
        End Function

        ''' <summary>Row locks live in this process; a row another handle holds fails with 164.</summary>
        Public Sub Lock(nRowId As Long) Implements IVistaDBTable.Lock
            Dim oOwner As Object = Nothing
            If RowLocks.TryGetValue(LockKey(nRowId), oOwner) AndAlso oOwner IsNot Me Then
                Throw New VistaDBException(164, "Row " & nRowId & " of " & Name & " is locked by another user")
            End If
            RowLocks(LockKey(nRowId)) = Me
        End Sub

        Public Sub Unlock(nRowId As Long) Implements IVistaDBTable.Unlock
            Dim oOwner As Object = Nothing
            If Db IsNot Nothing AndAlso RowLocks.TryGetValue(LockKey(nRowId), oOwner) AndAlso oOwner Is Me Then RowLocks.Remove(LockKey(nRowId))
        End Sub

        Public ReadOnly Property CurrentRow As VdbRow Implements IVistaDBTable.CurrentRow
            Get
                Return New VdbRow(Cur)
            End Get
        End Property

        Public Sub CreateIndex(cName As String, cKey As String, lPrimary As Boolean, lUnique As Boolean) Implements IVistaDBTable.CreateIndex
            ' As in DefineIndex, a primary index becomes only a unique index, and no primary key
            ' is made.
            Exec(Conn, "CREATE " & If(lPrimary OrElse lUnique, "UNIQUE ", "") & "INDEX " & Quote(cName) & " ON " & Quote(Name) & " (" & KeyList(cKey) & ")")
        End Sub

        Public Sub DropIndex(cName As String) Implements IVistaDBTable.DropIndex
            Exec(Conn, "DROP INDEX " & Quote(cName))
            If String.Equals(cName, IndexName, StringComparison.OrdinalIgnoreCase) Then IndexName = ""
        End Sub

        ''' <summary>A snapshot, so indexes can be dropped while it is walked.</summary>
        Public ReadOnly Property RegularIndexes As IVistaDBIndexCollection Implements IVistaDBTable.RegularIndexes
            Get
                Dim aList As New VdbIndexList()
                For Each oName As Object In Column(Conn, "SELECT name FROM sqlite_master WHERE type='index' AND tbl_name=@p0 AND sql IS NOT NULL", Name)
                    aList.Add(New VdbIndexInfo(CStr(oName)))
                Next
                Return aList
            End Get
        End Property

        Public Sub Close() Implements IVistaDBTable.Close
            If Db Is Nothing Then Return
            For Each cKey As String In RowLocks.Where(Function(p) p.Value Is Me).Select(Function(p) p.Key).ToList()
                RowLocks.Remove(cKey)
            Next
            Db.Forget(Me)
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
