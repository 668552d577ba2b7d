' Stand-in for ADO's Recordset (COM, not to be had here): a forward-only list of rows with named
' fields, filled by the accounting system stand-in and read by the program's recordset fill.
Public Class Recordset
End Class
