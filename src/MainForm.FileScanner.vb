' Watches the folder named in txtHtPathOffer on a worker thread and pushes each new file through
' HandleFile. Before handling, each file is renamed to a timestamped ".inprogress" name, and
' afterwards to ".handled" or ".failed" depending on the result. StartFileScanner and
' StopFileScanner share the FileScanStarted flag and the FileScanner thread, and toggle fsStart
' and fsStop so that only one scan runs at a time. HandleProject and HandleOrder parse a delimited
' text buffer whose first line is a header, then create or load an order through _Mamut and add
' one order line per product row. Both report success when the saved order has a positive Orderid,
' and write the rejected rows to an error file.
Imports System.Threading
Imports System.IO
Imports ADODB

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flag check stops a second call from creating another thread while one is running, and
    ''' the buttons are switched to match.
    ''' </summary>
    Public Sub StartFileScanner()
        If FileScanStarted = False Then
            FileScanStarted = True
            fsStart.Enabled = False
            fsStop.Enabled = True
            FileScanner = New Thread(AddressOf ScanForFile)
            FileScanner.Start()
        End If
    End Sub
    ''' <summary>
    ''' Clears the flag before aborting, so a repeated stop does nothing. Setting FileScanner to
    ''' Nothing lets the next StartFileScanner create a fresh thread.
    ''' </summary>
    Public Sub StopFileScanner()
        If FileScanStarted = True Then
            FileScanStarted = False
            FileScanner.Abort()
            FileScanner = Nothing
            fsStart.Enabled = True
            fsStop.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loops until the thread is aborted by StopFileScanner. An exception anywhere in a pass is
    ''' logged and the next pass starts, so a file whose pass threw and kept its name is picked up
    ''' again.
    ''' </summary>
    Public Sub ScanForFile()
        While (True)
            Try
                If Directory.Exists(txtHtPathOffer.Text.Trim) Then
                    Dim buffer As String = ""
                    Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(txtHtPathOffer.Text.Trim)
                    ' The file list is read once per pass, so files that arrive during a pass are
                    ' seen on the next one.
                    Dim bakFileInfo() As IO.FileInfo = di.GetFiles("*.*")
                    Dim CurrentFileInfo As FileInfo
                    Dim ext As String
                    Dim i As Integer = 0
                    Dim Starts As Long
                    Dim Stopps As Long
                    Dim Modified As Boolean
                    For Each CurrentFileInfo In bakFileInfo
                        ' The extension is compared without its dot and in upper case, so names
                        ' ending in handled, inprogress or failed in any case are skipped, and a
                        ' file is never taken twice.
                        ext = CurrentFileInfo.Extension.Replace(".", "").ToUpper
                        Select Case ext
                            Case "HANDLED"

                            Case "INPROGRESS"

                            Case "FAILED"

                            Case Else
                                ' i counts unmarked files in this pass and goes into the new
                                ' names, so two files renamed in the same pass get different names
                                ' even when the date part is equal.
                                i += 1
                                Modified = True
                                ' Waits until the file stops growing, trying up to 11 times. Each
                                ' try compares the length one second apart, and the first equal
                                ' pair is followed by a further 3 second wait. A file that grows
                                ' for 3 seconds settles on about the fourth try, while one that
                                ' keeps changing for all 11 tries stays Modified and is left for a
                                ' later pass.
                                For j As Integer = 0 To 10
                                    ' Refresh is needed because FileInfo keeps the Length it read
                                    ' earlier.
                                    CurrentFileInfo.Refresh()
                                    Starts = CurrentFileInfo.Length
                                    Thread.Sleep(1000)
                                    CurrentFileInfo.Refresh()
                                    Stopps = CurrentFileInfo.Length
                                    If Stopps = Starts Then
                                        Modified = False
                                        Thread.Sleep(3000)
                                        Exit For
                                    End If
                                Next
                                If Modified = False Then
                                    Dim FileNameInprogress As String = CurrentFileInfo.FullName & Tools.DateString & i.ToString & ".inprogress"
                                    Dim FileNameHandled As String = CurrentFileInfo.FullName & "." & Tools.DateString & i.ToString & ".handled"
                                    Dim FileNameFailed As String = CurrentFileInfo.FullName & "." & Tools.DateString & i.ToString & ".failed"
                                    ' Renaming first marks the file, so later passes skip it while
                                    ' HandleFile runs. Either final name then records the outcome.
                                    IO.File.Move(CurrentFileInfo.FullName, FileNameInprogress)
                                    If HandleFile(FileNameInprogress) = True Then
                                        IO.File.Move(FileNameInprogress, FileNameHandled)
                                    Else
                                        IO.File.Move(FileNameInprogress, FileNameFailed)
                                    End If
                                End If
                        End Select
                    Next
                End If
            Catch ex As Exception
                Tools.ExceptToLog(ex, "MainForm", "ScanForFile", "")
            End Try
            ' A short pause between passes stops the loop from spinning when the folder is empty
            ' or missing.
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Header fields are read by position: field 1 is the seller and field 3 is the project name.
    ''' ProsjektNummer goes into the lookup at zero and is checked afterwards, so it only reaches
    ''' the order when the lookup has set it.
    ''' </summary>
    Public Function HandleProject(ByVal buffer As String) As Boolean
        Dim result As Boolean = False
        Try
            ' Lines are split on CR only. The LF of a CRLF stays at the start of the next line and
            ' is removed by Trim on each field. A trailing empty line has a single field and is
            ' skipped by the field-count check.
            Dim Lines() As String = buffer.Split(ControlChars.Cr)
            Dim Angivelse() As String
            Dim sError As String = ""
            Dim SellerNumber As String
            Dim ProjectName As String

            Dim ProsjektNummer As Integer
            If Lines.Length > 0 Then
                Angivelse = Lines(0).Split(CChar(txtHtPathDelimiter.Text))
                Dim FirmaID As Integer = 0
                ProjectName = Angivelse(3).Trim
                ProsjektNummer = 0
                Tools.Log("Prossesserer prosjekt: " & ProjectName)
                FirmaID = _Mamut.FindContactIdByProject(ProjectName, ProsjektNummer)
                ' FinnesFraFor stays zero here, so the seller is set whenever VerifySellerId
                ' returns a positive id.
                Dim FinnesFraFor As Integer = 0
                Dim APIError As Integer
                Tools.Log("Ordre kunde: " & FirmaID.ToString)
                SellerNumber = Angivelse(1).Trim
                Dim VerifiedSellerNumber As Integer
                If FirmaID > 0 Then
                    Tools.Log("Ordre kunde finnes: " & FirmaID.ToString)
                    Dim ProjectOrder = _Mamut.Instance.createorderobject(False)
                    ProjectOrder.NewInit(_Mamut.Instance)
                    ' A positive return from CreateNew is taken as success. Any other value sends
                    ' every input line to the error text.
                    APIError = ProjectOrder.CreateNew(FirmaID)
                    If APIError > 0 Then
                        VerifiedSellerNumber = _Mamut.VerifySellerId(SellerNumber)
                        If VerifiedSellerNumber > 0 And FinnesFraFor <= 0 Then ProjectOrder.Emp = VerifiedSellerNumber
                        If ProsjektNummer > 0 Then
                            Try
                                ' The assignment is wrapped so that a failed conversion is only
                                ' logged and the order is still built.
                                ProjectOrder.Data14 = ProsjektNummer
                            Catch ex As Exception
                                Tools.Log("Klarte ikke å konvertere riktig prosjektnummeret")
                            End Try
                        End If
                        ' The header line also passes through this loop. Every line with at least
                        ' four fields is read as a row, with field 4 as the product number and
                        ' field 5 as the quantity.
                        For Each Line In Lines
                            Dim Angivelser() As String = Line.Split(CChar(txtHtPathDelimiter.Text))
                            If Angivelser.Length >= 4 Then
                                Try
                                    Dim isSerieProdukt As Integer = 0
                                    ' Rows whose product lookup reports a serial-number product
                                    ' are rejected and skip the rest of the row handling.
                                    Dim ProduktNumber As String = _Mamut.FindProductByNumber(Angivelser(4).Trim, isSerieProdukt)
                                    If isSerieProdukt > 0 Then
                                        sError &= Line & " - Produktet krever serienummer" & vbCrLf
                                        Continue For
                                    End If
                                    If ProduktNumber <> "" Then
                                        Dim Antall As String = Angivelser(5).Trim
                                        Dim NewLine = ProjectOrder.newline(ProduktNumber)
                                        ' A quantity that Convert.ToDecimal cannot parse throws.
                                        ' The catch below records the row as failed, and the other
                                        ' rows carry on.
                                        NewLine.Orderqty = Convert.ToDecimal(Antall)
                                        NewLine.Qty = Convert.ToDecimal(Antall)

                                        Tools.Log("> OK Produkt (" & ProduktNumber & "): " & Line)
                                    Else
                                        sError &= Line & " - Ugyldig produkt" & vbCrLf
                                        Tools.Log("!! Ugyldig Produkt (" & ProduktNumber & "): " & Line)
                                    End If
                                Catch ex As Exception
                                    Tools.ExceptToLog(ex, "MainForm", "HandleProject", "Error on orderline: " & Line)
                                    sError &= Line & " - Produkt feilet" & vbCrLf
                                End Try
                            End If
                        Next
                        ' The order is saved even when some rows were rejected. Success depends
                        ' only on the saved order getting a positive Orderid.
                        ProjectOrder.Save(False)
                        If ProjectOrder.Orderid > 0 Then
                            result = True
                        End If
                    Else
                        For Each Line In Lines
                            sError &= Line & " - Klarte ikke å opprette ordre" & vbCrLf
                        Next
                    End If
                End If
            End If
            ' All rejected rows go into one timestamped file under Tools.FeilPath, which is
            ' written even when the order saved. When no contact is found, nothing is written and
            ' the method returns False.
            If sError.Length > 0 Then
                Tools.SetFileContent(Tools.FeilPath & "ordre_" & Tools.DateTimeStampFile & ".err", sError)
            End If
        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "HandleProject", "")
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Follows the same row handling as HandleProject, but takes the contact from header field 2
    ''' and the order number from header field 3. An existing order is loaded and extended, and
    ''' otherwise a new order is created for the contact.
    ''' </summary>
    Public Function HandleOrder(ByVal buffer As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim Lines() As String = buffer.Split(ControlChars.Cr)
            Dim ContactNumber As String
            Dim sError As String = ""
            Dim EmpID As Integer
            Dim SellerNumber As String
            If Lines.Length > 0 Then
                Dim Header() As String = Lines(0).Split(CChar(txtHtPathDelimiter.Text))
                ContactNumber = Header(2).Trim
                ' OrderNumber holds the lookup result as text and is compared with zero below
                ' through implicit numeric conversion.
                Dim OrderNumber As String = CStr(_Mamut.FindOrderIdByNumber(Header(3).Trim))
                Dim HeaderOrdernummer As String = Tools.MamutTrim(Header(3).Trim)
                SellerNumber = Header(1).Trim
                Dim FirmaID As Integer = 0
                ' A contact is resolved only for new orders. Lookup by number comes first, then
                ' ContactFinder.GetContact is tried, even when ContactNumber is empty.
                If OrderNumber <= 0 Then
                    If ContactNumber <> "" Then
                        FirmaID = _Mamut.FindContactIdByNumber(ContactNumber)
                    End If
                    If FirmaID <= 0 Then
                        FirmaID = ContactFinder.GetContact(_Mamut, ContactNumber)
                    End If
                End If
                If FirmaID > 0 Or OrderNumber > 0 Then
                    Dim Order = _Mamut.Instance.createorderobject(False)
                    Order.NewInit(_Mamut.Instance)
                    Dim APIError As Integer = 0
                    If OrderNumber > 0 Then
                        ' An existing order is loaded by the header number after Tools.MamutTrim.
                        APIError = Order.Get(HeaderOrdernummer, 0)
                    Else
                        APIError = Order.CreateNew(FirmaID)
                    End If
                    If APIError > 0 Then
                        EmpID = _Mamut.VerifySellerId(SellerNumber)
                        ' The seller is set only on new orders, so a loaded order keeps its own
                        ' seller.
                        If EmpID > 0 And OrderNumber <= 0 Then Order.Emp = EmpID
                        For Each Line In Lines
                            Dim Angivelser() As String = Line.Split(CChar(txtHtPathDelimiter.Text))
                            If Angivelser.Length >= 4 Then
                                Try
                                    Dim isSerieProdukt As Integer = 0
                                    Dim ProduktNumber As String = _Mamut.FindProductByNumber(Angivelser(4).Trim, isSerieProdukt)
                                    If isSerieProdukt > 0 Then
                                        sError &= Line & " - Produktet krever serienummer" & vbCrLf
                                        Continue For
                                    End If
                                    If ProduktNumber <> "" Then
                                        Dim Antall As String = Angivelser(5).Trim
                                        Dim NewLine = Order.newline(ProduktNumber)
                                        NewLine.Orderqty = Convert.ToDecimal(Antall)
                                        NewLine.Qty = Convert.ToDecimal(Antall)
                                    Else
                                        sError &= Line & " - Ugyldig produkt" & vbCrLf
                                    End If
                                Catch ex As Exception
                                    Tools.ExceptToLog(ex, "MainForm", "HandleOrder", "Error on orderline: " & Line)
                                    sError &= Line & " - Produkt feilet" & vbCrLf
                                End Try
                            End If
                        Next
                        ' Lines added to a loaded order are saved with it, and a positive Orderid
                        ' counts as success.
                        Order.Save(False)
                        If Order.Orderid > 0 Then
                            result = True
                        End If
                    Else
                        For Each Line In Lines
                            sError &= Line & " - Klarte ikke å opprette ordre" & vbCrLf
                        Next
                    End If
                End If
            End If
            ' Uses the same file name pattern and folder as HandleProject, so the error files from
            ' both methods sit together.
            If sError.Length > 0 Then
                Tools.SetFileContent(Tools.FeilPath & "ordre_" & Tools.DateTimeStampFile & ".err", sError)
            End If
        Catch ex As Exception
            Tools.ExceptToLog(ex, "MainForm", "HandleOrder", "")
        End Try
        Return result
    End Function


End Class
