' Part of the System.Data.SqlClient stand-in: turns the program's SQL Server statements into SQLite ones, translating
' only what SQLite lacks and the program's SQL uses: GETDATE(), DATEPART, 'True'/'False' for bit columns,
' DELETE without FROM, (MAX) type sizes, a 0 default of a date column, several columns in one ALTER TABLE ... ADD,
' ALTER COLUMN (SQLite keeps no column types, so only the column's presence is checked), number parameters compared
' with a text column as numbers, '+' joining a text literal to a column.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.SqlClient

    Friend Module SqlTranslator

        Private Const Opt As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private ReadOnly BitLiteral As New Regex("(?<!')'(True|False)'(?!')", Opt)
        Private ReadOnly GetDate As New Regex("\bGETDATE\(\s*\)", Opt)
        Private ReadOnly DatePart As New Regex("\bDATEPART\(\s*(\w+)\s*,\s*([^()]+?)\s*\)", Opt)
        Private ReadOnly MaxSize As New Regex("\(\s*MAX\s*\)", Opt)
        Private ReadOnly DeleteNoFrom As New Regex("^(\s*DELETE)\s+(?!FROM\b)", Opt)
        Private ReadOnly DateZero As New Regex("\b(datetime|smalldatetime|date)((?:\s+NOT)?\s+NULL)?\s+DEFAULT\s+'?0'?(?=\s*(,|\)|$))", Opt)
        Private ReadOnly AlterAdd As New Regex("^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+(?!CONSTRAINT\b)(.*?)\s*;?\s*$", Opt)
        Private ReadOnly AlterColumn As New Regex("^\s*ALTER\s+TABLE\s+(\S+)\s+ALTER\s+COLUMN\s+(\S+)", Opt)
        Private ReadOnly LiteralOrName As New Regex("'[^']*'|@\w+", Opt)
        Private ReadOnly LiteralPlus As New Regex("('[^']*')\s*\+(?=\s*[A-Za-z_\[])", Opt)
        Private ReadOnly NowExpr As New Regex("\(strftime\('%Y-%m-%d %H:%M:%f','now','localtime'\)\)")
        Friend ReadOnly Backup As New Regex("^\s*BACKUP\s+DATABASE\s+(@\w+|\[[^\]]+\]|\w+)\s+TO\s+DISK\s*=\s*(@\w+|'[^']*')", Opt)

        ''' <summary>The SQLite statements that do what the given SQL Server statement does.</summary>
        Friend Function Translate(sql As String) As String()
            Dim s As String = BitLiteral.Replace(sql, Function(b) If(b.Groups(1).Value.Equals("True", StringComparison.OrdinalIgnoreCase), "1", "0"))
            s = GetDate.Replace(s, "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))")
            s = DatePart.Replace(s, AddressOf DatePartOf)
            s = MaxSize.Replace(s, "")
            s = DateZero.Replace(s, "$1$2 DEFAULT '1900-01-01 00:00:00.000'")
            s = DeleteNoFrom.Replace(s, "$1 FROM ")
            ' SQLite adds with '+' and joins text with '||'.
            s = LiteralPlus.Replace(s, "$1 ||")

            Dim m As Match = AlterColumn.Match(s)
            If m.Success Then Return {"SELECT " & m.Groups(2).Value & " FROM " & m.Groups(1).Value & " LIMIT 0"}

            m = AlterAdd.Match(s)
            If m.Success Then
                ' SQLite adds one column a statement and takes no changing default there: the time of the change
                ' stands for GETDATE(), as SQL Server fills the rows already there.
                Dim stamp As String = "'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & "'"
                Return SplitTopLevel(m.Groups(2).Value).Select(
                    Function(c) "ALTER TABLE " & m.Groups(1).Value & " ADD COLUMN " & NowExpr.Replace(c, stamp)).ToArray()
            End If
            Return {s}
        End Function

        ''' <summary>The statement with each number parameter cast to its SQLite type (INTEGER or REAL), whose affinity
        ''' makes SQLite compare a text column with it as numbers, as SQL Server does (a number outranks text).</summary>
        Friend Function TypeNumbers(statement As String, numbers As Dictionary(Of String, String)) As String
            Return LiteralOrName.Replace(statement, Function(m) If(numbers.ContainsKey(m.Value), "CAST(" & m.Value & " AS " & numbers(m.Value) & ")", m.Value))
        End Function

        Private Function DatePartOf(m As Match) As String
            Dim x As String = m.Groups(2).Value
            Select Case m.Groups(1).Value.ToLowerInvariant()
                Case "yyyy", "yy", "year"
                    Return "CAST(strftime('%Y', " & x & ") AS INTEGER)"
                Case "q", "qq", "quarter"
                    Return "((CAST(strftime('%m', " & x & ") AS INTEGER) + 2) / 3)"
                Case "m", "mm", "month"
                    Return "CAST(strftime('%m', " & x & ") AS INTEGER)"
                Case "d", "dd", "day"
                    Return "CAST(strftime('%d', " & x & ") AS INTEGER)"
                Case Else
                    Return m.Value
            End Select
        End Function

        ''' <summary>Splits a column list at the commas outside parentheses and quotes.</summary>
        Private Function SplitTopLevel(list As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim current As New StringBuilder()
            Dim depth As Integer = 0
            Dim quoted As Boolean = False
            For Each ch As Char In list
                If ch = "'"c Then quoted = Not quoted
                If Not quoted Then
                    If ch = "("c Then depth += 1
                    If ch = ")"c Then depth -= 1
                    If ch = ","c AndAlso depth = 0 Then
                        parts.Add(current.ToString().Trim())
                        current.Clear()
                        Continue For
                    End If
                End If
                current.Append(ch)
            Next
            If current.ToString().Trim() <> "" Then parts.Add(current.ToString().Trim())
            Return parts
        End Function

        ''' <summary>True for a statement that changes rows, whose count ExecuteNonQuery returns (else -1).</summary>
        Friend Function ChangesRows(statement As String) As Boolean
            Return Regex.IsMatch(statement, "^\s*(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase)
        End Function

        ''' <summary>A SQLite error as the SqlException SQL Server would raise: its message without SQLite's heading.</summary>
        Friend Function ToSqlException(ex As Exception) As SqlException
            Dim lines As String() = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim message As String = lines(lines.Length - 1)
            Return New SqlException(message, ErrorNumber(message), ex)
        End Function

        ''' <summary>The SQL Server error number that fits a SQLite message, 50000 where none does.</summary>
        Friend Function ErrorNumber(message As String) As Integer
            If message.Contains("no such table") Then Return 208
            If message.Contains("no such column") Then Return 207
            If message.Contains("duplicate column") Then Return 2705
            If message.Contains("already exists") Then Return 2714
            If message.Contains("UNIQUE constraint") Then Return 2627
            If message.Contains("NOT NULL constraint") Then Return 515
            If message.Contains("syntax error") Then Return 102
            Return 50000
        End Function

    End Module

End Namespace
