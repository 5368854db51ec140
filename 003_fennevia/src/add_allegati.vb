' Shows a popup near the mouse offering two ways to add attachments: a scanner dialog, or picking
' files. For picked files, it asks once whether file names should become titles, then adds each
' file through inseriscidocumenti.inserisciallegato with either the cleaned name or a typed title.
' It then calls disabilatasti, pauses and closes.
Imports System.IO

Public Class add_allegati
    Private Sub add_allegati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim localiz As New System.Drawing.Point
        Dim ScreenFrame As Rectangle

        localiz.X = MousePosition.X
        localiz.Y = MousePosition.Y
        ScreenFrame = Screen.PrimaryScreen.WorkingArea
        ' Offsets the form from the cursor, so a cursor at (500, 300) puts it at Left 300, Top
        ' 315.
        Me.Left = Control.MousePosition.X - 200
        Me.Top = Control.MousePosition.Y + 15
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub

    Private Sub agg_file_scanner_Click(sender As Object, e As EventArgs) Handles agg_file_scanner.Click
        ' Disposing the default instance first means a fresh form is shown, with page set before
        ' ShowDialog.
        inseriscitramitenaps2.Dispose()
        inseriscitramitenaps2.page = "inserisciallegato"
        inseriscitramitenaps2.ShowDialog()
        Me.Close()
    End Sub
    Private Sub agg_file_Click(sender As Object, e As EventArgs) Handles agg_file.Click
        Dim richiediTitolo As Integer = 0
        If inseriscidocumenti.Allegati.ShowDialog() = DialogResult.OK Then

            Dim ListaFilesChecked As New ArrayList
            For Each item As String In inseriscidocumenti.Allegati.FileNames
                ListaFilesChecked.Add(New String(item.ToCharArray()))
            Next


            For j As Integer = 0 To ListaFilesChecked.Count - 1
                Dim fileSel = ListaFilesChecked.Item(j)
                inseriscidocumenti.titoloallegato = ""


                ' richiediTitolo shows the yes/no question only for the first file, and its answer
                ' in msg_show.si then applies to every file in the selection.
                If richiediTitolo = 0 Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Titolo file da Allegare."
                    msg_show.testo.Text = "Vuoi riproporre il nome del file come nome dell'allegato ?!?"
                    msg_show.icona = "interrogativo"
                    msg_show.bt_Si.Visible = True
                    msg_show.bt_no.Visible = True
                    msg_show.bt_annulla.Visible = False
                    msg_show.bt_annulla.Enabled = False
                    msg_show.bt_ok.Visible = False
                    msg_show.ShowDialog()
                    richiediTitolo = 1
                End If

                If msg_show.si = 1 Then
                    ' Yes uses the name without its extension, cleaned by
                    ' rimuovicaratterinonvalidi.
                    inseriscidocumenti.inserisciallegato(fileSel, loading.rimuovicaratterinonvalidi(Path.GetFileNameWithoutExtension(fileSel)))

                Else
                    ' Otherwise each file gets its own title dialog, prefilled with the full file
                    ' name.
                    titolo_allegati.Dispose()
                    titolo_allegati.nome_allegato.Text = Path.GetFileName(fileSel)
                    titolo_allegati.ShowDialog()
                    inseriscidocumenti.inserisciallegato(fileSel, loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text))

                End If
            Next
        End If


        ' This runs even when the file dialog was cancelled.
        inseriscidocumenti.disabilatasti()
        loading.Pausa(9000)
        Me.Close()
    End Sub

End Class
