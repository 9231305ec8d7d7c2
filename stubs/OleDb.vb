' Stand-in for the Access database engine (Jet/ACE behind System.Data.OleDb), which does not
' exist here. The same classes, with only the members the program calls, hand the work to SQLite
' through Mono.Data.Sqlite and give the program what Jet would: columns read by name whatever
' their case, Int32 integers, Jet's SQL (DELETE *, qualified SET targets, Now, DateSerial, Year,
' Month, Day, InStr, LIKE and text that ignore case, "--" as two minus signs), dates written as
' text in the current culture, Yes/No columns as Booleans wherever they are read, and the saved
' queries with parameters kept in tblSavedQueries.
' The database is exactly the file that Data Source names; the password is not used.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        [Double] = 5
        [Date] = 7
        [Boolean] = 11
        BigInt = 20
        Numeric = 131
        VarChar = 200
    End Enum

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Overloads Function Add(name As String, type As OleDbType) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = name, .OleDbType = type}
            MyBase.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = name, .Value = value}
            MyBase.Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Friend Property Sqlite As SqliteConnection
        Private ReadOnly dataSource As String
        Private yesNo As HashSet(Of String)

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetNoCase))
            SqliteFunction.RegisterFunction(GetType(JetLike))
            SqliteFunction.RegisterFunction(GetType(JetNow))
            SqliteFunction.RegisterFunction(GetType(JetYear))
            SqliteFunction.RegisterFunction(GetType(JetMonth))
            SqliteFunction.RegisterFunction(GetType(JetDay))
            SqliteFunction.RegisterFunction(GetType(JetDateSerial))
            SqliteFunction.RegisterFunction(GetType(JetInStr))
        End Sub

        Public Sub New(connectionString As String)
            dataSource = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
        End Sub

        Public Sub Open()
            If Not IO.File.Exists(dataSource) Then Throw New IO.FileNotFoundException("Fichier introuvable : " & dataSource, dataSource)
            Sqlite = New SqliteConnection("Data Source=" & dataSource & ";Version=3;")
            Sqlite.Open()
        End Sub

        ''' <summary>Names of the columns declared BOOLEAN in the tables (Access's Yes/No).</summary>
        Friend Function YesNoColumns() As HashSet(Of String)
            If yesNo Is Nothing Then
                yesNo = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Using command As New SqliteCommand("SELECT DISTINCT p.name FROM sqlite_master AS m, pragma_table_info(m.name) AS p WHERE m.type='table' AND p.type='BOOLEAN';", Sqlite), reader = command.ExecuteReader()
                    While reader.Read()
                        yesNo.Add(reader.GetString(0))
                    End While
                End Using
            End If
            Return yesNo
        End Function

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sql As String
        Private ReadOnly connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(sql As String, connection As OleDbConnection)
            Me.sql = sql
            Me.connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The rows are all read at once, so an open reader holds no lock on the file and other
        ''' connections can write meanwhile.
        ''' </summary>
        Public Function ExecuteReader() As OleDbDataReader
            Using command = ToSqlite(), reader = command.ExecuteReader()
                Return New OleDbDataReader(reader, connection.YesNoColumns())
            End Using
        End Function

        ''' <summary>
        ''' Jet's SQL in SQLite's words: string literals kept apart, saved queries in FROM and JOIN
        ''' replaced by their text, "?" bound by position after the saved queries' own parameters.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            Dim values = Parameters.Select(Function(p) p.Value).ToList()
            Dim savedParameters As New List(Of String)
            Dim text As New Global.System.Text.StringBuilder
            Dim placeholders = 0
            ' UPDATE t SET t.x=...: the SET targets lose their table name
            Dim updated = Regex.Match(sql, "^\s*UPDATE\s+(\w+)\s+SET\b", RegexOptions.IgnoreCase)

            For Each part As Match In Regex.Matches(sql, "'(?:[^']|'')*'|[^']+")
                Dim piece = part.Value
                If piece.StartsWith("'") Then
                    text.Append(JetDate.FromCultureLiteral(piece))
                    Continue For
                End If
                ' Jet reads "--1" as minus minus one, SQLite as the start of a comment
                piece = piece.Replace("--", "- -")
                piece = Regex.Replace(piece, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
                If updated.Success Then piece = Regex.Replace(piece, "\b" & updated.Groups(1).Value & "\.(?=\w)", "", RegexOptions.IgnoreCase)
                piece = Regex.Replace(piece, "(?<=\b(?:FROM|JOIN)[\s(]+)req\w+\b", Function(m) SavedQuery(m.Value, savedParameters), RegexOptions.IgnoreCase)
                piece = Regex.Replace(piece, "\?", Function(m)
                                                      placeholders += 1
                                                      Return "@p" & placeholders
                                                  End Function)
                text.Append(piece)
            Next

            Dim command As New SqliteCommand(text.ToString(), connection.Sqlite)
            Dim names = savedParameters.Concat(Enumerable.Range(1, placeholders).Select(Function(i) "@p" & i)).ToList()
            For i = 0 To names.Count - 1
                command.Parameters.Add(New SqliteParameter(names(i), If(i < values.Count, JetDate.ToSqlite(values(i)), DBNull.Value)))
            Next
            Return command
        End Function

        Private Function SavedQuery(name As String, savedParameters As List(Of String)) As String
            Using command As New SqliteCommand("SELECT fSQL FROM tblSavedQueries WHERE fName=@name;", connection.Sqlite)
                command.Parameters.Add(New SqliteParameter("@name", name))
                Dim definition = command.ExecuteScalar()
                If definition Is Nothing Then Return name
                For Each parameter As Match In Regex.Matches(definition, "@\w+")
                    If Not savedParameters.Contains(parameter.Value) Then savedParameters.Add(parameter.Value)
                Next
                Return "(" & definition & ") AS " & name
            End Using
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Columns As New List(Of String)
        Friend ReadOnly Rows As New List(Of Object())
        Private position As Integer = -1

        Friend Sub New(reader As SqliteDataReader, yesNoColumns As HashSet(Of String))
            For i = 0 To reader.FieldCount - 1
                Columns.Add(reader.GetName(i))
                If Not names.ContainsKey(reader.GetName(i)) Then names.Add(reader.GetName(i), i)
            Next
            While reader.Read()
                Dim row(reader.FieldCount - 1) As Object
                For i = 0 To reader.FieldCount - 1
                    row(i) = reader.GetValue(i)
                    ' Jet's Long Integer is an Int32
                    If TypeOf row(i) Is Long AndAlso CLng(row(i)) >= Integer.MinValue AndAlso CLng(row(i)) <= Integer.MaxValue Then row(i) = CInt(row(i))
                    ' A Yes/No column is a Boolean in every row, from a table or a saved query's UNION
                    If TypeOf row(i) Is Integer AndAlso yesNoColumns.Contains(Columns(i)) Then row(i) = CInt(row(i)) <> 0
                Next
                Rows.Add(row)
            End While
        End Sub

        Public Function Read() As Boolean
            position += 1
            Return position < Rows.Count
        End Function

        Public Sub Close()
        End Sub

        Public Function GetValue(name As String) As Object
            If Not names.ContainsKey(name) Then Throw New IndexOutOfRangeException(name)
            Return Rows(position)(names(name))
        End Function

        Public Function GetString(name As String) As String
            Return DirectCast(GetValue(name), String)
        End Function

        Public Function GetDateTime(name As String) As DateTime
            Return DirectCast(GetValue(name), DateTime)
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Function Fill(table As DataTable) As Integer
            Dim reader = SelectCommand.ExecuteReader()
            For i = 0 To reader.Columns.Count - 1
                Dim types = reader.Rows.Select(Function(r) r(i)).Where(Function(v) Not IsDBNull(v)).Select(Function(v) v.GetType()).Distinct().ToList()
                table.Columns.Add(reader.Columns(i), If(types.Count = 1, types(0), GetType(Object)))
            Next
            For Each row In reader.Rows
                table.Rows.Add(row)
            Next
            Return reader.Rows.Count
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Fill(dataSet.Tables.Add("Table"))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Dates as SQLite keeps them: ISO text that sorts in time order.</summary>
    Friend Module JetDate
        Public Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"

        Public Function ToSqlite(value As Object) As Object
            If TypeOf value Is DateTime Then Return CDate(value).ToString(IsoFormat, CultureInfo.InvariantCulture)
            If TypeOf value Is Decimal Then Return CDbl(value)
            If value Is Nothing Then Return DBNull.Value
            Return value
        End Function

        ''' <summary>A quoted date written in the current culture (as CStr gives it) becomes ISO text.</summary>
        Public Function FromCultureLiteral(literal As String) As String
            Dim culture = CultureInfo.CurrentCulture.DateTimeFormat
            Dim formats = {culture.ShortDatePattern & " " & culture.LongTimePattern, culture.ShortDatePattern}
            Dim value As DateTime
            If DateTime.TryParseExact(literal.Trim("'"c), formats, CultureInfo.CurrentCulture, DateTimeStyles.None, value) Then
                Return "'" & value.ToString(IsoFormat, CultureInfo.InvariantCulture) & "'"
            End If
            Return literal
        End Function

        Public Function Parse(value As Object) As DateTime
            Return DateTime.Parse(CStr(value), CultureInfo.InvariantCulture)
        End Function
    End Module

    ''' <summary>Text compares and sorts like Access: case ignored for every letter, accents in place.</summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class JetNoCase
        Inherits SqliteFunction
        Public Overrides Function Compare(x As String, y As String) As Integer
            Return String.Compare(x, y, CultureInfo.CurrentCulture, CompareOptions.IgnoreCase)
        End Function
    End Class

    ''' <summary>x LIKE pattern with % and _, ignoring case.</summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim pattern = "^" & Regex.Escape(CStr(args(0))).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Regex.IsMatch(CStr(args(1)), pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1, 0)
        End Function
    End Class

    <SqliteFunction(Name:="Now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return JetDate.ToSqlite(DateTime.Now)
        End Function
    End Class

    ''' <summary>Year, Month and Day of a date kept as ISO text.</summary>
    Friend MustInherit Class JetDatePart
        Inherits SqliteFunction
        Protected MustOverride Function Part(value As DateTime) As Integer
        Public Overrides Function Invoke(args() As Object) As Object
            Return If(IsDBNull(args(0)), DBNull.Value, Part(JetDate.Parse(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits JetDatePart
        Protected Overrides Function Part(value As DateTime) As Integer
            Return value.Year
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits JetDatePart
        Protected Overrides Function Part(value As DateTime) As Integer
            Return value.Month
        End Function
    End Class

    <SqliteFunction(Name:="Day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDay
        Inherits JetDatePart
        Protected Overrides Function Part(value As DateTime) As Integer
            Return value.Day
        End Function
    End Class

    <SqliteFunction(Name:="DateSerial", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateSerial
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return JetDate.ToSqlite(New DateTime(CInt(args(0)), 1, 1).AddMonths(CInt(args(1)) - 1).AddDays(CInt(args(2)) - 1))
        End Function
    End Class

    ''' <summary>InStr(start, text, search, compare): 1-based position, 0 when absent; compare 1 ignores case.</summary>
    <SqliteFunction(Name:="InStr", Arguments:=4, FuncType:=FunctionType.Scalar)>
    Friend Class JetInStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) Then Return DBNull.Value
            Return InStr(CInt(args(0)), CStr(args(1)), CStr(args(2)), If(CInt(args(3)) = 1, CompareMethod.Text, CompareMethod.Binary))
        End Function
    End Class

End Namespace
