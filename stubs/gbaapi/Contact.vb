' Stand-in for the accounting system's contact object: a new contact saved into g_contac.
Public Class Contact

    Private ReadOnly Api As gba
    Public Property Contid As Integer = 0
    Public Property Contname As String = ""
    Public Property Cont As Boolean = True
    Public Property Street As String = ""
    Public Property Zipcode As String = ""
    Public Property City As String = ""
    Public Property Cpersfirstname As String = ""
    Public Property Cperslastname As String = ""

    Friend Sub New(ByVal owner As gba)
        Api = owner
    End Sub

    Public Function CreateNew(ByVal template As Integer) As Integer
        Contid = 0
        Return 1
    End Function

    ''' <summary>
    ''' Inserts the contact; its customer number is its new id.
    ''' </summary>
    Public Function Save() As Integer
        Api.Scalar("INSERT INTO g_contac (name, cont, street, zipcode, city, cpersfirstname, cperslastname) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                   Contname, If(Cont, 1, 0), Street, Zipcode, City, Cpersfirstname, Cperslastname)
        Contid = CInt(Api.Scalar("SELECT last_insert_rowid()"))
        Api.Scalar("UPDATE g_contac SET custid = @p0 WHERE contid = @p1", Contid.ToString, Contid)
        Return 1
    End Function

End Class
