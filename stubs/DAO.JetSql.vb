' Stand-in for the Jet database engine's SQL dialect and value rules (part of the DAO stand-in, see
' DAO.vb): the Jet SQL the program sends is rewritten where SQLite differs, the Jet functions it
' uses are registered as SQLite functions, and values are converted as Jet fields convert them.
' Storage: dates are text 'yyyy-MM-dd HH:mm:ss', Yes/No fields 1/0, Currency REAL.
Imports System.Globalization
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace DAO

    Friend Module JetSql

        ''' <summary>The .NET type a field returns, from its declared SQLite type.</summary>
        Friend Enum Kind
            Other
            Lng        ' Integer
            Int        ' Short
            Byt        ' Byte
            Dbl        ' Double
            Sng        ' Single
            Cur        ' Decimal
            Dat        ' Date
            Bool       ' Boolean
            Txt        ' String
            Bin        ' Byte()
        End Enum

        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss"}
        Private ReadOnly DateText As New Regex("^\d{4}-\d\d-\d\d( \d\d:\d\d:\d\d)?$")
        Private ReadOnly LikeCache As New Dictionary(Of String, Regex)

        Friend Function KindOf(Decl As String) As Kind
            Dim T As String = If(Decl, "").ToUpperInvariant()
            If T = "" Then Return Kind.Other
            If Has(T, "CHAR", "TEXT", "MEMO", "CLOB", "STRING") Then Return Kind.Txt
            If Has(T, "BOOL", "BIT", "LOGICAL", "YESNO") Then Return Kind.Bool
            If Has(T, "BLOB", "BINARY", "IMAGE", "OLEOBJECT") Then Return Kind.Bin
            If Has(T, "DATE", "TIME") Then Return Kind.Dat
            If Has(T, "CURRENCY", "MONEY", "DECIMAL", "NUMERIC") Then Return Kind.Cur
            If Has(T, "SMALLINT", "SHORT") Then Return Kind.Int
            If Has(T, "BYTE", "TINYINT") Then Return Kind.Byt
            If Has(T, "SINGLE") Then Return Kind.Sng
            If Has(T, "DOUBLE", "REAL", "FLOAT") Then Return Kind.Dbl
            If Has(T, "INT", "LONG", "COUNTER") Then Return Kind.Lng
            Return Kind.Other
        End Function

        Private Function Has(T As String, ParamArray Words() As String) As Boolean
            Return Words.Any(Function(W) T.Contains(W))
        End Function

        ''' <summary>A stored value as the field returns it.</summary>
        Friend Function FromDb(Raw As Object, K As Kind) As Object
            If Raw Is Nothing OrElse TypeOf Raw Is DBNull Then Return DBNull.Value
            Try
                Select Case K
                    Case Kind.Lng : Return Convert.ToInt32(Raw, Inv)
                    Case Kind.Int : Return Convert.ToInt16(Raw, Inv)
                    Case Kind.Byt : Return Convert.ToByte(Raw, Inv)
                    Case Kind.Dbl : Return Convert.ToDouble(Raw, Inv)
                    Case Kind.Sng : Return Convert.ToSingle(Raw, Inv)
                    Case Kind.Cur : Return Convert.ToDecimal(Raw, Inv)
                    Case Kind.Bool : Return If(TypeOf Raw Is String, Val(Raw) <> 0 OrElse String.Equals(CStr(Raw), "True", StringComparison.OrdinalIgnoreCase), Convert.ToDouble(Raw, Inv) <> 0)
                    Case Kind.Dat
                        If TypeOf Raw Is String Then Raw = If(ParseDate(CStr(Raw)), DBNull.Value)
                        Return If(TypeOf Raw Is Double OrElse TypeOf Raw Is Long, Date.FromOADate(Convert.ToDouble(Raw)), Raw)
                    Case Kind.Txt : Return Convert.ToString(Raw, Inv)
                    Case Kind.Other : If TypeOf Raw Is Long AndAlso Math.Abs(CLng(Raw)) <= Integer.MaxValue Then Return CInt(Raw)
                End Select
            Catch Ex As Exception When TypeOf Ex Is FormatException OrElse TypeOf Ex Is InvalidCastException OrElse TypeOf Ex Is OverflowException
            End Try
            Return Raw
        End Function

        ''' <summary>A value assigned to a field, converted as Jet converts it, in its stored form.</summary>
        Friend Function ToDb(V As Object, K As Kind) As Object
            If TypeOf V Is Field Then V = DirectCast(V, Field).Value
            If V Is Nothing OrElse TypeOf V Is DBNull Then Return DBNull.Value
            Select Case K
                Case Kind.Lng : Return CLng(CInt(V))
                Case Kind.Int : Return CLng(CShort(V))
                Case Kind.Byt : Return CLng(CByte(V))
                Case Kind.Dbl : Return CDbl(V)
                Case Kind.Sng : Return CDbl(CSng(V))
                ' Currency is held as a Double, so a value keeps about 15 significant digits and
                ' is not rounded to Jet's fixed four decimal places: 1.23456 stays 1.23456 here,
                ' where a Jet Currency field would hold 1.2346.
                Case Kind.Cur : Return CDbl(CDec(V))
                Case Kind.Bool : Return If(CBool(V), 1L, 0L)
                Case Kind.Dat : Return FormatDate(ToDate(V))
                Case Kind.Txt : Return If(TypeOf V Is IConvertible, CStr(V), V.ToString())
                Case Kind.Bin : Return V
            End Select
            If TypeOf V Is Date Then Return FormatDate(CDate(V))
            If TypeOf V Is Boolean Then Return If(CBool(V), 1L, 0L)
            If TypeOf V Is Decimal Then Return CDbl(V)
            Return V
        End Function

        Friend Function Coerce(V As Object, K As Kind) As Object
            Return FromDb(ToDb(V, K), K)
        End Function

        Private Function ToDate(V As Object) As Date
            If TypeOf V Is Date Then Return CDate(V)
            If TypeOf V Is String Then Return If(ParseDate(CStr(V)), CDate(V))
            If IsNumeric(V) Then Return Date.FromOADate(CDbl(V))
            Return CDate(V)
        End Function

        Friend Function FormatDate(D As Date) As String
            Return D.ToString("yyyy-MM-dd HH:mm:ss", Inv)
        End Function

        Friend Function ParseDate(S As String) As Object
            Dim D As Date
            If Date.TryParseExact(S.Trim(), DateFormats, Inv, DateTimeStyles.None, D) Then Return D
            Return Nothing
        End Function

        ''' <summary>A column's default value (from PRAGMA table_info) as the field returns it.</summary>
        Friend Function DefaultValue(Text As String, K As Kind) As Object
            Dim T As String = Text.Trim()
            If T.Length >= 2 AndAlso T.StartsWith("'") AndAlso T.EndsWith("'") Then Return FromDb(T.Substring(1, T.Length - 2).Replace("''", "'"), K)
            If String.Equals(T, "TRUE", StringComparison.OrdinalIgnoreCase) Then T = "1"
            If String.Equals(T, "FALSE", StringComparison.OrdinalIgnoreCase) Then T = "0"
            Dim D As Double
            If Double.TryParse(T, NumberStyles.Float, Inv, D) Then Return FromDb(D, K)
            Return DBNull.Value
        End Function

        ''' <summary>Jet's order for index keys: Null first, text case-insensitive.</summary>
        Friend Function Compare(A As Object, B As Object) As Integer
            Dim NullA As Boolean = A Is Nothing OrElse TypeOf A Is DBNull, NullB As Boolean = B Is Nothing OrElse TypeOf B Is DBNull
            If NullA OrElse NullB Then Return If(NullA, If(NullB, 0, -1), 1)
            If TypeOf A Is Date AndAlso TypeOf B Is Date Then Return Date.Compare(CDate(A), CDate(B))
            If Not TypeOf A Is String AndAlso Not TypeOf B Is String AndAlso IsNumeric(A) AndAlso IsNumeric(B) Then Return CDbl(A).CompareTo(CDbl(B))
            Return Inv.CompareInfo.Compare(CStr(A), CStr(B), CompareOptions.IgnoreCase)
        End Function

        ''' <summary>Rewrites the Jet SQL the program uses: TOP n, &amp;, #date# literals, IsNull().
        ''' Text in quotes is left alone.</summary>
        Friend Function Translate(Sql As String) As String
            Dim Sb As New StringBuilder
            For Each Part In Regex.Split(Sql, "('(?:[^']|'')*')")
                If Part.StartsWith("'") Then
                    Sb.Append(Part)
                Else
                    ' SQLite's || gives Null when either side is Null, whereas Jet's & treats Null
                    ' as empty text, so 'a' & Null is 'a' in Jet but Null after this rewrite.
                    Part = Part.Replace("&", "||")
                    Part = Regex.Replace(Part, "#([^#]+)#", Function(M) "'" & FormatDate(Date.Parse(M.Groups(1).Value, Inv)) & "'")
                    Sb.Append(Regex.Replace(Part, "\bisnull\s*\(", "JETISNULL(", RegexOptions.IgnoreCase))
                End If
            Next
            Dim Result As String = Sb.ToString()
            Dim Top As Match = Regex.Match(Result, "^\s*select\s+((?:all|distinct)\s+)?top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            ' LIMIT returns exactly n rows, while Jet's TOP n also returns the rows tied with the
            ' n-th in the ORDER BY; only a TOP that opens the statement is rewritten, so one
            ' inside a subquery reaches SQLite unchanged.
            If Top.Success Then Result = "SELECT " & Top.Groups(1).Value & Result.Substring(Top.Length) & " LIMIT " & Top.Groups(2).Value
            Return Result
        End Function

        ''' <summary>Raises the Jet error number matching an SQLite error.</summary>
        Friend Sub RaiseError(Ex As SqliteException)
            Dim M As String = Ex.Message.ToLowerInvariant()
            Dim Number As Integer = 3075
            If M.Contains("unique constraint") Then
                Number = 3022
            ElseIf M.Contains("not null constraint") Then
                Number = 3314
            ElseIf M.Contains("no such table") Then
                Number = 3078
            ElseIf M.Contains("no such column") Then
                Number = 3061
            ElseIf M.Contains("duplicate column") Then
                Number = 3380
            ElseIf M.Contains("already exists") Then
                Number = 3010
            ElseIf M.Contains("not a database") OrElse M.Contains("encrypted") Then
                Number = 3343
            ElseIf M.Contains("locked") OrElse M.Contains("busy") Then
                Number = 3260
            ElseIf M.Contains("readonly") OrElse M.Contains("read-only") Then
                Number = 3027
            End If
            ' Any SQLite error whose message matches none of the tests above is raised as 3075, so
            ' that number also stands for failures Jet reports under other numbers.
            Err.Raise(Number, "DAO", Ex.Message)
        End Sub

        ''' <summary>A Windows file name on this system: backslashes become slashes and each part of
        ''' the path is matched ignoring case, as Windows does.</summary>
        Friend Function FindFile(Name As String, MustExist As Boolean) As String
            Dim Path As String = IO.Path.Combine(Environment.CurrentDirectory, Name.Replace("\"c, "/"c))
            If Not IO.File.Exists(Path) Then
                Dim Found As String = "/"
                For Each Part In Path.Split("/"c).Where(Function(P) P <> "")
                    Dim [Next] As String = IO.Path.Combine(Found, Part)
                    If Not IO.File.Exists([Next]) AndAlso Not IO.Directory.Exists([Next]) AndAlso IO.Directory.Exists(Found) Then
                        [Next] = If(IO.Directory.GetFileSystemEntries(Found).FirstOrDefault(
                            Function(E) String.Equals(IO.Path.GetFileName(E), Part, StringComparison.OrdinalIgnoreCase)), [Next])
                    End If
                    Found = [Next]
                Next
                Path = Found
            End If
            If MustExist AndAlso Not IO.File.Exists(Path) Then Err.Raise(3024, "DAO", "Could not find file '" & Name & "'.")
            Return Path
        End Function

        ' ---- Jet functions called in the program's SQL -------------------------------------------

        ''' <summary>A function argument: date text as stored becomes a Date.</summary>
        Friend Function Arg(V As Object) As Object
            If TypeOf V Is String AndAlso DateText.IsMatch(CStr(V)) Then Return ParseDate(CStr(V))
            Return V
        End Function

        Friend Function ArgDate(V As Object) As Date
            Return ToDate(Arg(V))
        End Function

        ''' <summary>Jet's Like: * and % any text, ? one character, # one digit, ignoring case.</summary>
        Friend Function LikeMatch(Pattern As String, Text As String) As Boolean
            Dim R As Regex = Nothing
            If Not LikeCache.TryGetValue(Pattern, R) Then
                Dim Sb As New StringBuilder("^")
                For Each C As Char In Pattern
                    Select Case C
                        Case "*"c, "%"c : Sb.Append(".*")
                        Case "?"c : Sb.Append(".")
                        Case "#"c : Sb.Append("[0-9]")
                        ' A bracketed list such as [a-c] or [!0-9], which Jet's Like treats as a
                        ' set of characters, is escaped here and matched as literal text.
                        Case Else : Sb.Append(Regex.Escape(C.ToString()))
                    End Select
                Next
                R = New Regex(Sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
                LikeCache(Pattern) = R
            End If
            Return R.IsMatch(Text)
        End Function
    End Module

    ' Mono.Data.Sqlite registers each class below in every connection it opens.

    <SqliteFunction(Name:="LIKE", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) OrElse IsDBNull(Args(1)) Then Return DBNull.Value
            Return If(LikeMatch(CStr(Args(0)), Convert.ToString(Args(1), CultureInfo.InvariantCulture)), 1L, 0L)
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Return CLng(ArgDate(Args(0)).Year)
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Return CLng(ArgDate(Args(0)).Month)
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDay
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Return CLng(ArgDate(Args(0)).Day)
        End Function
    End Class

    ''' <summary>Format(value, format). A result made only of digits is returned as a number, so
    ''' that comparing it with a number compares values, as Jet does.</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Dim S As String = Strings.Format(Arg(Args(0)), CStr(Args(1)))
            Return If(Regex.IsMatch(S, "^[1-9][0-9]{0,17}$"), CObj(CLng(S)), S)
        End Function
    End Class

    <SqliteFunction(Name:="CLNG", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCLng
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Return CLng(CInt(Arg(Args(0))))
        End Function
    End Class

    ''' <summary>CStr: a date gives its text in the system's short date format, as VB's CStr.</summary>
    <SqliteFunction(Name:="CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Return CStr(Arg(Args(0)))
        End Function
    End Class

    ''' <summary>Str: a number gets a leading space for its sign; a date gives the same text as
    ''' CStr.</summary>
    <SqliteFunction(Name:="STR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(0)) Then Return DBNull.Value
            Dim V As Object = Arg(Args(0))
            If TypeOf V Is Date OrElse Not IsNumeric(V) Then Return CStr(V)
            Return Microsoft.VisualBasic.Conversion.Str(V)
        End Function
    End Class

    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            If IsDBNull(Args(1)) OrElse IsDBNull(Args(2)) Then Return DBNull.Value
            Return DateAndTime.DateDiff(CStr(Args(0)), ArgDate(Args(1)), ArgDate(Args(2)))
        End Function
    End Class

    <SqliteFunction(Name:="JETISNULL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetIsNull
        Inherits SqliteFunction
        Public Overrides Function Invoke(Args As Object()) As Object
            Return If(IsDBNull(Args(0)), 1L, 0L)
        End Function
    End Class

End Namespace
