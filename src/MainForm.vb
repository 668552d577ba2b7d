Imports System.IO.Ports
Imports System.Threading
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports ADODB
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LAGRESOMGRIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LAGRESOMIMPORTFILToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveCountCombo As System.Windows.Forms.ComboBox
    Friend WithEvents txtProdLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtProdWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cbProdInStock As System.Windows.Forms.CheckBox
    Friend WithEvents cbAccumulate As System.Windows.Forms.CheckBox
    Friend WithEvents cbDefLok As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' None of the fields below has an initializer. They start as Nothing, so each one must be
    ''' assigned before it is used.
    ''' </summary>
    Public _Mamut As Mamut
    ''' <summary>
    ''' The list is Nothing until code creates it, so calling Add before that throws a
    ''' NullReferenceException.
    ''' </summary>
    Public PrintRows As List(Of DataRow)
    ''' <summary>
    ''' Windows Forms controls belong to the thread that created them. Code running on this thread
    ''' has to reach the controls through Invoke or BeginInvoke rather than touching them directly.
    ''' </summary>
    Public FileScanner As Thread

    ''' <summary>
    ''' The array is Nothing until assigned, so reading its Length before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Public ProductImportLines() As String

End Class
