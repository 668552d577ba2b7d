' Stand-in for the accounting system's order object: an order in g_order with its lines in
' g_orderl. A new order gets the next order number and status 5200 when it is saved.
Public Class Order

    Private ReadOnly Api As gba
    Private LinkId As Integer = 0
    Private Contid As Integer = 0
    Private Contname As String = ""
    Private ReadOnly Lines As New List(Of OrderLine)

    Public Property Orderid As Integer = 0
    Public Property Emp As Integer = 0
    Public Property Data14 As Integer = 0

    Friend Sub New(ByVal owner As gba)
        Api = owner
    End Sub

    Public Sub NewInit(ByVal instance As Object)
    End Sub

    ''' <summary>
    ''' 1 when the contact exists, 0 otherwise.
    ''' </summary>
    Public Function CreateNew(ByVal contactId As Integer) As Integer
        Dim name As Object = Api.Scalar("SELECT name FROM g_contac WHERE contid = @p0", contactId)
        If name Is Nothing Then Return 0
        LinkId = 0
        Orderid = 0
        Contid = contactId
        Contname = name.ToString
        Lines.Clear()
        Return 1
    End Function

    ''' <summary>
    ''' Loads the order with that order number: 1 when found, 0 when not.
    ''' </summary>
    Public Function [Get](ByVal number As Object, ByVal flag As Integer) As Integer
        Using cmd = Api.Command("SELECT linkid, orderid, contid, contname, emp, data14 FROM g_order WHERE orderid = @p0", number)
            Using reader = cmd.ExecuteReader()
                If Not reader.Read() Then Return 0
                LinkId = CInt(reader.GetInt64(0))
                Orderid = CInt(reader.GetInt64(1))
                Contid = CInt(reader.GetInt64(2))
                Contname = reader.GetValue(3).ToString
                Emp = CInt(If(reader.IsDBNull(4), 0, reader.GetInt64(4)))
                Data14 = CInt(If(reader.IsDBNull(5), 0, reader.GetInt64(5)))
            End Using
        End Using
        Lines.Clear()
        Return 1
    End Function

    Public Function newline(ByVal productNumber As String) As OrderLine
        Dim line As New OrderLine(productNumber)
        Lines.Add(line)
        Return line
    End Function

    ''' <summary>
    ''' Writes the order and the lines added since it was made or fetched.
    ''' </summary>
    Public Function Save(ByVal flag As Boolean) As Integer
        If LinkId = 0 Then
            Orderid = CInt(Api.Scalar("SELECT COALESCE(MAX(orderid), 0) + 1 FROM g_order"))
            Api.Scalar("INSERT INTO g_order (orderid, contid, contname, statusid, emp, data14) VALUES (@p0, @p1, @p2, 5200, @p3, @p4)", Orderid, Contid, Contname, Emp, Data14)
            LinkId = CInt(Api.Scalar("SELECT last_insert_rowid()"))
        Else
            Api.Scalar("UPDATE g_order SET emp = @p0, data14 = @p1 WHERE linkid = @p2", Emp, Data14, LinkId)
        End If
        For Each line As OrderLine In Lines
            Api.Scalar("INSERT INTO g_orderl (linkid, linenumber, fk_product, orderqty, qtydeliv, storelinkid, prodprice, curr_price, curr_sum, sum_b) " &
                       "SELECT @p0, (SELECT COALESCE(MAX(linenumber), 0) + 1 FROM g_orderl WHERE linkid = @p0), p.pk_prodid, @p1, @p2, " &
                       "(SELECT pk_linkid FROM g_storelink WHERE fk_product = p.pk_prodid ORDER BY pk_linkid LIMIT 1), pr.priceout, pr.priceout, pr.priceout * @p2, pr.priceout * @p2 " &
                       "FROM g_prod p LEFT OUTER JOIN g_price pr ON pr.fk_product = p.pk_prodid AND pr.price_to IS NULL WHERE p.prodid = @p3",
                       LinkId, line.Orderqty, line.Qty, line.ProductNumber)
        Next
        Lines.Clear()
        Return 1
    End Function

End Class

Public Class OrderLine

    Friend ReadOnly ProductNumber As String
    Public Property Orderqty As Decimal = 0
    Public Property Qty As Decimal = 0

    Friend Sub New(ByVal number As String)
        ProductNumber = number
    End Sub

End Class
