Imports System.Runtime.InteropServices

Namespace Common
''' <summary>
''' Sends raw bytes, such as an ESC/POS command, straight to a named printer through the Windows
''' spooler (winspool.drv), bypassing the printer driver's rendering.
''' </summary>
Public Class RawPrinterHelper

    ''' <summary>
    ''' A class marshals as a pointer to the structure, as StartDocPrinter expects, so the field
    ''' order must stay as it is.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Private Class DOCINFO
        Public pDocName As String
        ''' <summary>
        ''' SendStringToPrinter leaves this unset, so the job goes to the printer rather than to a
        ''' file.
        ''' </summary>
        Public pOutputFile As String
        Public pDataType As String
    End Class

    <DllImport("winspool.drv", EntryPoint:="OpenPrinterW", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function OpenPrinter(printerName As String, ByRef hPrinter As IntPtr, pDefault As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function ClosePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", EntryPoint:="StartDocPrinterW", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function StartDocPrinter(hPrinter As IntPtr, level As Integer, <[In]> di As DOCINFO) As Boolean
    End Function

    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function EndDocPrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function StartPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function EndPagePrinter(hPrinter As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' count is the number of bytes in pBytes to send, and written receives how many the spooler
    ''' accepted.
    ''' </summary>
    <DllImport("winspool.drv", SetLastError:=True)>
    Private Shared Function WritePrinter(hPrinter As IntPtr, pBytes As Byte(), count As Integer, ByRef written As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Sends each character of the text as one byte (code page 1252) and returns True when the
    ''' spooler took all of them.
    ''' </summary>
    Public Shared Function SendStringToPrinter(printerName As String, text As String) As Boolean
        ' Code page 1252 gives one byte per character, so control codes such as Chr(27) pass
        ' through as single bytes.
        Dim bytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(text)
        Dim hPrinter As IntPtr
        Dim written As Integer = 0
        ' A failed open returns before the Try, so ClosePrinter only ever runs on a handle that
        ' opened.
        If Not OpenPrinter(printerName, hPrinter, IntPtr.Zero) Then Return False
        Try
            ' Level 1 matches the DOCINFO layout, and the RAW data type makes the spooler pass the
            ' bytes on unchanged.
            If StartDocPrinter(hPrinter, 1, New DOCINFO With {.pDocName = "Raw Document", .pDataType = "RAW"}) Then
                If StartPagePrinter(hPrinter) Then
                    ' Its result is not read; success is judged by the written count at the end.
                    WritePrinter(hPrinter, bytes, bytes.Length, written)
                    EndPagePrinter(hPrinter)
                End If
                EndDocPrinter(hPrinter)
            End If
        Finally
            ClosePrinter(hPrinter)
        End Try
        ' With empty text both sides are 0, so True is returned whenever the printer opened.
        Return written = bytes.Length
    End Function
End Class
End Namespace
