' Part of the System.Data.OleDb replacement (OleDb.vb): translates the Access (Jet) SQL the program sends
' into SQLite and runs the Jet statements SQLite has no form for (SELECT ... INTO [IN 'file' 'Access'],
' ALTER TABLE ... ADD COLUMN x AUTOINCREMENT, ALTER DATABASE PASSWORD). Nothing inside '...' is changed.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql

        ''' <summary>The one text form of dates: #date# literals and Date parameters both become it.</summary>
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Private Const Name As String = "(?:""(?:[^""]|"""")*""|`[^`]*`|[^\s(,]+)"
        ''' <summary>
        ''' Jet reads the second string after IN 'file' as the type of the outside database. Here
        ''' that string is matched and ignored, and the file is always attached as SQLite.
        ''' </summary>
        Private ReadOnly SelectInto As New Regex("^\s*SELECT\s+(?<list>.*?)\s+INTO\s+(?<t>" & Name & ")\s*(?:IN\s+'(?<file>(?:[^']|'')*)'\s*(?:'[^']*')?\s*)?\s+(?<from>FROM\s+(?<src>" & Name & ").*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private ReadOnly AddAuto As New Regex("^\s*ALTER\s+TABLE\s+(?<t>" & Name & ")\s+ADD\s+(?:COLUMN\s+)?(?<c>" & Name & ")\s+AUTOINCREMENT\b", RegexOptions.IgnoreCase)
        Private ReadOnly AddColumn As New Regex("^(\s*ALTER\s+TABLE\s+" & Name & "\s+ADD\s+(?:COLUMN\s+)?)(.*?);?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private ReadOnly CreateTable As New Regex("^\s*CREATE\s+TABLE\s+(?<t>" & Name & ")\s*\((?<body>.*)\)\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

        ''' <summary>CINT of Jet, which SQLite lacks.</summary>
        <SqliteFunction(Name:="JETCINT", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class JetCInt
            Inherits SqliteFunction
            ''' <summary>
            ''' Jet's CInt gives a 16-bit Integer and overflows outside -32,768 to 32,767. Here any
            ''' value that fits a Long passes unchanged, and CLNG is routed to this same function.
            ''' </summary>
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                ' As CInt: rounds to even; a value that is no number gives NULL (MAX skips it).
                Dim d As Double
                If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return DBNull.Value
                If Not Double.TryParse(Convert.ToString(args(0), CultureInfo.InvariantCulture).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return DBNull.Value
                Return CLng(Math.Round(d, MidpointRounding.ToEven))
            End Function
        End Class

        ''' <summary>Makes the Jet functions known to the connections opened from now on.</summary>
        Friend Sub Register()
            SqliteFunction.RegisterFunction(GetType(JetCInt))
        End Sub

        ''' <summary>A parameter value as SQLite stores it the Jet way (True = -1, dates as DateFormat text).</summary>
        Friend Function ToSqlite(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Boolean : Return If(CBool(v), -1L, 0L)
                Case TypeCode.DateTime : Return CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
                Case TypeCode.Decimal, TypeCode.Single : Return Convert.ToDouble(v)
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32 : Return Convert.ToInt64(v)
            End Select
            Return v
        End Function

        ''' <summary>Runs the statements that need more than one SQLite statement; False for all others.</summary>
        Friend Function TryRun(ByVal connection As OleDbConnection, ByVal sql As String, ByRef count As Integer) As Boolean
            ' Jet sets or changes the database password with this statement. Here the statement is
            ' accepted and nothing is stored, so the SQLite file keeps no password.
            If Regex.IsMatch(sql, "^\s*ALTER\s+DATABASE\s+PASSWORD\b", RegexOptions.IgnoreCase) Then
                count = 0 ' SQLite files carry no password.
                Return True
            End If
            Dim s As String = Tokens(sql), cn As SqliteConnection = connection.Native
            Dim m As Match = SelectInto.Match(s)
            If m.Success Then
                count = RunSelectInto(cn, connection.FileName, m)
                Return True
            End If
            m = AddAuto.Match(s)
            If m.Success Then
                ' Jet numbers the rows already there; SQLite can only do it by building the table anew.
                Dim t As String = m.Groups("t").Value, defs As New List(Of String), names As New List(Of String)
                For Each c As String() In Columns(cn, "main", t)
                    names.Add(Quote(c(0)))
                    defs.Add(c(1))
                Next
                defs.Add(m.Groups("c").Value & " AUTOINCREMENT")
                Dim tmp As String = Quote(Unquote(t) & "_jetnew"), cols As String = String.Join(", ", names)
                Atomic(cn, TranslateCreate("CREATE TABLE " & tmp & " (" & String.Join(", ", defs) & ")"),
                       "INSERT INTO " & tmp & " (" & cols & ") SELECT " & cols & " FROM " & t & " ORDER BY rowid",
                       "DROP TABLE " & t, "ALTER TABLE " & tmp & " RENAME TO " & Quote(Unquote(t)))
                count = 0
                Return True
            End If
            Return False
        End Function

        ''' <summary>SELECT list INTO t [IN 'file'] FROM src ...: t gets the columns of src (types, order,
        ''' auto-numbering) that the list names, then the rows in the order of the query.</summary>
        Private Function RunSelectInto(ByVal cn As SqliteConnection, ByVal mainFile As String, ByVal m As Match) As Integer
            Dim schema As String = "main", file As String = m.Groups("file").Value.Replace("''", "'")
            If m.Groups("file").Success AndAlso file <> String.Empty Then
                Dim f As String = OleDbConnection.RealPath(file)
                If Not IO.File.Exists(f) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
                If Path.GetFullPath(f) <> Path.GetFullPath(mainFile) Then
                    Exec(cn, "ATTACH DATABASE '" & f.Replace("'", "''") & "' AS jetin")
                    schema = "jetin"
                End If
            End If
            Try
                Dim source As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each c As String() In Columns(cn, "main", m.Groups("src").Value)
                    source(c(0)) = c(1)
                Next
                Dim defs As New List(Of String), names As New List(Of String)
                Using c As SqliteCommand = cn.CreateCommand()
                    c.CommandText = "SELECT " & m.Groups("list").Value & " " & m.Groups("from").Value
                    Using r As SqliteDataReader = c.ExecuteReader(CommandBehavior.SchemaOnly)
                        For i As Integer = 0 To r.FieldCount - 1
                            Dim n As String = r.GetName(i), decl As String = r.GetDataTypeName(i)
                            names.Add(Quote(n))
                            If source.ContainsKey(n) Then
                                defs.Add(source(n))
                            Else
                                defs.Add(Quote(n) & " " & If(decl = String.Empty OrElse decl.ToUpperInvariant() = "TEXT", "VARCHAR(255)", decl))
                            End If
                        Next
                    End Using
                End Using
                Dim target As String = schema & "." & m.Groups("t").Value
                Return Atomic(cn, TranslateCreate("CREATE TABLE " & target & " (" & String.Join(", ", defs) & ")"),
                              "INSERT INTO " & target & " (" & String.Join(", ", names) & ") SELECT " & m.Groups("list").Value & " " & m.Groups("from").Value)
            Finally
                If schema = "jetin" Then Exec(cn, "DETACH DATABASE jetin")
            End Try
        End Function

        ''' <summary>Name and Jet definition of each column of a table, in table order.</summary>
        Private Function Columns(ByVal cn As SqliteConnection, ByVal schema As String, ByVal table As String) As List(Of String())
            Dim list As New List(Of String())
            Using c As SqliteCommand = cn.CreateCommand()
                c.CommandText = "PRAGMA " & schema & ".table_info(" & Quote(Unquote(table)) & ")"
                Using r As SqliteDataReader = c.ExecuteReader()
                    While r.Read()
                        Dim n As String = r.GetString(1), t As String = r.GetString(2)
                        If t.ToUpperInvariant() = "INTEGER" AndAlso Convert.ToInt32(r.GetValue(5)) > 0 Then t = "AUTOINCREMENT"
                        list.Add(New String() {n, Quote(n) & " " & t & If(r.IsDBNull(4), "", " DEFAULT " & r.GetString(4))})
                    End While
                End Using
            End Using
            If list.Count = 0 Then Throw New SqliteException("no such table: " & Unquote(table))
            Return list
        End Function

        Private Function Exec(ByVal cn As SqliteConnection, ByVal sql As String) As Integer
            Using c As SqliteCommand = cn.CreateCommand()
                c.CommandText = sql
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The statements all or none (a savepoint also works inside a transaction); the count of the last.</summary>
        Private Function Atomic(ByVal cn As SqliteConnection, ByVal ParamArray statements() As String) As Integer
            Dim n As Integer
            Exec(cn, "SAVEPOINT jet")
            Try
                For Each st As String In statements
                    n = Exec(cn, st)
                Next
                Exec(cn, "RELEASE jet")
                Return n
            Catch
                Exec(cn, "ROLLBACK TO jet")
                Exec(cn, "RELEASE jet")
                Throw
            End Try
        End Function

        Private Function Quote(ByVal n As String) As String
            Return """" & n.Replace("""", """""") & """"
        End Function

        Private Function Unquote(ByVal n As String) As String
            If n.Length >= 2 AndAlso (n(0) = """"c OrElse n(0) = "`"c) Then Return n.Substring(1, n.Length - 2).Replace(n(0) & n(0), n(0))
            Return n
        End Function

        ''' <summary>Jet SQL as SQLite SQL (one statement).</summary>
        Friend Function Translate(ByVal sql As String) As String
            Dim s As String = Tokens(sql)
            If CreateTable.IsMatch(s) Then Return TranslateCreate(s)
            Dim m As Match = AddColumn.Match(s)
            If m.Success Then Return m.Groups(1).Value & ColumnDef(m.Groups(2).Value, False)
            Return s
        End Function

        ''' <summary>Token level: literals, identifiers, functions and "--".</summary>
        Private Function Tokens(ByVal s As String) As String
            Dim sb As New StringBuilder(s.Length + 16)
            Dim closers As New Stack(Of String())   ' per open parenthesis: text for ")" and for its first ","
            Dim last As String = String.Empty       ' previous word or sign, upper case
            Dim i As Integer = 0
            While i < s.Length
                Dim ch As Char = s(i), j As Integer
                Select Case ch
                    Case "'"c, "`"c
                        j = EndOf(s, i, ch)
                        sb.Append(s, i, j - i)
                    Case """"c ' a string in Jet
                        j = EndOf(s, i, ch)
                        sb.Append("'").Append(s.Substring(i + 1, j - i - 2).Replace("""""", """").Replace("'", "''")).Append("'")
                    Case "["c
                        j = i + 1
                        While j < s.Length AndAlso Not (s(j) = "]"c AndAlso Not (j + 1 < s.Length AndAlso s(j + 1) = "]"c))
                            j += If(s(j) = "]"c, 2, 1)
                        End While
                        sb.Append(Quote(s.Substring(i + 1, j - i - 1).Replace("]]", "]")))
                        j += 1
                        last = "NAME"
                    Case "#"c
                        j = s.IndexOf("#"c, i + 1) + 1
                        If j = 0 Then j = s.Length
                        Dim d As Date
                        If Not Date.TryParse(s.Substring(i + 1, Math.Max(0, j - i - 2)), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Throw New SqliteException("Syntax error in date in query expression '" & s.Substring(i, j - i) & "'.")
                        sb.Append("'").Append(d.ToString(DateFormat, CultureInfo.InvariantCulture)).Append("'")
                        last = "VALUE"
                    Case "-"c ' "--5" is minus minus five in Jet, a comment in SQLite
                        If sb.Length > 0 AndAlso sb(sb.Length - 1) = "-"c Then sb.Append(" ")
                        sb.Append(ch)
                        j = i + 1
                        last = "-"
                    Case "("c
                        closers.Push(New String() {")", Nothing})
                        sb.Append(ch)
                        j = i + 1
                        last = "("
                    Case ")"c
                        sb.Append(If(closers.Count > 0, closers.Pop()(0), ")"))
                        j = i + 1
                        last = ")"
                    Case ","c
                        If closers.Count > 0 AndAlso closers.Peek()(1) IsNot Nothing Then
                            sb.Append(closers.Peek()(1))
                            closers.Peek()(1) = Nothing
                        Else
                            sb.Append(ch)
                        End If
                        j = i + 1
                        last = ","
                    Case Else
                        If Not (Char.IsLetterOrDigit(ch) OrElse ch = "_"c) Then
                            sb.Append(ch)
                            If Not Char.IsWhiteSpace(ch) Then last = ch.ToString()
                            i += 1
                            Continue While
                        End If
                        j = i
                        While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c)
                            j += 1
                        End While
                        Dim word As String = s.Substring(i, j - i)
                        Dim allDigits As Boolean = word.All(Function(c) Char.IsDigit(c))
                        If allDigits AndAlso j + 1 < s.Length AndAlso s(j) = "."c AndAlso Char.IsDigit(s(j + 1)) Then
                            j += 1
                            While j < s.Length AndAlso Char.IsDigit(s(j))
                                j += 1
                            End While
                            sb.Append(s, i, j - i)
                            last = "VALUE"
                            i = j
                            Continue While
                        End If
                        Dim k As Integer = j
                        While k < s.Length AndAlso Char.IsWhiteSpace(s(k))
                            k += 1
                        End While
                        Dim nextCh As Char = If(k < s.Length, s(k), " "c), u As String = word.ToUpperInvariant()
                        If Char.IsDigit(word(0)) AndAlso (Not allDigits OrElse last = "COLUMN" OrElse
                                ((last = "SET" OrElse last = ",") AndAlso nextCh = "="c)) Then
                            ' 1_ASSETS_View, and the account number columns of BALANCES<n>
                            sb.Append(Quote(word))
                        ElseIf nextCh = "("c AndAlso (u = "MONTH" OrElse u = "YEAR" OrElse u = "CINT" OrElse u = "CLNG" OrElse u = "LEFT" OrElse u = "MID") Then
                            Select Case u
                                Case "MONTH", "YEAR"
                                    sb.Append("CAST(strftime('" & If(u = "MONTH", "%m", "%Y") & "', ")
                                    closers.Push(New String() {") AS INTEGER)", Nothing})
                                Case "CINT", "CLNG"
                                    sb.Append("JETCINT(")
                                    closers.Push(New String() {")", Nothing})
                                Case Else ' LEFT(x, n) = substr(x, 1, n); Mid(x, s, n) = substr(x, s, n)
                                    sb.Append("substr(")
                                    closers.Push(New String() {")", If(u = "LEFT", ", 1,", Nothing)})
                            End Select
                            j = k + 1
                        ElseIf (u = "TRUE" OrElse u = "FALSE") AndAlso nextCh <> "("c AndAlso last <> "." Then
                            sb.Append(If(u = "TRUE", "-1", "0"))
                        Else
                            sb.Append(word)
                        End If
                        last = If(Char.IsDigit(word(0)), "VALUE", u)
                End Select
                i = j
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Index after the literal or quoted name that starts at i (a doubled quote stays inside).</summary>
        Private Function EndOf(ByVal s As String, ByVal i As Integer, ByVal q As Char) As Integer
            Dim j As Integer = i + 1
            While j < s.Length
                If s(j) = q Then
                    If j + 1 < s.Length AndAlso s(j + 1) = q Then
                        j += 2
                        Continue While
                    End If
                    Return j + 1
                End If
                j += 1
            End While
            Return s.Length
        End Function

        ''' <summary>CREATE TABLE of Jet: table constraints anywhere in the list, AUTOINCREMENT, Jet types.</summary>
        Private Function TranslateCreate(ByVal s As String) As String
            Dim m As Match = CreateTable.Match(s)
            Dim cols As New List(Of String), constraints As New List(Of String)
            Dim pk As String = Nothing, auto As String = Nothing
            For Each item As String In SplitTop(m.Groups("body").Value)
                Dim u As String = item.ToUpperInvariant()
                If Regex.IsMatch(u, "^(CONSTRAINT\s+\S+\s+)?PRIMARY\s+KEY\b") Then
                    pk = item.Substring(item.IndexOf("("c))
                ElseIf Regex.IsMatch(u, "^(CONSTRAINT|FOREIGN|UNIQUE|CHECK)\b") Then
                    constraints.Add(item)
                Else
                    Dim isAuto As Boolean
                    cols.Add(ColumnDef(item, isAuto))
                    If isAuto Then auto = Unquote(Regex.Match(item, "^" & Name).Value)
                End If
            Next
            If pk IsNot Nothing Then
                ' SQLite numbers only its INTEGER PRIMARY KEY; a Jet key on another column stays unique.
                Dim key As String = Unquote(pk.Trim("("c, ")"c, " "c))
                If auto Is Nothing Then
                    constraints.Insert(0, "PRIMARY KEY " & pk)
                ElseIf Not String.Equals(key, auto, StringComparison.OrdinalIgnoreCase) Then
                    constraints.Insert(0, "UNIQUE " & pk)
                End If
            End If
            cols.AddRange(constraints)
            Return "CREATE TABLE " & m.Groups("t").Value & " (" & String.Join(", ", cols) & ")"
        End Function

        Private Function SplitTop(ByVal body As String) As List(Of String)
            Dim list As New List(Of String), depth As Integer, start As Integer, i As Integer
            While i < body.Length
                Select Case body(i)
                    Case "'"c, """"c, "`"c
                        i = EndOf(body, i, body(i)) - 1
                    Case "("c : depth += 1
                    Case ")"c : depth -= 1
                    Case ","c
                        If depth = 0 Then
                            list.Add(body.Substring(start, i - start).Trim())
                            start = i + 1
                        End If
                End Select
                i += 1
            End While
            list.Add(body.Substring(start).Trim())
            list.RemoveAll(Function(x) x = String.Empty)
            Return list
        End Function

        ''' <summary>A Jet column definition in SQLite types Mono.Data.Sqlite reads back as Jet does:
        ''' LONG/INTEGER as Int32, SHORT Int16, SINGLE Single, DOUBLE Double, DATE DateTime, BIT Boolean
        ''' (never NULL), text compared without regard to case.</summary>
        Private Function ColumnDef(ByVal item As String, ByRef isAuto As Boolean) As String
            Dim m As Match = Regex.Match(item.Trim(), "^(" & Name & ")\s*(\w*)\s*(\([^)]*\))?\s*(.*)$", RegexOptions.Singleline)
            Dim col As String = m.Groups(1).Value, size As String = m.Groups(3).Value, rest As String = m.Groups(4).Value
            Dim t As String = m.Groups(2).Value.ToUpperInvariant()
            isAuto = False
            Select Case t
                ' Jet's AUTOINCREMENT column is only a counter and does not become the table's key
                ' by itself. Here it becomes SQLite's INTEGER PRIMARY KEY, and TranslateCreate
                ' turns a Jet PRIMARY KEY on another column into UNIQUE.
                Case "AUTOINCREMENT"
                    isAuto = True
                    Return col & " INTEGER PRIMARY KEY AUTOINCREMENT"
                Case "LONG", "INTEGER" : t = "INT"
                Case "SHORT" : t = "SMALLINT"
                Case "SINGLE" : t = "REAL"
                Case "BIT"
                    rest = Regex.Replace(rest, "\bNOT\s+NULL\b", "", RegexOptions.IgnoreCase).Trim() & " NOT NULL ON CONFLICT REPLACE"
                    If Not Regex.IsMatch(rest, "\bDEFAULT\b", RegexOptions.IgnoreCase) Then rest &= " DEFAULT 0"
                Case "VARCHAR", "TEXT"
                    If Not Regex.IsMatch(rest, "\bCOLLATE\b", RegexOptions.IgnoreCase) Then rest &= " COLLATE NOCASE"
            End Select
            Return (col & " " & t & size & " " & rest.Trim()).Trim()
        End Function

    End Module

End Namespace
