''' <summary>
''' Splits a colon-separated string into an upper-cased variable name, an upper-cased command and
''' trimmed parameters; "x:set:a:b" gives "X", "SET" and {"a","b"}.
''' </summary>
Public Class vbStringCommand

    ' Variable:coammand:param1:param2

    Private Variable As String = ""
    Private CommandType As String = ""
    Private Params() As String = Nothing


    Sub New(ByVal str As String)

        Dim i As String
        Dim index As Integer = 0

        For Each i In str.Split(":"c)
            i = i.Trim()

            Select Case index
                Case 0 ' nom de la variable
                    Me.Variable = i.ToUpper()

                Case 1 ' commande
                    Me.CommandType = i.ToUpper()

                Case Else
                    ' Grows Params by one slot per extra field; with two or fewer fields it stays
                    ' Nothing.
                    Array.Resize(Me.Params, index - 1)
                    Me.Params(index - 2) = i

            End Select
            index += 1

        Next

    End Sub

End Class
