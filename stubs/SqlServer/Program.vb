' The SQL Server stand-in (stubs/SqlServer): a small server that answers SqlClient in SQL
' Server's wire protocol (TDS 7.4, no encryption) on 127.0.0.1 and runs every statement on
' PostgreSQL. Usage: SqlServer PORT "PostgreSQL connection string" [schema.sql ...]
' On an empty database it first creates the compatibility objects and runs the T-SQL files.
Imports System.Net
Imports System.Net.Sockets

Public Module Program
    Public PgConnString As String

    Sub Main(args As String())
        Dim port = Integer.Parse(args(0))
        PgConnString = args(1)
        Using pg As New NpgsqlConnection(PgConnString)
            pg.Open()
            Dim found As Object
            Using c As New NpgsqlCommand("select count(*) from information_schema.tables where table_schema='dbo'", pg)
                found = c.ExecuteScalar()
            End Using
            If CLng(found) = 0 Then
                Setup(pg, args.Skip(2))
                pg.ReloadTypes()
            End If
        End Using
        ' Only the loopback address is listened on, so clients on other machines cannot connect,
        ' unlike SQL Server, which accepts network connections.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim s As New Session(client)
            Dim t As New Threading.Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    ''' <summary>
    ''' What PostgreSQL lacks of T-SQL: schema dbo, citext, = and &lt;&gt; between text and a number,
    ''' + on text, substring of an integer, datediff and dateadd. Then the program's own T-SQL
    ''' files, statement by statement (separated by GO lines or semicolons at line ends).
    ''' </summary>
    Private Sub Setup(pg As NpgsqlConnection, files As IEnumerable(Of String))
        ' Here datediff knows only year and month and returns a day difference for any other unit,
        ' so a unit such as hour or minute still gives days, unlike SQL Server.
        Dim compat = "
create schema if not exists dbo;
create extension if not exists citext schema public;
create function dbo.txt_eq_int(text, integer) returns boolean immutable language sql as $$ select $1::numeric = $2 $$;
create function dbo.txt_ne_int(text, integer) returns boolean immutable language sql as $$ select $1::numeric <> $2 $$;
create function dbo.txt_eq_big(text, bigint) returns boolean immutable language sql as $$ select $1::numeric = $2 $$;
create function dbo.txt_ne_big(text, bigint) returns boolean immutable language sql as $$ select $1::numeric <> $2 $$;
create operator dbo.= (leftarg = text, rightarg = integer, function = dbo.txt_eq_int);
create operator dbo.<> (leftarg = text, rightarg = integer, function = dbo.txt_ne_int);
create operator dbo.= (leftarg = text, rightarg = bigint, function = dbo.txt_eq_big);
create operator dbo.<> (leftarg = text, rightarg = bigint, function = dbo.txt_ne_big);
create function dbo.txt_cat(text, text) returns text immutable language sql as $$ select $1 || $2 $$;
create operator dbo.+ (leftarg = text, rightarg = text, function = dbo.txt_cat);
create function dbo.txt_pos(text) returns text immutable language sql as $$ select $1 $$;
create operator dbo.+ (rightarg = text, function = dbo.txt_pos);
create function dbo.txt_add(text, integer) returns bigint immutable language sql as $$ select $1::bigint + $2 $$;
create operator dbo.+ (leftarg = text, rightarg = integer, function = dbo.txt_add);
create function dbo.substring(integer, integer, integer) returns text immutable language sql as $$ select substring($1::text, $2, $3) $$;
create function dbo.substring(bigint, integer, integer) returns text immutable language sql as $$ select substring($1::text, $2, $3) $$;
create function dbo.tsql_blank(v anyelement) returns anyelement immutable language plpgsql as $$ declare r alias for $0; begin begin r := ''; exception when others then r := 0; end; return r; end $$;
create function dbo.datediff(text, timestamp, timestamp) returns integer immutable language sql as $$
  select case upper($1)
    when 'YEAR' then extract(year from $3)::int - extract(year from $2)::int
    when 'MONTH' then (extract(year from $3)::int - extract(year from $2)::int) * 12 + extract(month from $3)::int - extract(month from $2)::int
    else $3::date - $2::date end $$;
create function dbo.dateadd(text, integer, timestamp) returns timestamp immutable language sql as $$
  select $3 + ($2 || ' ' || lower($1))::interval $$;
"
        Run(pg, compat.Split({";" & vbLf}, StringSplitOptions.RemoveEmptyEntries))
        For Each f In files
            Dim body = String.Join(vbLf, File.ReadAllLines(f).Where(Function(l) Not l.TrimStart().StartsWith("--")))
            Dim parts = Text.RegularExpressions.Regex.Split(body, "^\s*GO\s*$|;\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
            Run(pg, parts.Select(AddressOf Translator.Translate))
            Console.WriteLine("ran " & f)
        Next
    End Sub
    Private Sub Run(pg As NpgsqlConnection, statements As IEnumerable(Of String))
        For Each s In statements
            If s.Trim() = "" Then Continue For
            Using c As New NpgsqlCommand(s, pg)
                c.ExecuteNonQuery()
            End Using
        Next
    End Sub
End Module
