' Gets a file's shell icon from SHGetFileInfo, turns the returned handle into a managed Icon copy,
' and frees the temporary Icon and the native handle so the caller keeps only the copy.
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports Saraff.Twain
Imports System.Drawing.Drawing2D
Imports System.Web
Imports iTextSharp.text.pdf
Imports System.Web.UI.WebControls
Imports zxing
Imports zxing.qrcode
Imports zxing.common

Imports iTextSharp.text
Imports iTextSharp.text.pdf.parser
Imports DevComponents.DotNetBar
Imports System.IO.Compression
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.ComTypes
Imports IWshRuntimeLibrary
Imports System.Data.SqlClient
Imports ADODB
Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Releases the native icon handle that SHGetFileInfo returns.
    ''' </summary>
    Private Declare Function DestroyIcon_2 Lib "user32" Alias "DestroyIcon" (ByVal hIcon As IntPtr) As Boolean

    Private Function GetIcons_2(ByVal strPath As String, ByVal blnSmall As Boolean) As System.Drawing.Icon
        Dim shinfo As SHFILEINFO = New SHFILEINFO
        Dim lngFlags As SHGFI
        If blnSmall = True Then
            ' UseFileAttributes makes the shell judge the path by its name, so the file need not
            ' exist.
            lngFlags = SHGFI.Icon Or SHGFI.SmallIcon Or SHGFI.UseFileAttributes
        Else
            lngFlags = SHGFI.Icon Or SHGFI.UseFileAttributes
        End If
        SHGetFileInfo(strPath, 256, shinfo, _
            System.Runtime.InteropServices.Marshal.SizeOf(shinfo), lngFlags)
        ' The returned Icon is an owned copy; the shell's handle is released here. A zero handle from a
        ' failed lookup makes FromHandle throw instead of returning an empty icon.
        Dim icoShell As System.Drawing.Icon = System.Drawing.Icon.FromHandle(shinfo.hIcon)
        ' Cloning must come before Dispose and DestroyIcon_2, or the result would point at a freed
        ' handle.
        GetIcons_2 = CType(icoShell.Clone(), System.Drawing.Icon)
        icoShell.Dispose()
        DestroyIcon_2(shinfo.hIcon)

    End Function

End Class
