Partial Public Class loading
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' metodo che ricava le dimensioni della cartella in cui si trova l'utente
    ''' </summary>
    ''' <param name="percorso">percorso della cartella</param>
    ''' <returns>ritorna stringa con converita e formattata la dimensione della cartella in cui si trova l'utente</returns>
    Function dimensionecartella(percorso As String)

        ' Returned unchanged whenever any step below throws, since the Catch swallows the error.
        Dim risultato As String = "00,00 MB"

        Try
            ' Late-bound COM object, so member calls are resolved only at run time.
            Dim filesys As Object = CreateObject("Scripting.Filesystemobject")
            Dim fold As Object = filesys.GetFolder(percorso)

            risultato = fold.Size
            risultato = " " & ritornadimensione(risultato, 1)
        Catch ex As Exception

        End Try

        Return risultato

    End Function

    ''' <summary>
    ''' metodo che calcola le dimensioni formattate del file corrente e li ritorno in stringa
    ''' </summary>
    ''' <param name="percorso">percorso del file</param>
    ''' <returns>stringa contenete la dimensione del file e la relativa sigla</returns>
    Public Function restituiscidimensionefile(percorso As String)

        ' Not wrapped in Try, so a missing file raises FileNotFoundException to the caller, unlike
        ' the folder method.
        Dim risultato As Double = My.Computer.FileSystem.GetFileInfo(percorso).Length
        Dim sigla As String = ""

        'converto il file in gb
        If risultato >= 1073741824 Then
            ' For example, 1610612736 bytes gives 1.5 GB.
            risultato = Math.Round((risultato / 1024) / 1024 / 1024, 2) & ""
            sigla = " GB"
        ElseIf risultato >= 1048576 And risultato < 1073741824 Then 'converto il file in mb

            risultato = Math.Round((risultato / 1024) / 1024, 2) & ""
            sigla = " MB"
        Else 'converto il file in Kb
            ' Anything under 1048576 bytes lands here, so 0 bytes gives "0 KB".
            risultato = Math.Round((risultato / 1024), 2) & ""
            sigla = " KB"
        End If


        Return (risultato) & sigla

    End Function

End Class
