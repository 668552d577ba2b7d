Imports System.Runtime.InteropServices

''' <summary>
''' Sends text, raw, to a printer through the Windows spooler (winspool.drv).
''' </summary>
Public Class RawPrinterHelper

    ''' <summary>
    ''' The ANSI layout and LPStr fields match the "A" entry points below, and StartDocPrinter
    ''' receives this class by pointer as level 1 document info.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Private Class DOCINFOA
        <MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
        ''' <summary>
        ''' SendStringToPrinterEx never sets this field, so it is passed as a null pointer.
        ''' </summary>
        <MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPStr)> Public pDataType As String
    End Class

    ''' <summary>
    ''' SetLastError lets the Win32 error code be read after any of these calls returns false.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="OpenPrinterA", CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Shared Function OpenPrinter(ByVal printerName As String, ByRef printer As IntPtr, ByVal defaults As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="ClosePrinter", SetLastError:=True)>
    Private Shared Function ClosePrinter(ByVal printer As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="StartDocPrinterA", CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Shared Function StartDocPrinter(ByVal printer As IntPtr, ByVal level As Integer, <[In](), MarshalAs(UnmanagedType.LPStruct)> ByVal docInfo As DOCINFOA) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="EndDocPrinter", SetLastError:=True)>
    Private Shared Function EndDocPrinter(ByVal printer As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="StartPagePrinter", SetLastError:=True)>
    Private Shared Function StartPagePrinter(ByVal printer As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="EndPagePrinter", SetLastError:=True)>
    Private Shared Function EndPagePrinter(ByVal printer As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' The spooler takes count bytes from the array and reports in written how many it accepted.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="WritePrinter", SetLastError:=True)>
    Private Shared Function WritePrinter(ByVal printer As IntPtr, ByVal bytes As Byte(), ByVal count As Integer, ByRef written As Integer) As Boolean
    End Function

    Public Shared Function OpenPrinterEx(ByVal printerName As String) As IntPtr
        Dim printer As IntPtr = IntPtr.Zero
        ' On failure the handle stays IntPtr.Zero and is still returned, so a zero result means no
        ' printer was opened.
        If Not OpenPrinter(printerName.Normalize(), printer, IntPtr.Zero) Then
            Log("!! RawPrinterHelper::OpenPrinterEx >> could not open printer " & printerName)
        End If
        Return printer
    End Function

    ''' <summary>
    ''' Sends the text as one raw document of one page.
    ''' </summary>
    Public Shared Function SendStringToPrinterEx(ByVal printer As IntPtr, ByVal text As String) As Boolean
        Dim docInfo As New DOCINFOA
        docInfo.pDocName = "SyneVia"
        docInfo.pDataType = "RAW"
        ' The bytes go to the printer unchanged, so the printer must read the system's default
        ' encoding.
        Dim bytes() As Byte = System.Text.Encoding.Default.GetBytes(text)
        Dim written As Integer = 0
        Dim ok As Boolean = False
        ' Each End call runs only after its Start call succeeded, so the page and document are
        ' closed even when the write fails.
        If StartDocPrinter(printer, 1, docInfo) Then
            If StartPagePrinter(printer) Then
                ' ok stays False when either Start call fails, so a false result does not tell
                ' which step failed.
                ok = WritePrinter(printer, bytes, bytes.Length, written)
                EndPagePrinter(printer)
            End If
            EndDocPrinter(printer)
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Releases the handle from OpenPrinterEx; any number of sends can take place between the two
    ''' calls.
    ''' </summary>
    Public Shared Function ClosePrinterEx(ByVal printer As IntPtr) As Boolean
        Return ClosePrinter(printer)
    End Function

End Class
