' Stand-in for Microsoft DAO (Data Access Objects, the object library of the Jet database engine).
' Jet and its .MDB files are not available here, so the databases are SQLite files reached through
' Mono.Data.Sqlite; the Jet SQL the program sends is translated in DAO.JetSql.vb and the
' recordsets are in DAO.Recordset.vb.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace DAO

    Public Enum RecordsetTypeEnum
        dbOpenTable = 1
        dbOpenDynaset = 2
        dbOpenSnapshot = 4
    End Enum

    Public Enum RecordsetOptionEnum
        dbReadOnly = 4
        dbAppendOnly = 8
        dbInconsistent = 16
        dbSeeChanges = 512
    End Enum

    Public Enum LockTypeEnum
        dbOptimistic = 3
    End Enum

    Public Enum UpdateTypeEnum
        dbUpdateRegular = 1
    End Enum

    Public Enum UpdateCriteriaEnum
        dbUpdateRegular = 1
    End Enum

    Public Enum EditModeEnum
        dbEditNone = 0
        dbEditInProgress = 1
        dbEditAdd = 2
    End Enum

    ''' <summary>DAO's global constants, which files importing DAO use unqualified.</summary>
    Public Module DAOConstants
        Public Const dbOpenDynaset As RecordsetTypeEnum = RecordsetTypeEnum.dbOpenDynaset
        Public Const dbReadOnly As RecordsetOptionEnum = RecordsetOptionEnum.dbReadOnly
        Public Const dbAppendOnly As RecordsetOptionEnum = RecordsetOptionEnum.dbAppendOnly
    End Module

    Public Class DBEngine

        ''' <summary>Opens an existing database file. The password in Connect (";pwd=...") has no
        ''' meaning for SQLite and is ignored.</summary>
        Public Function OpenDatabase(Name As String, Optional Options As Object = Nothing,
                                     Optional [ReadOnly] As Object = Nothing, Optional Connect As Object = Nothing) As Database
            Return New Database(JetSql.FindFile(Name, True))
        End Function

        ''' <summary>Writes a compacted copy of SrcName to DstName, which must not exist yet.</summary>
        Public Sub CompactDatabase(SrcName As String, DstName As String, Optional DstLocale As Object = Nothing,
                                   Optional Options As Object = Nothing, Optional SrcLocale As Object = Nothing)
            Dim Source As String = JetSql.FindFile(SrcName, True)
            Dim Target As String = JetSql.FindFile(DstName, False)
            If IO.File.Exists(Target) Then Err.Raise(3204, "DAO", "Database already exists.")
            Using Conn As New SqliteConnection("Data Source=" & Source & ";Version=3")
                Conn.Open()
                Using Cmd As New SqliteCommand("VACUUM INTO '" & Target.Replace("'", "''") & "'", Conn)
                    Try
                        Cmd.ExecuteNonQuery()
                    Catch Ex As SqliteException
                        JetSql.RaiseError(Ex)
                    End Try
                End Using
            End Using
        End Sub
    End Class

    Public Class Database
        Friend Conn As SqliteConnection
        ' Count of writes per table; the key "" counts statements run through Execute. A table-type
        ' recordset reloads when the count changed, so, as in Jet, it sees rows written elsewhere.
        Private ReadOnly Writes As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly OpenSets As New List(Of Recordset)

        Friend Sub New(Path As String)
            Conn = New SqliteConnection("Data Source=" & Path & ";Version=3")
            Conn.Open()
        End Sub

        Public Function OpenRecordset(Name As String, Optional Type As Object = Nothing, Optional Options As Object = Nothing,
                                      Optional LockEdit As Object = Nothing) As Recordset
            Return Track(New Recordset(Me, Name, Type, Options, Nothing))
        End Function

        ''' <summary>Some callers name the options argument "Option".</summary>
        Public Function OpenRecordset(Name As String, [Option] As RecordsetOptionEnum) As Recordset
            Return Track(New Recordset(Me, Name, Nothing, [Option], Nothing))
        End Function

        Public Sub Execute(Query As String, Optional Options As Object = Nothing)
            ' SQLite index names are global: the Jet index NAME of table T is T__NAME.
            Query = Regex.Replace(Query, "^(\s*create\s+(?:unique\s+)?index\s+)(\w+)(\s+on\s+)\[?(\w+)\]?", "$1$4__$2$3$4", RegexOptions.IgnoreCase)
            Using Cmd As New SqliteCommand(JetSql.Translate(Query), Conn)
                Try
                    Cmd.ExecuteNonQuery()
                Catch Ex As SqliteException
                    JetSql.RaiseError(Ex)
                End Try
            End Using
            Touch("")
        End Sub

        Public Function CreateQueryDef(Optional Name As Object = Nothing, Optional SQLText As Object = Nothing) As QueryDef
            Return New QueryDef(Me, CStr(SQLText))
        End Function

        ''' <summary>Closes the database and the recordsets still open on it.</summary>
        Public Sub Close()
            For Each Rs In OpenSets.ToArray()
                Rs.Close()
            Next
            If Conn IsNot Nothing Then Conn.Close() : Conn.Dispose()
            Conn = Nothing
        End Sub

        Friend Function Track(Rs As Recordset) As Recordset
            OpenSets.Add(Rs)
            Return Rs
        End Function

        Friend Sub Untrack(Rs As Recordset)
            OpenSets.Remove(Rs)
        End Sub

        Friend Sub Touch(Table As String)
            Writes(Table) = Stamp(Table) + 1
        End Sub

        Friend Function Stamp(Table As String) As Integer
            Dim N As Integer = 0, G As Integer = 0
            Writes.TryGetValue(Table, N)
            Writes.TryGetValue("", G)
            Return If(Table = "", G, N + G)
        End Function
    End Class

    Public Class QueryDef
        Private ReadOnly Db As Database
        Private ReadOnly Sql As String
        Public ReadOnly Property Parameters As New Parameters

        Friend Sub New(Db As Database, Sql As String)
            Me.Db = Db
            Me.Sql = Sql
            ' Jet takes a bracketed name that is not a field, such as [pLote], as a parameter.
            For Each M As Match In Regex.Matches(Sql, "\[(\w+)\]")
                Parameters.Items(M.Groups(1).Value) = New Parameter
            Next
        End Sub

        Public Function OpenRecordset(Optional Type As Object = Nothing, Optional Options As Object = Nothing,
                                      Optional LockEdit As Object = Nothing) As Recordset
            Return Db.Track(New Recordset(Db, Sql, Type, Options, Parameters))
        End Function
    End Class

    Public Class Parameters
        Friend ReadOnly Items As New Dictionary(Of String, Parameter)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(Index As Object) As Parameter
            Get
                If Not Items.ContainsKey(CStr(Index)) Then Err.Raise(3265, "DAO", "Item not found in this collection.")
                Return Items(CStr(Index))
            End Get
        End Property
    End Class

    Public Class Parameter
        Public Property Value As Object
    End Class

    Public Class Fields
        Private ReadOnly Rs As Recordset
        Private ReadOnly Items As New List(Of Field)

        Friend Sub New(Rs As Recordset, Count As Integer)
            Me.Rs = Rs
            For I As Integer = 0 To Count - 1
                Items.Add(New Field(Rs, I))
            Next
        End Sub

        ''' <summary>A field by name (also "Table.Field" in a join) or by position.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim I As Integer = If(TypeOf Index Is String, Rs.ColumnIndex(CStr(Index)), CInt(Index))
                If I < 0 OrElse I >= Items.Count Then Err.Raise(3265, "DAO", "Item not found in this collection.")
                Return Items(I)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    ''' <summary>A field of a recordset; Value always refers to the recordset's current record.</summary>
    Public Class Field
        Private ReadOnly Rs As Recordset
        Private ReadOnly Ordinal As Integer

        Friend Sub New(Rs As Recordset, Ordinal As Integer)
            Me.Rs = Rs
            Me.Ordinal = Ordinal
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Rs.ColumnName(Ordinal)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return Rs.GetValue(Ordinal)
            End Get
            Set(NewValue As Object)
                Rs.SetValue(Ordinal, NewValue)
            End Set
        End Property
    End Class

End Namespace

Namespace Microsoft.Office.Interop.Access.Dao
End Namespace
