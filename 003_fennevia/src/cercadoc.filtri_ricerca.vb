Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.IO

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' A value longer than one character in column 4 marks the document as password-protected,
        ' and the deletion is refused before anything is touched. Exactly one row must be
        ' selected, since SelectedItems(0) is read throughout.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        If Len(ListView1.SelectedItems(0).SubItems(4).Text) > 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Protezione da Password."
            msg_show.testo.Text = "Non puoi effettuare l'operazione su documenti protetti da password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        ' The list stays disabled while deleting so the selection cannot change between the delete
        ' call and the removal of the row below.
        ListView1.Enabled = False
        principale.eliminadocumento(ListView1.SelectedItems(0).SubItems(2).Text, ListView1.SelectedItems(0).SubItems(0).Text)
        ' The row is removed only when principale reports success, and the flag is reset so the
        ' next deletion starts from False.
        If principale.flagdocumentoeliminato = True Then
            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            loading.Pausa(90)
            principale.operazioneconclusa()
            ' The count is rebuilt from the remaining rows, e.g. 12 found, one deleted, shows "(
            ' 11 )".
            totale_documenti_trovati.Text = "File trovati dalla ricerca ( " & ListView1.Items.Count & " )"
        End If
        ListView1.Enabled = True

        Exit Sub
    End Sub
    ''' <summary>
    ''' ***** RICERCA NOME CATEGORIA E FILE
    ''' </summary>
    Private Sub textcerca_KeyDown(sender As Object, e As KeyEventArgs) Handles textcerca.KeyDown

        If e.KeyValue = Keys.Enter Then
            ' An empty search box never starts a search and shows an error instead.
            If Len(textcerca.Text) >= 1 Then

                'CONTROLLO PER CAPIRE SE DEVO FAR PARTIRE LA RICERCA X NOME CATEGORIA
                Try
                    ' Category name search replaces the file search; Exit Sub keeps the two from
                    ' running together.
                    If cK_cerca_nome_categoria.Value = True Then
                        ricercanomecategoria()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try
                'AVVIO LA RICERCA NEI FILE
                contatoredoc = 0
                cercafile(textcerca.Text)
            Else
                attendere.Close()
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verificare di aver inserito almeno un carattere nel modulo di Ricerca"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        End If


    End Sub
    Private Sub combo_carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpette.SelectedIndexChanged
        Try
            ' "Tutte" clears the scope, so the search starts from the general path and the
            ' subfolder list is emptied and locked.
            If combo_carpette.Text <> "Tutte" Then
                categoriadovecarcare = "carpetta" 'IMPOSTIAMO LA CATEGORIA DOVE DEVE AVVENIRE LA RICERCA
                caricasottocarpette()
            Else
                'IMPOSTO IL PATH DOVE VOGLIO CHE LA RICERCA PARTA DAL PERCORSO GENERALE 
                If combo_sottocarpetta.Items.Count > 0 Then combo_sottocarpetta.SelectedIndex = 0
                combo_sottocarpetta.Items.Clear()
                combo_sottocarpetta.Enabled = False
                categoriadovecarcare = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub combo_sottocarpetta_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        Dim selectedItem As inseriscidocumenti.ExtendComboBox

        Try
            ' The blank " " entry means no narrowing at this level: the lower combos are emptied
            ' and the scope falls back to the parent level.
            If combo_sottocarpetta.Text = " " Then
                'SVUOTO I DATI SUCCESSIVI COMPLETAMENTE
                combo_fascicoli.Enabled = False
                combo_fascicoli.Items.Clear()
                combo_sottofascicoli.Enabled = False
                combo_sottofascicoli.Items.Clear()
                combo_sottofascicoli.Enabled = False
                combo_sottofascicoli.Items.Clear()
                categoriadovecarcare = "carpetta"
                Exit Sub
            End If
            ' If the cast fails the error is swallowed and the scope keeps its previous value, but
            ' caricafascicoli still runs.
            selectedItem = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
            categoriadovecarcare = "sottocarpetta"
        Catch ex As Exception
        End Try
        caricafascicoli()
    End Sub
    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        Dim selectedItem As inseriscidocumenti.ExtendComboBox


        Try
            If combo_fascicoli.Text = " " Then
                'SVUOTO I DATI SUCCESSIVI COMPLETAMENTE 
                combo_sottofascicoli.Enabled = False
                combo_sottofascicoli.Items.Clear()
                categoriadovecarcare = "sottocarpetta"
                Exit Sub
            End If
            selectedItem = DirectCast(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)

        Catch ex As Exception

        End Try
        ' Outside the Try, so the scope becomes "fascicolo" even when the cast above fails.
        categoriadovecarcare = "fascicolo"
        caricasottofascicoli()
    End Sub
    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        Dim selectedItem As inseriscidocumenti.ExtendComboBox
        Try
            If combo_sottofascicoli.Text = " " Then
                categoriadovecarcare = "fascicolo"
                Exit Sub
            Else
                selectedItem = DirectCast(combo_sottofascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
                categoriadovecarcare = "sottofascicolo"
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub attiva_ricercacontenuto_ValueChanged(sender As Object, e As EventArgs) Handles attiva_ricercacontenuto.ValueChanged
        ' Content search offers a single search mode; switching it off rebuilds the usual list.
        If attiva_ricercacontenuto.Value = True Then
            cercaper.Items.Clear()
            cercaper.Items.Add("Cerca nei file Excel, Word e Pdf (Solo PDF/A)")
            cercaper.SelectedIndex = 0
        Else
            caricacercaper()
        End If
    End Sub
    Private Sub bt_ferma_ricerca_Click(sender As Object, e As EventArgs) Handles bt_ferma_ricerca.Click
        ' Only raises the stop flag; nothing in this form sets it back to 0.
        stopciclo = 1
    End Sub
    Private Sub KryptonPanel1_Paint(sender As Object, e As PaintEventArgs) Handles KryptonPanel1.Paint
    End Sub
    Private Sub cercadoc_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Integer division centres the title, e.g. parent 800 and title 200 gives Left = 300.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
    End Sub

    ''' <summary>
    ''' Clears the results on every switch. True locks every narrowing control and uses Details
    ''' view; False re-enables them, turns the file and subfile switches back on, returns to
    ''' LargeIcon and reloads the folders.
    ''' </summary>
    Public Sub parametricercanomecategoria(valore)
        ListView1.Items.Clear()
        If valore = True Then
            testo_ricerca_tooltip.Text = "(Ricerca nel nome delle categorie)"
            testo_ricerca_tooltip.Visible = True
            attiva_fascicoli.Value = False
            attiva_sottofascicoli.Value = False
            pannello_lancia_scadenziario.Enabled = False
            ordinaper.Enabled = False
            cercaper.Enabled = False
            combo_carpette.Enabled = False
            combo_sottocarpetta.Enabled = False
            combo_fascicoli.Enabled = False
            combo_sottofascicoli.Enabled = False
            attiva_sottocarpetta.Enabled = False
            attiva_fascicoli.Enabled = False
            attiva_sottofascicoli.Enabled = False
            ListView1.View = View.Details

        Else
            testo_ricerca_tooltip.Visible = False
            pannello_lancia_scadenziario.Enabled = True
            attiva_fascicoli.Value = True
            attiva_sottofascicoli.Value = True
            pannello_lancia_scadenziario.Enabled = True
            ordinaper.Enabled = True
            cercaper.Enabled = True
            combo_carpette.Enabled = True
            combo_sottocarpetta.Enabled = True
            combo_fascicoli.Enabled = True
            combo_sottofascicoli.Enabled = True
            attiva_sottocarpetta.Enabled = True
            attiva_fascicoli.Enabled = True
            attiva_sottofascicoli.Enabled = True
            ListView1.View = View.LargeIcon
            caricacarpette()
        End If

    End Sub

    Private Sub cK_cerca_nome_categoria_ValueChanged(sender As Object, e As EventArgs) Handles cK_cerca_nome_categoria.ValueChanged
        If cK_cerca_nome_categoria.Value = True Then
            parametricercanomecategoria(True)
        Else
            parametricercanomecategoria(False)
        End If
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(sender, e)
    End Sub
End Class
