Imports System.IO

Public Class PrintTests

    ''' <summary>
    ''' Output of the Etikett printer is read from this path; PrintSelected empties it before each
    ''' print, so the returned text is that print alone.
    ''' </summary>
    Private Const LabelFile As String = "/var/tmp/synevia-label.prn"

    ''' <summary>
    ''' Goes from a grid page to the print page with the section's print button (enabled by the test
    ''' itself, as a licence would), prints with a template that the test writes and returns what
    ''' reached the printer.
    ''' </summary>
    Private Function PrintSelected(ByVal form As MainForm, ByVal printButton As Button, ByVal folder As String, ByVal template As String,
                                   Optional ByVal copies As String = "1", Optional ByVal freetext As String = "") As String
        ' The print page lists the templates of the section's folder, so the test template must
        ' exist before the print button is clicked.
        Directory.CreateDirectory(Path.Combine(Tools.FormatPath, folder))
        File.WriteAllText(Path.Combine(Tools.FormatPath, folder, "test.fmt"), template)
        File.WriteAllText(LabelFile, "")
        printButton.Enabled = True
        Click(printButton)
        Assert.Same(form.pgPrint, form.TabPages.SelectedTab)
        Assert.Contains("test", form.FormatBox.Items.Cast(Of String))
        Assert.Contains("Etikett", form.PrinterBox.Items.Cast(Of String))
        form.FormatBox.Text = "test"
        form.PrinterBox.Text = "Etikett"
        form.txtProdCopies.Text = copies
        form.prtFritext.Text = freetext
        Click(form.Button24)
        ' Polls lpstat until the Etikett queue is empty, for at most 100 steps of 100 ms; on
        ' timeout the file is read as it stands.
        WaitUntil(Function()
                      Dim queue As Process = Process.Start(New ProcessStartInfo("lpstat", "-o Etikett") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                      Dim pending As String = queue.StandardOutput.ReadToEnd()
                      queue.WaitForExit()
                      Return pending.Trim = ""
                  End Function, 100)
        Return File.ReadAllText(LabelFile)
    End Function

    <Fact>
    Public Sub ProductFiltersChooseTheRows()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            ' Sets the four filters, refreshes with Button20 and returns the product numbers
            ' sorted and comma-joined, so grid order does not matter.
            Dim rows = Function(from As String, [to] As String, group As String, inStock As Boolean) As String
                           form.txtProdFrom.Text = from
                           form.txtProdTo.Text = [to]
                           form.txtProdGroup.Text = group
                           form.cbProdInStock.Checked = inStock
                           Click(form.Button20)
                           Dim table As DataTable = CType(form.ExportProductGrid.DataSource, DataTable)
                           Return String.Join(",", table.Rows.Cast(Of DataRow).Select(Function(r) r("ProduktNummer").ToString).OrderBy(Function(n) n))
                       End Function
            ' Inactive A900 appears in no result; A* selects by prefix, A150 to B999 by range, EL
            ' (group 3) matches A200 and B300, and in-stock leaves A100, the only product with
            ' stock above 0 in g_storelink.
            Assert.Equal("A100,A200,B300", rows("", "", "", False))
            Assert.Equal("A100,A200", rows("A*", "", "", False))
            Assert.Equal("A200,B300", rows("A150", "B999", "", False))
            Assert.Equal("A200,B300", rows("", "", "EL", False))
            Assert.Equal("A100", rows("", "", "", True))
            Assert.Same(form.pgPrintProduct, form.TabPages.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub ProductLabelsFillTheTemplatePerRowWithCopiesAndSplitValues()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            form.txtProdFrom.Text = "A100"
            form.txtProdMax.Text = "20"
            Click(form.Button20)
            ' Copies 2 prints the filled template twice; the 33-character description is split
            ' after 20 characters into DATA3 and DATA3_2.
            Dim printed As String = PrintSelected(form, form.btnPrintProduct, "Produkt", "<[DATA2]|[DATA3]|[DATA3_2]|[DATA13]|[DATA14]|[DATA19]|[FREETEXT]>", "2", "Tilbud")
            Assert.Equal("<A100|Snekkerhammer med gl|assfiberskaft|7040001|17|100|Tilbud>" & "<A100|Snekkerhammer med gl|assfiberskaft|7040001|17|100|Tilbud>", printed)
            Assert.Same(form.pgPrintProduct, form.TabPages.SelectedTab)

            ' With line copies the count comes from the row instead of the copies box: A100's
            ' quantity of 3 gives three labels although copies is 1.
            form.cbProductLineCopy.Checked = True
            printed = PrintSelected(form, form.btnPrintProduct, "Produkt", "<[DATA2]>", "1")
            Assert.Equal("<A100><A100><A100>", printed)
        End Using
    End Sub

    <Fact>
    Public Sub OrderLabelsFollowTheLinesOfOneOrder()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            Click(form.Button4)
            form.txtPrintOrderNumber.Text = "101"
            Click(form.Button27)
            ' Order 101 exists with one line but lists no rows; order 100 lists both of its lines.
            Assert.Equal(0, CType(form.OrderPrintGrid.DataSource, DataTable).Rows.Count)
            form.txtPrintOrderNumber.Text = "100"
            Click(form.Button27)
            Assert.Equal(2, CType(form.OrderPrintGrid.DataSource, DataTable).Rows.Count)
            form.cbOrderLineCopy.Checked = True
            ' Line copies follow qtydeliv: the A100 line (2) prints twice and the A200 line (1)
            ' once.
            Dim printed As String = PrintSelected(form, form.btnPrintOrder, "Ordre", "<[DATA2] [DATA18] [DATA22] [DATA23]>")
            Assert.Equal(2, Count(printed, "<A100 H1 100 Bygg AS>"))
            Assert.Equal(1, Count(printed, "<A200 H1 100 Bygg AS>"))
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseLabelsWithAndWithoutSerialNumbers()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            Click(form.Button5)
            form.txtPrintBestNumber.Text = "500"
            Click(form.Button32)
            Assert.Equal(1, CType(form.BestPrintGrid.DataSource, DataTable).Rows.Count)
            ' With serials on, the single purchase line of 3 gives one label for each stored
            ' serial number, SN1 and SN2.
            form.cbSerial.Checked = True
            Click(form.Button32)
            Dim printed As String = PrintSelected(form, form.btnPrintBest, "Bestilling", "<[DATA2] [DATA1] [DATA22] [DATA26]>")
            Assert.Equal(1, Count(printed, "<A100 3 500 SN1>"))
            Assert.Equal(1, Count(printed, "<A100 3 500 SN2>"))
            Click(form.Button25)
            Assert.Same(form.pgAbout, form.TabPages.SelectedTab)
        End Using
    End Sub

    <Fact>
    Public Sub PrintingWithNoRowMarkedShowsTheMessage()
        NewRoot()
        CreateCompany("Firma1", Company)
        Using form As MainForm = ConnectedForm("Firma1")
            Click(form.Button3)
            Dim messages As New List(Of String)
            Dim timer As Timer = ReadMessages(messages, "OK")
            ' Click calls OnClick directly, so the print button's handler runs here although
            ' nothing enabled it.
            Click(form.btnPrintProduct)
            timer.Stop()
            ' With no row marked, printing shows one message and stays on the product page.
            Assert.Contains("minst 1 rad", messages.Single())
            Assert.Same(form.pgPrintProduct, form.TabPages.SelectedTab)
        End Using
    End Sub

End Class
