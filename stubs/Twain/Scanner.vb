' Lo scanner dei sostituti (Saraff.Twain, WIA, naps2.console): un solo dispositivo che acquisisce,
' in ordine di nome, le immagini della cartella indicata dalla variabile d'ambiente
' FENNEVIA_SCANNER; se non ce ne sono, una pagina bianca.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq

Friend Module Scanner

    Public Const Nome As String = "Scanner Fennevia (cartella)"
    Public Const Id As String = "fennevia-scanner-cartella"

    ''' <summary>Le immagini da acquisire (vuoto = una pagina bianca).</summary>
    Public Function Pagine() As List(Of String)
        Dim cartella As String = Environment.GetEnvironmentVariable("FENNEVIA_SCANNER")
        If String.IsNullOrEmpty(cartella) OrElse Not Directory.Exists(cartella) Then Return New List(Of String)
        Dim estensioni() As String = {".bmp", ".png", ".jpg", ".jpeg", ".tif", ".tiff", ".gif"}
        Return Directory.GetFiles(cartella).Where(Function(f) estensioni.Contains(Path.GetExtension(f).ToLowerInvariant())).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase).ToList()
    End Function

End Module
