''' <summary>
''' Checks the connect button both ways: with a server name and the existing client base Firma1 the
''' form is connected and shows Kobling OK; after switching to a client base with no company, the
''' same button shows Kobling Feilet and the form is no longer connected.
''' </summary>
Public Class ConnectionTests

    <Fact>
    Public Sub TestKoblingSaysOkForAnExistingCompanyAndFailedForAMissingOne()
        NewRoot()
        CreateCompany("Firma1", "")
        Dim form As New MainForm()
        form.txtMamutServer.Text = "localhost"
        form.txtMamutClientBase.Text = "Firma1"
        Click(form.Button19)
        Assert.True(form._Mamut.Connected)
        Assert.Equal("Kobling OK", form.MessageLabel.Text)
        form.txtMamutClientBase.Text = "Finnes ikke"
        Click(form.Button19)
        Assert.False(form._Mamut.Connected)
        Assert.Equal("Kobling Feilet", form.MessageLabel.Text)
    End Sub

End Class
