''' <summary>
''' Holds one counted quantity of a product at a location. CompareTo orders lines by product number
''' alone, so sorting groups each product's lines together with no set order between locations.
''' Comparing against any other type throws.
''' </summary>
Public Class HTCountLine
    Implements IComparable

    Public Location As String = ""
    Public ProductNumber As String = ""
    Public Count As Decimal = 0


    Sub New(ByVal loc As String, ByVal prod As String, ByVal cnt As Decimal)
        Location = loc
        ProductNumber = prod
        Count = cnt

    End Sub

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        If Not TypeOf obj Is HTCountLine Then
            Throw New Exception("Object is not HTCountLine")
        End If
        Dim other As HTCountLine = CType(obj, HTCountLine)

        Dim compare As Integer
        compare = ProductNumber.CompareTo(other.ProductNumber)

        Return compare
    End Function

End Class
