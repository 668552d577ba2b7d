''' <summary>
''' The licence text is a serial made by trippleDES. Decrypted, it reads
''' CUSTOMERNUMBER;YYYYMMDD;FLAGS, where YYYYMMDD is the last valid day and FLAGS is eight 0/1
''' characters, in order: product print, order print, purchase print, product import, HT orders,
''' HT offers, HT stock moves, HT counts. Every feature is off unless the text reads and has not
''' expired.
''' </summary>
Public Class Licence

    Public Valid As Boolean = False
    Public Demo As Boolean = True
    Public ValidTo As Date = Date.MinValue
    Public CustomerNumber As String = ""

    Public EnabledProdPrint As Boolean = False
    Public EnabledOrdPrint As Boolean = False
    Public EnabledBestPrint As Boolean = False
    Public EnabledImport As Boolean = False
    Public EnabledHTFileOrder As Boolean = False
    Public EnabledHTFileOffer As Boolean = False
    Public EnabledHTFileStoreMove As Boolean = False
    Public EnabledHTFileCount As Boolean = False

    Public Sub New(ByVal licenceText As String)
        If licenceText <> "" Then SetLicence(licenceText)
    End Sub

    Public Sub SetLicence(ByVal licenceText As String)
        Valid = False
        ValidTo = Date.MinValue
        CustomerNumber = ""
        Dim flags As String = "00000000"
        Try
            If licenceText <> "" Then
                Dim fields() As String = trippleDES.Decrypt2(licenceText).TrimEnd(ChrW(0)).Split(";"c)
                Dim lastDay As Date
                If fields.Length = 3 AndAlso fields(2).Length = 8 AndAlso
                    Date.TryParseExact(fields(1), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, lastDay) Then
                    CustomerNumber = fields(0).Trim
                    ValidTo = lastDay
                    Valid = lastDay >= Today
                    If Valid Then flags = fields(2)
                Else
                    Log("!! Licence::SetLicence >> licence text does not read")
                End If
            End If
        Catch ex As Exception
            ExceptToLog(ex, "Licence", "SetLicence", "")
        End Try
        EnabledProdPrint = flags(0) = "1"c
        EnabledOrdPrint = flags(1) = "1"c
        EnabledBestPrint = flags(2) = "1"c
        EnabledImport = flags(3) = "1"c
        EnabledHTFileOrder = flags(4) = "1"c
        EnabledHTFileOffer = flags(5) = "1"c
        EnabledHTFileStoreMove = flags(6) = "1"c
        EnabledHTFileCount = flags(7) = "1"c
    End Sub

End Class
