''' <summary>
''' Modal licence dialog. GetAccepted resets the state, shows the form and returns Accepted; only a
''' click on the enabled Button1 sets it to True, so closing via fsStop or the window frame leaves
''' it False.
''' </summary>
Public Class AcceptLicence
    Public Accepted As Boolean = False
    Private Sub AcceptLicence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Accepted = False
        Button1.Enabled = False
    End Sub

    Public Function GetAccepted() As Boolean
        GetAccepted = False
        Try
            Accepted = False
            Button1.Enabled = False
            ' Blocks until the form closes; if showing throws, the error is logged and False is
            ' returned.
            Me.ShowDialog()
        Catch ex As Exception
            Tools.ExceptToLog(ex, "AcceptLicence", "GetAccepted", "")
        End Try
        GetAccepted = Accepted
    End Function

    Private Sub cbHtPathBak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAccept.CheckedChanged
        ' Button1 stays usable only while the accept box is ticked.
        If cbAccept.Checked Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub fsStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsStop.Click
        Accepted = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Accepted = True
        Me.Close()
    End Sub
End Class
