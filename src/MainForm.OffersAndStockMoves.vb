' Turns delimited text buffers into business records through the shared _Mamut object, reading the
' column delimiter from txtHtPathDelimiter. HandleOffer creates one order for a contact from
' quantity lines, marks it with status 1100 once saved, and writes rejected lines to a timestamped
' .err file under Tools.FeilPath. HandleStorageMove treats each line as a stock transfer between
' warehouses, or between warehouse locations when cbHtLok is checked. It writes one result row per
' usable line to a timestamped .csv under Tools.BakPath. Both methods catch every exception, log
' it through Tools.ExceptToLog and return False; True is returned only on the paths noted below.
Imports System.IO.Ports
Imports System.Data.OleDb
Imports ADODB

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Buffer handling"


    ''' <summary>
    ''' Returns True only when an order was created, saved and given an Orderid above zero. If no
    ''' contact is chosen, nothing is created, no error file is written and False is returned.
    ''' </summary>
    Public Function HandleOffer(ByVal buffer As String) As Boolean
        Dim ret As Boolean = False
        Try
            ' Lines are split on CR only, so with CRLF input every line after the first keeps a
            ' leading LF; the Trim on each column removes it before the lookup and the quantity
            ' conversion.
            Dim Lines() As String = buffer.Split(ControlChars.Cr)
            Dim msg As String = ""
            If Lines.Length > 0 Then
                ' The columns of the first line are computed but not read; the contact code below
                ' stays empty.
                Dim columns() As String = Lines(0).Split(txtHtPathDelimiter.Text)
                Dim contactCode As String = ""
                Dim contactId As Integer = 0
                '1. Sjekk kundenr fra fil, og kjør søk
                If contactCode <> "" Then
                    contactId = _Mamut.FindContactIdByNumber(contactCode)
                End If
                '2. Søk på navn og velg kunde
                If contactId <= 0 Then
                    ' This is reached whenever the number lookup yields zero or less; a result
                    ' above zero from ContactFinder.GetContact is the only way the method goes on
                    ' to create an order.
                    contactId = ContactFinder.GetContact(_Mamut, contactCode)
                End If
                '3. Kunde er ikke valgt, slutta å knot
                If contactId > 0 Then
                    Dim myOrder As Object = _Mamut.Instance.createorderobject(False)
                    myOrder.NewInit(_Mamut.Instance)
                    ' CreateNew binds the new order to the contact; only a result above zero lets
                    ' the line loop run.
                    Dim createOrderResult As Integer = myOrder.CreateNew(contactId)

                    If createOrderResult > 0 Then
                        '4. Lag ordrene
                        For Each line As String In Lines
                            Dim itemColumns() As String = line.Split(txtHtPathDelimiter.Text)
                            ' Only lines with exactly two columns, product number then quantity,
                            ' are used; other lines are skipped without a message. With ";" as
                            ' delimiter, "P100;2" becomes one line for product P100 with quantity
                            ' 2.
                            If itemColumns.Length = 2 Then
                                Try
                                    Dim productHasSerial As Integer = 0
                                    ' productHasSerial is read back after the call, and the value
                                    ' above zero is what rejects the line; an empty productId
                                    ' means the number was not found.
                                    Dim productId As String = _Mamut.FindProductByNumber(itemColumns(0).Trim, productHasSerial)
                                    ' Products that need serial numbers are not added, because the
                                    ' line supplies only a quantity.
                                    If productHasSerial > 0 Then
                                        msg &= line & " - Produktet krever serienummer" & vbNewLine
                                    ElseIf productId <> "" Then
                                        Dim orderLine As Object = myOrder.newline(productId)
                                        ' Orderqty and Qty both get the same amount. A quantity
                                        ' that is not a number throws here; the inner Catch logs
                                        ' it and adds a "Produkt feilet" message, and the loop
                                        ' goes on with the next line.
                                        orderLine.Orderqty = Convert.ToDecimal(itemColumns(1).Trim)
                                        orderLine.Qty = Convert.ToDecimal(itemColumns(1).Trim)
                                    Else
                                        msg &= line & " - Ugyldig produkt" & vbNewLine
                                    End If
                                Catch ex As Exception
                                    Tools.ExceptToLog(ex, "MainForm", "CreateSimpleOffer", "Error on orderline: " & line)
                                    msg &= line & " - Produkt feilet" & vbNewLine
                                End Try
                            End If
                        Next
                        ' Lines rejected above do not stop the save, so an order can be saved with
                        ' fewer lines than the input, or none.
                        myOrder.Save(False)
                        If myOrder.Orderid > 0 Then
                            ' The status is set with SQL built from the numeric Orderid. ret
                            ' becomes True even when some lines were rejected; those are still
                            ' reported in the error file.
                            _Mamut.ExecuteCommand("UPDATE G_ORDER SET STATUSID=1100 WHERE ORDERID=" & myOrder.Orderid.ToString)
                            ret = True
                        End If
                    Else
                        ' When CreateNew fails, each input line is reported, so the error file
                        ' shows the whole buffer.
                        For Each line As String In Lines
                            msg &= line & " - Klarte ikke å opprette tilbud" & vbNewLine
                        Next
                    End If
                End If
            End If
            ' The error file is written only when at least one message exists, with a timestamped
            ' name so runs do not overwrite each other.
            If msg.Length > 0 Then
                Tools.SetFileContent(Tools.FeilPath & "tilbud_" & Tools.DateTimeStampFile & ".err", msg)
            End If
        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "HandleOrder", "")
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Returns True whenever the loop finishes and the report file is written, even if every row
    ''' failed; per-row outcomes are only in the CSV. Rows are checked in order: quantity, both
    ''' warehouses, serial-number flag, product lookup, then the move itself.
    ''' </summary>
    Public Function HandleStorageMove(ByVal buffer As String) As Boolean
        Dim ret As Boolean = False
        Try
            Dim Lines() As String = buffer.Split(ControlChars.Cr)
            Dim count As Integer = 0
            ' The header has 11 fields, and every result row below writes the same 11, using "ikke
            ' sjekket" and "ikke satt" when stock was never read.
            Dim resultData As String = "Linje;Produkt;Fralager;FraLokasjon;PåLager;NyttAntall;TilLager;TilLokasjon;PåLager;NyttAntall;Feilmelding" & vbNewLine
            For Each line As String In Lines
                ' count rises before any check, so the Linje column matches the input line number
                ' even when short lines are skipped.
                count += 1
                line = line.Replace(vbCr, "")
                ' Removes the LF that a CRLF buffer leaves at the start of each line after
                ' splitting on CR.
                line = line.Replace(vbLf, "").Trim
                Dim lineColumns() As String = line.Split(txtHtPathDelimiter.Text.Trim)
                '1. Del opp i kolonnene
                If lineColumns.Length >= 7 Then
                    Dim productNumber As String = lineColumns(5).Trim
                    Dim fromWarehouseName As String = lineColumns(1).Trim
                    Dim toWarehouseName As String = lineColumns(3).Trim
                    Dim fromLocationName As String = lineColumns(2).Trim
                    Dim toLocationName As String = lineColumns(4).Trim
                    ' Tools.StrToDecDef is given 0 as its fallback; any quantity of 0 or below
                    ' ends in the "Antall har ikke positiv verdi" row.
                    Dim qtyToTransfer As Decimal = Tools.StrToDecDef(lineColumns(6).Trim, 0)
                    ' The product key is used for the warehouse and location lookups; the product
                    ' number itself is looked up again later for the serial flag and the product
                    ' object.
                    Dim productPKId As Integer = _Mamut.FindPKProductByNumber(productNumber)
                    Dim fromWarehouseId As Integer = _Mamut.GetProductWarehouseID(fromWarehouseName, productPKId)
                    'fromWarehouseId =0 -> ikke godkjent lager
                    Dim fromLocationId As Integer = 0
                    ' A location is looked up only when its name is given and the warehouse was
                    ' found; otherwise its id stays 0, which fails the location-mode check below.
                    If fromLocationName <> "" And fromWarehouseId > 0 Then
                        fromLocationId = _Mamut.GetProductWarehouseLocationID(fromLocationName, fromWarehouseId, productPKId)
                        'fromLocationId = 0 -> ikke godkjent lokasjon
                    End If
                    Dim toWarehouseId As Integer = _Mamut.GetProductWarehouseID(toWarehouseName, productPKId)
                    'toWarehouseId =0 -> ikke godkjent lager
                    Dim toLocationId As Integer = 0
                    If toLocationName <> "" And toWarehouseId > 0 Then
                        toLocationId = _Mamut.GetProductWarehouseLocationID(toLocationName, toWarehouseId, productPKId)
                        'toLocationId = 0 -> ikke godkjent lokasjon
                    End If
                    ' Warehouse ids are checked here for both modes, so location mode never
                    ' reaches its own check with a missing warehouse.
                    If qtyToTransfer > 0 Then
                        If fromWarehouseId > 0 And toWarehouseId > 0 Then
                            '2. Sjekk om produkt krever serienummer
                            Dim hasSerial As Integer = 0 'Mamut returnerer desimal
                            ' hasSerial is read after the lookup; any value above zero stops the
                            ' move, because stock is set without serial numbers.
                            Dim productPrimaryNumber As String = _Mamut.FindProductByNumber(productNumber, hasSerial)
                            If hasSerial > 0 Then
                                resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";ikke sjekket;ikke satt;" & toWarehouseName & ";" & toLocationName & ";ikke sjekket;ikke satt;" & "Produktet benytter serienummer og kan ikke flyttes på denne måten" & vbNewLine
                            Else
                                '3. Sjekk om produkt finnes
                                If productPrimaryNumber <> "" Then
                                    ' bjProduct carries both setstock calls, so the source and
                                    ' target updates for a row go through the same loaded product.
                                    Dim bjProduct As Object = _Mamut.Instance.createproductobject
                                    ' A Get result of zero means the product could not be loaded;
                                    ' the row then reports "Produktoppslag feilet".
                                    If bjProduct.Get(productPrimaryNumber) <> 0 Then

                                        ' The checkbox picks the mode for the whole buffer:
                                        ' checked moves stock between locations, unchecked moves
                                        ' it between warehouses only.
                                        If cbHtLok.Checked Then
                                            '4a. Flytt produkt i lager med lokasjoner (G_WAREHOUSELOCATION)
                                            If fromWarehouseId > 0 And fromLocationId > 0 And toWarehouseId > 0 And toLocationId > 0 Then
                                                '5. Flytt først fra
                                                Dim fromLocationOldQty As Decimal = _Mamut.GetProductWarehouseLocationStock(fromLocationId, fromWarehouseId, productPKId)
                                                ' Location stock is read through _Mamut, while
                                                ' warehouse-only mode reads it through
                                                ' bjProduct.getstock. Example: source location at
                                                ' 10, moving 4, gives 6.
                                                Dim fromLocationNewQty As Decimal = fromLocationOldQty - qtyToTransfer
                                                ' At one and the same location the target starts
                                                ' from the source's new stock.
                                                Dim toLocationOldQty As Decimal = If(toLocationId = fromLocationId And toWarehouseId = fromWarehouseId, fromLocationNewQty, _Mamut.GetProductWarehouseLocationStock(toLocationId, toWarehouseId, productPKId))
                                                ' Continuing the example, a target at 3 becomes 7.
                                                ' When source and target are the same location, the
                                                ' target starts at 6 and ends at 10, so the move
                                                ' leaves the stock as it was.
                                                Dim toLocationNewQty As Decimal = toLocationOldQty + qtyToTransfer
                                                ' A move that would take the source below zero
                                                ' writes nothing; for example, a stock of 3 with 5
                                                ' to move gives -2 and only a report row. The source
                                                ' is set before the target so that a failed target
                                                ' update can be undone by writing fromLocationOldQty
                                                ' back.
                                                If fromLocationNewQty >= 0 Then
                                                    '6. Flytt så til
                                                    'E_setstockestimate (WarehouseID As Integer, NewStock As Decimal, [PrevYear As Integer], [Force As Integer], [WarehouseLocationID As Integer]) As Integer
                                                    If bjProduct.setstock(fromWarehouseId, fromLocationNewQty, -1, -1, fromLocationId) <> 0 Then
                                                        '7a. Flytt til ok -> ferdig, luk første fra objekt
                                                        If bjProduct.setstock(toWarehouseId, toLocationNewQty, -1, -1, toLocationId) <> 0 Then
                                                            '7b. Flytt til ok -> ferdig
                                                            resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromLocationOldQty.ToString & ";" & fromLocationNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toLocationOldQty.ToString & ";" & toLocationNewQty.ToString & ";" & "VAREFLYTTING OK" & vbNewLine
                                                        Else
                                                            '7c. Flytt til feilet -> flytt fra må rulles tilbake, luk første objekt
                                                            bjProduct.setstock(fromWarehouseId, fromLocationOldQty, -1, -1, fromLocationId)
                                                            ' The row still shows the planned new quantities,
                                                            ' although the source was set back to its old stock
                                                            ' just before.
                                                            resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromLocationOldQty.ToString & ";" & fromLocationNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toLocationOldQty.ToString & ";" & toLocationNewQty.ToString & ";" & "Klarte ikke å oppdatere lagerstatus på TilLokasjon" & vbNewLine
                                                        End If
                                                    Else
                                                        '6. Flytt fra feilet -> ferdig ikke flyttet, evt melding
                                                        resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromLocationOldQty.ToString & ";" & fromLocationNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toLocationOldQty.ToString & ";" & toLocationNewQty.ToString & ";" & "Klarte ikke å oppdatere lagerstatus på FraLokasjon" & vbNewLine
                                                    End If
                                                Else
                                                    '5. Flytt fra under 0 -> ferdig not flyttet, evt melding
                                                    resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromLocationOldQty.ToString & ";" & fromLocationNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toLocationOldQty.ToString & ";" & toLocationNewQty.ToString & ";" & "Ny lagerbeholdning kan ikke ha negativ verdi" & vbNewLine
                                                End If
                                            Else
                                                '4b. Lokasjonerror
                                                resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Lokasjon ikke godkjent" & vbNewLine
                                            End If
                                        Else
                                            '3. Flytt produkt i lager ikke med lokasjon
                                            If fromWarehouseId > 0 And toWarehouseId > 0 Then
                                                '4. Flytt først fra
                                                Dim fromWarehouseOldQty As Decimal = bjProduct.getstock(fromWarehouseId)
                                                ' Example: a warehouse stock of 10 with 4 to move
                                                ' gives 6; another warehouse at 3 becomes 7. When
                                                ' both ids match, the target starts at 6 and ends at
                                                ' 10.
                                                Dim fromWarehouseNewQty As Decimal = fromWarehouseOldQty - qtyToTransfer
                                                ' Within one warehouse the target starts from the
                                                ' source's new stock, so the move leaves it as it was.
                                                Dim toWarehouseOldQty As Decimal = If(toWarehouseId = fromWarehouseId, fromWarehouseNewQty, bjProduct.getstock(toWarehouseId))
                                                Dim toWarehouseNewQty As Decimal = toWarehouseOldQty + qtyToTransfer
                                                ' The same order and undo rule as in location mode
                                                ' apply, with setstock called without a location id.
                                                If fromWarehouseNewQty >= 0 Then
                                                    '6. Flytt så til
                                                    If bjProduct.setstock(fromWarehouseId, fromWarehouseNewQty, -1, -1) <> 0 Then
                                                        '7a. Flytt til ok -> ferdig, luk første fra objekt
                                                        If bjProduct.setstock(toWarehouseId, toWarehouseNewQty, -1, -1) <> 0 Then
                                                            '7b. Flytt til ok -> ferdig
                                                            resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromWarehouseOldQty.ToString & ";" & fromWarehouseNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toWarehouseOldQty.ToString & ";" & toWarehouseNewQty.ToString & ";" & "VAREFLYTTING OK (BARE LAGER)" & vbNewLine
                                                        Else
                                                            '7c. Flytt til feilet -> flytt fra må rulles tilbake, luk første objekt
                                                            bjProduct.setstock(fromWarehouseId, fromWarehouseOldQty, -1, -1)
                                                            ' The row keeps the planned quantities even though
                                                            ' the source warehouse was set back to
                                                            ' fromWarehouseOldQty.
                                                            resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromWarehouseOldQty.ToString & ";" & fromWarehouseNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toWarehouseOldQty.ToString & ";" & toWarehouseNewQty.ToString & ";" & "Klarte ikke å oppdatere lagerstatus på TilLager" & vbNewLine
                                                        End If
                                                    Else
                                                        '6. Flytt fra feilet -> ferdig ikke flyttet, evt melding
                                                        resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromWarehouseOldQty.ToString & ";" & fromWarehouseNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toWarehouseOldQty.ToString & ";" & toWarehouseNewQty.ToString & ";" & "Klarte ikke å oppdatere lagerstatus på FraLager" & vbNewLine
                                                    End If
                                                Else
                                                    '5. Flytt fra under 0 -> ferdig not flyttet, evt melding
                                                    resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & fromWarehouseOldQty.ToString & ";" & fromWarehouseNewQty.ToString & ";" & toWarehouseName & ";" & toLocationName & ";" & toWarehouseOldQty.ToString & ";" & toWarehouseNewQty.ToString & ";" & "Ny lagerbeholdning kan ikke ha negativ verdi" & vbNewLine
                                                End If
                                            Else
                                                '2b. Fraerror
                                                resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Lager ikke godkjent" & vbNewLine
                                            End If
                                        End If
                                    Else
                                        '2c. Produktoppslagsfeil
                                        resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Produktoppslag feilet" & vbNewLine
                                    End If
                                Else
                                    '2b. Ugyldig produkt
                                    resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Produkt ikke funnet" & vbNewLine
                                End If
                            End If
                        Else
                            '1c. Lagerfeil
                            resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Lager ikke funnet" & vbNewLine
                        End If
                    Else
                        '1b. Antallfeil
                        resultData &= count.ToString & ";" & productNumber & ";" & fromWarehouseName & ";" & fromLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & toWarehouseName & ";" & toLocationName & ";" & "ikke sjekket" & ";" & "ikke satt" & ";" & "Antall har ikke positiv verdi" & vbNewLine
                    End If

                End If
            Next
            ' The report is always written once per call, with a timestamped name, even when no
            ' line produced a row and it holds only the header.
            Tools.SetFileContent(Tools.BakPath & "vareflytting_" & Tools.DateTimeStampFile & ".csv", resultData)
            ret = True
        Catch ex As Exception
            ' An exception anywhere in the loop ends processing; no report is written and False is
            ' returned.
            Tools.ExceptToLog(ex, "MainForm", "HandleStorageMove", "")
        End Try
        Return ret
    End Function

#End Region

End Class
