' Sets up the file-viewing window when it loads, sizing it to the screen, tinting its panels,
' search boxes and sort lists from the theme color held by loading, and filling a fixed image list
' used as item icons. It enables each cloud-sharing menu entry only when the matching folder path
' from loading exists on disk. The folder context (names and IDs) comes from principale and
' visualizza_sottocarpette, which must already be open, and the sort choice, date range and search
' text are copied from them so the view keeps the user's earlier settings. Documents are loaded
' only after all of that is in place, and a wait window stays up for the whole load.
Imports System.IO

Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    Private Sub visualizza_fascicoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only screens wider than 1600 pixels resize the window; for a 1920x1080 screen the size
        ' becomes 1920/1.6 = 1200 by 1080/1.3 ≈ 830.8, which becomes 831 when the Double is
        ' converted to the Integer that Size takes, and the window then moves 120 pixels left.
        If Val(My.Computer.Screen.Bounds.Width()) > 1600 Then
            Me.Size = New System.Drawing.Size(Val(My.Computer.Screen.Bounds.Width()) / 1.6, Val(My.Computer.Screen.Bounds.Height()) / 1.3)


            Me.Left = Me.Left - 120
        End If


        ' TopMost keeps the window above the others while it loads and is turned off again once
        ' the documents and counters are ready.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        ' The wait window opened here is closed at the end of this handler, so everything in
        ' between runs while it is visible.
        attendere.Show()
        loading.Pausa(0)
        Me.Icon = principale.Icon
        ' Every tinted color adds 35 or 65 to the theme components, and Color.FromArgb accepts
        ' only 0 to 255, so each base component must be 190 or less for this form to load.
        KryptonPanel8.StateCommon.Color1 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        KryptonPanel8.StateCommon.Color2 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        PanelEx3.Style.BackColor1.Color = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        PanelEx3.Style.BackColor2.Color = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)


        barra_superiore.StateCommon.Color1 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        barra_superiore.StateCommon.Color2 = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        ' Both sizes and the color depth are set before any image is added, so every icon is
        ' stored at 48x48 with 32-bit color.
        LargeImageList.ImageSize = New Size(48, 48)
        SmallImageList.ImageSize = New Size(20, 20)
        LargeImageList.ColorDepth = ColorDepth.Depth32Bit
        ' Each numeric key becomes the string key of the image, and positions follow the order of
        ' addition, so position 0 to 49 matches the number written in each call; anything
        ' selecting an icon by index relies on this order.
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




        ' Each pair of menu items (share and copy entries) is enabled only when the configured
        ' folder for that service exists on this machine.
        If Directory.Exists(loading.percorsodropbox.Text) = False Then
            condividiconDropBoxToolStripMenuItem.Enabled = False
            DropBoxToolStripMenuItem.Enabled = False
        Else
            condividiconDropBoxToolStripMenuItem.Enabled = True
            DropBoxToolStripMenuItem.Enabled = True
        End If
        If Directory.Exists(loading.percorso_onedrive.Text) = False Then
            OneDriveToolStripMenuItem.Enabled = False
            OneDriveToolStripMenuItem1.Enabled = False
        Else
            OneDriveToolStripMenuItem.Enabled = True
            OneDriveToolStripMenuItem1.Enabled = True
        End If
        If Directory.Exists(loading.percorso_googledrive.Text) = False Then
            GoogleDriveToolStripMenuItem.Enabled = False
            ToolStripMenuItem11.Enabled = False
        Else
            GoogleDriveToolStripMenuItem.Enabled = True
            ToolStripMenuItem11.Enabled = True
        End If
        ' An empty custom path also disables these entries.
        If Directory.Exists(loading.percorso_personalizzato.Text) = False Or loading.percorso_personalizzato.Text = "" Then
            CloudPersonalizzatoToolStripMenuItem.Enabled = False
            CloudPersonalizzatoToolStripMenuItem1.Enabled = False
        Else
            CloudPersonalizzatoToolStripMenuItem.Enabled = True
            CloudPersonalizzatoToolStripMenuItem.Enabled = True
        End If


        ' Zero means no subfolder was set yet, so the file name, subfolder ID and subfolder name
        ' are taken from visualizza_sottocarpette; its ListView1 must then have a selected item,
        ' otherwise SelectedItems(0) throws.
        If id_sottocarpetta = 0 Then

            nomefascicolo = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(0).Text

            id_sottocarpetta = visualizza_sottocarpette.id_sottocarpetta

            nomesottocarpette = visualizza_sottocarpette.nomesottocarpette


        End If


        principale.attiva_admin()


        ' The same 48x48 list serves both views, so small-icon views also show the large icons;
        ' SmallImageList is never attached here.
        ListView1.SmallImageList = LargeImageList


        ListView1.LargeImageList = LargeImageList


        ' The order of these entries fixes their positions in the list; setting Text afterwards
        ' selects the entry whose text matches the choice saved in principale.
        ordinamento.Items.Add("Nome del documento")

        ordinamento.Items.Add("Data di creazione")
        ordinamento.Items.Add("Data di scadenza")
        ordinamento.Text = principale.ordinamento.Text

        ordinamento1.Items.Add("Crescente")

        ordinamento1.Items.Add("Decrescente")
        ordinamento1.Text = principale.ordinamento1.Text


        ' Taking the Date part keeps only the date, independent of the current culture.
        ordina_data_da.Value = visualizza_sottocarpette.ordina_data_da.Value.Date
        ordina_data_a.Value = visualizza_sottocarpette.ordina_data_a.Value.Date


        ' Called only after the sort lists and date range hold their inherited values, so any
        ' reading of them during loading sees those values.
        caricadocumenti()

        ' The title path reads category (ID) / subfolder (ID) / file (ID), for example "Clienti (
        ' ID : 4 ) / Contratti ( ID : 12 ) / Rossi ( ID : 57 )", with the file ID read from
        ' principale.flag_aggiungifascicolo_idassociato.
        txt_titolo.Text = principale.appoggiocategoria & " ( ID : " & principale.appoggio_idcarpetta & " ) / " & nomesottocarpette & " ( ID : " & id_sottocarpetta & " )" & " / " & nomefascicolo & " ( ID : " & principale.flag_aggiungifascicolo_idassociato & " )"

        ' Runs after the documents are loaded, and TopMost is released only after it.
        contatore()
        Me.TopMost = False

        ' The strip height is fixed at 32 pixels and uses the untinted theme color, like PanelEx3.
        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        ' Each search box uses three shades: the base color for the background, +35 for the
        ' watermark and +65 for the text and its underline.
        text_cerca.WatermarkColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        text_cerca.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        text_cerca.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        ' The underline width matches the text box as sized when this line runs.
        separator_cerca_text.Width = text_cerca.Width
        separator_cerca_text.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        BunifuTextBox1.WatermarkColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        BunifuTextBox1.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        BunifuTextBox1.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        separator_filtro.Width = BunifuTextBox1.Width
        separator_filtro.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        ' Each sort list uses the same three shades; only ordinamento gets an item border color,
        ' and both lists draw their text and highlighted items in white.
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


        ' The search text is copied from principale before caricacercaper runs, so that call sees
        ' the inherited text.
        text_cerca.Text = principale.text_cerca.Text

        caricacercaper()

        ' Closing the wait window is the last step, after colors, documents and search settings
        ' are all applied.
        attendere.Close()


    End Sub
End Class
