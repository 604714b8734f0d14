' Part of the Access database stand-in (see OleDbConnection.vb): turns the Access SQL that the code sends
' into SQLite SQL on its way in; the code's SQL stays as it is. Regular expressions work on the text
' outside string literals:
' - #12/14/2026# literals, and quoted dates ('12/14/2026 1:28:51 PM') compared with, set in or inserted
'   into a date column, become the one stored form 'yyyy-MM-dd HH:mm:ss', which compares and sorts as
'   dates do; a time alone falls on 12/30/1899, as in Access;
' - True and False become -1 and 0, as Access keeps Yes/No values;
' - @@IDENTITY becomes the last AutoNumber given;
' - "?" and "@name" markers become numbered parameters, bound in the order the code added them;
' - DDL: AUTOINCREMENT, COUNTER and IDENTITY(1,1) keys become SQLite's; NUMBER is a double; text
'   columns compare without regard to case, as in Access; Yes/No (bit) columns start as 0, are never
'   null and hold -1 for any nonzero value written (triggers made with the column); ALTER COLUMN
'   changes the column's type in the table's CREATE text, the only place where SQLite keeps it.
' Values go in the same forms: a Date as 'yyyy-MM-dd HH:mm:ss', a Boolean as -1 or 0.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module AccessSql

        Private Const DateForm As String = "yyyy-MM-dd HH:mm:ss"
        ''' <summary>The last AutoNumber an INSERT gave in this program: SELECT @@IDENTITY reads it, as on Access's pooled session.</summary>
        Friend LastIdentity As Long
        ' Stands in the SQL text for the value it numbers: a string literal, a #date# or a parameter.
        Private ReadOnly Marker As String = ChrW(1)
        Private Const Options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        Friend Function IsInsert(ByVal sql As String) As Boolean
            Return Regex.IsMatch(sql, "^\s*insert\b", Options)
        End Function

        ''' <summary>The date in a text in US or ISO form (a time alone falls on 12/30/1899), or DBNull.</summary>
        Friend Function ParseDate(ByVal text As String) As Object
            Dim value As Date
            If Not Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, value) Then Return DBNull.Value
            If value.Date = Date.MinValue Then value = New Date(1899, 12, 30).Add(value.TimeOfDay)
            Return value
        End Function

        Friend Function Translate(ByVal sql As String, ByVal parameterValues As List(Of Object), ByVal connection As SqliteConnection) As SqliteCommand
            Dim values As New List(Of Object)
            Dim position As Integer = 0
            Dim code As String = Regex.Replace(sql, "'(?:[^']|'')*'|#[^#']*#|@@identity\b|@\w+|\?",
                Function(token As Match) As String
                    Dim text As String = token.Value
                    If text.StartsWith("@@") Then Return LastIdentity.ToString()
                    If text.StartsWith("'") Then
                        values.Add(text.Substring(1, text.Length - 2).Replace("''", "'"))
                    ElseIf text.StartsWith("#") Then
                        values.Add(ParseDate(text.Trim("#"c)))
                    Else
                        If position >= parameterValues.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                        values.Add(parameterValues(position))
                        position += 1
                    End If
                    Return Marker & (values.Count - 1) & Marker
                End Function, Options)
            code = Regex.Replace(code, "\btrue\b", "-1", Options)
            code = Regex.Replace(code, "\bfalse\b", "0", Options)
            If Regex.IsMatch(code, "^\s*(create|alter)\s+table\b", Options) Then code = TranslateDdl(code, connection)
            MarkDates(code, values, connection)

            Dim command As SqliteCommand = connection.CreateCommand()
            command.CommandText = Regex.Replace(code, Marker & "(\d+)" & Marker,
                Function(token As Match) As String
                    command.Parameters.AddWithValue("@p" & token.Groups(1).Value, ToDb(values(CInt(token.Groups(1).Value))))
                    ' The space keeps a word that follows a literal apart from it ('x'where), as Access reads it.
                    Return "@p" & token.Groups(1).Value & " "
                End Function)
            Return command
        End Function

        Private Function ToDb(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString(DateForm, CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), -1, 0)
            If TypeOf value Is Decimal Then Return CDbl(value)
            Return value
        End Function

        ''' <summary>
        ''' A text value that is compared with, set in or inserted into a date column is read as a date, and an
        ''' empty one as no date, as Access does.
        ''' </summary>
        Private Sub MarkDates(ByVal code As String, ByVal values As List(Of Object), ByVal connection As SqliteConnection)
            If Not values.Exists(AddressOf IsDateText) Then Exit Sub
            Dim dateColumns As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Using query As SqliteCommand = connection.CreateCommand()
                query.CommandText = "SELECT p.name FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type='table' AND (p.type LIKE '%date%' OR p.type LIKE '%time%')"
                Using reader As SqliteDataReader = query.ExecuteReader()
                    While reader.Read()
                        dateColumns.Add(reader.GetString(0))
                    End While
                End Using
            End Using
            Dim asDate = Sub(column As String, index As String)
                             Dim text As Object = values(CInt(index))
                             If dateColumns.Contains(column) AndAlso IsDateText(text) Then
                                 values(CInt(index)) = If(CStr(text).Trim() = String.Empty, DBNull.Value, ParseDate(CStr(text)))
                             End If
                         End Sub
            Dim marked As String = Marker & "(\d+)" & Marker
            ' column = value, column BETWEEN value AND value, value > column
            For Each comparison As Match In Regex.Matches(code, "(\w+)\]?\s*(?:[<>=]+|\sbetween\s)\s*" & marked & "(?:\s+and\s+" & marked & ")?", Options)
                asDate(comparison.Groups(1).Value, comparison.Groups(2).Value)
                If comparison.Groups(3).Success Then asDate(comparison.Groups(1).Value, comparison.Groups(3).Value)
            Next
            For Each comparison As Match In Regex.Matches(code, marked & "\s*[<>=]+\s*(?:\w+\.)?\[?(\w+)", Options)
                asDate(comparison.Groups(2).Value, comparison.Groups(1).Value)
            Next
            ' INSERT INTO table (columns) VALUES (values)
            Dim insert As Match = Regex.Match(code, "^\s*insert\s+into\s+[^(]+\(([^)]*)\)\s*values\s*\((.*)\)\s*;?\s*$", Options)
            If insert.Success Then
                Dim columns() As String = insert.Groups(1).Value.Split(","c)
                Dim items() As String = insert.Groups(2).Value.Split(","c)
                For i As Integer = 0 To Math.Min(columns.Length, items.Length) - 1
                    Dim item As Match = Regex.Match(items(i), "^\s*" & marked & "\s*$")
                    If item.Success Then asDate(columns(i).Trim(" "c, "["c, "]"c), item.Groups(1).Value)
                Next
            End If
        End Sub

        Private Function IsDateText(ByVal value As Object) As Boolean
            Return TypeOf value Is String AndAlso (CStr(value).Trim() = String.Empty OrElse TypeOf ParseDate(CStr(value)) Is Date)
        End Function

        Private Function TranslateDdl(ByVal code As String, ByVal connection As SqliteConnection) As String
            code = Regex.Replace(code, "\b(autoincrement|counter)(\s+primary\s+key)?|\binteger\s+identity\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER PRIMARY KEY AUTOINCREMENT", Options)
            code = Regex.Replace(code, "\b((n?(var)?char|text)\s*\(\s*\d+\s*\)|longtext\b|n?text\b|memo\b)", "$1 COLLATE NOCASE", Options)
            code = Regex.Replace(code, "\bnumber\b", "double", Options)
            code = Regex.Replace(code, "\bbit\b", "bit NOT NULL DEFAULT 0", Options)
            ' Access keeps -1 in a Yes/No column for any nonzero value written, whatever the statement.
            Dim yesNo As Match = Regex.Match(code, "^\s*alter\s+table\s+\[?(\w+)\]?\s+add\s+(?:column\s+)?\[?(\w+)\]?\s+bit\b", Options)
            Dim rule As String = " ON [$1] WHEN NEW.[$2] NOT IN (0, -1) BEGIN UPDATE [$1] SET [$2]=-1 WHERE rowid=NEW.rowid; END"
            If yesNo.Success Then code &= yesNo.Result("; CREATE TRIGGER [$1.$2 insert] AFTER INSERT" & rule & "; CREATE TRIGGER [$1.$2 update] AFTER UPDATE OF [$2]" & rule)
            Dim alter As Match = Regex.Match(code, "^\s*alter\s+table\s+\[?(\w+)\]?\s+alter\s+column\s+\[?(\w+)\]?\s+(.*?)\s*;?\s*$", Options)
            If alter.Success Then Return AlterColumn(alter.Groups(1).Value, alter.Groups(2).Value, alter.Groups(3).Value, connection)
            Return code
        End Function

        ''' <summary>
        ''' SQLite keeps a column's type only in its table's CREATE text: the type is changed there, and the
        ''' column's values are stored again under it. Nothing is done when the type is already the one asked.
        ''' </summary>
        Private Function AlterColumn(ByVal table As String, ByVal column As String, ByVal type As String, ByVal connection As SqliteConnection) As String
            Using query As SqliteCommand = connection.CreateCommand()
                query.CommandText = "SELECT sql FROM sqlite_master WHERE type='table' AND name=@table COLLATE NOCASE"
                query.Parameters.AddWithValue("@table", table)
                Dim createSql As String = If(CStr(query.ExecuteScalar()), String.Empty)
                Dim definition As New Regex("([(,]\s*\[?" & column & "\]?\s+)[^,]*?(?=,|\)\s*$)", Options)
                If Not definition.IsMatch(createSql) Then Throw New InvalidOperationException("No column " & column & " in table " & table & ".")
                Dim changed As String = definition.Replace(createSql, "${1}" & type, 1)
                If changed = createSql Then Return "SELECT 0"
                query.CommandText = "PRAGMA schema_version"
                Dim version As Long = CLng(query.ExecuteScalar())
                Return "PRAGMA writable_schema=ON; UPDATE sqlite_master SET sql='" & changed.Replace("'", "''") & "' WHERE type='table' AND name='" & table & "' COLLATE NOCASE; " &
                    "PRAGMA schema_version=" & (version + 1) & "; PRAGMA writable_schema=OFF; UPDATE [" & table & "] SET [" & column & "]=[" & column & "]"
            End Using
        End Function

    End Module

End Namespace
