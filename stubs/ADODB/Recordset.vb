' Stand-in for ADO's Recordset (COM, not to be had here): a forward-only list of rows with named
' fields, filled by the accounting system stand-in and read by the program's recordset fill.
Public Class Recordset

    Private Names() As String = {}
    Private Rows As New List(Of Object())
    Private Position As Integer = 0

    Public ReadOnly Fields As New Fields(Me)

    ''' <summary>
    ''' Fills the recordset with the given field names and rows and moves to the first row.
    ''' </summary>
    Public Sub LoadRows(ByVal fieldNames() As String, ByVal data As List(Of Object()))
        Names = fieldNames
        Rows = data
        Position = 0
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return Position >= Rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        Position += 1
    End Sub

    Friend ReadOnly Property FieldCount As Integer
        Get
            Return Names.Length
        End Get
    End Property

    Friend Function FieldName(ByVal index As Integer) As String
        Return Names(index)
    End Function

    Friend Function FieldValue(ByVal index As Integer) As Object
        Return Rows(Position)(index)
    End Function

End Class

Public Class Fields

    Private ReadOnly Owner As Recordset

    Friend Sub New(ByVal recordset As Recordset)
        Owner = recordset
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Owner.FieldCount
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As Field
        Get
            Return New Field(Owner, index)
        End Get
    End Property

End Class

Public Class Field

    Private ReadOnly Owner As Recordset
    Private ReadOnly Index As Integer

    Friend Sub New(ByVal recordset As Recordset, ByVal fieldIndex As Integer)
        Owner = recordset
        Index = fieldIndex
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Owner.FieldName(Index)
        End Get
    End Property

    Public ReadOnly Property Value As Object
        Get
            Return Owner.FieldValue(Index)
        End Get
    End Property

End Class
