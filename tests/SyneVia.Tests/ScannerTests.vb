Imports System.IO

Public Class ScannerTests

    ''' <summary>
    ''' Rows are joined by spaces and columns by commas, so 1,2,2 2,1,1 reads as two rows of three
    ''' values.
    ''' </summary>
    Private Function Query(ByVal form As MainForm, ByVal sql As String) As String
        Dim table As DataTable = form._Mamut.ExecSql(sql, "T").Tables(0)
        Return String.Join(" ", table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) v.ToString))))
    End Function

    ''' <summary>
    ''' All error files of the run, joined into one string.
    ''' </summary>
    Private Function ErrorFiles() As String
        Return String.Join("", Directory.GetFiles(Tools.FeilPath).Select(Function(f) File.ReadAllText(f)))
    End Function

    <Fact>
    Public Sub OrderFilesMakeAnOrderAndAddToAnExistingOne()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            ' Fields are type, seller, customer, order number, product and quantity; with no order
            ' number a new order 102 is made for customer 1001 and seller Kari (5). A100 and A200,
            ' found by EAN 7040002, become lines; B300 needs a serial and X9 is unknown, so both
            ' go to the error files.
            Assert.True(form.HandleOrder("O;Kari;1001;;A100;2" & vbCrLf & "O;Kari;1001;;7040002;1" & vbCrLf & "O;Kari;1001;;B300;1" & vbCrLf & "O;Kari;1001;;X9;1"))
            Assert.Equal("102,1,Bygg AS,5,5200", Query(form, "SELECT orderid, contid, contname, emp, statusid FROM g_order WHERE orderid = 102"))
            Assert.Equal("1,2,2 2,1,1", Query(form, "SELECT l.fk_product, l.orderqty, l.qtydeliv FROM g_orderl l JOIN g_order o ON o.linkid = l.linkid WHERE o.orderid = 102 ORDER BY l.linenumber"))
            Dim errors As String = ErrorFiles()
            Assert.Contains("O;Kari;1001;;B300;1 - Produktet krever serienummer", errors)
            Assert.Contains("O;Kari;1001;;X9;1 - Ugyldig produkt", errors)
            form.txtPrintOrderNumber.Text = "102"
            Click(form.Button27)
            Assert.Equal(2, CType(form.OrderPrintGrid.DataSource, DataTable).Rows.Count)

            ' Order number 100 adds a third line to the existing order (linkid 1), and seller KN,
            ' though valid, does not overwrite that order's seller.
            Assert.True(form.HandleOrder("O;KN;;100;A200;4"))
            Assert.Equal("1,2 2,1 2,4", Query(form, "SELECT l.fk_product, l.qtydeliv FROM g_orderl l WHERE l.linkid = 1 ORDER BY l.linenumber"))
            Assert.NotEqual("5", Query(form, "SELECT emp FROM g_order WHERE orderid = 100"))
        End Using
    End Sub

    <Fact>
    Public Sub ProjectOrderFindsItsContactThroughTheProject()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            ' The project field P77 leads to contact 2 and project id 1, stored in data14; Q11
            ' matches no project and the call returns False.
            Assert.True(form.HandleProject("P;5;x;P77;A100;3"))
            Assert.Equal("2,Byggmester Olsen,5,1", Query(form, "SELECT contid, contname, emp, data14 FROM g_order WHERE orderid = 102"))
            Assert.False(form.HandleProject("P;5;x;Q11;A100;3"))
        End Using
    End Sub

    <Fact>
    Public Sub OfferTakesTheContactPickedInContactFinder()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            ' Offer records carry only product and quantity; the contact comes from the finder
            ' answered with a search for Olsen, and the new order gets status 1100.
            Dim timer As Timer = PickContact("Olsen")
            Assert.True(form.HandleOffer("A100;2" & vbCrLf & "B300;1" & vbCrLf & "A200;1"))
            timer.Stop()
            Assert.Equal("2,1100", Query(form, "SELECT contid, statusid FROM g_order WHERE orderid = 102"))
            Assert.Equal("1,2 2,1", Query(form, "SELECT l.fk_product, l.qtydeliv FROM g_orderl l JOIN g_order o ON o.linkid = l.linkid WHERE o.orderid = 102 ORDER BY l.linenumber"))
            Assert.Contains("B300;1 - Produktet krever serienummer", ErrorFiles())
        End Using
    End Sub

    <Fact>
    Public Sub StockMovesBetweenLocationsAndWarehousesAreReported()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            form.cbHtLok.Checked = True
            ' The first record moves 4 from H1 (10) to H2 (5), giving 6 and 9; the second would
            ' leave H1 at -44 and is refused; the third names an unknown warehouse and the fourth
            ' has quantity 0, so neither is checked.
            Assert.True(form.HandleStorageMove("V;Hovedlager;H1;Hovedlager;H2;A100;4" & vbCrLf & "V;Hovedlager;H1;Hovedlager;H2;A100;50" & vbCrLf &
                                               "V;Ukjent;;Hovedlager;H1;A100;1" & vbCrLf & "V;Hovedlager;H1;Hovedlager;H2;A100;0"))
            Assert.Equal("6 9", Query(form, "SELECT stock FROM g_storelink WHERE pk_linkid IN (1, 4) ORDER BY pk_linkid"))
            form.cbHtLok.Checked = False
            ' With cbHtLok off only warehouses count: Hovedlager's 15 (6 + 9) drops to 12, taken
            ' from H1 (6 to 3), and Filial's 2 rises to 5.
            Assert.True(form.HandleStorageMove("V;Hovedlager;;Filial;;A100;3"))
            Assert.Equal("3 5 9", Query(form, "SELECT stock FROM g_storelink WHERE pk_linkid IN (1, 2, 4) ORDER BY pk_linkid"))
            ' Each HandleStorageMove call writes its own report and numbers its records from 1.
            Dim report As String = String.Join("", Directory.GetFiles(Tools.BakPath, "vareflytting_*.csv").OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)))
            Assert.Contains("1;A100;Hovedlager;H1;10;6;Hovedlager;H2;5;9;VAREFLYTTING OK", report)
            Assert.Contains("2;A100;Hovedlager;H1;6;-44;Hovedlager;H2;9;59;Ny lagerbeholdning kan ikke ha negativ verdi", report)
            Assert.Contains("3;A100;Ukjent;;ikke sjekket;ikke satt;Hovedlager;H1;ikke sjekket;ikke satt;Lager ikke funnet", report)
            Assert.Contains("4;A100;Hovedlager;H1;ikke sjekket;ikke satt;Hovedlager;H2;ikke sjekket;ikke satt;Antall har ikke positiv verdi", report)
            Assert.Contains("1;A100;Hovedlager;;15;12;Filial;;2;5;VAREFLYTTING OK (BARE LAGER)", report)

            ' Within one warehouse the whole-warehouse stock stays; a refused target write rolls the source back.
            Assert.True(form.HandleStorageMove("V;Hovedlager;H1;Hovedlager;H2;A100;4"))
            ' SQLite's RAISE(IGNORE) skips the update of row 2 without an error, so any write to
            ' the Filial F1 row has no effect.
            form._Mamut.ExecuteCommand("CREATE TRIGGER refuse BEFORE UPDATE ON g_storelink WHEN OLD.pk_linkid = 2 BEGIN SELECT RAISE(IGNORE); END")
            Assert.True(form.HandleStorageMove("V;Hovedlager;;Filial;;A100;2"))
            form.cbHtLok.Checked = True
            ' The location move into F1 fails on its target the same way and is reported for the
            ' target location.
            Assert.True(form.HandleStorageMove("V;Hovedlager;H1;Filial;F1;A100;1" & vbCrLf & "V;Hovedlager;H1;Hovedlager;H1;A100;1"))
            Assert.Equal("3 5 9", Query(form, "SELECT stock FROM g_storelink WHERE pk_linkid IN (1, 2, 4) ORDER BY pk_linkid"))
            report = String.Join("", Directory.GetFiles(Tools.BakPath, "vareflytting_*.csv").Select(Function(f) File.ReadAllText(f)))
            Assert.Contains("Klarte ikke å oppdatere lagerstatus på TilLager", report)
            Assert.Contains("Klarte ikke å oppdatere lagerstatus på TilLokasjon", report)
        End Using
    End Sub

    <Fact>
    Public Sub FilesAreCutIntoChunksAndEachIsRefusedWithoutALicence()
        NewRoot()
        Using form As New MainForm()
            form.LoadSettings()
            ' Without a company or licence every chunk is refused; the mixed file is cut where the
            ' record type changes and, for orders, where the order number changes, giving two
            ' order chunks, one project, one offer (both product lines), one move (both V records)
            ' and one count.
            Dim file As String = Tools.HtPathTilbud & "mixed.csv"
            IO.File.WriteAllText(file, String.Join(vbCrLf, "O;1;1001;100;A100;1", "O;1;1001;100;A200;1", "O;1;1001;101;A100;1", "P;1;x;P77;A100;1",
                                                   "A100;1", "A200;2", "V;Hovedlager;H1;Filial;F1;A100;1", "V;Hovedlager;H1;Filial;F1;A200;1", "T;H1;A100;5") & vbCrLf)
            Assert.False(form.HandleFile(file))
            Dim log As String = IO.File.ReadAllText(Tools.RootPath & "SyneVia.log")
            Assert.Equal(2, Count(log, "HT Ordre ikke"))
            Assert.Equal(1, Count(log, "HT Prosjekt ikke"))
            Assert.Equal(1, Count(log, "HT Tilbud ikke"))
            Assert.Equal(1, Count(log, "HT Vareflytt ikke"))
            Assert.Equal(1, Count(log, "HT Telling ikke"))
            ' A refused count writes nothing into the count folder.
            Assert.Empty(Directory.GetFiles(Tools.HtPathTelling))
        End Using
    End Sub

    <Fact>
    Public Sub ScannerShowsContactFinderForAnOfferAndSavesIt()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            ' The offer permission is set directly, as a valid licence would, so the scanner
            ' handles the file.
            form._Licence.EnabledHTFileOffer = True
            Dim timer As Timer = PickContact("Olsen")
            File.WriteAllText(Tools.HtPathTilbud & "tilbud.csv", "A100;2" & vbCrLf)
            form.txtHtPathOffer.Text = Tools.HtPathTilbud
            form.StartFileScanner()
            ' Allows up to 30 s for the scanner to rename the file with a .handled suffix once the
            ' finder, answered by PickContact, has closed.
            WaitUntil(Function() Directory.GetFiles(Tools.HtPathTilbud, "*.handled").Length > 0, 300)
            form.StopFileScanner()
            timer.Stop()
            Assert.Single(Directory.GetFiles(Tools.HtPathTilbud, "tilbud.csv.*.handled"))
            Assert.Equal("2,1100", Query(form, "SELECT contid, statusid FROM g_order WHERE orderid = 102"))
        End Using
    End Sub

    <Fact>
    Public Sub ScannerCollectsCountLinesAndRenamesEachFileByItsResult()
        NewRoot()
        Using form As New MainForm()
            form.LoadSettings()
            form._Licence.EnabledHTFileCount = True
            File.WriteAllText(Tools.HtPathTilbud & "telling.csv", "T;H1;A100;5" & vbCrLf & "T;H2;A200;2" & vbCrLf)
            ' The order permission is not set, so this file without extension must end as .failed
            ' while the count file ends as .handled.
            File.WriteAllText(Tools.HtPathTilbud & "ordre", "O;1;1001;100;A100;1" & vbCrLf)
            form.StartFileScanner()
            ' Waits until no input file remains and none is marked .inprogress, so both results
            ' are final before the checks.
            WaitUntil(Function() Directory.GetFiles(Tools.HtPathTilbud, "*.csv").Length = 0 AndAlso Not File.Exists(Tools.HtPathTilbud & "ordre") AndAlso Directory.GetFiles(Tools.HtPathTilbud, "*.inprogress").Length = 0, 300)
            form.StopFileScanner()
            Assert.Single(Directory.GetFiles(Tools.HtPathTilbud, "telling.csv.*.handled"))
            Assert.Single(Directory.GetFiles(Tools.HtPathTilbud, "ordre.*.failed"))
            Dim counts As String = File.ReadAllText(Directory.GetFiles(Tools.HtPathTelling, "telling_*.inp").Single())
            ' Count records are copied line for line into one telling_*.inp file in the count
            ' folder.
            Assert.Equal("T;H1;A100;5" & vbCrLf & "T;H2;A200;2" & vbCrLf, counts)
        End Using
    End Sub

End Class
