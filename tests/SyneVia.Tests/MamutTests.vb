''' <summary>
''' Checks the lookups and the contact dialog against a fresh company database built from the shared
''' fixture SQL. Each test makes a new program folder, creates and selects the company, then opens a
''' new accounting connection, so no state passes between tests. Lookups are judged by what they
''' return for fixture rows and for numbers that match nothing, which give an empty string or 0. The
''' dialog test starts an answering timer before each GetContact call and stops it afterwards, so
''' the timer acts as the user while the call runs.
''' </summary>
Public Class MamutTests

    <Fact>
    Public Sub LookupsFindProductsContactsOrdersAndSellers()
        NewRoot()
        CreateCompany("Firma1", Company)
        SetCompany("Firma1")
        Dim mamut As New Mamut()
        Assert.True(mamut.Connected)
        Dim serial As Integer = -1
        ' A product is found by its number, its trimmed EAN code or its community number; serial
        ' receives the useserial flag, 0 for A100 and 1 for B300.
        Assert.Equal("A100", mamut.FindProductByNumber("A100", serial))
        Assert.Equal(0, serial)
        Assert.Equal("A100", mamut.FindProductByNumber(" 7040001 ", serial))
        Assert.Equal("A100", mamut.FindProductByNumber("K-1", serial))
        Assert.Equal("B300", mamut.FindProductByNumber("B300", serial))
        Assert.Equal(1, serial)
        Assert.Equal("", mamut.FindProductByNumber("X1", serial))
        ' The primary key of B300, found through its EAN code.
        Assert.Equal(3, mamut.FindPKProductByNumber("7040003"))
        Assert.Equal(1, mamut.FindContactIdByNumber("1001"))
        ' Contact 3 holds number 1003 but has cont = 0 in the fixture, and the lookup returns 0
        ' for it.
        Assert.Equal(0, mamut.FindContactIdByNumber("1003"))
        Dim project As Integer = 0
        ' P77 reaches project 1 (P77 Tak) and through g_projlnk its contact 2; project receives
        ' the project id.
        Assert.Equal(2, mamut.FindContactIdByProject("P77", project))
        Assert.Equal(1, project)
        Assert.Equal(1, mamut.FindOrderIdByNumber("100"))
        Assert.Equal(0, mamut.FindOrderIdByNumber("999"))
        ' The seller's id, name and initials all lead to 5; an unknown name gives 0.
        Assert.Equal(5, mamut.VerifySellerId("5"))
        Assert.Equal(5, mamut.VerifySellerId("Kari"))
        Assert.Equal(5, mamut.VerifySellerId("KN"))
        Assert.Equal(0, mamut.VerifySellerId("Ola"))
        ' Fixture storelink row 4 places product 1 at location H2 (id 2) of warehouse 1 with stock
        ' 5.
        Assert.Equal(2, mamut.GetProductWarehouseID("Filial", 1))
        Assert.Equal(2, mamut.GetProductWarehouseLocationID("H2", 1, 1))
        Assert.Equal(5D, mamut.GetProductWarehouseLocationStock(2, 1, 1))
    End Sub

    <Fact>
    Public Sub ContactFinderSearchesPicksAndCreates()
        NewRoot()
        CreateCompany("Firma1", Company)
        SetCompany("Firma1")
        Dim mamut As New Mamut()
        Dim found As String = ""
        Dim timer As Timer = Answer(Sub(dialog)
                                        Dim finder As ContactFinder = CType(dialog, ContactFinder)
                                        ' The label shows the number passed to GetContact.
                                        Assert.Equal("9999", Named(Of Label)(finder, "label3").Text)
                                        Named(Of ComboBox)(finder, "comboBox1").Text = "bygg"
                                        finder.Button1.PerformClick()
                                        ' The search bygg lists Bygg AS and Byggmester Olsen but
                                        ' not Bygg Lager, whose cont is 0; index 1 then picks
                                        ' Olsen, contact 2.
                                        found = String.Join(",", CType(Named(Of ComboBox)(finder, "comboBox1").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString))
                                        Named(Of ComboBox)(finder, "comboBox1").SelectedIndex = 1
                                        finder.Button35.PerformClick()
                                    End Sub)
        Assert.Equal(2, New ContactFinder().GetContact(mamut, "9999"))
        timer.Stop()
        Assert.Equal("Bygg AS,Byggmester Olsen", found)

        Dim refused As Boolean = False
        timer = Answer(Sub(dialog)
                           If TypeOf dialog Is ContactFinder Then
                               Dim finder As ContactFinder = CType(dialog, ContactFinder)
                               ' Saving with empty fields first raises a message box, answered OK,
                               ' before the filled form creates the contact.
                               finder.Button2.PerformClick()
                               Named(Of TextBox)(finder, "txtCustName").Text = "Tak og Vegg AS"
                               Named(Of TextBox)(finder, "txtCustCity").Text = "Bergen"
                               finder.Button2.PerformClick()
                           Else
                               refused = True
                               PressButton(dialog, "OK")
                           End If
                       End Sub)
        Dim created As Integer = New ContactFinder().GetContact(mamut, "")
        timer.Stop()
        Assert.True(refused)
        Assert.Equal(created, mamut.FindContactIdByName("tak og vegg as"))
        Assert.Equal(created, mamut.FindContactIdByNumber(created.ToString))
        Assert.Equal("Bergen", mamut.ExecSql("SELECT city FROM g_contac WHERE contid = " & created.ToString, "C").Tables(0).Rows(0)(0))
    End Sub

End Class
