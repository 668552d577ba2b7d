Imports System.IO
Imports System.Reflection

''' <summary>
''' Gives each test its own program folder and company databases, and drives the forms as a user
''' would: clicks go through the controls' Click events, dialogs are answered while they show.
''' </summary>
Public Module TestHelper

    ''' <summary>
    ''' Makes a new empty program folder, points Tools and the accounting stand-in at it and
    ''' creates the program's subfolders.
    ''' </summary>
    Public Function NewRoot() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "synevia-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        Tools.RootPath = folder
        Tools.BuildSubDirectories()
        Environment.SetEnvironmentVariable("GBAAPI_DATA", folder)
        Return folder
    End Function

    ''' <summary>
    ''' Creates a company database from the stand-in's schema file and runs the test's own SQL on it.
    ''' </summary>
    Public Sub CreateCompany(ByVal clientBase As String, ByVal sql As String)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Tools.RootPath, clientBase & ".db"))
            connection.Open()
            Using cmd = connection.CreateCommand()
                cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")) & sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Writes the connection settings for a company into the program's ini file.
    ''' </summary>
    Public Sub SetCompany(ByVal clientBase As String)
        Dim ini As New IniReader(Tools.RootPath & "SyneVia.ini")
        ini.Write("MAMUT", "SERVER", "localhost")
        ini.Write("MAMUT", "CLIENTBASE", clientBase)
    End Sub

    ''' <summary>
    ''' A main form connected to the company, made as the program's start makes it but not shown.
    ''' </summary>
    Public Function ConnectedForm(ByVal clientBase As String) As MainForm
        SetCompany(clientBase)
        Dim form As New MainForm()
        form.LoadSettings()
        form._Mamut = New Mamut()
        Return form
    End Function

    Public Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    Public Sub DoubleClick(ByVal control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs action with each form that opens on top while the test's next call shows it (a
    ''' message box, a file dialog, ContactFinder, AcceptLicence); the action answers it.
    ''' </summary>
    Public Function Answer(ByVal action As Action(Of Form)) As Timer
        Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not known.Contains(open) AndAlso open.Visible Then
                                           known.Add(open)
                                           action(open)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Clicks the button with that text on a form, such as a message box's "Yes".
    ''' </summary>
    Public Sub PressButton(ByVal form As Form, ByVal text As String)
        For Each button As Button In AllControls(form).OfType(Of Button)()
            If button.Text.Replace("&", "") = text Then
                button.PerformClick()
                Return
            End If
        Next
    End Sub

    Public Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In parent.Controls
            list.Add(child)
            list.AddRange(AllControls(child))
        Next
        Return list
    End Function

End Module
