Imports System.IO
Imports System.Drawing

Public Class ImportTests

    Private Const ImportFile As String =
        "Produktnummer;EAN;Beskrivelse;Pris inn;Pris ut;Gruppe;Undergruppe" & vbCrLf &
        "A100;7049999;Ny hammer;55,5;120;VERKTØY;HAMMER" & vbCrLf &
        "N1;7041111;Skiftenøkkel;30;60,50;verktøy;TANG" & vbCrLf &
        ";;Uten nummer;1;2;;" & vbCrLf &
        "N2;;Stige;100;200;UKJENT;" & vbCrLf

    ''' <summary>
    ''' Opens the file on the import page and maps its columns as a user would.
    ''' </summary>
    Private Sub OpenAndMap(ByVal form As MainForm, ByVal fileName As String, ByVal ansi As Boolean)
        ' Button2 opens the import page, the file is chosen through the timer while Button31 runs,
        ' and the mapping page must then show the file's first header.
        Click(form.Button2)
        Dim timer As Timer = ChooseFiles(fileName)
        Click(form.Button31)
        timer.Stop()
        Assert.Same(form.pgProdMapping, form.TabPages.SelectedTab)
        Assert.Equal("Produktnummer", form.pcol1.Text)
        ' Each file column, in order, gets its target in combos cbpi1 to cbpi7, with a comma as
        ' the decimal mark.
        Dim mapping() As String = {"PRODUKTNUMMER", "EAN-KODE", "BESKRIVELSE", "PRIS INN", "PRIS UT", "GRUPPE", "UNDERGRUPPE"}
        For i As Integer = 0 To mapping.Length - 1
            Named(Of ComboBox)(form, "cbpi" & (i + 1).ToString).Text = mapping(i)
        Next
        form.txtPIDec.Text = ","
        form.cbAnsi.Checked = ansi
        Click(form.Button38)
        Assert.Same(form.pgProdImport, form.TabPages.SelectedTab)
    End Sub

    ''' <summary>
    ''' Reads the first nine columns of the table bound to ImportLines as text, with rows separated
    ''' by spaces.
    ''' </summary>
    Private Function Grid(ByVal form As MainForm) As String
        Return String.Join(" ", CType(form.ImportLines.DataSource, DataTable).Rows.Cast(Of DataRow).Select(
                           Function(r) String.Join(",", r.ItemArray.Take(9).Select(Function(v) v.ToString))))
    End Function

    <Fact>
    Public Sub MappingFillsTheGridAndTheAnsiOptionReadsWindows1252()
        NewRoot()
        Dim fileName As String = Tools.RootPath & "import.csv"
        File.WriteAllText(fileName, ImportFile)
        Using form As New MainForm()
            OpenAndMap(form, fileName, False)
            ' The row with no product number is left out; 55,5 and 60,50 appear with a decimal
            ' point, and 60,50 keeps both of its decimals.
            Assert.Equal("A100,7049999,Ny hammer,55.5,120,,-1,VERKTØY,HAMMER N1,7041111,Skiftenøkkel,30,60.50,,-1,verktøy,TANG N2,,Stige,100,200,,-1,UKJENT,",
                         Grid(form))
            ' The same text written as Windows-1252 and read with the ANSI option still gives
            ' Skiftenøkkel with its ø intact.
            File.WriteAllText(fileName, ImportFile, System.Text.Encoding.GetEncoding(1252))
            OpenAndMap(form, fileName, True)
            Assert.Contains("N1,7041111,Skiftenøkkel,", Grid(form))
        End Using
    End Sub

    <Fact>
    Public Sub ValidateColoursAndUpdateCreatesUpdatesAndSkips()
        NewRoot()
        CreateCompany("Firma1", Company)
        Dim fileName As String = Tools.RootPath & "import.csv"
        File.WriteAllText(fileName, ImportFile)
        Using form As MainForm = ConnectedForm("Firma1")
            OpenAndMap(form, fileName, False)
            Click(form.Button26)
            ' After validation, A100 is coloured green and N1 and N2 are coloured orange.
            Assert.Equal(Color.PaleGreen, form.ImportLines.Rows(0).DefaultCellStyle.BackColor)
            Assert.Equal(ColorTranslator.FromHtml("#fdd197"), form.ImportLines.Rows(1).DefaultCellStyle.BackColor)
            Assert.Equal(ColorTranslator.FromHtml("#fdd197"), form.ImportLines.Rows(2).DefaultCellStyle.BackColor)

            ' Webpicid is set to 7 first, so the check after the update shows that updating A100
            ' keeps its picture id; the update button is enabled by hand before the click.
            form._Mamut.ExecuteCommand("UPDATE g_prod SET webpicid = 7 WHERE prodid = 'A100'")
            form.btnProdImpUpdate.Enabled = True
            Dim timer As Timer = Answer(Sub(box) PressButton(box, "Yes"))
            Click(form.btnProdImpUpdate)
            timer.Stop()
            Assert.Equal("7", form._Mamut.ExecSql("SELECT webpicid FROM g_prod WHERE prodid = 'A100'", "W").Tables(0).Rows(0)(0).ToString)
            ' Every row, whether new or updated, gets green text after the update.
            For row As Integer = 0 To 2
                Assert.Equal(Color.PaleGreen, form.ImportLines.Rows(row).DefaultCellStyle.ForeColor)
            Next
            Dim products As DataTable = form._Mamut.ExecSql("SELECT p.prodid, p.[desc], p.eancode, p.data21, p.data21b, pr.pricein, pr.priceout FROM g_prod p " &
                                                            "JOIN g_price pr ON pr.fk_product = p.pk_prodid WHERE p.prodid IN ('A100', 'N1', 'N2') ORDER BY p.prodid", "P").Tables(0)
            ' Group and subgroup names become numbers in data21 and data21b: lower-case verktøy
            ' still matches the group, while TANG and UKJENT give 0 and their cells (subgroup for
            ' N1, group for N2) turn violet-red.
            Assert.Equal("A100,Ny hammer,7049999,1,2,55.5,120 N1,Skiftenøkkel,7041111,1,0,30,60.5 N2,Stige,,0,0,100,200",
                         String.Join(" ", products.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))))))
            Assert.Equal(Color.PaleVioletRed, form.ImportLines.Rows(1).Cells(8).Style.BackColor)
            Assert.Equal(Color.PaleVioletRed, form.ImportLines.Rows(2).Cells(7).Style.BackColor)

            ' With N2 deleted and only updates allowed, A100 is updated in green, while N2 is
            ' skipped in red and is not created again.
            form._Mamut.ExecuteCommand("DELETE FROM g_prod WHERE prodid = 'N2'")
            form.cbUpdateOnly.Checked = True
            timer = Answer(Sub(box) PressButton(box, "Yes"))
            Click(form.btnProdImpUpdate)
            timer.Stop()
            Assert.Equal(Color.PaleGreen, form.ImportLines.Rows(0).DefaultCellStyle.ForeColor)
            Assert.Equal(Color.PaleVioletRed, form.ImportLines.Rows(2).DefaultCellStyle.ForeColor)
            Assert.Equal(0, form._Mamut.FindPKProductByNumber("N2"))
        End Using
    End Sub

End Class
