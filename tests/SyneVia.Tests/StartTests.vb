Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub StartShowsTheAboutPageWithLicencedButtonsDisabled()
        NewRoot()
        ' The default instance from My.Forms is used as the program's start uses it; Finally
        ' closes it and clears the default, so later tests get a new form.
        Dim form As MainForm = SyneVia.My.MyProject.Forms.MainForm
        Try
            form.Show()
            ' Lets the messages queued by Show run, so the load handling has finished before the
            ' checks.
            Application.DoEvents()
            Assert.Same(form.pgAbout, form.TabPages.SelectedTab)
            ' Starting creates the error folder, logs the customer licence check and, with no
            ' licence, leaves the five gated controls disabled.
            Assert.True(Directory.Exists(Tools.FeilPath))
            Assert.Contains("Lisens Kunde", File.ReadAllText(Tools.RootPath & "SyneVia.log"))
            For Each button As Button In {form.btnPrintProduct, form.btnPrintOrder, form.btnPrintBest, form.btnProdImpUpdate, form.fsStart}
                Assert.False(button.Enabled, button.Name)
            Next
        Finally
            form.Close()
            SyneVia.My.MyProject.Forms.MainForm = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub MenuButtonsSelectTheirPagesAndMenus()
        NewRoot()
        Using form As New MainForm()
            Click(form.Button30)
            Assert.Same(form.pgConfig1, form.TabPages.SelectedTab)
            Click(form.Button8)
            Assert.Same(form.pgConfig2, form.TabPages.SelectedTab)
            Click(form.Button28)
            Assert.Same(form.tmOther, form.TabMenu.SelectedTab)
            Click(form.Button15)
            Assert.Same(form.pgHtFile, form.TabPages.SelectedTab)
            Dim messages As New List(Of String)
            ' The exit question is answered No, so the form must stay undisposed.
            Dim timer As Timer = ReadMessages(messages, "No")
            Click(form.Button1)
            timer.Stop()
            Assert.Contains("avslutte SyneVia", messages.Single())
            Assert.False(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsLoadBack()
        NewRoot()
        Using form As New MainForm()
            form.txtMamutServer.Text = "sql01"
            form.txtMamutClientBase.Text = "Firma2"
            form.cbUpdateOnly.Checked = True
            form.txtHtPathDelimiter.Text = "|"
            form.txtProdMax.Text = "20"
            ' Button16 saves to the ini file; the second form reads it back, and cbHtLok, never
            ' set, loads unchecked.
            Click(form.Button16)
        End Using
        Using form As New MainForm()
            form.LoadSettings()
            Assert.Equal("sql01", form.txtMamutServer.Text)
            Assert.Equal("Firma2", form.txtMamutClientBase.Text)
            Assert.True(form.cbUpdateOnly.Checked)
            Assert.False(form.cbHtLok.Checked)
            Assert.Equal("|", form.txtHtPathDelimiter.Text)
            Assert.Equal("20", form.txtProdMax.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnServerReadsTheAccountingSystemsIniFile()
        NewRoot()
        Dim iniFile As String = Tools.GetMamutIniFileName()
        Directory.CreateDirectory(Path.GetDirectoryName(iniFile))
        ' Only the [SQL] section counts: Server in [Other] is ignored, the padded value is trimmed
        ' to sql02, and SystemDatabase appears without its trailing System.
        File.WriteAllText(iniFile, "[Other]" & vbCrLf & "Server=wrong" & vbCrLf & "[SQL]" & vbCrLf & "Server = sql02 " & vbCrLf & "Instans=MAMUT" & vbCrLf & "SystemDatabase=MamutSystem" & vbCrLf)
        Try
            Using form As New MainForm()
                DoubleClick(form.txtMamutServer)
                Assert.Equal("sql02", form.txtMamutServer.Text)
                Assert.Equal("MAMUT", form.txtMamutInstance.Text)
                Assert.Equal("Mamut", form.txtMamutSystemBase.Text)
            End Using
        Finally
            ' Removed in Finally so no later test reads this server setting.
            File.Delete(iniFile)
        End Try
    End Sub

    <Fact>
    Public Sub LicenceTextThatDoesNotReadEnablesNothing()
        NewRoot()
        Using form As New MainForm()
            For Each text As String In {"0123-4567-89AB-CDEF", "not a licence", "ABC"}
                ' Setting the text is enough to replace _Licence; each unreadable text gives an
                ' invalid licence, Date.MinValue as valid-to date and no permission.
                form.txtLicence.Text = text
                Dim licence As Licence = form._Licence
                Assert.False(licence.Valid)
                Assert.Equal(Date.MinValue.ToString, form.txtValidTo.Text)
                Assert.False(licence.EnabledProdPrint Or licence.EnabledOrdPrint Or licence.EnabledBestPrint Or licence.EnabledImport Or
                             licence.EnabledHTFileOrder Or licence.EnabledHTFileOffer Or licence.EnabledHTFileStoreMove Or licence.EnabledHTFileCount)
            Next
        End Using
    End Sub

End Class
