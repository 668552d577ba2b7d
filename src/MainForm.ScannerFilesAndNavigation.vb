' Imports batch files from a scanner folder and sends their lines to order, project, stock move,
' count and offer handlers; it also drives the form's tab navigation, the connection test and the
' product export grid. HandleFile reads a file and groups consecutive lines into blocks by their
' first character and by order and project ids. It passes each block to HandleChunk, which checks
' the licence flag for that kind and calls the matching handler. Count blocks are collected in the
' shared CountLines field, which HandleFile clears first and writes to one count file after the
' last block. CreateSimpleOffer builds one offer from lines that each hold a product id and a
' quantity.
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the licensed handler for the mode reports success, or when a count
    ''' block was stored. A disabled licence only logs and returns False, and an exception is logged
    ''' and also gives False. The mode is the block's first character as chosen by HandleFile, or X
    ''' for blocks of short lines.
    ''' </summary>
    Public Function HandleChunk(ByVal mode As String, ByVal buffer As String) As Boolean
        HandleChunk = False
        Try
            ' Any mode other than O, P, V and T is treated as an offer, including the X blocks
            ' that HandleFile builds from lines with fewer than three fields.
            Select Case mode
                Case "O" ' Ordre
                    If _Licence.EnabledHTFileOrder Then
                        HandleChunk = HandleOrder(buffer)
                    Else
                        Log("** LICENCE ** HT Ordre ikke tilgjengelig")
                    End If
                Case "P" ' Prosjekt
                    If _Licence.EnabledHTFileOrder Then
                        HandleChunk = HandleProject(buffer)
                    Else
                        Log("** LICENCE ** HT Prosjekt ikke tilgjengelig")
                    End If
                Case "V" ' Vareforflytt
                    If _Licence.EnabledHTFileStoreMove Then
                        HandleChunk = HandleStorageMove(buffer)
                    Else
                        Log("** LICENCE ** HT Vareflytt ikke tilgjengelig")
                    End If
                Case "T" ' Telleliste
                    If _Licence.EnabledHTFileCount Then

                        Dim chunks As String()
                        ' Count lines are only buffered here: each non-empty line is stripped of
                        ' line breaks and spaces and appended with CRLF to CountLines. HandleFile
                        ' resets that field before reading and writes it after the last block, so
                        ' several T blocks in one file end up in one count file.
                        chunks = buffer.Split(ControlChars.Cr)
                        For Each inp As String In chunks
                            inp = inp.Replace(ControlChars.Cr, "")
                            inp = inp.Replace(ControlChars.Lf, "")
                            inp = inp.Trim
                            If Not inp = "" Then
                                CountLines += inp & ControlChars.CrLf
                            End If
                        Next
                        ' True is returned even when every line in the block was blank.
                        HandleChunk = True

                    Else
                        Log("** LICENCE ** HT Telling ikke tilgjengelig")
                    End If
                Case Else ' Tilbud
                    If _Licence.EnabledHTFileOffer Then
                        HandleChunk = HandleOffer(buffer)
                    Else
                        Log("** LICENCE ** HT Tilbud ikke tilgjengelig")
                    End If
            End Select
        Catch ex As Exception
            ExceptToLog(ex, "MainForm", "HandleChunk", "")
        End Try
    End Function

    ''' <summary>
    ''' Reads one scanner file and hands its blocks to HandleChunk one at a time. Returns False if
    ''' any block handler fails or an exception occurs, but a failed block does not stop the
    ''' remaining blocks from being processed.
    ''' </summary>
    Public Function HandleFile(ByVal inprogress As String) As Boolean
        HandleFile = True
        Dim retval As Boolean = True

        Try

            ' The content is trimmed so leading and trailing blank lines do not create blocks; an
            ' empty file still splits into one empty line, which becomes an X block.
            Dim content As String = GetFileContent(inprogress).Trim

            ' CountLines is shared with HandleChunk and must be cleared here, otherwise count
            ' lines from the previous file would be written again.
            CountLines = ""

            Dim chunks As String()
            ' Splitting on CR alone leaves the LF of CRLF endings at the start of the next piece,
            ' which is why each line strips both characters below.
            chunks = content.Split(ControlChars.Cr)

            ' currHead holds the first character of the block being built, orderid and projectid
            ' the ids last seen in an O or P block, and puffer the block's accumulated lines.
            Dim currHead As String = ""
            Dim orderid As String = ""
            Dim projectid As String = ""
            Dim puffer As String = ""
            Dim data As String()

            Dim telling As String
            Dim telleListe As String

            ' cntr counts processed lines, so the first line never triggers a boundary check.
            Dim cntr As Integer = 0

            If chunks.Length > 0 Then
                For Each inp As String In chunks
                    inp = inp.Replace(ControlChars.Cr, "")
                    inp = inp.Replace(ControlChars.Lf, "")
                    inp = inp.Trim


                    ' Lines with at least three fields are typed records whose first character
                    ' gives the block kind; shorter lines, blank ones included, are collected into
                    ' a separate X block.
                    data = inp.Split(txtHtPathDelimiter.Text.Trim)
                    If data.Length > 2 Then
                        ' Boundaries are checked only while a block is open, and the new line is
                        ' appended after the check, so a flush always sends only the lines before
                        ' it.
                        If Not currHead = "" And cntr > 0 Then
                            Select Case currHead
                                Case "O"
                                    ' A change of first character ends the current order block;
                                    ' for example, an O line followed by a P line sends the O
                                    ' block and starts a P block.
                                    If Not currHead = inp.Chars(0).ToString Then
                                        If Not puffer = "" Then
                                            retval = HandleChunk(currHead, puffer)
                                            If Not retval Then
                                                HandleFile = retval
                                            End If
                                            puffer = ""
                                            orderid = ""
                                            projectid = ""
                                            currHead = ""
                                        End If
                                    Else
                                        ' A new order id in field 2 or a new project id in field 3
                                        ' also ends the block. With delimiter ; the lines
                                        ' O;1;A;P1, O;2;A;P1 and O;3;B;P1 work like this: the
                                        ' first opens the block, the second records A and P1, and
                                        ' the third flushes the first two as one order, leaving
                                        ' itself for the final flush. O and P lines are therefore
                                        ' expected to have at least four fields.
                                        If (Not orderid = "" And Not orderid = data(2).Trim) _
                                        Or (Not projectid = "" And Not projectid = data(3).Trim) Then
                                            If Not puffer = "" Then
                                                retval = HandleChunk(currHead, puffer)
                                                If Not retval Then
                                                    HandleFile = retval
                                                End If
                                                puffer = ""
                                                orderid = ""
                                                projectid = ""
                                                currHead = ""
                                            End If
                                        End If
                                    End If

                                    ' The ids are stored after the comparison, so the next line is
                                    ' compared with this one.
                                    orderid = data(2).Trim
                                    projectid = data(3).Trim

                                ' Project blocks are split by the same rules as order blocks.
                                Case "P"
                                    If Not currHead = inp.Chars(0).ToString Then
                                        If Not puffer = "" Then
                                            retval = HandleChunk(currHead, puffer)
                                            If Not retval Then
                                                HandleFile = retval
                                            End If
                                            puffer = ""
                                            orderid = ""
                                            projectid = ""
                                            currHead = ""
                                        End If
                                    Else
                                        If (Not orderid = "" And Not orderid = data(2).Trim) _
                                        Or (Not projectid = "" And Not projectid = data(3).Trim) Then
                                            If Not puffer = "" Then
                                                retval = HandleChunk(currHead, puffer)
                                                If Not retval Then
                                                    HandleFile = retval
                                                End If
                                                puffer = ""
                                                orderid = ""
                                                projectid = ""
                                                currHead = ""
                                            End If
                                        End If
                                    End If
                                    orderid = data(2).Trim
                                    projectid = data(3).Trim

                                ' Other kinds, including an open X block, are split only when the
                                ' first character changes and never by ids.
                                Case Else
                                    If Not currHead = inp.Chars(0).ToString Then
                                        If Not puffer = "" Then
                                            retval = HandleChunk(currHead, puffer)
                                            If Not retval Then
                                                HandleFile = retval
                                            End If
                                            puffer = ""
                                            orderid = ""
                                            projectid = ""
                                            currHead = ""
                                        End If
                                    End If

                            End Select
                        End If
                        ' The line is added after any flush, so it either starts the new block or
                        ' extends the current one.
                        puffer &= inp & ControlChars.CrLf
                        currHead = inp.Chars(0).ToString
                    Else
                        ' A short line closes any open typed block, while consecutive short lines
                        ' stay together in one X block.
                        If Not puffer = "" And Not currHead = "X" Then
                            retval = HandleChunk(currHead, puffer)
                            If Not retval Then
                                HandleFile = retval
                            End If
                            puffer = ""
                            orderid = ""
                            projectid = ""
                            currHead = ""
                        End If

                        puffer &= inp & ControlChars.CrLf
                        currHead = "X"
                    End If

                    cntr += 1

                Next

                ' The last block has no following line to end it, so it is sent here.
                If Not puffer = "" Then
                    retval = HandleChunk(currHead, puffer)
                    If Not retval Then
                        HandleFile = retval
                    End If
                End If

            End If

            ' Count lines from all T blocks are written once, to telling_ plus the
            ' DateTimeStampFile stamp with extension .inp. HtPathTelling is joined directly to the
            ' file name, so it needs a trailing separator.
            If Not CountLines = "" Then
                telling = DateTimeStampFile()

                telleListe = HtPathTelling & "telling_" & telling & ".inp"
                SetFileContent(telleListe, CountLines)
            End If

        Catch Ex As Exception
            HandleFile = False
            ExceptToLog(Ex, "MainForm", "HandleFile", "")
        End Try
    End Function

    ''' <summary>
    ''' Always returns True and does no work; count lines are buffered by HandleChunk and written by
    ''' HandleFile.
    ''' </summary>
    Public Function HandleCountLines() As Boolean
        HandleCountLines = True
        Try
        Catch Ex As Exception
            ExceptToLog(Ex, "MainForm", "HandleCountLines", "")
        End Try
    End Function

    ''' <summary>
    ''' Creates one offer from a file whose lines each hold a product id and a quantity. Returns
    ''' True only when the order has an id after saving. Failed lines go to an error file in
    ''' FeilPath, and a copy of the whole input is kept in BakPath when backups are enabled.
    ''' </summary>
    Public Function CreateSimpleOffer(ByVal filename As String) As Boolean
        CreateSimpleOffer = False
        Try
            Dim content As String = GetFileContent(filename).Trim
            Dim chunks As String()
            chunks = content.Split(ControlChars.Cr)

            Dim puffer As String = ""
            Dim orgpuffer As String = content
            Dim chunk As String()

            Dim contact As Integer
            Dim orderno As Integer
            Dim o As Object
            Dim ol As Object
            Dim Name As String = ""

            If chunks.Length > 0 Then
                ' If no contact above zero is found, nothing is created, no error file is written
                ' and the method returns False.
                contact = ContactFinder.GetContact(_Mamut, "")
                If contact > 0 Then

                    ' The order object is late bound, so its members are resolved at run time and
                    ' a missing member fails only when it is called.
                    o = _Mamut.Instance.CreateOrderObject(False)
                    o.NewInit(_Mamut.Instance)
                    ' CreateNew must return a positive number for lines to be added; otherwise
                    ' every input line goes to the error buffer.
                    orderno = o.CreateNew(contact)

                    If orderno > 0 Then

                        For Each line As String In chunks
                            ' Unlike in HandleFile, the delimiter text is not trimmed here. Only
                            ' lines with exactly two fields become order lines; other lines, blank
                            ' ones included, are skipped without logging.
                            chunk = line.Split(txtHtPathDelimiter.Text)
                            If chunk.Length = 2 Then
                                ' Each line has its own Try, so one bad product id or quantity is
                                ' logged and copied to the error buffer while the remaining lines
                                ' are still added.
                                Try
                                    ol = o.newline(chunk(0).Trim)
                                    ' Convert.ToDecimal parses with the current culture, so the
                                    ' decimal separator must match the machine settings; the
                                    ' ordered and the delivered quantity get the same value.
                                    ol.Orderqty = Convert.ToDecimal(chunk(1).Trim)
                                    ol.Qty = Convert.ToDecimal(chunk(1).Trim)
                                Catch x As Exception
                                    ExceptToLog(x, "MainForm", "CreateSimpleOffer", "Error on orderline: " & line)
                                    ' Lines are appended as split, so the LF left over from CRLF
                                    ' endings keeps them on separate lines in the error file.
                                    puffer &= line
                                End Try
                            End If
                        Next

                        o.Save(False)

                        ' An Orderid above zero is taken as proof that the save worked; only then
                        ' is the status updated and the backup named after the order id.
                        If o.Orderid > 0 Then
                            Name = o.Orderid.ToString
                            ' This direct update runs after Save, so it replaces whatever status
                            ' Save stored for the order.
                            _Mamut.ExecuteCommand("UPDATE G_ORDER SET STATUSID=1100 WHERE ORDERID=" & o.Orderid.ToString)

                            If cbHtPathBak.Checked Then
                                SetFileContent(BakPath & Name & "_" & DateTimeStampFile() & ".bak", orgpuffer)
                            End If

                            CreateSimpleOffer = True

                        End If
                    Else
                        ' When the order cannot be created, the whole input is copied to the error
                        ' buffer and the backup file gets the na_ prefix.
                        For Each line As String In chunks
                            puffer &= line
                        Next

                        If cbHtPathBak.Checked Then
                            SetFileContent(BakPath & "na_" & DateTimeStampFile() & ".bak", orgpuffer)
                        End If
                    End If

                End If
            End If

            ' Name stays empty unless the order was saved, so error files for unsaved orders start
            ' with an underscore.
            If Not puffer.Trim = "" Then
                Dim errfile As String
                errfile = FeilPath & Name & "_" & DateTimeStampFile() & ".err"
                SetFileContent(errfile, puffer)
            End If

        Catch Ex As Exception
            ExceptToLog(Ex, "MainFolder", "CreateSimpleOffer", "")
        End Try
    End Function

    ''' <summary>
    ''' Selects the tab in TabPages whose Name matches pagename, ignoring case; if no tab matches,
    ''' the current tab stays selected.
    ''' </summary>
    Public Sub ShowPage(ByVal pagename As String)
        Try
            For Each o As Object In TabPages.Controls
                ' ObjectType receives the full type name, and only children whose upper-cased
                ' result equals TABPAGE are considered.
                Dim t As String = ObjectType(o.GetType.ToString).ToUpper
                Select Case t
                    Case "TABPAGE"
                        Dim tp As TabPage = CType(o, TabPage)
                        If tp.Name.ToUpper = pagename.ToUpper Then
                            ' Opening the print page always starts with an empty free text field.
                            If pagename.ToUpper = "PGPRINT" Then
                                prtFritext.Text = ""
                            End If
                            TabPages.SelectedTab = tp
                            TabPages.Refresh()
                            Exit For
                        End If
                End Select
            Next
        Catch Ex As Exception
            ExceptToLog(Ex, "MainForm", "ShowPage", "")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same lookup as ShowPage but on TabMenu, and clears no field.
    ''' </summary>
    Public Sub ShowMenu(ByVal pagename As String)
        Try
            For Each o As Object In TabMenu.Controls
                Dim t As String = ObjectType(o.GetType.ToString).ToUpper
                Select Case t
                    Case "TABPAGE"
                        Dim tp As TabPage = CType(o, TabPage)
                        If tp.Name.ToUpper = pagename.ToUpper Then
                            TabMenu.SelectedTab = tp
                            TabMenu.Refresh()
                            Exit For
                        End If
                End Select
            Next
        Catch Ex As Exception
            ExceptToLog(Ex, "MainForm", "ShowPage", "")
        End Try
    End Sub

    ' Main menu

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button1.Click
        ' Exits only after the user confirms with Yes; Application.Exit closes all of the
        ' application's forms.
        If MessageBox.Show("Er du sikker på at du vil avslutte SyneVia?", "Avslutte?", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button30.Click
        ShowPage("pgConfig1")
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button7.Click
        ShowPage("pgAbout")
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button29.Click
        ShowMenu("tmPrint")
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button28.Click
        ShowMenu("tmOther")

    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button14.Click
        ShowMenu("tmSync")
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button13.Click
        ShowPage("pgConfig2")
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button17.Click
        ShowPage("pgConfig1")
    End Sub
    Private Sub txtMamutServer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtMamutServer.DoubleClick
        ' Fills the connection fields from the ini file only when that file exists; otherwise the
        ' fields are left unchanged.
        Dim inifile As String = GetMamutIniFileName()
        If File.Exists(inifile) Then
            Dim ini As New IniReader(inifile)
            txtMamutServer.Text = ini.ReadString("SQL", "Server", "").Trim
            txtMamutInstance.Text = ini.ReadString("SQL", "Instans", "").Trim
            ' Replace removes every case-sensitive occurrence of System, so the field shows the
            ' database name without that text.
            txtMamutSystemBase.Text = ini.ReadString("SQL", "SystemDatabase", "").Trim.Replace("System", "")
        End If
    End Sub
    ''' <summary>
    ''' Refreshing makes the message visible before the caller runs blocking work on the UI thread.
    ''' </summary>
    Private Sub ShowMessage(ByVal str As String)
        ShowPage("pgMessage")
        MessageLabel.Text = str
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Waits in 100 ms steps and repaints after each one. The loop runs duration plus one steps
    ''' because it ends only once i exceeds duration, so SleepEx(30) blocks for about 3.1 seconds.
    ''' Refresh repaints but does not process input, so clicks are not handled in the meantime.
    ''' </summary>
    Public Sub SleepEx(ByVal duration As Integer)
        Dim i As Integer = 0
        Do Until i > duration
            Threading.Thread.Sleep(100)
            Me.Refresh()
            i += 1
        Loop

    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button19.Click
        Try
            ShowMessage("Tester kobling")
            ' The connection object is created on first use and reused afterwards, so later tests
            ' reconnect the same instance with the current field values.
            If IsNothing(_Mamut) Then
                _Mamut = New Mamut
            End If
            _Mamut.Connect(txtMamutServer.Text, txtMamutInstance.Text, txtMamutSystemBase.Text, txtMamutClientBase.Text)
            If _Mamut.Connected Then
                ShowMessage("Kobling OK")
                ' The result stays on screen for about three seconds before the first
                ' configuration page returns.
                SleepEx(30)
                ShowPage("pgConfig1")
            Else
                ShowMessage("Kobling Feilet")
                SleepEx(30)
                ShowPage("pgConfig1")
            End If
        Catch Ex As Exception
            ExceptToLog(Ex, "MainForm", "KoblingsTest", "")
        End Try
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button20.Click
        Try
            ' The export runs only when a connection object exists; whether it is still connected
            ' is not checked here.
            If Not (IsNothing(_Mamut)) Then
                ShowMessage("Henter data")
                Dim storeLinkJoin As String = ""
                ' With multi-location on, sl2 joins every active store link of a product, which
                ' gives one row per store and location because those columns are in the GROUP BY.
                ' Otherwise only the link at the product's default store is joined.
                If cbMultiLocation.Checked Then
                    storeLinkJoin = "left outer join g_storelink sl2 on sl2.fk_product = gp.pk_prodid AND sl2.inactive=0 "
                Else
                    storeLinkJoin = "left outer join g_storelink sl2 on sl2.fk_product = gp.pk_prodid AND sl2.fk_location = gp.defstoreid "
                End If
                ExportProductGrid.DataSource = Nothing
                ' {WHERE} sits after the fixed inactive filter and before GROUP BY, and each
                ' filter below starts with AND, so they can be combined in any mix. Group and
                ' subgroup come from the parent product when FK_PARENT is positive.
                Dim sql As String = "SELECT gp.[pk_prodid] as DBIndex, CAST(gp.[quantity] AS BIGINT) as Antall, gp.[prodid] as ProduktNummer, gp.[desc] as ProduktBeskrivelse, gp.[note] as Notat, gp.[salenote] as SalgsNotat, gp.[technote] as TekniskNotat, gp.[prodnote] as ProduktNotat, gp.[weight] as Vekt, gp.[volume] as Volum, gc.[descr] as Enhet, (CASE WHEN gp.FK_PARENT > 0 THEN pgg.[description] ELSE gg.[description] END) as Gruppe, (CASE WHEN gp.FK_PARENT > 0 THEN psg.[description] ELSE sg.[description] END) as UnderGruppe, gp.[eancode] as EAN, sum(sl.[stock]) as PåLager, sum(sl.[fromvendor]) as FraLeverandør, sum(sl.[tocustomers]) as TilKunde, sl2.[storename] as StandardLager, sl2.[locname] as StandardLokasjon, CONVERT(DECIMAL(10,2),pr.[priceout]) as Pris, CONVERT(DECIMAL(10,2),pr.[pricein]) as InnPris, CONVERT(DECIMAL(10,2),pr.[pricecost]) as KostPris, CONVERT(DECIMAL(10,2),(pr.[priceout] * 1.25)) as PrisMVA, gc2.DESCR as ProduktType from g_prod gp left outer join g_clisys gc on gc.nr=gp.packunit and (gc.id=193 or (gc.id = 402 and gp.packunit = 0)) left outer join g_clisys gc2 on gc2.nr=gp.data121 AND gc2.id=121 left outer join g_prod pp on pp.pk_prodid=gp.fk_parent left outer join g_prodgroup gg on gg.pk_id=gp.data21 left outer join g_prodgroup sg on sg.pk_id=gp.data21B left outer join g_prodgroup pgg on pgg.pk_id=pp.data21 left outer join g_prodgroup psg on psg.pk_id=pp.data21B left outer join g_storelink sl on sl.fk_product = gp.pk_prodid " & storeLinkJoin & "left outer join g_price pr on pr.fk_product=gp.pk_prodid AND pr.price_to IS NULL where gp.inactive = 'False' {WHERE}group by gp.pk_prodid,gp.[prodid],gp.[desc],gp.[note], gp.[salenote],gp.[technote],gp.[prodnote],gp.[weight], gp.[volume],gp.[quantity],gp.[eancode], gp.[usestore], gc.[descr],gp.[data21],gp.[data21B],gg.[description], sg.[description],pgg.[description],psg.[description],gp.[timestamp], gp.[uselot], gp.[useserial], pr.[pricein],pr.[pricecost],pr.[profit], sl2.[storename],sl2.[locname], pr.[priceout],pr.[cost], pr.[recout],pr.[recprofit], gc2.DESCR,gp.FK_PARENT "
                Dim filters As String = ""
                Dim pattern As String = ""
                If Not (txtProdFrom.Text = "") Then
                    ' A distinct, non-empty To value gives an inclusive text range: From 100 and
                    ' To 200 also include 1000, because text is compared, not numbers. Otherwise
                    ' From is a LIKE pattern with * turned into %, so 10* matches every product
                    ' number starting with 10.
                    If Not (txtProdTo.Text = txtProdFrom.Text) And Not (txtProdTo.Text = "") Then
                        filters &= " AND (gp.[prodid] >= '" & txtProdFrom.Text.Replace("'", "''") & "' AND gp.[prodid] <= '" & txtProdTo.Text.Replace("'", "''") & "')"
                    Else
                        pattern = txtProdFrom.Text
                        pattern = pattern.Replace("*", "%")
                        ' Single quotes are doubled so they reach SQL as literal quotes inside the
                        ' string.
                        filters &= " AND gp.[prodid] LIKE '" & pattern.Replace("'", "''") & "'"
                    End If
                End If
                If Not (txtProdGroup.Text = "") Then
                    pattern = txtProdGroup.Text
                    pattern = pattern.Replace("*", "%")
                    filters &= " AND gg.[description] LIKE '" & pattern.Replace("'", "''") & "'"
                End If
                If Not (txtProdSubGroup.Text = "") Then
                    pattern = txtProdSubGroup.Text
                    pattern = pattern.Replace("*", "%")
                    filters &= " AND sg.[description] LIKE '" & pattern.Replace("'", "''") & "'"
                End If
                If Not (txtProdName.Text = "") Then
                    pattern = txtProdName.Text
                    pattern = pattern.Replace("*", "%")
                    ' Name, warehouse and location get a trailing %, so they match as prefixes,
                    ' while group and subgroup match the whole text unless wildcards are typed.
                    filters &= " AND gp.[desc] LIKE '" & pattern.Replace("'", "''") & "%'"
                End If
                If Not (txtProdWarehouse.Text = "") Then
                    pattern = txtProdWarehouse.Text
                    pattern = pattern.Replace("*", "%")
                    filters &= " AND sl2.[storename] LIKE '" & pattern.Replace("'", "''") & "%'"
                End If
                If Not (txtProdLocation.Text = "") Then
                    pattern = txtProdLocation.Text
                    pattern = pattern.Replace("*", "%")
                    filters &= " AND sl2.[locname] LIKE '" & pattern.Replace("'", "''") & "%'"
                End If

                sql = sql.Replace("{WHERE}", filters)

                Dim ds As DataSet = _Mamut.ExecSql(sql, "Product")


                ' The in-stock filter runs on the returned rows rather than in SQL. Rows with
                ' PåLager above zero are copied into a table cloned from the result's schema,
                ' which then replaces the original table; rows whose stock sum is null are not
                ' selected.
                If cbProdInStock.Checked Then
                    Dim dr As DataRow()

                    dr = ds.Tables(0).Select("[PåLager] > 0")

                    Dim di As DataTable
                    Dim drow As DataRow
                    di = ds.Tables(0).Clone

                    For Each drow In dr
                        Dim nRow As DataRow = di.NewRow
                        nRow.ItemArray = drow.ItemArray
                        di.Rows.Add(nRow)
                    Next

                    ds.Tables.Clear()
                    ds.Tables.Add(di)
                End If

                ExportProductGrid.DataSource = ds.Tables(0)
                txtProdRowCount.Text = ds.Tables(0).Rows.Count.ToString
                ' Column 0 is DBIndex, the product key, which is hidden from the user but kept in
                ' the data source.
                ExportProductGrid.Columns(0).Visible = False
                ShowPage("pgPrintProduct")
                ExportProductGrid.SelectAll()
            Else
                MessageBox.Show("Applikasjonen er ikke koblet mot Mamut", "Feil ved kobling", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch Ex As Exception
            ExceptToLog(Ex, "MainForm", "HentData", "")
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clearing the data source drops the previous result before the empty page is shown.
        ExportProductGrid.DataSource = Nothing
        ExportProductGrid.Refresh()
        ShowPage("pgPrintProduct")
    End Sub
End Class
