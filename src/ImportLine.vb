''' <summary>
''' Carries one product row for import: number, EAN code, description, purchase and sale prices,
''' unit, unit count, and group and subgroup names. The constructor sets all nine of these values,
''' so the -1 defaults on prices and unit count are always replaced. Valid, GroupId and SubGroupId
''' stay 0 after construction.
''' </summary>
Public Class ImportLine

    Public ProductNumber As String = ""
    Public Ean As String = ""
    Public Description As String = ""
    Public PriceIn As Decimal = -1
    Public PriceOut As Decimal = -1
    Public Unit As String = ""
    Public UnitCount As Decimal = -1
    Public Group As String = ""
    Public SubGroup As String = ""
    Public Valid As Integer = 0
    Public GroupId As Integer = 0
    Public SubGroupId As Integer = 0


    Sub New(ByVal prodnum As String, ByVal eanc As String, ByVal desc As String, ByVal prin As Decimal, ByVal prout As Decimal, ByVal unt As String, ByVal untc As Decimal, ByVal grp As String, ByVal subgrp As String)
        Try
            ProductNumber = prodnum
            Ean = eanc
            Description = desc
            PriceIn = prin
            PriceOut = prout
            Unit = unt
            UnitCount = untc
            Group = grp
            SubGroup = subgrp
        Catch ex As Exception
            Log("!! ImportLine::New >> " & ex.Message)
        End Try

    End Sub

End Class
