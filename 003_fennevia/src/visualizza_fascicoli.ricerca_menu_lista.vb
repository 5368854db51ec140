' Handles the menus, buttons and search boxes of the file-list form. It creates Windows desktop
' shortcuts that relaunch the application's executable with pipe-delimited arguments, opens dialog
' forms, and copies search text and search mode into other forms. Most dialogs are reached through
' VB default form instances that are disposed first, so field assignments land on a fresh instance
' before it is shown. Handlers that change data reload the list with caricadocumenti and then call
' contatore once the modal dialog returns. Most row actions read subitems of the first selected
' ListView row.
Imports System.Data.OleDb
Imports Bunifu
Imports BunifuAnimatorNS
Imports zxing
Imports zxing.common
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.codec
Imports IWshRuntimeLibrary

Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form


    Private Sub CreaSottofascicoloToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_titolo_TextChanged(sender As Object, e As EventArgs) Handles txt_titolo.TextChanged

    End Sub

    ''' <summary>
    ''' Builds a shortcut for the selected row: its name comes from subitem 0, and its arguments
    ''' carry the current folder id, the sub-folder id, the associated id and subitem 1. Exceptions
    ''' are caught without any message.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs)
        Try
            Dim oShell As WshShell = New WshShell
            Dim sCollegamentoana As String
            Dim oLinkana As IWshShortcut
            ' With no row selected, SelectedItems(0) throws and the Try catches it. For example,
            ' subitem text "Contratto" gives Desktop\Contratto.lnk.
            sCollegamentoana = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & Me.ListView1.SelectedItems(0).SubItems(0).Text & ".lnk"
            oLinkana = oShell.CreateShortcut(sCollegamentoana)
            oLinkana.TargetPath = System.Windows.Forms.Application.StartupPath & "\" & "fennevia.exe"
            ' In a WshShortcut, WindowStyle 1 opens the target in a normal window.
            oLinkana.WindowStyle = 1
            ' For example, with ids 3, 7 and 12 and subitem "A", this gives
            ' "-scorciatoia:|3|7|12|A|", and every field is closed by a pipe.
            oLinkana.Arguments = "-scorciatoia:|" & principale.appoggio_idcarpetta & "|" & visualizza_sottocarpette.id_sottocarpetta & "|" & principale.flag_aggiungifascicolo_idassociato & "|" & Me.ListView1.SelectedItems(0).SubItems(1).Text & "|"
            oLinkana.WorkingDirectory = System.Windows.Forms.Application.StartupPath
            oLinkana.IconLocation = System.Windows.Forms.Application.StartupPath + "\icon\icone_principali\icon_scorciatoia.ico"
            oLinkana.Save()
            principale.operazioneconclusa()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ToolStripMenuItem13_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Try
            Dim oShell As WshShell = New WshShell
            Dim sCollegamentoana As String
            Dim oLinkana As IWshShortcut
            ' The shortcut file takes its name from subitem 6, while the argument uses subitem 5,
            ' the same value passed as iddocumento when moving a document.
            sCollegamentoana = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & Me.ListView1.SelectedItems(0).SubItems(6).Text & ".lnk"
            oLinkana = oShell.CreateShortcut(sCollegamentoana)
            oLinkana.TargetPath = System.Windows.Forms.Application.StartupPath & "\" & "fennevia.exe"
            oLinkana.WindowStyle = 1
            ' For example, a subitem 5 of "42" gives "-scorciatoia_documento:|42".
            oLinkana.Arguments = "-scorciatoia_documento:|" & Me.ListView1.SelectedItems(0).SubItems(5).Text
            oLinkana.WorkingDirectory = System.Windows.Forms.Application.StartupPath
            oLinkana.IconLocation = System.Windows.Forms.Application.StartupPath + "\icon\icone_principali\icon_scorciatoia_docu.ico"
            oLinkana.Save()
            principale.operazioneconclusa()
        Catch ex As Exception
            ' Any failure, including having no row selected, is shown in a message box.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' caricacarpette fills the folder list before the combos are set. The combos are then assigned
    ''' in the order folder, sub-folder, file, with loading.Pausa(90) between each assignment.
    ''' </summary>
    Private Sub bt_ricerca_avanzata_Click(sender As Object, e As EventArgs) Handles bt_ricerca_avanzata.Click
        cercadoc.Dispose()
        cercadoc.caricacarpette()
        cercadoc.combo_carpette.Text = principale.appoggiocategoria
        loading.Pausa(90)
        cercadoc.combo_sottocarpetta.Text = nomesottocarpette
        loading.Pausa(90)
        cercadoc.combo_fascicoli.Text = nomefascicolo

        cercadoc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pressing Enter prepares the same search form as the advanced search. Here the final pause is
    ''' 900, flagricercalanciatadalformprincipale is set to 1, and the form opens non-modally with
    ''' Show instead of ShowDialog.
    ''' </summary>
    Private Sub text_cerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_cerca.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cercadoc.Dispose()
            cercadoc.caricacarpette()
            cercadoc.combo_carpette.Text = principale.appoggiocategoria
            loading.Pausa(90)
            cercadoc.combo_sottocarpetta.Text = nomesottocarpette
            loading.Pausa(90)
            cercadoc.combo_fascicoli.Text = nomefascicolo
            loading.Pausa(900)
            cercadoc.flagricercalanciatadalformprincipale = 1
            cercadoc.Show()
        End If
    End Sub

    ''' <summary>
    ''' Every change to the text is copied at once into the search boxes of four other forms, so
    ''' they all hold the same query.
    ''' </summary>
    Private Sub text_cerca_TextChanged(sender As Object, e As EventArgs) Handles text_cerca.TextChanged
        principale.text_cerca.Text = text_cerca.Text
        visualizza_sottocarpette.text_cerca.Text = text_cerca.Text
        visualizza_sottofascicoli.text_cerca.Text = text_cerca.Text
        cercadoc.textcerca.Text = text_cerca.Text
    End Sub

    Private Sub BunifuTextBox1_TextChanged(sender As Object, e As EventArgs) Handles BunifuTextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Enter reloads the document list first and recounts after, so the counter reflects the
    ''' reloaded data.
    ''' </summary>
    Private Sub BunifuTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            caricadocumenti()
            contatore()

        End If

    End Sub

    Private Sub KryptonLabel1_Paint(sender As Object, e As PaintEventArgs) Handles KryptonLabel1.Paint

    End Sub

    ''' <summary>
    ''' Copies the chosen search mode into the matching combo on the other three forms.
    ''' </summary>
    Private Sub cercaper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cercaper.SelectedIndexChanged
        principale.cercaper.Text = cercaper.Text
        visualizza_sottofascicoli.cercaper.Text = cercaper.Text
        visualizza_sottocarpette.cercaper.Text = cercaper.Text
        cercadoc.cercaper.Text = cercaper.Text
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        Try
            ' Disposing resets the insert form. id_sottocarpetta is stored on principale and the
            ' current names and page tag "fascicoli" are set on the fresh instance before it
            ' opens.
            inseriscidocumenti.Dispose()

            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = nomefascicolo
            inseriscidocumenti.pagina = "fascicoli"
            ' Unlike the memo and group dialogs, nothing is reloaded after this dialog closes.
            inseriscidocumenti.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets both page tags to "vis_fascicolo" on a fresh memo form, then reloads and recounts after
    ''' the modal dialog closes.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        inseriscimemo.Dispose()
        inseriscimemo.page = "vis_fascicolo"
        inseriscimemo.pagecontrollosottocarpetta = "vis_fascicolo"
        inseriscimemo.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    ''' <summary>
    ''' After the sub-file dialog closes, only contatore runs and the list is not reloaded.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        crea_sottofascicolo.Dispose()
        crea_sottofascicolo.page = "aggiungisottofascicolo"
        crea_sottofascicolo.ShowDialog()
        contatore()

    End Sub

    ''' <summary>
    ''' Has the same body as ToolStripMenuItem16_Click, so the button and the menu item open the
    ''' group manager in the same way.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Fascicoli"
        gestione_gruppi.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    ''' <summary>
    ''' Opens the group manager for category "Fascicoli" in mode "contenitori", then refreshes the
    ''' list and counter.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Fascicoli"
        gestione_gruppi.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    Private Sub ordinamento1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ordinamento1.SelectedIndexChanged

    End Sub

    Private Sub ck_rilievo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_rilievo.CheckedChanged

    End Sub

    ''' <summary>
    ''' The reload hangs on Click, not on CheckedChanged, so setting Checked in code does not
    ''' trigger it.
    ''' </summary>
    Private Sub ck_rilievo_Click(sender As Object, e As EventArgs) Handles ck_rilievo.Click
        caricadocumenti()
    End Sub

    Private Sub KryptonPanel8_Paint(sender As Object, e As PaintEventArgs) Handles KryptonPanel8.Paint

    End Sub

    Private Sub KryptonLabel1_Click(sender As Object, e As EventArgs) Handles KryptonLabel1.Click

    End Sub

    ''' <summary>
    ''' Opens the memo viewer for this page with estraiunastampa set to "pdf". No reload follows.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_fascicolo"
        visualizzamemo.estraiunastampa = "pdf"
        visualizzamemo.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs)
        'aggiunta ai preferiti
        principale.aggiungiapreferiti(Me.ListView1.SelectedItems(0).SubItems(5).Text)
    End Sub

    ''' <summary>
    ''' Favorites are keyed by subitem 5. There is no Try here, so clicking with no row selected
    ''' throws.
    ''' </summary>
    Private Sub AggiungiAPreferitiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem.Click
        principale.aggiungiapreferiti(Me.ListView1.SelectedItems(0).SubItems(5).Text)
    End Sub

    Private Sub AggiungiAPreferitiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem1.Click
        principale.aggiungiapreferiti(Me.ListView1.SelectedItems(0).SubItems(5).Text)
    End Sub

    ''' <summary>
    ''' Delegates through PerformClick, so both menu entries follow the single move path below.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click_2(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        SpostaDiCategoriaToolStripMenuItem.PerformClick()
    End Sub

    Private Sub SpostaDiCategoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaDiCategoriaToolStripMenuItem.Click
        sposta_documento_categoria.Dispose()
        sposta_documento_categoria.iddocumento = Me.ListView1.SelectedItems(0).SubItems(5).Text
        sposta_documento_categoria.page = "fascicoli"
        sposta_documento_categoria.ShowDialog()
        ' The list is reloaded only when the move dialog sets aggionaform to "si". Any other value
        ' leaves the list unchanged.
        If sposta_documento_categoria.aggionaform = "si" Then
            caricadocumenti()
            contatore()
        End If
    End Sub
End Class
