'Su Linux libgdiplus apre i file da sé e non vede i percorsi con "\" (MONO_IOMAP non vale per Image.FromFile):
'le immagini che il programma carica dai suoi percorsi in stile Windows passano da qui.
Public Module immagini_da_file
    Public Function ImmagineDaFile(ByVal percorso As String) As System.Drawing.Image
        Return System.Drawing.Image.FromFile(percorso.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Function
End Module
