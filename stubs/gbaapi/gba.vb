' Stand-in for the accounting system's COM API (ProgIds gbaapi.gba and gbaapi.ConnectInfo). Each
' company database is a SQLite file named after the client base, in the folder that the
' environment variable GBAAPI_DATA names (the current folder when it is unset); schema.sql beside
' this file creates its tables. The program's T-SQL runs there, turned into SQLite's form first.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("gbaapi.ConnectInfo"), ComVisible(True)>
Public Class ConnectInfo

    Friend Server As String = ""
    Friend Instance As String = ""
    Friend SystemBase As String = ""
    Friend ClientBase As String = ""

    Public Sub SetConnectBasicInfo(ByVal server As String, ByVal instance As String, ByVal systemBase As String, ByVal clientBase As String)
        Me.Server = server
        Me.Instance = instance
        Me.SystemBase = systemBase
        Me.ClientBase = clientBase
    End Sub

End Class

<ProgId("gbaapi.gba"), ComVisible(True)>
Public Class gba

    Public Raiseexceptiononerror As Boolean = False
    Private Const DecimalMark As String = "DECIMAL:"
    Friend Connection As SqliteConnection = Nothing

    ''' <summary>
    ''' 1 when the company database opens; -101 "SQL Server Not Found" for an empty server name,
    ''' -103 "Error Opening Company Database" when the client base has no database file.
    ''' </summary>
    Public Function OpenConnection(ByVal info As ConnectInfo) As Integer
        If Connection IsNot Nothing Then Connection.Close()
        Connection = Nothing
        If info.Server.Trim = "" Then Return -101
        Dim folder As String = Environment.GetEnvironmentVariable("GBAAPI_DATA")
        If String.IsNullOrEmpty(folder) Then folder = Environment.CurrentDirectory
        Dim file As String = IO.Path.Combine(folder, info.ClientBase.Trim & ".db")
        If info.ClientBase.Trim = "" OrElse Not IO.File.Exists(file) Then Return -103
        Connection = New SqliteConnection("Data Source=" & file)
        Connection.Open()
        Return 1
    End Function

    ''' <summary>
    ''' T-SQL that SQLite lacks: CONVERT(DECIMAL(p,s),x) becomes x written with s decimals behind a
    ''' mark, which executequery turns into a Decimal as the real system hands it on; bit columns
    ''' compared with 'True' or 'False' are compared with 1 or 0.
    ''' </summary>
    Friend Shared Function ToSqlite(ByVal sql As String) As String
        Dim convert As New Regex("CONVERT\s*\(\s*DECIMAL\s*\(\s*\d+\s*,\s*(\d+)\s*\)\s*,", RegexOptions.IgnoreCase)
        Dim m As Match = convert.Match(sql)
        While m.Success
            Dim depth As Integer = 1
            Dim i As Integer = m.Index + m.Length
            While depth > 0
                If sql(i) = "("c Then depth += 1
                If sql(i) = ")"c Then depth -= 1
                i += 1
            End While
            Dim expression As String = sql.Substring(m.Index + m.Length, i - 1 - m.Index - m.Length)
            sql = sql.Substring(0, m.Index) & "(CASE WHEN (" & expression & ") IS NULL THEN NULL ELSE '" & DecimalMark & "' || printf('%." & m.Groups(1).Value & "f', " & expression & ") END)" & sql.Substring(i)
            m = convert.Match(sql)
        End While
        Return Regex.Replace(sql, "\b(inactive|cont|useserial)\s*=\s*'(true|false)'", Function(b) b.Groups(1).Value & "=" & If(b.Groups(2).Value.ToLower = "true", "1", "0"), RegexOptions.IgnoreCase)
    End Function

    Friend Function Command(ByVal sql As String, ParamArray values() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, Connection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i.ToString, values(i))
        Next
        Return cmd
    End Function

    Friend Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Using cmd As SqliteCommand = Command(sql, values)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs a query and hands its rows on as a recordset. The file argument names the system's own
    ''' export file; nothing is written there.
    ''' </summary>
    Public Function executequery(ByVal sql As String, ByVal file As String, ByVal format As String, ByVal mode As Integer) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Using cmd As SqliteCommand = Command(ToSqlite(sql))
            Using reader As SqliteDataReader = cmd.ExecuteReader()
                Dim names(reader.FieldCount - 1) As String
                For i As Integer = 0 To reader.FieldCount - 1
                    names(i) = reader.GetName(i)
                Next
                Dim rows As New List(Of Object())
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    For i As Integer = 0 To row.Length - 1
                        Dim text As String = TryCast(row(i), String)
                        If text IsNot Nothing AndAlso text.StartsWith(DecimalMark) Then row(i) = Decimal.Parse(text.Substring(DecimalMark.Length), Globalization.CultureInfo.InvariantCulture)
                    Next
                    rows.Add(row)
                End While
                rs.LoadRows(names, rows)
            End Using
        End Using
        Return rs
    End Function

    Public Function executecommand(ByVal sql As String) As Integer
        Using cmd As SqliteCommand = Command(ToSqlite(sql))
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function createorderobject(ByVal flag As Boolean) As Order
        Return New Order(Me)
    End Function

    Public Function createproductobject() As Product
        Return New Product(Me)
    End Function

    Public Function createcontactobject() As Contact
        Return New Contact(Me)
    End Function

End Class
