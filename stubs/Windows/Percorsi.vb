' Sostituto di nessuna libreria: percorsi Windows (barre rovesciate, maiuscole/minuscole
' indifferenti) tradotti in percorsi del sistema su cui gira il programma.
Imports System.IO

Friend Module Percorsi

    ''' <summary>
    ''' Converte le barre rovesciate e, dove un elemento del percorso non esiste con le stesse
    ''' maiuscole, cerca nella cartella un elemento che differisce solo per maiuscole/minuscole,
    ''' come fa Windows. Gli elementi che non esistono restano come sono (file da creare).
    ''' </summary>
    Public Function PercorsoReale(ByVal percorso As String) As String
        If String.IsNullOrEmpty(percorso) OrElse Path.DirectorySeparatorChar = "\"c Then Return percorso
        Dim p As String = percorso.Replace("\"c, "/"c)
        If File.Exists(p) OrElse Directory.Exists(p) Then Return p
        Dim parti() As String = p.Split("/"c)
        Dim attuale As String = If(p.StartsWith("/"), "/", "")
        For i As Integer = 0 To parti.Length - 1
            If parti(i) = "" Then Continue For
            Dim prossimo As String = Path.Combine(If(attuale = "", ".", attuale), parti(i))
            If Not File.Exists(prossimo) AndAlso Not Directory.Exists(prossimo) AndAlso Directory.Exists(If(attuale = "", ".", attuale)) Then
                For Each voce As String In Directory.GetFileSystemEntries(If(attuale = "", ".", attuale))
                    If String.Equals(Path.GetFileName(voce), parti(i), StringComparison.OrdinalIgnoreCase) Then
                        prossimo = Path.Combine(If(attuale = "", ".", attuale), Path.GetFileName(voce))
                        Exit For
                    End If
                Next
            End If
            attuale = If(attuale = "", prossimo.Substring(2), prossimo)
        Next
        Return attuale
    End Function

End Module
