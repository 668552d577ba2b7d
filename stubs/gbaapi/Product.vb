' Stand-in for the accounting system's product object: a product in g_prod, its current price in
' g_price and its stock in g_storelink.
Public Class Product

    Private ReadOnly Api As gba
    Private PkProdid As Integer = 0

    Public Property Prodid As String = ""
    Public Property Desc As String = ""
    Public Property Eancode As String = ""
    Public Property Pricein As Decimal = 0
    Public Property Priceout As Decimal = 0
    Public Property Data21 As Integer = 0
    Public Property Data21b As Integer = 0
    Public Property Webpicid As Object = Nothing

    Friend Sub New(ByVal owner As gba)
        Api = owner
    End Sub

    Public Sub NewInit(ByVal instance As Object)
    End Sub

    ''' <summary>
    ''' Loads the product with that product number: 1 when found, 0 when not.
    ''' </summary>
    Public Function [Get](ByVal number As String) As Integer
        Using cmd = Api.Command("SELECT p.pk_prodid, p.prodid, p.[desc], p.eancode, p.data21, p.data21b, pr.pricein, pr.priceout, p.webpicid FROM g_prod p " &
                                "LEFT OUTER JOIN g_price pr ON pr.fk_product = p.pk_prodid AND pr.price_to IS NULL WHERE p.prodid = @p0", number)
            Using reader = cmd.ExecuteReader()
                If Not reader.Read() Then Return 0
                Dim values(8) As Object
                reader.GetValues(values)
                For i As Integer = 0 To 7
                    If IsDBNull(values(i)) Then values(i) = If(i < 4, CObj(""), CObj(0))
                Next
                PkProdid = CInt(values(0))
                Prodid = values(1).ToString
                Desc = values(2).ToString
                Eancode = values(3).ToString
                Data21 = CInt(values(4))
                Data21b = CInt(values(5))
                Pricein = CDec(values(6))
                Priceout = CDec(values(7))
                Webpicid = If(IsDBNull(values(8)), Nothing, values(8))
            End Using
        End Using
        Return 1
    End Function

    Public Function CreateNew() As Integer
        PkProdid = 0
        Prodid = ""
        Desc = ""
        Eancode = ""
        Pricein = 0
        Priceout = 0
        Data21 = 0
        Data21b = 0
        Webpicid = Nothing
        Return 1
    End Function

    Public Function Save() As Integer
        If PkProdid = 0 Then
            Api.Scalar("INSERT INTO g_prod (prodid) VALUES (@p0)", Prodid)
            PkProdid = CInt(Api.Scalar("SELECT last_insert_rowid()"))
        End If
        Api.Scalar("UPDATE g_prod SET prodid = @p0, [desc] = @p1, eancode = @p2, data21 = @p3, data21b = @p4, webpicid = @p6 WHERE pk_prodid = @p5", Prodid, Desc, Eancode, Data21, Data21b, PkProdid, Webpicid)
        If Api.Scalar("SELECT 1 FROM g_price WHERE fk_product = @p0 AND price_to IS NULL", PkProdid) Is Nothing Then
            Api.Scalar("INSERT INTO g_price (fk_product, pricein, priceout) VALUES (@p0, @p1, @p2)", PkProdid, Pricein, Priceout)
        Else
            Api.Scalar("UPDATE g_price SET pricein = @p1, priceout = @p2 WHERE fk_product = @p0 AND price_to IS NULL", PkProdid, Pricein, Priceout)
        End If
        Return 1
    End Function

    ''' <summary>
    ''' The product's stock in a warehouse, all its locations there added up.
    ''' </summary>
    Public Function getstock(ByVal warehouseId As Integer) As Decimal
        Return CDec(Api.Scalar("SELECT COALESCE(SUM(stock), 0) FROM g_storelink WHERE fk_product = @p0 AND fk_store = @p1", PkProdid, warehouseId))
    End Function

    ''' <summary>
    ''' Sets the stock at one location of a warehouse, or, with no location, the warehouse's stock
    ''' through its first location. 1 on success, 0 when the product has no such place.
    ''' </summary>
    Public Function setstock(ByVal warehouseId As Integer, ByVal newStock As Decimal, ByVal prevYear As Integer, ByVal force As Integer, Optional ByVal locationId As Integer = 0) As Integer
        If locationId > 0 Then
            Return Api.Command("UPDATE g_storelink SET stock = @p0 WHERE fk_product = @p1 AND fk_store = @p2 AND fk_location = @p3", newStock, PkProdid, warehouseId, locationId).ExecuteNonQuery()
        End If
        Dim first As Object = Api.Scalar("SELECT MIN(pk_linkid) FROM g_storelink WHERE fk_product = @p0 AND fk_store = @p1", PkProdid, warehouseId)
        If IsDBNull(first) Then Return 0
        Dim others As Decimal = CDec(Api.Scalar("SELECT COALESCE(SUM(stock), 0) FROM g_storelink WHERE fk_product = @p0 AND fk_store = @p1 AND pk_linkid <> @p2", PkProdid, warehouseId, first))
        Return Api.Command("UPDATE g_storelink SET stock = @p0 WHERE pk_linkid = @p1", newStock - others, first).ExecuteNonQuery()
    End Function

End Class
