Imports System.IO
Imports System.Text
Imports System.Globalization

''' <summary>
''' Paths, logging, file and text helpers shared by the forms and classes of the program.
''' </summary>
Public Module Tools

    Public Const Crlf As String = vbCrLf

    ''' <summary>
    ''' The program's own folder, ending with a separator. The other folders lie under it.
    ''' </summary>
    Public RootPath As String = AppDomain.CurrentDomain.BaseDirectory

    Public ReadOnly Property BakPath As String
        Get
            Return RootPath & "Bak" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property FeilPath As String
        Get
            Return RootPath & "Feil" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property HtPath As String
        Get
            Return RootPath & "HT" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property HtPathTilbud As String
        Get
            Return HtPath & "Tilbud" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property HtPathTelling As String
        Get
            Return HtPath & "Telling" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public ReadOnly Property FormatPath As String
        Get
            Return RootPath & "Format" & Path.DirectorySeparatorChar
        End Get
    End Property

    Public Sub BuildSubDirectories()
        For Each folder As String In New String() {BakPath, FeilPath, HtPath, HtPathTilbud, HtPathTelling, FormatPath}
            Directory.CreateDirectory(folder)
        Next
    End Sub

    ''' <summary>
    ''' Appends one time-stamped line to SyneVia.log. The scanner thread logs too, hence the lock.
    ''' </summary>
    Public Sub Log(ByVal text As String)
        Try
            SyncLock GetType(Tools)
                File.AppendAllText(RootPath & "SyneVia.log", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & Crlf)
            End SyncLock
        Catch
        End Try
    End Sub

    Public Sub ExceptToLog(ByVal ex As Exception, ByVal className As String, ByVal method As String, ByVal info As String)
        Log("!! " & className & "::" & method & " >> " & ex.Message & " " & info)
    End Sub

    Public Function GetFileContent(ByVal fileName As String) As String
        Return File.ReadAllText(fileName)
    End Function

    ''' <summary>
    ''' Reads a Windows-1252 (ANSI) file, so that its Norwegian letters come out right.
    ''' </summary>
    Public Function GetFileContentToUTF8(ByVal fileName As String) As String
        Return File.ReadAllText(fileName, Encoding.GetEncoding(1252))
    End Function

    Public Sub SetFileContent(ByVal fileName As String, ByVal content As String)
        File.WriteAllText(fileName, content)
    End Sub

    Public Function StrToIntDef(ByVal text As String, ByVal def As Integer) As Integer
        Dim value As Integer
        If Integer.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, value) Then Return value
        Return def
    End Function

    ''' <summary>
    ''' Parses with "." as the decimal separator.
    ''' </summary>
    Public Function StrToDecDef(ByVal text As String, ByVal def As Decimal) As Decimal
        Dim value As Decimal
        If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.InvariantCulture, value) Then Return value
        Return def
    End Function

    ''' <summary>
    ''' The accounting system returns numbers as decimals: "1,0000" and "12.00" become "1" and "12".
    ''' </summary>
    Public Function MamutTrim(ByVal text As String) As String
        text = text.Trim
        Dim sep As Integer = text.LastIndexOfAny(New Char() {","c, "."c})
        If sep > 0 AndAlso sep < text.Length - 1 AndAlso text.Substring(sep + 1).Trim("0"c) = "" AndAlso IsNumeric(text.Substring(0, sep).Replace(".", "").Replace(",", "")) Then
            Return text.Substring(0, sep)
        End If
        Return text
    End Function

    Public Function DateString() As String
        Return Now.ToString("yyyyMMdd")
    End Function

    Public Function DateTimeStampFile() As String
        Return Now.ToString("yyyyMMdd_HHmmssfff")
    End Function

    Public Function FixPath(ByVal folder As String) As String
        If Not folder.EndsWith(Path.DirectorySeparatorChar) Then folder &= Path.DirectorySeparatorChar
        Return folder
    End Function

    ''' <summary>
    ''' The short name of a full type name: "System.Windows.Forms.TabPage" gives "TabPage".
    ''' </summary>
    Public Function ObjectType(ByVal typeName As String) As String
        Return typeName.Substring(typeName.LastIndexOf(".") + 1)
    End Function

    ''' <summary>
    ''' The accounting system client's own ini file, in the machine's common application data folder.
    ''' </summary>
    Public Function GetMamutIniFileName() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Mamut", "Mamut.ini")
    End Function

    Public Sub DebugMemStream(ByVal stream As MemoryStream)
        Log("# Request: " & Encoding.UTF8.GetString(stream.ToArray()))
    End Sub

End Module
