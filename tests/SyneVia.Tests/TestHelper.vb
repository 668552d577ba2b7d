Imports System.IO
Imports System.Reflection

''' <summary>
''' Gives each test its own program folder and company databases, and drives the forms as a user
''' would: clicks go through the controls' Click events, dialogs are answered while they show.
''' </summary>
Public Module TestHelper

    ''' <summary>
    ''' A company with two warehouses, products placed at locations, groups, prices, contacts, a
    ''' seller, a project, an order (100) and a purchase order (500) with serial numbers.
    ''' </summary>
    Public Const Company As String =
        "INSERT INTO g_system VALUES ('GBA Versjonsnummer', '0');" &
        "INSERT INTO g_store VALUES (1, 'Hovedlager'), (2, 'Filial');" &
        "INSERT INTO g_prodgroup VALUES (1, NULL, 'VERKTØY'), (2, 1, 'HAMMER'), (3, NULL, 'EL');" &
        "INSERT INTO g_clisys (id, nr, descr) VALUES (193, 1, 'stk');" &
        "INSERT INTO g_prod (pk_prodid, prodid, [desc], quantity, packunit, data21, data21b, eancode, communityprodid, useserial, inactive, defstoreid) VALUES " &
        "(1, 'A100', 'Snekkerhammer med glassfiberskaft', 3, 1, 1, 2, '7040001', 'K-1', 0, 0, 1), (2, 'A200', 'Skrutrekker', 1, 1, 3, 0, '7040002', '', 0, 0, 1)," &
        "(3, 'B300', 'Kappsag', 1, 1, 3, 0, '7040003', '', 1, 0, 1), (4, 'A900', 'Utgått', 1, 1, 0, 0, '', '', 0, 1, 1);" &
        "INSERT INTO g_price (fk_product, pricein, priceout) VALUES (1, 50, 100), (2, 20, 40), (3, 10, 20);" &
        "INSERT INTO g_storelink (pk_linkid, fk_product, fk_store, fk_location, storename, locname, stock) VALUES " &
        "(1, 1, 1, 1, 'Hovedlager', 'H1', 10), (2, 1, 2, 3, 'Filial', 'F1', 2), (3, 2, 1, 1, 'Hovedlager', 'H1', 0), (4, 1, 1, 2, 'Hovedlager', 'H2', 5);" &
        "INSERT INTO g_contac (contid, custid, name, cont) VALUES (1, '1001', 'Bygg AS', 1), (2, '1002', 'Byggmester Olsen', 1), (3, '1003', 'Bygg Lager', 0);" &
        "INSERT INTO g_proj VALUES (1, 'P77 Tak');" &
        "INSERT INTO g_projlnk VALUES (2, 1);" &
        "INSERT INTO g_emp VALUES (5, 'Kari', 'KN');" &
        "INSERT INTO g_order (linkid, orderid, contid, contname, reference, statusid) VALUES (1, 100, 1, 'Bygg AS', 'Ref1', 5200), (2, 101, 1, 'Bygg AS', '', 1100);" &
        "INSERT INTO g_orderl (linkid, linenumber, fk_product, qtydeliv, storelinkid, prodprice) VALUES (1, 1, 1, 2, 1, 100), (1, 2, 2, 1, 3, 40), (2, 1, 1, 9, 1, 100);" &
        "INSERT INTO g_purc VALUES (1, '500', 'Leverandør AS');" &
        "INSERT INTO g_purcl (pk_purclid, fk_purc, fk_prod, fqty, ycurr_n, fk_storelink) VALUES (1, 1, 1, 3, 50, 1);" &
        "INSERT INTO g_storemin VALUES (1, 7);" &
        "INSERT INTO g_storeitem VALUES (7, 'B1', 'L1', 'SN1'), (7, 'B1', 'L1', 'SN2');"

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
        Dim seen As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not known.Contains(open) AndAlso open.Visible AndAlso Not seen.Contains(open) Then
                                           seen.Add(open)
                                       ElseIf Not known.Contains(open) AndAlso open.Visible Then
                                           known.Add(open)
                                           Dim answered As Form = open
                                           open.BeginInvoke(New Action(Sub()
                                                                           Try
                                                                               action(answered)
                                                                           Catch
                                                                               answered.Close()
                                                                           End Try
                                                                       End Sub))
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

    ''' <summary>
    ''' Answers the next file dialog with these files, as a user typing their names would.
    ''' </summary>
    Public Function ChooseFiles(ByVal ParamArray files() As String) As Timer
        Return Answer(Sub(dialog)
                          AllControls(dialog).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = If(files.Length = 1, files(0), String.Join(" ", files.Select(Function(f) """" & f & """")))
                          PressButton(dialog, If(AllControls(dialog).Any(Function(c) c.Text = "Save"), "Save", "Open"))
                      End Sub)
    End Function

    ''' <summary>
    ''' The texts a message box shows: its caption and its message, which Mono's box draws itself.
    ''' </summary>
    Public Function MessageText(ByVal box As Form) As String
        Return box.Text & " " & String.Join(" ", box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
                                            Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(box))))
    End Function

    ''' <summary>
    ''' Collects the text of each message box that opens and answers it with the button given.
    ''' </summary>
    Public Function ReadMessages(ByVal messages As List(Of String), ByVal button As String) As Timer
        Return Answer(Sub(box)
                          messages.Add(MessageText(box))
                          PressButton(box, button)
                      End Sub)
    End Function

    ''' <summary>
    ''' Answers ContactFinder: searches by part of a name and picks the first contact found.
    ''' </summary>
    Public Function PickContact(ByVal search As String) As Timer
        Return Answer(Sub(dialog)
                          Named(Of ComboBox)(dialog, "comboBox1").Text = search
                          Named(Of Button)(dialog, "Button1").PerformClick()
                          Named(Of Button)(dialog, "Button35").PerformClick()
                      End Sub)
    End Function

    ''' <summary>
    ''' Waits in steps of 100 ms, at most the given number of steps, until the condition holds; the
    ''' test thread's dialogs and timers keep running meanwhile.
    ''' </summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), ByVal steps As Integer)
        For i As Integer = 1 To steps
            If condition() Then Exit For
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' How many times part stands in text.
    ''' </summary>
    Public Function Count(ByVal text As String, ByVal part As String) As Integer
        Return (text.Length - text.Replace(part, "").Length) \ part.Length
    End Function

    Public Function Named(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Public Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In parent.Controls
            list.Add(child)
            list.AddRange(AllControls(child))
        Next
        Return list
    End Function

End Module
