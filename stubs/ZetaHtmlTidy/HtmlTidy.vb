' Stand-in for ZetaHtmlTidy: HtmlTidy.CleanHtml hands the markup to the HTML Tidy library
' (Debian package libtidy5deb1) through P/Invoke and returns the repaired document.
Imports System.Runtime.InteropServices
Imports System.Text

Namespace ZetaHtmlTidy

    Public Enum HtmlTidyOptions
        None = 0
        ConvertToXhtml = 1
    End Enum

    Public Class HtmlTidy
        Implements IDisposable

        Private Const TidyLib As String = "libtidy.so.5deb1"

        ' Tidy's TidyBuffer: allocator, bytes, size, allocated, next.
        <StructLayout(LayoutKind.Sequential)>
        Private Structure TidyBuffer
            Public Allocator As IntPtr
            Public Bytes As IntPtr
            Public Size As UInteger
            Public Allocated As UInteger
            Public [Next] As UInteger
        End Structure

        <DllImport(TidyLib)> Private Shared Function tidyCreate() As IntPtr
        End Function
        <DllImport(TidyLib)> Private Shared Sub tidyRelease(doc As IntPtr)
        End Sub
        <DllImport(TidyLib)> Private Shared Function tidyOptParseValue(doc As IntPtr, <MarshalAs(UnmanagedType.LPStr)> name As String, <MarshalAs(UnmanagedType.LPStr)> value As String) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Function tidySetCharEncoding(doc As IntPtr, <MarshalAs(UnmanagedType.LPStr)> encoding As String) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Function tidySetErrorBuffer(doc As IntPtr, buffer As IntPtr) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Function tidyParseString(doc As IntPtr, content As Byte()) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Function tidyCleanAndRepair(doc As IntPtr) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Function tidySaveBuffer(doc As IntPtr, buffer As IntPtr) As Integer
        End Function
        <DllImport(TidyLib)> Private Shared Sub tidyBufInit(buffer As IntPtr)
        End Sub
        <DllImport(TidyLib)> Private Shared Sub tidyBufFree(buffer As IntPtr)
        End Sub

        Private _doc As IntPtr
        ' Tidy keeps the error buffer's address, so it lives in unmanaged memory.
        Private _errors As IntPtr

        Public Sub New()
            _doc = tidyCreate()
            If _doc = IntPtr.Zero Then Throw New InvalidOperationException("HTML Tidy could not create a document.")
            _errors = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(TidyBuffer)))
            tidyBufInit(_errors)
            ' Diagnostics go into the error buffer instead of stderr.
            tidySetErrorBuffer(_doc, _errors)
        End Sub

        Public Function CleanHtml(html As String, options As HtmlTidyOptions) As String
            If _doc = IntPtr.Zero Then Throw New ObjectDisposedException(NameOf(HtmlTidy))
            tidySetCharEncoding(_doc, "utf8")
            SetOption("quiet", "yes")
            SetOption("show-warnings", "no")
            SetOption("force-output", "yes")
            SetOption("tidy-mark", "no")
            ' Named entities such as &nbsp; are not defined in plain XML, numeric ones are.
            SetOption("numeric-entities", "yes")
            If (options And HtmlTidyOptions.ConvertToXhtml) <> 0 Then
                SetOption("output-xhtml", "yes")
            End If

            Dim input As Byte() = Encoding.UTF8.GetBytes(If(html, String.Empty) & ChrW(0))
            Dim rc As Integer = tidyParseString(_doc, input)
            If rc >= 0 Then rc = tidyCleanAndRepair(_doc)
            If rc < 0 Then Throw New InvalidOperationException("HTML Tidy failed (" & rc & ").")

            Dim outBuf As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(TidyBuffer)))
            tidyBufInit(outBuf)
            Try
                rc = tidySaveBuffer(_doc, outBuf)
                If rc < 0 Then Throw New InvalidOperationException("HTML Tidy failed (" & rc & ").")
                Dim output As TidyBuffer = CType(Marshal.PtrToStructure(outBuf, GetType(TidyBuffer)), TidyBuffer)
                If output.Bytes = IntPtr.Zero OrElse output.Size = 0 Then Return String.Empty
                Dim bytes(CInt(output.Size) - 1) As Byte
                Marshal.Copy(output.Bytes, bytes, 0, bytes.Length)
                Return Encoding.UTF8.GetString(bytes)
            Finally
                tidyBufFree(outBuf)
                Marshal.FreeHGlobal(outBuf)
            End Try
        End Function

        Private Sub SetOption(name As String, value As String)
            If tidyOptParseValue(_doc, name, value) = 0 Then
                Throw New InvalidOperationException("HTML Tidy rejected option " & name & ".")
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _doc <> IntPtr.Zero Then
                tidyRelease(_doc)
                _doc = IntPtr.Zero
            End If
            If _errors <> IntPtr.Zero Then
                tidyBufFree(_errors)
                Marshal.FreeHGlobal(_errors)
                _errors = IntPtr.Zero
            End If
        End Sub

    End Class

End Namespace
