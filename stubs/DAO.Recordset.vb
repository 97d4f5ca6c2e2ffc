' Stand-in for Microsoft DAO's Recordset (part of the DAO stand-in, see DAO.vb). The rows are read
' from SQLite into memory when the recordset opens; changes are written back by rowid.
Imports System.Data
Imports System.Linq
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace DAO

    Public Class Recordset
        Private Class Column
            Public Name As String
            Public Table As String
            Public Kind As JetSql.Kind
        End Class

        Private Class Row
            Public RowId As Long
            Public Seq As Integer
            Public Values As Object()
        End Class

        Private Db As Database
        Private ReadOnly Table As String          ' base table written to; Nothing when not updatable
        Private ReadOnly IsTable As Boolean       ' table-type recordset (Index, Seek, exact RecordCount)
        Private ReadOnly IsReadOnly As Boolean
        Private ReadOnly SelectSql As String      ' its first column is the rowid when Table is set
        Private ReadOnly Params As Parameters
        Private Columns As List(Of Column)
        Private ReadOnly Names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private Rows As New List(Of Row)
        Private _Fields As Fields
        Private NextSeq As Integer
        Private Pos As Integer
        Private CurrentDeleted As Boolean
        Private Mode As Integer                   ' 0 none, 1 Edit, 2 AddNew
        Private Pending As Object()
        Private Changed As Boolean()
        Private IndexName As String = ""
        Private IndexCols As Integer()
        Private IndexDesc As Boolean()
        Private Loaded As Integer                 ' Database.Stamp(Table) when the rows were read
        Private Closed As Boolean
        Private _NoMatch As Boolean
        Private ReadOnly Opened As Object()       ' the source, type and options it was opened with

        Friend Sub New(Db As Database, Source As String, Type As Object, Options As Object, Params As Parameters)
            Me.Db = Db
            Opened = {Source, Type, Options}
            Me.Params = Params
            Dim TypeVal As Integer = OptionalValue(Type), OptionVal As Integer = OptionalValue(Options)
            ' A forward-only type changes nothing here: unless dbReadOnly is given, the recordset
            ' can still be updated and moved backward, where DAO makes a forward-only recordset
            ' read-only and allows only MoveNext on it.
            IsReadOnly = (OptionVal And RecordsetOptionEnum.dbReadOnly) <> 0 OrElse TypeVal = RecordsetTypeEnum.dbOpenSnapshot
            If Regex.IsMatch(Source, "^\s*\w+\s*$") Then
                ' A table name: a table-type recordset unless another type is asked for.
                Table = Source.Trim()
                IsTable = TypeVal = 0 OrElse TypeVal = RecordsetTypeEnum.dbOpenTable
                SelectSql = "SELECT rowid AS __rowid__, * FROM [" & Table & "]"
            Else
                SelectSql = JetSql.Translate(Source)
                If Params IsNot Nothing Then
                    For Each Name In Params.Items.Keys
                        SelectSql = Regex.Replace(SelectSql, "\[" & Name & "\]", "@" & Name, RegexOptions.IgnoreCase)
                    Next
                End If
                ' A plain query on one table can be updated: its rows carry their rowid.
                Dim M As Match = Regex.Match(SelectSql, "^\s*select\s+(all\s+)?(.+?)\s+from\s+\[?(\w+)\]?\s*(where\b|order\b|limit\b|$)",
                                             RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If M.Success AndAlso Not Regex.IsMatch(SelectSql, "\bgroup\s+by\b|\bdistinct\b", RegexOptions.IgnoreCase) Then
                    Table = M.Groups(3).Value
                    SelectSql = "SELECT " & M.Groups(1).Value & "[" & Table & "].rowid AS __rowid__, " & SelectSql.Substring(M.Groups(2).Index)
                End If
            End If
            Load()
        End Sub

        Private Shared Function OptionalValue(Value As Object) As Integer
            If Value Is Nothing OrElse TypeOf Value Is Reflection.Missing Then Return 0
            Return CInt(Value)
        End Function

        Private Function NewCommand(Sql As String) As SqliteCommand
            If Closed OrElse Db.Conn Is Nothing Then Err.Raise(3420, "DAO", "Object invalid or no longer set.")
            Dim Cmd As New SqliteCommand(Sql, Db.Conn)
            If Params IsNot Nothing Then
                For Each P In Params.Items
                    Cmd.Parameters.AddWithValue("@" & P.Key, JetSql.ToDb(P.Value.Value, JetSql.Kind.Other))
                Next
            End If
            Return Cmd
        End Function

        ''' <summary>Reads all rows; a table-type recordset keeps them in the order of its index.</summary>
        Private Sub Load()
            Dim First As Integer = If(Table Is Nothing, 0, 1)
            Rows = New List(Of Row)
            Using Cmd = NewCommand(SelectSql)
                Try
                    Using R = Cmd.ExecuteReader()
                        If Columns Is Nothing Then
                            Columns = New List(Of Column)
                            Dim Schema As DataTable = Nothing
                            For I As Integer = First To R.FieldCount - 1
                                If Names.ContainsKey(R.GetName(I)) AndAlso Schema Is Nothing Then Schema = R.GetSchemaTable()
                                Columns.Add(New Column With {.Name = R.GetName(I), .Kind = JetSql.KindOf(R.GetDataTypeName(I))})
                                If Not Names.ContainsKey(R.GetName(I)) Then Names(R.GetName(I)) = I - First
                            Next
                            ' In a join the same name can come from two tables: Jet names them "Table.Field".
                            If Schema IsNot Nothing Then
                                For I As Integer = 0 To Columns.Count - 1
                                    Columns(I).Table = Convert.ToString(Schema.Rows(I + First)("BaseTableName"))
                                    Names(Columns(I).Table & "." & Columns(I).Name) = I
                                Next
                            End If
                            _Fields = New Fields(Me, Columns.Count)
                        End If
                        While R.Read()
                            Dim Values(Columns.Count - 1) As Object
                            For I As Integer = 0 To Columns.Count - 1
                                Values(I) = JetSql.FromDb(ReadRaw(R, I + First), Columns(I).Kind)
                            Next
                            NextSeq += 1
                            Rows.Add(New Row With {.RowId = If(First = 1, Convert.ToInt64(R.GetValue(0)), 0), .Seq = NextSeq, .Values = Values})
                        End While
                    End Using
                Catch Ex As SqliteException
                    JetSql.RaiseError(Ex)
                End Try
            End Using
            If IndexCols IsNot Nothing Then Rows.Sort(AddressOf CompareRows)
            If Table IsNot Nothing Then Loaded = Db.Stamp(Table)
            Pos = 0
            CurrentDeleted = False
            Mode = 0
        End Sub

        Private Shared Function ReadRaw(R As SqliteDataReader, I As Integer) As Object
            Try
                Return R.GetValue(I)
            Catch Ex As FormatException
                Return DBNull.Value          ' a date column holding text that is not a date
            End Try
        End Function

        ''' <summary>A table-type recordset reloads when its table was written through another
        ''' recordset or Execute, keeping its current record.</summary>
        Private Sub Refresh()
            If Closed Then Err.Raise(3420, "DAO", "Object invalid or no longer set.")
            ' Only a table-type recordset reloads; a dynaset keeps the rows read when it opened or
            ' at Requery, so a record changed or deleted through another recordset still shows its
            ' old values, where a DAO dynaset shows the new field values and reports a deleted
            ' record as deleted.
            If Not IsTable OrElse Mode <> 0 OrElse Db.Stamp(Table) = Loaded Then Return
            Dim Current As Long = -1, AtEnd As Boolean = Pos >= Rows.Count
            If Pos >= 0 AndAlso Pos < Rows.Count AndAlso Not CurrentDeleted Then Current = Rows(Pos).RowId
            Load()
            If AtEnd Then Pos = Rows.Count
            If Current >= 0 Then Pos = Math.Max(0, Rows.FindIndex(Function(X) X.RowId = Current))
        End Sub

        Private Function CompareRows(A As Row, B As Row) As Integer
            For K As Integer = 0 To IndexCols.Length - 1
                Dim C As Integer = JetSql.Compare(A.Values(IndexCols(K)), B.Values(IndexCols(K)))
                If C <> 0 Then Return If(IndexDesc(K), -C, C)
            Next
            Return A.RowId.CompareTo(B.RowId)
        End Function

        Private Function CompareKey(A As Row, Keys As List(Of Object)) As Integer
            For K As Integer = 0 To Keys.Count - 1
                Dim C As Integer = JetSql.Compare(A.Values(IndexCols(K)), Keys(K))
                If C <> 0 Then Return If(IndexDesc(K), -C, C)
            Next
            Return 0
        End Function

        Friend Function ColumnIndex(Name As String) As Integer
            Dim I As Integer
            Return If(Names.TryGetValue(Name, I), I, -1)
        End Function

        Friend Function ColumnName(I As Integer) As String
            Return Columns(I).Name
        End Function

        Private Function CurrentRow() As Row
            If Closed Then Err.Raise(3420, "DAO", "Object invalid or no longer set.")
            If CurrentDeleted Then Err.Raise(3167, "DAO", "Record is deleted.")
            If Pos < 0 OrElse Pos >= Rows.Count Then Err.Raise(3021, "DAO", "No current record.")
            Return Rows(Pos)
        End Function

        Friend Function GetValue(I As Integer) As Object
            If Mode <> 0 Then Return Pending(I)
            Refresh()      ' as in Jet, the current record shows what another recordset wrote
            Return CurrentRow().Values(I)
        End Function

        Friend Sub SetValue(I As Integer, Value As Object)
            If Mode = 0 Then Err.Raise(3020, "DAO", "Update or CancelUpdate without AddNew or Edit.")
            Try
                Pending(I) = JetSql.Coerce(Value, Columns(I).Kind)
            Catch Ex As Exception When TypeOf Ex Is InvalidCastException OrElse TypeOf Ex Is FormatException OrElse TypeOf Ex Is OverflowException
                Err.Raise(3421, "DAO", "Data type conversion error.")
            End Try
            Changed(I) = True
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return _Fields
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return _Fields(Index)
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Return Pos < 0 OrElse Rows.Count = 0
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return Pos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property NoMatch As Boolean
            Get
                Return _NoMatch
            End Get
        End Property

        ''' <summary>The number of rows, for every type: the program reads it right after opening
        ''' (to size lists, count records) where Jet would count only the rows reached.</summary>
        Public ReadOnly Property RecordCount As Integer
            Get
                Refresh()
                Return Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Read-only here, where DAO also lets PercentPosition be set to move to that share of the
        ''' records.
        ''' </summary>
        Public ReadOnly Property PercentPosition As Single
            Get
                If Rows.Count = 0 Then Return 0
                Return CSng(Math.Max(0, Math.Min(Pos, Rows.Count - 1)) * 100.0 / Rows.Count)
            End Get
        End Property

        ''' <summary>Identifies the current record; callers keep it as text through
        ''' Encoding.Unicode.</summary>
        Public Property Bookmark As Byte()
            Get
                Return System.Text.Encoding.Unicode.GetBytes(Marca(CurrentRow()).ToString())
            End Get
            Set(Value As Byte())
                Dim Procurada As Long = CLng(Val(System.Text.Encoding.Unicode.GetString(Value)))
                Dim Found As Integer = Rows.FindIndex(Function(R) Marca(R) = Procurada)
                If Found < 0 Then Err.Raise(3159, "DAO", "Not a valid bookmark.")
                GoTo_(Found)
            End Set
        End Property

        ''' <summary>A row's bookmark: its rowid where it has one, so it outlasts a reload.</summary>
        Private Function Marca(R As Row) As Long
            Return If(Table IsNot Nothing, R.RowId, R.Seq)
        End Function

        Private Sub GoTo_(NewPos As Integer)
            Pos = Math.Max(-1, Math.Min(NewPos, Rows.Count))
            CurrentDeleted = False
            Mode = 0
        End Sub

        Public Sub MoveFirst()
            Refresh()
            If Rows.Count = 0 Then Err.Raise(3021, "DAO", "No current record.")
            GoTo_(0)
        End Sub

        ''' <summary>
        ''' Options is not read, so the dbRunAsync option of DAO has no effect; the rows are already
        ''' in memory.
        ''' </summary>
        Public Sub MoveLast(Optional Options As Integer = 0)
            Refresh()
            If Rows.Count = 0 Then Err.Raise(3021, "DAO", "No current record.")
            GoTo_(Rows.Count - 1)
        End Sub

        Public Sub MoveNext()
            Refresh()
            If CurrentDeleted Then GoTo_(Pos) : Return      ' the row after the deleted one
            If Pos >= Rows.Count Then Err.Raise(3021, "DAO", "No current record.")
            GoTo_(Pos + 1)
        End Sub

        Public Sub MovePrevious()
            Refresh()
            If Pos < 0 OrElse (Rows.Count = 0 AndAlso Not CurrentDeleted) Then Err.Raise(3021, "DAO", "No current record.")
            GoTo_(Pos - 1)
        End Sub

        Public Property Index As String
            Get
                Return IndexName
            End Get
            Set(Value As String)
                If Not IsTable Then Err.Raise(3251, "DAO", "Operation is not supported for this type of object.")
                ' The Jet index NAME of table T is the SQLite index T__NAME.
                Dim Cols As New List(Of Integer), Desc As New List(Of Boolean)
                Using Cmd = NewCommand("PRAGMA index_xinfo('" & (Table & "__" & Value).Replace("'", "''") & "')")
                    Using R = Cmd.ExecuteReader()
                        While R.Read()
                            If Convert.ToInt32(R("key")) = 1 AndAlso Not IsDBNull(R("name")) Then
                                Cols.Add(ColumnIndex(CStr(R("name"))))
                                Desc.Add(Convert.ToInt32(R("desc")) = 1)
                            End If
                        End While
                    End Using
                End Using
                If Cols.Count = 0 Then Err.Raise(3800, "DAO", "'" & Value & "' is not an index in this table.")
                IndexName = Value
                IndexCols = Cols.ToArray()
                IndexDesc = Desc.ToArray()
                Refresh()
                Rows.Sort(AddressOf CompareRows)
                GoTo_(0)
            End Set
        End Property

        ''' <summary>Finds the first record of the current index equal to the keys (case-insensitive
        ''' for text). Only "=" is used by the program.</summary>
        Public Sub Seek(Comparison As String, ParamArray Keys() As Object)
            If IndexCols Is Nothing Then Err.Raise(3019, "DAO", "Operation invalid without a current index.")
            ' Any operator other than "=" raises 3001 here, where DAO's Seek also accepts <, <=,
            ' >= and >.
            If Comparison.Trim() <> "=" Then Err.Raise(3001, "DAO", "Invalid argument.")
            Refresh()
            Dim Vals As New List(Of Object)
            For Each Key In Keys
                If TypeOf Key Is Reflection.Missing OrElse Vals.Count = IndexCols.Length Then Exit For
                Try
                    Vals.Add(JetSql.Coerce(Key, Columns(IndexCols(Vals.Count)).Kind))
                Catch Ex As Exception When TypeOf Ex Is InvalidCastException OrElse TypeOf Ex Is FormatException OrElse TypeOf Ex Is OverflowException
                    Err.Raise(3464, "DAO", "Data type mismatch in criteria expression.")
                End Try
            Next
            Dim Lo As Integer = 0, Hi As Integer = Rows.Count
            While Lo < Hi
                Dim M As Integer = (Lo + Hi) \ 2
                If CompareKey(Rows(M), Vals) < 0 Then Lo = M + 1 Else Hi = M
            End While
            _NoMatch = Not (Lo < Rows.Count AndAlso CompareKey(Rows(Lo), Vals) = 0)
            GoTo_(If(_NoMatch, Rows.Count, Lo))
        End Sub

        ''' <summary>Moves to the first record meeting the Jet criteria; if none, NoMatch is True and
        ''' the current record stays.</summary>
        Public Sub FindFirst(Criteria As String)
            ' The rule here is the reverse of DAO's for tables: FindFirst works on a table-type
            ' recordset and on a plain query over one table, and raises 3251 for a grouped,
            ' distinct or joined query, whereas DAO refuses Find on a table-type recordset and
            ' accepts it on any dynaset or snapshot.
            If Table Is Nothing Then Err.Raise(3251, "DAO", "Operation is not supported for this type of object.")
            Refresh()
            Dim Found As New HashSet(Of Long)
            Using Cmd = NewCommand("SELECT __rowid__ FROM (" & SelectSql & ") WHERE (" & JetSql.Translate(Criteria) & ")")
                Try
                    Using R = Cmd.ExecuteReader()
                        While R.Read()
                            Found.Add(Convert.ToInt64(R.GetValue(0)))
                        End While
                    End Using
                Catch Ex As SqliteException
                    JetSql.RaiseError(Ex)
                End Try
            End Using
            Dim I As Integer = Rows.FindIndex(Function(X) Found.Contains(X.RowId))
            _NoMatch = I < 0
            If I >= 0 Then GoTo_(I)
        End Sub

        Public Sub Requery(Optional NewQueryDef As Object = Nothing)
            ' NewQueryDef is not read, so the same SQL with the same parameters is run again and
            ' the first record becomes current.
            Load()
        End Sub

        Private Sub CheckUpdatable()
            If Closed Then Err.Raise(3420, "DAO", "Object invalid or no longer set.")
            If IsReadOnly OrElse Table Is Nothing Then Err.Raise(3027, "DAO", "Cannot update. Database or object is read-only.")
        End Sub

        Public Sub Edit()
            CheckUpdatable()
            Pending = CType(CurrentRow().Values.Clone(), Object())
            Changed = New Boolean(Columns.Count - 1) {}
            Mode = 1
        End Sub

        ''' <summary>Starts a new record holding the table's default values. As in Jet, an autonumber
        ''' (INTEGER PRIMARY KEY) field already holds its new value.</summary>
        Public Sub AddNew()
            CheckUpdatable()
            Pending = New Object(Columns.Count - 1) {}
            Changed = New Boolean(Columns.Count - 1) {}
            Dim Auto As Integer = -1, Keys As Integer = 0
            For I As Integer = 0 To Columns.Count - 1
                Pending(I) = DBNull.Value
            Next
            Using Cmd = NewCommand("PRAGMA table_info([" & Table & "])")
                Using R = Cmd.ExecuteReader()
                    While R.Read()
                        Dim I As Integer = ColumnIndex(CStr(R("name")))
                        If Convert.ToInt32(R("pk")) > 0 Then Keys += 1
                        If I < 0 Then Continue While
                        If Not IsDBNull(R("dflt_value")) Then Pending(I) = JetSql.DefaultValue(CStr(R("dflt_value")), Columns(I).Kind)
                        If Convert.ToInt32(R("pk")) = 1 AndAlso String.Equals(CStr(R("type")), "INTEGER", StringComparison.OrdinalIgnoreCase) Then Auto = I
                    End While
                End Using
            End Using
            If Auto >= 0 AndAlso Keys = 1 Then
                Dim Sql As String = "SELECT coalesce(max(rowid), 0) + 1 FROM [" & Table & "]"
                Using Cmd = NewCommand("SELECT count(*) FROM sqlite_master WHERE name = 'sqlite_sequence'")
                    If Convert.ToInt32(Cmd.ExecuteScalar()) > 0 Then
                        Sql = "SELECT max(coalesce(max(rowid), 0), coalesce((SELECT seq FROM sqlite_sequence WHERE name = '" &
                              Table & "' COLLATE NOCASE), 0)) + 1 FROM [" & Table & "]"
                    End If
                End Using
                Using Cmd = NewCommand(Sql)
                    Pending(Auto) = Convert.ToInt32(Cmd.ExecuteScalar())
                End Using
                Changed(Auto) = True
            End If
            Mode = 2
        End Sub

        Public Sub CancelUpdate(Optional UpdateType As Integer = 1)
            If Mode = 0 Then Err.Raise(3020, "DAO", "Update or CancelUpdate without AddNew or Edit.")
            Mode = 0
        End Sub

        ''' <summary>Writes the record being edited or added. As in Jet, the current record stays the
        ''' one current before AddNew; a new record goes to its index place in a table-type
        ''' recordset and to the end otherwise.</summary>
        Public Sub Update(Optional UpdateType As Integer = 1, Optional Force As Boolean = False)
            ' UpdateType and Force are not read, so a batch update type is written at once like a
            ' plain Update.
            If Mode = 0 Then Err.Raise(3020, "DAO", "Update or CancelUpdate without AddNew or Edit.")
            Dim Cols As New List(Of Integer)
            For I As Integer = 0 To Columns.Count - 1
                If Changed(I) Then Cols.Add(I)
            Next
            Dim Sql As String, RowId As Long
            If Mode = 2 Then
                Sql = If(Cols.Count = 0, "INSERT INTO [" & Table & "] DEFAULT VALUES",
                         "INSERT INTO [" & Table & "] (" & String.Join(", ", Cols.Select(Function(I) "[" & Columns(I).Name & "]")) &
                         ") VALUES (" & String.Join(", ", Cols.Select(Function(I) "@p" & I)) & ")")
            Else
                RowId = CurrentRow().RowId
                Sql = If(Cols.Count = 0, "", "UPDATE [" & Table & "] SET " & String.Join(", ", Cols.Select(Function(I) "[" & Columns(I).Name & "] = @p" & I)) &
                         " WHERE rowid = " & RowId)
            End If
            If Sql <> "" Then
                Using Cmd = NewCommand(Sql)
                    For Each I In Cols
                        Cmd.Parameters.AddWithValue("@p" & I, JetSql.ToDb(Pending(I), Columns(I).Kind))
                    Next
                    Try
                        Cmd.ExecuteNonQuery()
                    Catch Ex As SqliteException
                        JetSql.RaiseError(Ex)
                    End Try
                End Using
                If Mode = 2 Then
                    Using Cmd = NewCommand("SELECT last_insert_rowid()")
                        RowId = Convert.ToInt64(Cmd.ExecuteScalar())
                    End Using
                End If
                Db.Touch(Table)
                If Db.Stamp(Table) = Loaded + 1 Then Loaded += 1
            End If
            Dim Written As Row = ReadBack(RowId)
            If Mode = 2 Then
                NextSeq += 1
                Written.Seq = NextSeq
                Dim At As Integer = If(IsTable AndAlso IndexCols IsNot Nothing, InsertPlace(Written), Rows.Count)
                Rows.Insert(At, Written)
                If At <= Pos Then Pos += 1
            Else
                Written.Seq = Rows(Pos).Seq
                Rows.RemoveAt(Pos)
                Pos = If(IsTable AndAlso IndexCols IsNot Nothing, InsertPlace(Written), Pos)
                Rows.Insert(Pos, Written)
            End If
            Mode = 0
        End Sub

        ''' <summary>The record as stored (defaults, autonumber), for fields read by name.</summary>
        Private Function ReadBack(RowId As Long) As Row
            Dim Result As New Row With {.RowId = RowId, .Values = CType(Pending.Clone(), Object())}
            Using Cmd = NewCommand("SELECT * FROM [" & Table & "] WHERE rowid = " & RowId)
                Using R = Cmd.ExecuteReader()
                    If R.Read() Then
                        For J As Integer = 0 To R.FieldCount - 1
                            Dim I As Integer = ColumnIndex(R.GetName(J))
                            If I >= 0 Then Result.Values(I) = JetSql.FromDb(ReadRaw(R, J), Columns(I).Kind)
                        Next
                    End If
                End Using
            End Using
            Return Result
        End Function

        Private Function InsertPlace(X As Row) As Integer
            Dim Lo As Integer = 0, Hi As Integer = Rows.Count
            While Lo < Hi
                Dim M As Integer = (Lo + Hi) \ 2
                If CompareRows(Rows(M), X) < 0 Then Lo = M + 1 Else Hi = M
            End While
            Return Lo
        End Function

        ''' <summary>Deletes the current record; until the next move there is no current record.</summary>
        Public Sub Delete()
            CheckUpdatable()
            Using Cmd = NewCommand("DELETE FROM [" & Table & "] WHERE rowid = " & CurrentRow().RowId)
                Try
                    Cmd.ExecuteNonQuery()
                Catch Ex As SqliteException
                    JetSql.RaiseError(Ex)
                End Try
            End Using
            Db.Touch(Table)
            If Db.Stamp(Table) = Loaded + 1 Then Loaded += 1
            Rows.RemoveAt(Pos)
            CurrentDeleted = True
            Mode = 0
        End Sub

        Public ReadOnly Property EditMode As EditModeEnum
            Get
                Return CType(Mode, EditModeEnum)
            End Get
        End Property

        ''' <summary>Another recordset over the same rows, with its own current record.</summary>
        Public Function Clone() As Recordset
            ' The clone reads its rows again from the database and starts on its first record,
            ' where a DAO clone shares the original's rows and starts with no current record; a
            ' bookmark based on rowid still moves to the same record in both.
            Return Db.Track(New Recordset(Db, CStr(Opened(0)), Opened(1), Opened(2), Params))
        End Function

        Public Sub Close()
            If Closed Then Return
            Closed = True
            Mode = 0
            Db.Untrack(Me)
        End Sub
    End Class

End Namespace
