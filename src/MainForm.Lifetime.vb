' Keeps the form's settings reader, licence object and print/scan/import state fields, builds
' designer components on construction and disposes them with the form.
Imports ADODB

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Ini As New IniReader(Tools.RootPath & "SyneVia.ini")
    Public _Licence As New Licence("")
    Public PrintLineCountCopy As Boolean = False
    Public PrintJobSection As String = ""
    Public FileScanStarted As Boolean = False
    Public ProductImportFileName As String = ""
    Public CountLines As String = ""
    Public CountValidated As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal; base cleanup runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
