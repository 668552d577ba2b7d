' Prints labels from selected grid rows and loads and saves the form's ini settings. The three
' print buttons copy the selected grid rows into PrintRows, store the job kind in PrintJobSection
' and PrintLineCountCopy, and then open the print page. On that page, LoadFormats and LoadPrinters
' fill the choices from the ini section named after the job kind. Button24 reads that shared
' state, fills each row into the chosen .fmt template and sends the text raw to the printer, so a
' print button must run before Button24. The order and purchase buttons fill the grids through
' _Mamut, and ValidateSetup loads the settings and enables features from the licence.
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class MainForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Fills FormatBox with the template names found in the folder for this job kind, then preselects
  ''' the template last saved for the same ini section.
  ''' </summary>
  Private Sub LoadFormats(ByVal section As String)
    Try
      FormatBox.Items.Clear()

      Dim formatDIR As String = Tools.FormatPath

      ' An unknown section leaves formatDIR at the root of Tools.FormatPath. Button24 uses the
      ' same mapping to find the file, so the two Select blocks must stay in step.
      Select Case section.ToUpper().Trim
        Case "PRINTPRODUCT"
          formatDIR = Tools.FormatPath & "Produkt\"
        Case "PRINTORDER"
          formatDIR = Tools.FormatPath & "Ordre\"
        Case "PRINTBEST"
          formatDIR = Tools.FormatPath & "Bestilling\"
        Case "PRINTCONTACT"
          formatDIR = Tools.FormatPath & "Kontakt\"
        Case "PRINTFILE"
          formatDIR = Tools.FormatPath & "Fil\"
      End Select

      Dim entries As String() = Directory.GetFiles(formatDIR, "*.fmt")
      Dim entry As String
      Dim newForm As String
      Dim fmt As String = Ini.ReadString(section, "FORMAT", "")

      For Each entry In entries
        newForm = Path.GetFileName(entry)
        ' Cuts the name at the first dot, so a file named "label.big.fmt" is listed as "label".
        ' Button24 then looks for "label.fmt" instead.
        newForm = newForm.Substring(0, newForm.IndexOf("."))
        FormatBox.Items.Add(newForm)
      Next

      ' Setting Text rather than SelectedItem shows the saved name even when no file with that
      ' name exists any more.
      FormatBox.Text = fmt

    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "LoadFormats", "")
    End Try
  End Sub

  ''' <summary>
  ''' Lists every installed printer and preselects the printer saved under this section's PRINTER
  ''' key. Button24 writes that key each time it prints.
  ''' </summary>
  Private Sub LoadPrinters(ByVal section As String)
    Try
      PrinterBox.Items.Clear()
      Dim defPrinter As String = Ini.ReadString(section, "PRINTER", "")
      Dim entry As String

      For Each entry In PrinterSettings.InstalledPrinters
        PrinterBox.Items.Add(entry)
      Next

      PrinterBox.Text = defPrinter

    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "LoadPrinters", "")
    End Try
  End Sub

  ''' <summary>
  ''' Starts a product label job. The selected rows are held in PrintRows until Button24 prints them
  ''' or another print button replaces them.
  ''' </summary>
  Private Sub btnPrintProduct_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintProduct.Click
    Try

      PrintRows = GetSelected(ExportProductGrid)

      If PrintRows.Count > 0 Then

        PrintJobSection = "PRINTPRODUCT"

        LoadFormats("PRINTPRODUCT")
        LoadPrinters("PRINTPRODUCT")

        ' When checked, Button24 repeats each label as many times as the row's second column,
        ' [DATA1], says.
        If cbProductLineCopy.Checked Then
          PrintLineCountCopy = True
        Else
          PrintLineCountCopy = False
        End If

        ShowPage("pgPrint")
      Else
        MessageBox.Show("For å kunne skrive ut må minst 1 rad være markert", "Feil", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If

    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "PrintProducts", "")
    End Try
  End Sub

  ''' <summary>
  ''' Maps the grid's selected rows back to their DataRows. A row that is not bound to a DataRowView
  ''' makes the cast or the .Row call throw; the error is logged and that row is skipped, so the
  ''' result can be shorter than the selection.
  ''' </summary>
  Private Function GetSelected(ByVal dataGridView As DataGridView) As List(Of DataRow)

    Dim output As New List(Of DataRow)

    If dataGridView.SelectedRows Is Nothing OrElse dataGridView.SelectedRows.Count = 0 Then
      Return output
    End If

    Dim row As DataGridViewRow
    Dim dtRow As DataRow

    For Each row In dataGridView.SelectedRows
      dtRow = Nothing
      Try
        Dim dataRowView As DataRowView = CType(row.DataBoundItem, DataRowView)
        dtRow = dataRowView.Row
      Catch ex As Exception
        Tools.ExceptToLog(ex, "MainForm", "GetSelected", "")
      End Try

      If dtRow Is Nothing Then
        Continue For
      End If

      output.Add(dtRow)

    Next

    Return output

  End Function

  ''' <summary>
  ''' Runs the print job that a print button prepared. It saves the chosen format and printer, loads
  ''' the template, fills it per row and sends the text through one printer handle opened for the
  ''' whole job.
  ''' </summary>
  Private Sub Button24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button24.Click
    Try

      ShowMessage("Forbereder utskrift.. ")

      ' Saving first means LoadFormats and LoadPrinters preselect these choices next time, even if
      ' the print later fails.
      Ini.Write(PrintJobSection, "FORMAT", FormatBox.Text)
      Ini.Write(PrintJobSection, "PRINTER", PrinterBox.Text)

      Dim formatDIR As String = Tools.FormatPath
      Select Case PrintJobSection.ToUpper().Trim
        Case "PRINTPRODUCT"
          formatDIR = Tools.FormatPath & "Produkt\"
        Case "PRINTORDER"
          formatDIR = Tools.FormatPath & "Ordre\"
        Case "PRINTBEST"
          formatDIR = Tools.FormatPath & "Bestilling\"
        Case "PRINTCONTACT"
          formatDIR = Tools.FormatPath & "Kontakt\"
        Case "PRINTFILE"
          formatDIR = Tools.FormatPath & "Fil\"
      End Select

      Dim format As String = Tools.GetFileContent(formatDIR & FormatBox.Text & ".fmt")
      Dim freetext As String = prtFritext.Text.Trim


      Dim currentRowText As String = ""
      Dim currentRow As Integer = 0
      Dim totalRows As Integer = PrintRows.Count

      ' Cancelling here returns to the source page before the printer is opened, so nothing is
      ' sent.
      If totalRows > 1000 Then
        If MessageBox.Show("Er du sikker på at du vil skrive ut over 1000 etiketter?", "Bekreft", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
          FinishPrint()
          Return
        End If
      End If


      Dim printerHandle As IntPtr = RawPrinterHelper.OpenPrinterEx(PrinterBox.Text)

      For Each rRow As DataRow In PrintRows

        Dim storeText As String = format
        Dim column As DataColumn
        ' dataCol counts the columns of the row from 0, so the first column fills [DATA0], the
        ' second [DATA1], and so on. The closing bracket keeps [DATA1] from matching inside
        ' [DATA10].
        Dim dataCol As Integer = 0
        Dim totalCopy As Integer = 1
        ' Number of times each finished label is sent, with 1 passed as the default when the
        ' copies box does not give a number.
        Dim totalRowCopy As Integer = Tools.StrToIntDef(txtProdCopies.Text.Trim, 1)

        ' Every placeholder is replaced with a column value that MamutTrim has cleaned and that
        ' has been trimmed both before and after.
        For Each column In rRow.Table.Columns()
          Dim field As String = Tools.MamutTrim(rRow(column.ToString()).ToString().Trim)

          ' Column 1 is Antall in both the order and purchase queries, so the line quantity
          ' becomes the per-label repeat count.
          If dataCol = 1 Then
            totalCopy = Tools.StrToIntDef(field.Trim, 1)
          End If

          ' With a limit such as 35 and a 40-character field, the first 35 characters go into
          ' [DATAn] and the trimmed last 5 into [DATAn_2]. A shorter field fills [DATAn] and
          ' empties [DATAn_2].
          If Tools.StrToIntDef(txtProdMax.Text.Trim, 0) > 0 Then

            If field.Length > Tools.StrToIntDef(txtProdMax.Text.Trim, 0) Then

              Dim firstPart As String = field.Substring(0, Tools.StrToIntDef(txtProdMax.Text.Trim, 0)).Trim
              Dim secondPart As String = field.Substring(Tools.StrToIntDef(txtProdMax.Text.Trim, 0)).Trim

              storeText = storeText.Replace("[DATA" & dataCol.ToString & "]", firstPart)
              storeText = storeText.Replace("[DATA" & dataCol.ToString & "_2]", secondPart)

            Else
              storeText = storeText.Replace("[DATA" & dataCol.ToString & "]", field)
              storeText = storeText.Replace("[DATA" & dataCol.ToString & "_2]", "")
            End If


          Else
            ' With no limit set, only [DATAn] is replaced, and any [DATAn_2] placeholder stays in
            ' the text as written.
            storeText = storeText.Replace("[DATA" & dataCol.ToString & "]", field)
          End If

          dataCol = dataCol + 1
        Next

        ' [FREETEXT] gets the trimmed free-text box, and the same value is used for every row.
        storeText = storeText.Replace("[FREETEXT]", freetext)

        If PrintLineCountCopy Then

          ' Example: an Antall of 3 with 2 in the copies box builds the label three times in one
          ' string and sends that string twice, giving six labels. An Antall of 0 or less sends
          ' nothing for this row.
          If totalCopy > 0 Then
            Dim tmpStoreText As String = storeText
            For i = 1 To totalCopy - 1
              storeText = storeText & tmpStoreText
            Next
            For i = 1 To totalRowCopy
              RawPrinterHelper.SendStringToPrinterEx(printerHandle, storeText)
            Next
          End If

        Else
          For i = 1 To totalRowCopy
            RawPrinterHelper.SendStringToPrinterEx(printerHandle, storeText)
          Next
        End If

        currentRow = currentRow + 1

        ' Progress is shown after each row, counting rows and not labels sent.
        ShowMessage("Forbereder utskrift.. eitkett: " & currentRow.ToString & " / " & totalRows.ToString)

      Next

      ' Closed only after every row has been sent, so the whole job goes through the single handle
      ' opened above.
      RawPrinterHelper.ClosePrinterEx(printerHandle)

      FinishPrint()
    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "Print", "")
    End Try
  End Sub

  ''' <summary>
  ''' Returns to the grid page the job started from. The contact and file kinds, and any other
  ''' value, go to pgAbout.
  ''' </summary>
  Public Sub FinishPrint()
    Select Case PrintJobSection
      Case "PRINTPRODUCT"
        ShowPage("pgPrintProduct")
      Case "PRINTORDER"
        ShowPage("pgPrintOrder")
      Case "PRINTBEST"
        ShowPage("pgPrintBest")
      Case Else
        ShowPage("pgAbout")
    End Select
  End Sub

  ''' <summary>
  ''' Leaves the print page without printing. Only the product job returns to its own grid; every
  ''' other job kind goes to pgAbout.
  ''' </summary>
  Private Sub Button25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button25.Click
    Select Case PrintJobSection
      Case "PRINTPRODUCT"
        ShowPage("pgPrintProduct")
      Case Else
        ShowPage("pgAbout")
    End Select
  End Sub

  ''' <summary>
  ''' Copies the stored settings into the settings controls. The defaults apply when a key is
  ''' missing, for example 35 for the split length that Button24 uses.
  ''' </summary>
  Public Sub LoadSettings()
    txtMamutServer.Text = Ini.ReadString("MAMUT", "SERVER", "")
    txtMamutInstance.Text = Ini.ReadString("MAMUT", "INSTANCE", "")
    txtMamutSystemBase.Text = Ini.ReadString("MAMUT", "SYSTEMBASE", "")
    txtMamutClientBase.Text = Ini.ReadString("MAMUT", "CLIENTBASE", "")

    txtLicence.Text = Ini.ReadString("SYNEVIA", "LICENCE", "")
    txtPIN.Text = Ini.ReadString("SYNEVIA", "PIN", "")

    cbUpdateOnly.Checked = Ini.ReadBoolean("GENERAL", "UPDATEONLY", False)
    cbProdDecimals.Checked = Ini.ReadBoolean("GENERAL", "FILLDECIMAL", False)
    cbProdInStock.Checked = Ini.ReadBoolean("GENERAL", "INSTOCK", False)
    txtProdMax.Text = Ini.ReadString("GENERAL", "PRODMAX", "35")

    txtHtPathOffer.Text = Ini.ReadString("HTFIL", "PATHOFFER", Tools.HtPathTilbud)
    cbHtFileAutoStart.Checked = Ini.ReadBoolean("HTFIL", "AUTOSTART", False)
    cbHtLok.Checked = Ini.ReadBoolean("HTFIL", "LOCATION", False)

    cbHtPathBak.Checked = Ini.ReadBoolean("HTFIL", "COPYBAK", False)
    txtHtPathDelimiter.Text = Ini.ReadString("HTFIL", "DELIMITER", ";")
  End Sub

  ''' <summary>
  ''' Writes the same keys that LoadSettings reads, so a value saved here comes back on the next
  ''' load.
  ''' </summary>
  Public Sub SaveSettings()
    Ini.Write("MAMUT", "SERVER", txtMamutServer.Text)
    Ini.Write("MAMUT", "INSTANCE", txtMamutInstance.Text)
    Ini.Write("MAMUT", "SYSTEMBASE", txtMamutSystemBase.Text)
    Ini.Write("MAMUT", "CLIENTBASE", txtMamutClientBase.Text)

    Ini.Write("SYNEVIA", "LICENCE", txtLicence.Text)
    Ini.Write("SYNEVIA", "PIN", txtPIN.Text)

    Ini.Write("GENERAL", "UPDATEONLY", cbUpdateOnly.Checked)
    Ini.Write("GENERAL", "FILLDECIMAL", cbProdDecimals.Checked)
    Ini.Write("GENERAL", "INSTOCK", cbProdInStock.Checked)
    Ini.Write("GENERAL", "PRODMAX", txtProdMax.Text)

    Ini.Write("HTFIL", "PATHOFFER", txtHtPathOffer.Text)
    Ini.Write("HTFIL", "AUTOSTART", cbHtFileAutoStart.Checked)
    Ini.Write("HTFIL", "COPYBAK", cbHtPathBak.Checked)
    Ini.Write("HTFIL", "DELIMITER", txtHtPathDelimiter.Text)
    Ini.Write("HTFIL", "LOCATION", cbHtLok.Checked)

  End Sub

  Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    'Tilgang til controlls fra flere tråder
    Control.CheckForIllegalCrossThreadCalls = False
    Tools.BuildSubDirectories()
  End Sub

  ''' <summary>
  ''' Loads settings, then turns the print, import and file-scanner features on only when the
  ''' licence customer matches the connected customer and the licence is valid.
  ''' </summary>
  Private Sub ValidateSetup()
    Try
      ShowMessage("Laster Instillinger")

      Dim crNum As String
      Dim customerId As String

      LoadSettings()

      _Licence = New Licence("")

      _Licence.Demo = True

      ' Everything starts disabled, so any failed check below leaves these features off and leaves
      ' Demo true.
      btnPrintBest.Enabled = False
      btnPrintProduct.Enabled = False
      btnPrintOrder.Enabled = False
      btnProdImpUpdate.Enabled = False
      fsStart.Enabled = False

      If txtLicence.Text <> "" Then
        _Licence.SetLicence(txtLicence.Text.Trim)
      End If

      ' "1" stays the customer id when no server is configured or a connection already exists.
      ' Only a new connection replaces it with the number it reports.
      customerId = "1"
      If txtMamutServer.Text.Trim <> "" Then
        If IsNothing(_Mamut) Then
          ShowMessage("Kobler til Mamut")
          _Mamut = New Mamut()
          customerId = _Mamut.GetMamutCustomerNumber.Trim
        Else
          ShowMessage("Er alt tilkoblet til Mamut")
        End If
      Else
        ShowMessage("Tilkobling til Mamut ikke aktivert")
      End If

      crNum = Tools.MamutTrim(_Licence.CustomerNumber.Trim)
      customerId = Tools.MamutTrim(customerId)

      ' Example: licence customer "1" with no server configured matches "1" and passes. A reported
      ' id of "0" passes whatever the licence number is.
      If crNum = customerId Or customerId = "0" Then

        Tools.Log("Lisens Kunde OK")

        If _Licence.Valid Then
          Tools.Log("Lisens OK")
          _Licence.Demo = False

          If _Licence.EnabledProdPrint Then
            btnPrintProduct.Enabled = True
          End If
          If _Licence.EnabledImport Then
            btnProdImpUpdate.Enabled = True
          End If
          If _Licence.EnabledOrdPrint Then
            btnPrintOrder.Enabled = True
          End If
          If _Licence.EnabledBestPrint Then
            btnPrintBest.Enabled = True
          End If


          ' With autostart on, the scanner starts at once; otherwise the fsStart control is
          ' enabled so it can be started by hand.
          If cbHtFileAutoStart.Checked Then
            StartFileScanner()
          Else
            fsStart.Enabled = True
          End If


        Else
          Tools.Log("Lisens IKKE OK")
          _Licence.Demo = True
        End If
      Else
        Tools.Log("Lisens Kunde IKKE OK (" & customerId & "/" & crNum & ")")
      End If

      SleepEx(30)

      ShowPage("pgAbout")
    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "ValidateSetup", "")
    End Try
  End Sub

  '################# FRA ORDRE

  Private Sub btnPrintOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintOrder.Click
    Try

      ' Same as the product job, but the rows come from the order grid and the ini values are kept
      ' under PRINTORDER.
      PrintRows = GetSelected(OrderPrintGrid)

      If PrintRows.Count > 0 Then

        PrintJobSection = "PRINTORDER"

        LoadFormats("PRINTORDER")
        LoadPrinters("PRINTORDER")

        If cbOrderLineCopy.Checked Then
          PrintLineCountCopy = True
        Else
          PrintLineCountCopy = False
        End If

        ShowPage("pgPrint")
      Else
        MessageBox.Show("For å kunne skrive ut må minst 1 rad være markert", "Feil", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If


    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "PrintOrder", "")
    End Try
  End Sub

  ''' <summary>
  ''' Loads the lines of matching orders into the order grid. Column 0, DBIndex, is hidden, and
  ''' column 1, Antall, is the delivered quantity that printing can use as a repeat count.
  ''' </summary>
  Private Sub Button27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button27.Click
    Try
      If Not IsNothing(_Mamut) Then

        ShowMessage("Henter data")

        ' A second storelink alias takes the line's own store and location, while alias sl sums
        ' stock across all store links of the product.
        Dim storeLinkJoin As String = "left outer join g_storelink sl2 on sl2.pk_linkid = ol.STORELINKID "
        OrderPrintGrid.DataSource = Nothing

        Dim q As String = "SELECT gp.[pk_prodid] as DBIndex, CAST(ol.[qtydeliv] AS BIGINT) as Antall, gp.[prodid] as ProduktNummer, gp.[desc] as ProduktBeskrivelse, gp.[note] as Notat, gp.[salenote] as SalgsNotat, gp.[technote] as TekniskNotat, gp.[prodnote] as ProduktNotat, gp.[weight] as Vekt, gp.[volume] as Volum, gc.[descr] as Enhet, gg.[description] as Gruppe, sg.[description] as UnderGruppe, gp.[eancode] as EAN, sum(sl.[stock]) as PåLager, sum(sl.[fromvendor]) as FraLeverandør, sum(sl.[tocustomers]) as TilKunde, sl2.[storename] as Lager, sl2.[locname] as Lokasjon, CONVERT(DECIMAL(10,2),ol.[sum_b]) as SumPris1,CONVERT(DECIMAL(10,2),ol.[prodinprice]) as SumPris2,CONVERT(DECIMAL(10,2),ol.[curr_sum]) as SumPris3,o.ORDERID as OrdreNummer, o.CONTNAME as KundeNavn, o.REFERENCE as KundeRef, ol.LINENUMBER as Linjenummer, CONVERT(DECIMAL(10,2),ol.[prodprice]) as Pris1, CONVERT(DECIMAL(10,2),ol.[prodcost]) as Pris2, CONVERT(DECIMAL(10,2),ol.[prodinprice]) as Pris3, CONVERT(DECIMAL(10,2),ol.[curr_price]) as Pris4, CONVERT(DECIMAL(10,2),ol.[curr_discount]) as Pris5, CONVERT(DECIMAL(10,2),ol.[curr_vat]) as Pris6, CONVERT(DECIMAL(10,2),ol.[curr_sum]) as Pris7, CONVERT(DECIMAL(10,2),pr.[priceout]) as Pris8, ol.PRODMEMO as OrdrelinjeTekst FROM G_ORDER o left outer join G_ORDERL ol on ol.LINKID=o.LINKID AND ol.FK_PRODUCT > 0 left outer join g_prod gp on gp.PK_PRODID=ol.FK_PRODUCT left outer join g_clisys gc on gc.nr=gp.packunit and (gc.id=193 or (gc.id = 402 and gp.packunit = 0)) left outer join g_prodgroup gg on gg.pk_id=gp.data21 left outer join g_prodgroup sg on sg.pk_id=gp.data21B left outer join g_storelink sl on sl.fk_product = gp.pk_prodid " & storeLinkJoin & "left outer join g_price pr on pr.fk_product=gp.pk_prodid AND pr.price_to IS NULL where gp.inactive = 'False' {WHERE} group by gp.pk_prodid,gp.[prodid],gp.[desc],gp.[note], gp.[salenote],gp.[technote],gp.[prodnote],gp.[weight], gp.[volume],ol.[QTYDELIV],gp.[eancode], gp.[usestore], gc.[descr],gp.[data21],gp.[data21B],gg.[description], sg.[description],gp.[timestamp], gp.[uselot], gp.[useserial], pr.[pricein],pr.[pricecost],pr.[profit], sl2.[storename],sl2.[locname], pr.[priceout],pr.[cost], pr.[recout],pr.[recprofit], o.ORDERID, o.CONTNAME, o.REFERENCE, ol.LINENUMBER,ol.SUM_B,ol.prodinprice,ol.curr_sum, ol.prodprice,ol.prodcost,ol.prodinprice,ol.curr_price,ol.curr_discount,ol.curr_vat,ol.curr_sum,ol.prodmemo "

        ' A "*" in the order number becomes the SQL "%" wildcard, and single quotes are doubled so
        ' they stay inside the literal; "10*" becomes LIKE '10%'. Only orders with the listed
        ' status ids are returned.
        Dim w As String = " AND o.ORDERID LIKE '" & txtPrintOrderNumber.Text.Replace("*", "%").Replace("'", "''") & "' AND (STATUSID=5200 OR STATUSID=5300 OR STATUSID=5500 OR STATUSID=5600 OR STATUSID=5700)"
        q = q.Replace("{WHERE}", w)
        ' The full query text is logged before it runs.
        Tools.Log("PRINT ORDER: " & q)

        Dim dsExport As DataSet = _Mamut.ExecSql(q, "OrdreProduct")

        ' The placeholder numbers in print templates follow this column order, so adding or moving
        ' a column in the SELECT renumbers every [DATAn] after it.
        OrderPrintGrid.DataSource = dsExport.Tables(0)

        txtProdRowCount.Text = dsExport.Tables(0).Rows.Count.ToString

        OrderPrintGrid.Columns(0).Visible = False

        ShowPage("pgPrintOrder")

        ' All rows are selected after the page is shown, so pressing print without choosing rows
        ' prints every line.
        OrderPrintGrid.SelectAll()

      Else
        MessageBox.Show("Applikasjonen er ikke koblet mot Mamut", "Feil ved kobling", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "HentData", "")
    End Try
  End Sub

  ''' <summary>
  ''' Clears the order grid and stays on its page.
  ''' </summary>
  Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
    OrderPrintGrid.DataSource = Nothing
    OrderPrintGrid.Refresh()
    ShowPage("pgPrintOrder")
  End Sub

  '###################### BEST

  Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
    BestPrintGrid.DataSource = Nothing
    BestPrintGrid.Refresh()
    ShowPage("pgPrintBest")
  End Sub

  ''' <summary>
  ''' Loads the lines of matching purchase orders into the purchase grid. Column 1 is the ordered
  ''' quantity FQTY, and the serial option can add extra rows and columns.
  ''' </summary>
  Private Sub Button32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button32.Click
    Try
      If Not IsNothing(_Mamut) Then
        ShowMessage("Henter data")
        Dim storeLinkJoin As String = "left outer join g_storelink sl2 on sl2.PK_LINKID=ol.FK_STORELINK "
        Dim serialColumns As String = ""
        Dim serialJoin As String = ""
        Dim serialGroupBy As String = ""
        ' Serial mode appends BATCHID, LOTID and SERIAL as [DATA24] to [DATA26], so earlier
        ' placeholders keep their numbers. The extra join can return one row per stored item.
        ' serialGroupBy must group by the same three columns, because the query aggregates with sum.
        If cbSerial.Checked Then
          serialColumns = ", s.RESBATCHID as BATCHID, s.LOTID as LOTID, s.SERIALNR as SERIAL "
          serialJoin = "LEFT OUTER JOIN G_STOREMIN i ON i.FK_PURCLINE=ol.PK_PURCLID LEFT OUTER JOIN G_STOREITEM s ON s.FK_MINFOIN=i.FK_MINFO "
          serialGroupBy = ", s.RESBATCHID,s.LOTID,s.SERIALNR "
        End If

        BestPrintGrid.DataSource = Nothing
        Dim q As String = "SELECT gp.[pk_prodid] as DBIndex, CAST(ol.[FQTY] AS BIGINT) as Antall, gp.[prodid] as ProduktNummer, gp.[desc] as ProduktBeskrivelse, gp.[note] as Notat, gp.[salenote] as SalgsNotat, gp.[technote] as TekniskNotat, gp.[prodnote] as ProduktNotat, gp.[weight] as Vekt, gp.[volume] as Volum, gc.[descr] as Enhet, gg.[description] as Gruppe, sg.[description] as UnderGruppe, gp.[eancode] as EAN, sum(sl.[stock]) as PåLager, sum(sl.[fromvendor]) as FraLeverandør, sum(sl.[tocustomers]) as TilKunde, sl2.[storename] as StandardLager, sl2.[locname] as StandardLokasjon, CONVERT(DECIMAL(10,2),ol.[YCURR_N]) as Pris, CONVERT(DECIMAL(10,2),ol.[YCURR_INPRICE]) as InnPris, CONVERT(DECIMAL(10,2),ol.[YSUM_N]) as KostPris, o.PURCHASEID as BestillingsNummer, o.CVENDNAME as LevNavn " & serialColumns & "FROM G_PURC o left outer join G_PURCL ol on ol.FK_PURC=o.PK_PURCID AND ol.FK_PROD > 0 left outer join g_prod gp on gp.PK_PRODID=ol.FK_PROD left outer join g_clisys gc on gc.nr=gp.packunit and (gc.id=193 or (gc.id = 402 and gp.packunit = 0)) left outer join g_prodgroup gg on gg.pk_id=gp.data21 left outer join g_prodgroup sg on sg.pk_id=gp.data21B left outer join g_storelink sl on sl.fk_product = gp.pk_prodid " & storeLinkJoin & "left outer join g_price pr on pr.fk_product=gp.pk_prodid AND pr.price_to IS NULL " & serialJoin & "where gp.inactive = 'False' {WHERE} group by gp.pk_prodid,gp.[prodid],gp.[desc],gp.[note], gp.[salenote],gp.[technote],gp.[prodnote],gp.[weight], gp.[volume],ol.[FQTY],gp.[eancode], gp.[usestore], gc.[descr],gp.[data21],gp.[data21B],gg.[description], sg.[description],gp.[timestamp], gp.[uselot], gp.[useserial], pr.[pricein],pr.[pricecost],pr.[profit], sl2.[storename],sl2.[locname], pr.[priceout],pr.[cost], pr.[recout],pr.[recprofit], o.PURCHASEID, o.CVENDNAME,ol.YCURR_N,ol.YCURR_INPRICE,ol.YSUM_N" & serialGroupBy

        ' Uses the same wildcard and quote handling as the order query, but applies no status
        ' filter.
        Dim w As String = " AND o.PURCHASEID LIKE '" & txtPrintBestNumber.Text.Replace("*", "%").Replace("'", "''") & "'"
        q = q.Replace("{WHERE}", w)

        Dim dsExport As DataSet = _Mamut.ExecSql(q, "BestProduct")

        BestPrintGrid.DataSource = dsExport.Tables(0)

        txtProdRowCount.Text = dsExport.Tables(0).Rows.Count.ToString

        BestPrintGrid.Columns(0).Visible = False

        ShowPage("pgPrintBest")

        BestPrintGrid.SelectAll()

      Else
        MessageBox.Show("Applikasjonen er ikke koblet mot Mamut", "Feil ved kobling", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      ' Unlike the order query, a failure here is also shown to the user, and the purchase page is
      ' shown again.
      Tools.ExceptToLog(ex, "MainForm", "HentData", "")
      MessageBox.Show("Henting av data feilet")
      ShowPage("pgPrintBest")
    End Try
  End Sub

  ''' <summary>
  ''' Same as the product job, but the rows come from the purchase grid and the ini values are kept
  ''' under PRINTBEST.
  ''' </summary>
  Private Sub btnPrintBest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintBest.Click
    Try

      PrintRows = GetSelected(BestPrintGrid)

      If PrintRows.Count > 0 Then

        PrintJobSection = "PRINTBEST"

        LoadFormats("PRINTBEST")
        LoadPrinters("PRINTBEST")

        If cbBestLineCopy.Checked Then
          PrintLineCountCopy = True
        Else
          PrintLineCountCopy = False
        End If

        ShowPage("pgPrint")
      Else
        MessageBox.Show("For å kunne skrive ut må minst 1 rad være markert", "Feil", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If


    Catch ex As Exception
      Tools.ExceptToLog(ex, "MainForm", "PrintBest", "")
    End Try
  End Sub

End Class
