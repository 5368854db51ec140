' Loads the form that lists the documents of one sub-folder and prepares it for use. On wide
' screens it sizes the window, then applies the shared theme colours. It registers the icon images
' at fixed positions and enables each cloud-sharing menu item only when its folder exists. It
' copies the current selection, sort choice, date range and search text from the other open forms
' before calling caricadocumenti, caricacercaper and the other loaders. A wait window stays open
' from the start of loading until the very end.
Imports System.TimeSpan
Imports System.DateTime
Imports Saraff.Twain
Imports System.Drawing
Imports System.IO
Imports System.Data.OleDb
Imports fennevia.AdvancedSortableListView


Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    Private Sub visualizza_sottofascicoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Resizing happens only on screens wider than 1600 pixels; narrower screens keep the
        ' designer size.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then


            ' Width is scaled by 1/1.6 and height by 1/1.3, and each Double result is converted to
            ' Integer. On a 1920x1080 screen the form becomes 1200x831, because 1080/1.3 ≈ 830.77
            ' rounds to 831.
            Me.Size = New System.Drawing.Size(Val(My.Computer.Screen.Bounds.Width) / 1.6, Val(My.Computer.Screen.Bounds.Height) / 1.3)

            ' The form is moved 120 pixels left of its current position, so the larger window sits
            ' further left.
            Me.Left = Me.Left - 120
        End If


        ' Double buffering cuts flicker while the list and the many coloured panels repaint.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' The form stays above other windows during loading and is released at the end of this
        ' handler.
        Me.TopMost = True
        attendere.Show()
        ' Pausa(0) is called between showing the wait window and starting the rest of the loading.
        loading.Pausa(0)
        Me.Icon = principale.Icon

        appoggio_categoria = principale.appoggiocategoria


        ' Theme colours come from three shared components. The +35 shade is lighter than the base,
        ' and the +65 shade used further down is lighter still. Color.FromArgb throws when a
        ' component passes 255, so each base component must be at most 190 for every shade in this
        ' handler to be valid.
        KryptonPanel8.StateCommon.Color1 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        KryptonPanel8.StateCommon.Color2 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        PanelEx3.Style.BackColor1.Color = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        PanelEx3.Style.BackColor2.Color = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        ' Every image in this list is 48x48 at 32-bit depth, which keeps PNG transparency.
        LargeImageList.ImageSize = New Size(48, 48)
        SmallImageList.ImageSize = New Size(20, 20)
        LargeImageList.ColorDepth = ColorDepth.Depth32Bit
        ' The Integer passed first is converted to the string key "0", "1" and so on. Because the
        ' images are appended in order, each image's position in the list equals its key.
        ' Inserting or reordering entries shifts every later index.
        LargeImageList.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\categorie.png"))
        LargeImageList.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum.png"))
        LargeImageList.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum1.png"))
        LargeImageList.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\pdf1.png"))
        LargeImageList.Images.Add(4, ImmagineDaFile(Application.StartupPath & "\icon\pdf2.png"))
        LargeImageList.Images.Add(5, ImmagineDaFile(Application.StartupPath & "\icon\pdflock.png"))
        LargeImageList.Images.Add(6, ImmagineDaFile(Application.StartupPath & "\icon\carpette\indietro.png"))
        LargeImageList.Images.Add(7, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_sottocarpetta.png"))
        LargeImageList.Images.Add(8, ImmagineDaFile(Application.StartupPath & "\icon\mergepdf.png"))
        LargeImageList.Images.Add(9, ImmagineDaFile(Application.StartupPath & "\icon\icona_menu.png"))
        LargeImageList.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2.png"))
        LargeImageList.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3.png"))
        LargeImageList.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4.png"))
        LargeImageList.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5.png"))
        LargeImageList.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6.png"))
        LargeImageList.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))
        LargeImageList.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\attiva_evento.png"))
        LargeImageList.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7.png"))
        LargeImageList.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8.png"))
        LargeImageList.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9.png"))
        LargeImageList.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\carpette\icon_note.png"))
        LargeImageList.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\memo.png"))
        LargeImageList.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\add_memo.png"))
        LargeImageList.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))
        LargeImageList.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\add_promemoria.png"))
        LargeImageList.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_documento.png"))
        LargeImageList.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum1a.png"))
        LargeImageList.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2a.png"))
        LargeImageList.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3a.png"))
        LargeImageList.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4a.png"))
        LargeImageList.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5a.png"))
        LargeImageList.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6a.png"))
        LargeImageList.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7a.png"))
        LargeImageList.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8a.png"))
        LargeImageList.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9a.png"))
        LargeImageList.Images.Add(35, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_memo.png"))
        LargeImageList.Images.Add(36, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_fascicolo.png"))
        LargeImageList.Images.Add(37, ImmagineDaFile(Application.StartupPath & "\icon\carpette\archivia_email.png"))
        LargeImageList.Images.Add(38, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_entrata.png"))
        LargeImageList.Images.Add(39, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_uscita.png"))
        LargeImageList.Images.Add(40, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_inviate.png"))
        LargeImageList.Images.Add(41, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_rubrica.png"))
        LargeImageList.Images.Add(42, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_entrata.png"))
        LargeImageList.Images.Add(43, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_uscita.png"))
        LargeImageList.Images.Add(44, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\anno_archivio_email.png"))
        LargeImageList.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\xls.png"))
        LargeImageList.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\doc.png"))
        LargeImageList.Images.Add(47, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\ppt.png"))
        LargeImageList.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\zip.png"))
        LargeImageList.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\rar.png"))

        ' Each cloud-sharing menu item is enabled only when its configured folder exists on disk.
        ' Reading it happens once, at load time.
        If IO.Directory.Exists(loading.percorsodropbox.Text) = False Then
            CondividiconDropBoxToolStripMenuItem.Enabled = False
        Else
            CondividiconDropBoxToolStripMenuItem.Enabled = True

        End If

        If IO.Directory.Exists(loading.percorso_onedrive.Text) = False Then
            OneDriveToolStripMenuItem.Enabled = False
        Else
            OneDriveToolStripMenuItem.Enabled = True

        End If
        If IO.Directory.Exists(loading.percorso_googledrive.Text) = False Then
            GoogleDriveToolStripMenuItem.Enabled = False
        Else
            GoogleDriveToolStripMenuItem.Enabled = True

        End If
        ' The custom cloud path is also explicitly disabled when its text is empty, not only when
        ' the folder is missing.
        If IO.Directory.Exists(loading.percorso_personalizzato.Text) = False Or loading.percorso_personalizzato.Text = "" Then
            CloudPersonalizzatoToolStripMenuItem.Enabled = False
        Else
            CloudPersonalizzatoToolStripMenuItem.Enabled = True

        End If
        ' This needs at least one selected item in visualizza_fascicoli.ListView1; with no
        ' selection, Item(0) throws and loading stops. The name is taken from the first column of
        ' the first selected row.
        nomesottofascicolo = visualizza_fascicoli.ListView1.SelectedItems.Item(0).SubItems(0).Text

        ' The sub-folder ID and the names of the outer levels come from visualizza_fascicoli as
        ' they stand when this form opens. They are later used in the title bar.
        id_sottocarpetta = visualizza_fascicoli.id_sottocarpetta
        nomesottocarpette = visualizza_fascicoli.nomesottocarpette
        nomefascicolo = visualizza_fascicoli.nomefascicolo

        principale.attiva_admin()

        ' Both the small and the large icon views use the 48-pixel list, so icons keep the same
        ' index in every view mode.
        ListView1.SmallImageList = LargeImageList
        ListView1.LargeImageList = LargeImageList

        ' The three sort fields are added before the Text is copied from principale, so the copied
        ' choice can match one of them.
        ordinamento.Items.Add("Nome del documento")
        ordinamento.Items.Add("Data di creazione")
        ordinamento.Items.Add("Data di scadenza")
        ordinamento.Text = principale.ordinamento.Text

        ' Ascending and descending are copied from principale in the same way as the sort field.
        ordinamento1.Items.Add("Crescente")
        ordinamento1.Items.Add("Decrescente")
        ordinamento1.Text = principale.ordinamento1.Text


        ' The date filters copy the range from visualizza_sottocarpette. Only the date part is
        ' kept.
        ordina_data_da.Value = visualizza_sottocarpette.ordina_data_da.Value.Date
        ordina_data_a.Value = visualizza_sottocarpette.ordina_data_a.Value.Date


        ' Documents are loaded only after the context, sort choice and date range have been set,
        ' and before the title and counter are filled in.
        caricadocumenti()

        ' The title shows the path as category / sub-folder / folder / sub-folder, each level
        ' followed by its ID. For example: "Cat ( ID : 3 ) / Sub ( ID : 7 ) / Folder ( ID : 12 ) /
        ' Part ( ID : 40 )". The first and last two IDs come from principale; the second comes
        ' from visualizza_fascicoli.
        txt_titolo.Text = appoggio_categoria & " ( ID : " & My.Forms.principale.appoggio_idcarpetta & " ) / " & nomesottocarpette & " ( ID : " & id_sottocarpetta & " )" & " / " & visualizza_fascicoli.nomefascicolo & " ( ID : " & principale.flag_aggiungifascicolo_idassociato & " )" & " / " & nomesottofascicolo & " ( ID : " & principale.flag_aggiungisottofascicolo_idassociato & " )"

        ' contatore runs after caricadocumenti, once the list has been filled.
        contatore()
        ' Always-on-top ends here, once the main loading is done; the remaining steps only style
        ' controls and apply the search.
        Me.TopMost = False
        sopra.Height = 32

        ' The search bar uses the base colour as background, the +35 shade for the watermark and
        ' the +65 shade for text.
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        text_cerca.WatermarkColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        text_cerca.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        text_cerca.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        ' Each separator is set to its text box's width so the underline spans the whole box.
        separator_cerca_text.Width = text_cerca.Width
        separator_cerca_text.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        BunifuTextBox1.WatermarkColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        BunifuTextBox1.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        BunifuTextBox1.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        separator_filtro.Width = BunifuTextBox1.Width
        separator_filtro.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)


        ' The sort combos use the +35 shade for background and border and the +65 shade for the
        ' indicator. White is used for text and highlighted items.
        ordinamento.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        ordinamento.BackgroundColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento.BorderColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento.ItemBorderColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ordinamento.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento.ItemHighLightForeColor = Color.White
        ordinamento.ForeColor = Color.White

        ordinamento1.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        ordinamento1.BackgroundColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento1.BorderColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento1.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ordinamento1.ItemHighLightForeColor = Color.White
        ordinamento1.ForeColor = Color.White
        ' The search text is copied from principale before caricacercaper runs.
        text_cerca.Text = principale.text_cerca.Text
        caricacercaper()
        ' The wait window shown at the start closes only after every loading and styling step
        ' above has finished.
        attendere.Close()

    End Sub
End Class
