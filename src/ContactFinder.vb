''' <summary>
''' Modal dialog that returns a contact id for a customer, either by picking a contact found by name
''' through the supplied Mamut object or by creating a new one. The pick and create buttons set
''' contactId and close the form. Only those two handlers change contactId, so closing the window
''' any other way returns the value it already held, which is 0 on a new form.
''' </summary>
Public Class ContactFinder

    Public contactId As Integer = 0
    Public _Mamut As Mamut = Nothing
    Private Sub ContactFinder_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            comboBox1.DataSource = Nothing
            comboBox1.Items.Clear()
        Catch ex As Exception
            ExceptToLog(ex, "ContactFinder", "ContactFinder Load", "")
        End Try
    End Sub
    Public Function GetContact(ByRef mam As Mamut, ByVal customernumber As String) As Integer
        Try
            Me.label3.Text = customernumber
            Me._Mamut = mam
            ' Blocks until the form closes, so the id returned below reflects whichever button
            ' handler ran before closing.
            Me.ShowDialog()
        Catch ex As Exception
            ExceptToLog(ex, "ContactFinder", "GetContact", "")
        End Try

        Return contactId
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The combo box text is the search term, and the returned rows must have name and
            ' contid columns for the bindings below.
            Dim retds As DataSet = _Mamut.FindContactsByName(comboBox1.Text)

            comboBox1.DataSource = Nothing
            comboBox1.Items.Clear()

            If retds.Tables(0).Rows.Count() > 0 Then

                comboBox1.DataSource = retds.Tables(0)


                comboBox1.DisplayMember = "name"
                comboBox1.ValueMember = "contid"
            End If
        Catch ex As Exception
            ExceptToLog(ex, "ContactFinder", "Button1_Click", "")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If Me.txtCustName.Text <> "" Then

                contactId = _Mamut.CreateContact(Me.txtCustName.Text, Me.txtCustStreet.Text, Me.txtCustZip.Text, Me.txtCustCity.Text, Me.txtCont1.Text, Me.txtCont2.Text)
                ' CreateContact signals failure with an id of 0 or less, which keeps the form open
                ' for another try.
                If contactId > 0 Then
                    Me.Close()
                Else
                    MessageBox.Show("Kunne ikke opprette kontakten")
                End If
            Else
                MessageBox.Show("Kunde vil ikke bli opprettet uten navn")
            End If
        Catch ex As Exception
            ExceptToLog(ex, "ContactFinder", "Button1_Click", "")
        End Try
    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        ' Only a positive id is accepted; otherwise the dialog stays open.
        If Me.comboBox1.SelectedValue > 0 Then
            contactId = CInt(comboBox1.SelectedValue)
            Me.Close()
        End If
    End Sub

    Private Sub ContactFinder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.BringToFront()
    End Sub
End Class
