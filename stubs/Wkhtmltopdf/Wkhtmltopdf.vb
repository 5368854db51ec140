' Sostituto di wkhtmltopdf.exe, che il programma avvia accanto a sé ("[opzioni] pagina.html documento.pdf"):
' passa il lavoro al wkhtmltopdf di Debian (/usr/bin/wkhtmltopdf, pacchetto wkhtmltopdf) con le stesse
' opzioni, i percorsi in stile Windows volti in percorsi Linux, e ne restituisce il codice d'uscita.
Imports System.Diagnostics

Module Wkhtmltopdf

    Function Main(ByVal args() As String) As Integer
        Dim argomenti As New List(Of String)
        For Each a As String In args
            argomenti.Add("""" & If(a.StartsWith("-"), a, Percorsi.PercorsoReale(a)) & """")
        Next
        Dim avvio As New ProcessStartInfo("/usr/bin/wkhtmltopdf", String.Join(" ", argomenti)) With {.UseShellExecute = False}
        ' Senza schermo (Xvfb assente) Qt disegna fuori schermo.
        If Environment.GetEnvironmentVariable("DISPLAY") = "" Then avvio.EnvironmentVariables("QT_QPA_PLATFORM") = "offscreen"
        Using programma As Process = Process.Start(avvio)
            programma.WaitForExit()
            Return programma.ExitCode
        End Using
    End Function

End Module
