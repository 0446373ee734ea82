' Stand-in for the DAO COM database engine (DBEngine, Database, Recordset, QueryDef, Field ...).
' Only the members the program calls are here. They do the real work over SQLite files through
' Mono.Data.Sqlite: the data files keep their names (default.dat, working.cbb, *.coa ...) but are
' SQLite databases. Passwords and the exclusive/read-only flags are ignored.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.DAO

    ''' <summary>
    ''' DBEngine maps the path and opens a Database, which holds one open connection until Close.
    ''' Its OpenRecordset and its QueryDefs build Recordsets. Their Fields read and write through
    ''' the recordset's current position and edit buffer, and Update turns that buffer into an
    ''' INSERT or an UPDATE keyed by rowid.
    ''' </summary>
    Public Enum UpdateTypeEnum
        dbUpdateRegular = 1
        dbUpdateCurrentRecord = 2
        dbUpdateBatch = 4
    End Enum

    Public Enum SetOptionEnum
        dbMaxLocksPerFile = 62
    End Enum

    Public Class DBEngine

        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Options As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Connect As Object = Nothing) As Database
            Dim sPath As String = MapPath(Name)
            If Not File.Exists(sPath) Then Err.Raise(3024, "DAO.DBEngine", "Could not find file '" & Name & "'.")
            Return New Database(sPath)
        End Function

        ' Jet lock limits mean nothing to SQLite.
        Public Sub SetOption(ByVal [Option] As Object, ByVal Value As Object)
        End Sub

        ' Maps a Windows path (backslashes, any letter case) to the file on this machine.
        Friend Shared Function MapPath(ByVal Name As String) As String
            Dim sPath As String = Name.Replace("\"c, "/"c)
            If File.Exists(sPath) OrElse Directory.Exists(sPath) Then Return sPath
            Dim sParent As String = Path.GetDirectoryName(sPath)
            If String.IsNullOrEmpty(sParent) Then Return sPath
            sParent = MapPath(sParent)
            If Directory.Exists(sParent) Then
                For Each sEntry As String In Directory.GetFileSystemEntries(sParent)
                    If String.Equals(Path.GetFileName(sEntry), Path.GetFileName(sPath), StringComparison.OrdinalIgnoreCase) Then Return sEntry
                Next
            End If
            Return Path.Combine(sParent, Path.GetFileName(sPath))
        End Function
    End Class

    Public Class Database
        Friend Conn As SqliteConnection
        Public ReadOnly Name As String

        Friend Sub New(ByVal sPath As String)
            Name = sPath
            Conn = New SqliteConnection("Data Source=" & sPath & ";Version=3;Pooling=False")
            Conn.Open()
            NonQuery("PRAGMA synchronous=OFF; PRAGMA journal_mode=MEMORY;")
        End Sub

        Friend Function NewCommand(ByVal sql As String) As SqliteCommand
            If Conn Is Nothing Then Err.Raise(3420, "DAO.Database", "Object invalid or no longer set.")
            Dim cmd As SqliteCommand = Conn.CreateCommand()
            cmd.CommandText = sql
            Return cmd
        End Function

        Friend Sub NonQuery(ByVal sql As String)
            Using cmd As SqliteCommand = NewCommand(sql)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Function OpenRecordset(ByVal Name As String, Optional ByVal Type As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal LockEdit As Object = Nothing) As Recordset
            Return New Recordset(Me, Name, Nothing)
        End Function

        ' The program only runs SELECT [A].* INTO [B] IN "file" FROM [A]: the table is copied, with
        ' its declaration, into the other file. Any other statement is run as it is.
        Public Sub Execute(ByVal Query As String, Optional ByVal Options As Object = Nothing)
            Dim m As Match = Regex.Match(Query, "^\s*SELECT\s+\[?(\w+)\]?\.\*\s*INTO\s*\[?(\w+)\]?\s*IN\s*[""'](.+?)[""']\s*FROM\s*\[?(\w+)\]?\s*;?\s*$", RegexOptions.IgnoreCase)
            If Not m.Success Then
                NonQuery(Recordset.Translate(Query))
                Exit Sub
            End If
            Dim sTarget As String = m.Groups(2).Value
            Dim sSource As String = m.Groups(4).Value
            Dim sDDL As String = Nothing
            Using cmd As SqliteCommand = NewCommand("SELECT sql FROM main.sqlite_master WHERE type='table' AND name=@n COLLATE NOCASE")
                cmd.Parameters.AddWithValue("@n", sSource)
                sDDL = CStr(cmd.ExecuteScalar())
            End Using
            If sDDL Is Nothing Then Err.Raise(3078, "DAO.Database", "The database engine cannot find the input table '" & sSource & "'.")
            sDDL = Regex.Replace(sDDL, "^\s*CREATE\s+TABLE\s+(\[[^\]]+\]|""[^""]+""|\w+)", "CREATE TABLE ext.[" & sTarget & "]", RegexOptions.IgnoreCase)
            Using cmd As SqliteCommand = NewCommand("ATTACH DATABASE @f AS ext")
                cmd.Parameters.AddWithValue("@f", DBEngine.MapPath(m.Groups(3).Value))
                cmd.ExecuteNonQuery()
            End Using
            Try
                NonQuery(sDDL)
                NonQuery("INSERT INTO ext.[" & sTarget & "] SELECT * FROM main.[" & sSource & "]")
            Finally
                NonQuery("DETACH DATABASE ext")
            End Try
        End Sub

        Public Function CreateQueryDef(Optional ByVal Name As String = "", Optional ByVal SQLText As String = "") As QueryDef
            ' The name is ignored. DAO saves a QueryDef given a name into the database, but this
            ' one lives only as the returned object.
            Return New QueryDef(Me, SQLText)
        End Function

        Public ReadOnly Property TableDefs() As TableDefs
            Get
                Dim oDefs As New TableDefs
                Using cmd As SqliteCommand = NewCommand("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite_%' ORDER BY name")
                    Using rdr As SqliteDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            oDefs.List.Add(New TableDef(rdr.GetString(0)))
                        End While
                    End Using
                End Using
                Return oDefs
            End Get
        End Property

        ' Closing releases the file at once, so it can be copied or deleted afterwards.
        Public Sub Close()
            If Conn IsNot Nothing Then
                Conn.Close()
                Conn.Dispose()
                Conn = Nothing
            End If
        End Sub
    End Class

    Public Class TableDef
        Public ReadOnly Name As String
        Friend Sub New(ByVal sName As String)
            Name = sName
        End Sub
    End Class

    Public Class TableDefs
        Friend List As New List(Of TableDef)
        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Object) As TableDef
            Get
                ' A name that is not in the list gives Nothing here, where DAO raises error 3265
                ' (item not found in this collection).
                If TypeOf Index Is String Then Return List.Find(Function(t) String.Equals(t.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Parameter
        Public ReadOnly Name As String
        Public Value As Object
        Friend Sub New(ByVal sName As String)
            Name = sName
        End Sub
    End Class

    Public Class Parameters
        Friend List As New List(Of Parameter)
        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal Index As Object) As Parameter
            Get
                ' An unknown parameter name gives Nothing here, where DAO raises error 3265.
                If TypeOf Index Is String Then Return List.Find(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index))
            End Get
        End Property
    End Class

    ' "PARAMETERS p Long, q Text; SELECT ... WHERE X = p": the declared names are bound as @p.
    Public Class QueryDef
        Private ReadOnly oDB As Database
        Public SQL As String
        Public ReadOnly Parameters As New Parameters

        Friend Sub New(ByVal db As Database, ByVal sSQL As String)
            oDB = db
            SQL = sSQL
            Dim m As Match = Regex.Match(sSQL, "^\s*PARAMETERS\s+([^;]*);\s*(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                SQL = m.Groups(2).Value
                For Each sDecl As String In m.Groups(1).Value.Split(","c)
                    Dim sName As String = sDecl.Trim().Split(" "c)(0).Trim("["c, "]"c)
                    Parameters.List.Add(New Parameter(sName))
                    SQL = Regex.Replace(SQL, "(?<![\w@\[])\[?" & Regex.Escape(sName) & "\]?(?![\w])", "@" & sName)
                Next
            End If
        End Sub

        Public Function OpenRecordset(Optional ByVal Type As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal LockEdit As Object = Nothing) As Recordset
            Return New Recordset(oDB, SQL, Parameters)
        End Function

        Public Sub Close()
        End Sub
    End Class

    Public Class Field
        Private ReadOnly oRS As Recordset
        Private ReadOnly iCol As Integer
        Friend Sub New(ByVal rs As Recordset, ByVal col As Integer)
            oRS = rs
            iCol = col
        End Sub
        Public ReadOnly Property Name() As String
            Get
                Return oRS.ColNames(iCol)
            End Get
        End Property
        Public Property Value() As Object
            Get
                Return oRS.GetValue(iCol)
            End Get
            Set(ByVal v As Object)
                oRS.SetValue(iCol, v)
            End Set
        End Property
    End Class

    Public Class Fields
        Private ReadOnly oRS As Recordset
        Friend Sub New(ByVal rs As Recordset)
            oRS = rs
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return oRS.ColNames.Count - 1
            End Get
        End Property
        ' A name (any letter case) or a position from 0.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim col As Integer
                If TypeOf Index Is String Then
                    If Not oRS.ColIndex.TryGetValue(CStr(Index), col) Then Err.Raise(3265, "DAO.Fields", "Item not found in this collection: " & CStr(Index))
                Else
                    col = CInt(Index) + 1
                End If
                Return New Field(oRS, col)
            End Get
        End Property
    End Class

    ' All rows are read into memory at the first read (column 0 is the rowid), so any number of
    ' recordsets on one file never block each other; AddNew/Edit + Update write through at once.
    Public Class Recordset
        Private oDB As Database
        Private sTable As String
        Friend ColNames As New List(Of String)
        Friend ColTypes As New List(Of System.Type)
        Friend ColIndex As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private Rows As New List(Of Object())
        Private Deleted As New List(Of Boolean)
        Private sSQL As String
        Private ParamValues As New Dictionary(Of String, Object)
        Private bLoaded As Boolean
        Private iPos As Integer
        Private iDeleted As Integer
        Private EditMode As Integer ' 0 none, 1 edit, 2 add
        Private Buffer As New Dictionary(Of Integer, Object)
        Public ReadOnly Fields As Fields

        Friend Shared Function Translate(ByVal sql As String) As String
            ' SQLite reads Transaction as a keyword; Jet took it as the column's name.
            Return Regex.Replace(sql, "(?<![\w\[])Transaction(?![\w\]])", "[Transaction]", RegexOptions.IgnoreCase)
        End Function

        Friend Sub New(ByVal db As Database, ByVal Name As String, ByVal Params As Parameters)
            oDB = db
            Fields = New Fields(Me)
            Dim sql As String = Name.Trim()
            If Not Regex.IsMatch(sql, "\s") Then sql = "SELECT * FROM [" & sql.Trim("["c, "]"c) & "]"
            sql = Translate(sql)
            Dim mFrom As Match = Regex.Match(sql, "\bFROM\s+(\[[^\]]+\]|\w+)", RegexOptions.IgnoreCase)
            If mFrom.Success Then sTable = mFrom.Groups(1).Value.Trim("["c, "]"c)
            sSQL = Regex.Replace(sql, "^\s*SELECT\s+", "SELECT rowid AS [__rowid], ", RegexOptions.IgnoreCase)
            If Params IsNot Nothing Then
                For Each p As Parameter In Params.List
                    ParamValues.Add("@" & p.Name, p.Value)
                Next
            End If
            Using cmd As SqliteCommand = Query()
                Using rdr As SqliteDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly)
                    For i As Integer = 0 To rdr.FieldCount - 1
                        ColNames.Add(rdr.GetName(i))
                        ColTypes.Add(rdr.GetFieldType(i))
                        If Not ColIndex.ContainsKey(rdr.GetName(i)) Then ColIndex.Add(rdr.GetName(i), i)
                    Next
                End Using
            End Using
        End Sub

        Private Function Query() As SqliteCommand
            Query = oDB.NewCommand(sSQL)
            For Each p As KeyValuePair(Of String, Object) In ParamValues
                Query.Parameters.AddWithValue(p.Key, p.Value)
            Next
        End Function

        ' The rows are read when the set is first read, so a table opened only to add records to
        ' is never read.
        Private Sub Load()
            If bLoaded Then Exit Sub
            bLoaded = True
            Using cmd As SqliteCommand = Query()
                Using rdr As SqliteDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        Rows.Add(ReadRow(rdr))
                        Deleted.Add(False)
                    End While
                End Using
            End Using
        End Sub

        Private Function ReadRow(ByVal rdr As SqliteDataReader) As Object()
            Dim row(rdr.FieldCount - 1) As Object
            For i As Integer = 0 To rdr.FieldCount - 1
                If rdr.IsDBNull(i) Then row(i) = Nothing Else row(i) = rdr.GetValue(i)
            Next
            Return row
        End Function

        Public ReadOnly Property EOF() As Boolean
            Get
                Load()
                Return iPos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF() As Boolean
            Get
                Load()
                Return Rows.Count = 0
            End Get
        End Property

        Public ReadOnly Property RecordCount() As Integer
            Get
                Load()
                ' Every row is read at once, so this is the full set less this recordset's own
                ' deletions from the start. A DAO dynaset counts only the records visited so far
                ' until MoveLast.
                Return Rows.Count - iDeleted
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            EditMode = 0
            Buffer.Clear()
            iPos += 1
        End Sub

        Friend Function GetValue(ByVal col As Integer) As Object
            If EditMode <> 0 AndAlso Buffer.ContainsKey(col) Then Return Buffer(col)
            If EditMode = 2 Then Return Nothing
            If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            Return Rows(iPos)(col)
        End Function

        Friend Sub SetValue(ByVal col As Integer, ByVal v As Object)
            If EditMode = 0 Then Err.Raise(3020, "DAO.Recordset", "Update or CancelUpdate without AddNew or Edit.")
            Buffer(col) = Coerce(v, ColTypes(col))
        End Sub

        ' Jet stores a value in the column's own type, as Visual Basic converts it.
        Private Shared Function Coerce(ByVal v As Object, ByVal t As System.Type) As Object
            ' Null or Nothing is stored as an empty string, False or 0, by the column's type,
            ' where DAO stores Null in a field that allows it.
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                If t Is GetType(String) Then Return ""
                If t Is GetType(Boolean) Then Return False
                Return 0
            End If
            ' A value that does not convert is passed on unchanged, where DAO raises a data type
            ' conversion error.
            Try
                If t Is GetType(Short) Then Return CShort(v)
                If t Is GetType(Integer) Then Return CInt(v)
                If t Is GetType(Long) Then Return CLng(v)
                If t Is GetType(Double) Then Return CDbl(v)
                If t Is GetType(Single) Then Return CSng(v)
                If t Is GetType(Boolean) Then Return CBool(v)
                If t Is GetType(String) Then Return CStr(v)
            Catch ex As Exception
            End Try
            Return v
        End Function

        Public Sub AddNew()
            Buffer.Clear()
            EditMode = 2
        End Sub

        Public Sub Edit()
            If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            Buffer.Clear()
            EditMode = 1
        End Sub

        Public Sub Update(Optional ByVal UpdateType As Integer = 1, Optional ByVal Force As Boolean = False)
            If EditMode = 0 Then Err.Raise(3020, "DAO.Recordset", "Update or CancelUpdate without AddNew or Edit.")
            If sTable Is Nothing Then Err.Raise(3027, "DAO.Recordset", "Cannot update. Database or object is read-only.")
            Dim cols As New List(Of Integer)(Buffer.Keys)
            cols.Remove(0)
            Dim sql As New System.Text.StringBuilder
            If EditMode = 2 Then
                If cols.Count = 0 Then
                    sql.Append("INSERT INTO [" & sTable & "] DEFAULT VALUES")
                Else
                    sql.Append("INSERT INTO [" & sTable & "] (")
                    For i As Integer = 0 To cols.Count - 1
                        sql.Append(If(i > 0, ", ", "") & "[" & ColNames(cols(i)) & "]")
                    Next
                    sql.Append(") VALUES (")
                    For i As Integer = 0 To cols.Count - 1
                        sql.Append(If(i > 0, ", ", "") & "@p" & i)
                    Next
                    sql.Append(")")
                End If
            Else
                If cols.Count = 0 Then
                    EditMode = 0
                    Exit Sub
                End If
                sql.Append("UPDATE [" & sTable & "] SET ")
                For i As Integer = 0 To cols.Count - 1
                    sql.Append(If(i > 0, ", ", "") & "[" & ColNames(cols(i)) & "] = @p" & i)
                Next
                sql.Append(" WHERE rowid = @rowid")
            End If
            Using cmd As SqliteCommand = oDB.NewCommand(sql.ToString())
                For i As Integer = 0 To cols.Count - 1
                    cmd.Parameters.AddWithValue("@p" & i, Buffer(cols(i)))
                Next
                If EditMode = 1 Then cmd.Parameters.AddWithValue("@rowid", Rows(iPos)(0))
                cmd.ExecuteNonQuery()
            End Using
            If EditMode = 1 Then
                For Each c As Integer In cols
                    Rows(iPos)(c) = Buffer(c)
                Next
            ElseIf bLoaded Then
                ' The new record joins the end of the set; the current record stays where it was.
                ' (A set not read yet reads it with the rest.)
                Dim row(ColNames.Count - 1) As Object
                Using cmd As SqliteCommand = oDB.NewCommand("SELECT last_insert_rowid()")
                    row(0) = cmd.ExecuteScalar()
                End Using
                For Each c As Integer In cols
                    row(c) = Buffer(c)
                Next
                Dim bWasEOF As Boolean = EOF
                Rows.Add(row)
                Deleted.Add(False)
                If bWasEOF Then iPos = Rows.Count
            End If
            EditMode = 0
            Buffer.Clear()
        End Sub

        ' The deleted record stays current (unreadable in DAO) until MoveNext.
        Public Sub Delete()
            If EOF OrElse Deleted(iPos) Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            If sTable Is Nothing Then Err.Raise(3027, "DAO.Recordset", "Cannot update. Database or object is read-only.")
            Using cmd As SqliteCommand = oDB.NewCommand("DELETE FROM [" & sTable & "] WHERE rowid = @rowid")
                cmd.Parameters.AddWithValue("@rowid", Rows(iPos)(0))
                cmd.ExecuteNonQuery()
            End Using
            Deleted(iPos) = True
            iDeleted += 1
            EditMode = 0
        End Sub

        Public Sub Close()
            ' The set stays usable afterwards and reads as empty (EOF is True), where DAO raises
            ' error 3420 on any use of a closed recordset.
            Rows.Clear()
            Deleted.Clear()
            iPos = 0
            EditMode = 0
        End Sub
    End Class

End Namespace
