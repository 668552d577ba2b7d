Imports System.IO
Imports System.Drawing

Public Class CountTests

    ''' <summary>
    ''' Renders the grid as text for comparison: each data row becomes its cells from the second
    ''' onward, joined by commas in invariant culture, and rows are joined by spaces; the grid's
    ''' empty new-entry row is skipped so it never adds a trailing item.
    ''' </summary>
    Private Function Grid(ByVal form As MainForm) As String
        Return String.Join(" ", form.CountGLines.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(
                           Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) Convert.ToString(c.Value, Globalization.CultureInfo.InvariantCulture)))))
    End Function

    ''' <summary>
    ''' The timer from ChooseFiles is made before the click and stopped after it, so it only acts on
    ''' the file choice this load asks for.
    ''' </summary>
    Private Sub Load(ByVal form As MainForm, ByVal ParamArray files() As String)
        Dim timer As Timer = ChooseFiles(files)
        Click(form.Button42)
        timer.Stop()
    End Sub

    Private Sub Save(ByVal form As MainForm, ByVal fileName As String, ByVal saveAs As Integer)
        Dim timer As Timer = ChooseFiles(fileName)
        ' Picking a non-zero entry in SaveCountCombo also saves, as the report step below shows,
        ' and the combo is then expected back at index 0.
        If saveAs = 0 Then Click(form.Button43) Else form.SaveCountCombo.SelectedIndex = saveAs
        timer.Stop()
    End Sub

    <Fact>
    Public Sub CountFilesAreAddedUpValidatedWrittenToStockAndSaved()
        NewRoot()
        CreateCompany("Firma1", Company)
        ' Together a.inp and b.inp give A100 at H1 a count of 5 + 3 = 8; the lines for X9 and
        ' B300, and the A100 line with no quantity, do not reach the grid.
        File.WriteAllText(Tools.HtPathTelling & "a.inp", "T;H1;A100;5")
        File.WriteAllText(Tools.HtPathTelling & "b.inp", "T;H1;A100;3" & vbCrLf & "T;H2;A200;2" & vbCrLf & "T;H1;X9;1" & vbCrLf & "T;H1;B300;1" & vbCrLf & "T;H1;A100" & vbCrLf)
        Using form As MainForm = ConnectedForm("Firma1")
            Click(form.Button44)
            Assert.Same(form.pgHTCount, form.TabPages.SelectedTab)
            Assert.Equal(2, Named(Of ComboBox)(form, "WareHouseListSelect").Items.Count)
            Load(form, Tools.HtPathTelling & "a.inp", Tools.HtPathTelling & "b.inp")
            Assert.Equal("A100,Snekkerhammer med glassfiberskaft,H1,0,8,0,0,0 A200,Skrutrekker,H2,0,2,0,0,0", Grid(form))

            form.cbAccumulate.Checked = True
            Click(form.Button41)
            ' Accumulating adds the count to stock: A100 had 10, so the new amount is 10 + 8 = 18
            ' and the deviation is 8.
            Assert.Equal("A100,Snekkerhammer med glassfiberskaft,H1,10,18,8,1,1 A200,Skrutrekker,H2,0,2,0,0,0", Grid(form))
            Assert.Equal(Color.PaleGreen, form.CountGLines.Rows(0).DefaultCellStyle.BackColor)
            Assert.Equal(ColorTranslator.FromHtml("#fdd197"), form.CountGLines.Rows(1).DefaultCellStyle.BackColor)

            Load(form, Tools.HtPathTelling & "a.inp", Tools.HtPathTelling & "b.inp")
            form.cbAccumulate.Checked = False
            Click(form.Button41)
            ' Without accumulating, the count replaces stock: the new amount is 8 and the
            ' deviation is 8 - 10 = -2.
            Assert.Equal("A100,Snekkerhammer med glassfiberskaft,H1,10,8,-2,1,1 A200,Skrutrekker,H2,0,2,0,0,0", Grid(form))

            Named(Of ComboBox)(form, "WareHouseListSelect").SelectedIndex = 1
            Dim messages As New List(Of String)
            ' With the second warehouse selected, writing to stock gives exactly one message box,
            ' saying the rows are not validated, and it is answered with OK.
            Dim timer As Timer = ReadMessages(messages, "OK")
            Click(form.Button40)
            timer.Stop()
            Assert.Contains("ikke validert", messages.Single())

            Named(Of ComboBox)(form, "WareHouseListSelect").SelectedIndex = 0
            Click(form.Button41)
            timer = Answer(Sub(box) PressButton(box, "Yes"))
            Click(form.Button40)
            timer.Stop()
            ' After validating for the first warehouse and answering Yes, location 1 holds 8, the
            ' written A100 row leaves the grid, and a Telling_ report records stock 10, count 8
            ' and deviation -2.
            Assert.Equal(8D, form._Mamut.GetProductWarehouseLocationStock(1, 1, 1))
            Assert.Equal("A200,Skrutrekker,H2,0,2,0,0,0", Grid(form))
            Dim report As String = File.ReadAllText(Directory.GetFiles(Tools.BakPath, "Telling_*.csv").Single())
            Assert.Equal("T;Lokasjon;Produkt;På Lager;Beskrivelse;Nytt Antall;Avvik;" & vbCrLf & "T;H1;A100;10;Snekkerhammer med glassfiberskaft;8;-2;" & vbCrLf, report)

            Save(form, Tools.HtPathTelling & "lagret.inp", 0)
            Save(form, Tools.BakPath & "rapport.csv", 2)
            Assert.Equal(0, form.SaveCountCombo.SelectedIndex)
            Assert.Equal("T;Lokasjon;Produkt;På Lager;Beskrivelse;Nytt Antall;Avvik;" & vbCrLf & "T;H2;A200;0;Skrutrekker;2;0;" & vbCrLf, File.ReadAllText(Tools.BakPath & "rapport.csv"))
            Load(form, Tools.HtPathTelling & "lagret.inp")
            Assert.Equal("A200,Skrutrekker,H2,0,2,0,0,0", Grid(form))
        End Using
    End Sub

End Class
