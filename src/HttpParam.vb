''' <summary>
''' Holds a named request parameter with an arbitrary value and an integer type code. Both
''' comparisons in CompareTo use Type, so sorting orders parameters by type code only. Parameters
''' with equal codes compare as 0 whatever their keys. Comparing against a non-HttpParam throws.
''' </summary>
Public Class HttpParam
    Implements IComparable

    Public Key As String = ""
    Public Value As Object = Nothing
    Public Type As Integer = 0

    Sub New(ByVal ikey As String, ByVal ivalue As Object, ByVal itype As Integer)
        Try
            Key = ikey
            Value = ivalue
            Type = itype
        Catch ex As Exception
            ExceptToLog(ex, "HttpParam", "New", "")
        End Try
    End Sub

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        If Not TypeOf obj Is HttpParam Then
            Throw New Exception("Object is not HttpParam")
        End If
        Dim other As HttpParam = CType(obj, HttpParam)

        Dim compare As Integer
        compare = Type.CompareTo(other.Type)
        If compare = 0 Then
            compare = Type.CompareTo(other.Type)
        End If
        Return compare
    End Function

End Class
