Imports System.IO
Imports System.Net

Public Class LicenceTests

    ''' <summary>
    ''' The five controls a licence gates; the validation test switches them on first, so only the
    ''' validation can have switched them off again.
    ''' </summary>
    Private Function LicencedButtons(ByVal form As MainForm) As Button()
        Return {form.btnPrintProduct, form.btnPrintOrder, form.btnPrintBest, form.btnProdImpUpdate, form.fsStart}
    End Function

    <Fact>
    Public Sub PinFetchGetsTheRefusalOnlyAfterTheTermsAreAccepted()
        NewRoot()
        Dim server As New LicenceServer.Server(0)
        ' Routes every WebRequest through the local server on the port it reports, so the licence
        ' host in the URL never has to resolve and LastRequest holds the request as the proxy
        ' received it, absolute URL included.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & server.Port.ToString)
        Using form As New MainForm()
            form.txtPIN.Text = "4711"

            ' Closing the terms dialog without accepting must send nothing and leave the licence
            ' box empty.
            Dim timer As Timer = Answer(Sub(dialog) dialog.Close())
            Click(form.Button18)
            timer.Stop()
            Assert.Equal("", server.LastRequest)
            Assert.Equal("", form.txtLicence.Text)

            timer = Answer(Sub(dialog)
                               Dim accept As AcceptLicence = CType(dialog, AcceptLicence)
                               ' The accept button stays disabled until the checkbox is ticked.
                               Assert.False(accept.Button1.Enabled)
                               accept.cbAccept.Checked = True
                               accept.Button1.PerformClick()
                           End Sub)
            Click(form.Button18)
            timer.Stop()
            Assert.Contains("http://h3.licence.example/", server.LastRequest)
            Assert.Contains("name=""_pin"";" & vbCrLf & vbCrLf & "4711", server.LastRequest)
            ' Through the back-reference, the body must end with the closing delimiter of the same
            ' boundary the header declared.
            Assert.Matches("boundary=(\S+)[\s\S]*\r\n--\1--\r\n$", server.LastRequest)
            Assert.Equal(LicenceServer.Server.Refusal, form.txtLicence.Text)
            Assert.False(form._Licence.Valid)
        End Using
    End Sub

    <Fact>
    Public Sub ValidationLeavesLicencedButtonsDisabledWithoutAValidLicenceOfTheCompany()
        NewRoot()
        ' The two companies differ only in the stored version value; the log is read once after
        ' both runs, so each message only has to appear in one of them.
        CreateCompany("Firma1", "INSERT INTO g_system VALUES ('GBA Versjonsnummer', '12345');")
        CreateCompany("Firma0", "INSERT INTO g_system VALUES ('GBA Versjonsnummer', '0');")
        For Each company As String In {"Firma1", "Firma0"}
            SetCompany(company)
            Dim ini As New IniReader(Tools.RootPath & "SyneVia.ini")
            ini.Write("SYNEVIA", "LICENCE", "0123-4567-89AB-CDEF")
            Using form As New MainForm()
                form.LoadSettings()
                For Each button As Button In LicencedButtons(form)
                    ' Enabled first so the assertions prove that the validation click turned them
                    ' off.
                    button.Enabled = True
                Next
                Click(form.Button36)
                For Each button As Button In LicencedButtons(form)
                    Assert.False(button.Enabled, button.Name)
                Next
            End Using
        Next
        Dim log As String = File.ReadAllText(Tools.RootPath & "SyneVia.log")
        Assert.Contains("Lisens Kunde IKKE OK (12345/)", log)
        Assert.Contains("Lisens IKKE OK", log)
    End Sub

End Class
