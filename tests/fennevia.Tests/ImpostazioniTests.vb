Imports Xunit

''' <summary>
''' La finestra Impostazioni salva le scelte dove l'avvio (loading.passi_avvio.vb) le rilegge, e la casella
''' Preferiti di visualizza aggiunge e toglie la riga di preferiti.
''' </summary>
<Collection("database")>
Public Class ImpostazioniTests
    Implements IDisposable

    Private ReadOnly archivio As New ArchivioDiProva()
    Private ReadOnly file_ini As String = Application.StartupPath & "\impostazioni.ini"
    ' Chiavi dell'ini toccate dai test, con il valore di prima ("" = chiave assente)
    Private ReadOnly chiavi_originali As New List(Of String())

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each c As String() In chiavi_originali
            ArchivioDiProva.Caricamento.scrivi_ini(file_ini, c(0), c(1), If(c(2) = "", Nothing, c(2)))
        Next
        archivio.Dispose()
    End Sub

    Private Function leggi(ByVal sezione As String, ByVal chiave As String) As String
        Return CStr(ArchivioDiProva.Caricamento.leggi_ini(file_ini, sezione, chiave))
    End Function

    Private Sub ricorda(ByVal sezione As String, ByVal chiave As String)
        chiavi_originali.Add(New String() {sezione, chiave, leggi(sezione, chiave)})
    End Sub

    <Fact>
    Public Sub Le_impostazioni_salvate_sono_quelle_che_l_avvio_rilegge()
        ' Sezioni e chiavi come le legge loading.passi_avvio.vb (passi 3, 21 e seguenti) e loading.caricamento_hash_timer.vb.
        ricorda("Addon", "percorsodropbox")
        ricorda("Addon", "percorso_onedrive")
        ricorda("Addon", "percorso_googledrive")
        ricorda("Addon", "percorso_personalizzato")
        ricorda("Autosave", "autosavedropbox")
        ricorda("Autosave", "autosaveonedrive")
        ricorda("Autosave", "autosavegoogledrive")
        ricorda("Autosave", "autosavepersonalizzato")
        ricorda("Generale", "giornipromemoriacompattazione")
        ricorda("Generale", "numerorecentidacaricare")
        ricorda("ColoreForm", "coloreform")
        ricorda("pdf", "dimensione_importa_file")
        ricorda("Upload_File", "traferimento_file_windows")

        ' I gestori aggiornano anche principale (menu cloud, copie in memoria): se principale non
        ' si crea, il test si ferma qui invece che nella finestra d'errore del gestore.
        Dim p As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
        p.verificacloud()

        Dim f As New Global.fennevia.impostazioni()
        Try
            ' Scheda cloud e il suo "Salva modifiche"
            f.percorsodropbox.Text = "C:\Cloud\Dropbox"
            f.percorso_onedrive.Text = "C:\Cloud\OneDrive"
            f.percorso_googledrive.Text = "C:\Cloud\Google Drive"
            f.percorso_personalizzato.Text = "C:\Cloud\Personale"
            f.autosavedropbox.Value = True
            f.autosaveonedrive.Value = False
            f.autosavegoogledrive.Value = True
            f.autosavepersonalizzato.Value = False
            ArchivioDiProva.Esegui(f, "bt_salva_cloud_Click", f.bt_salva_cloud)

            ' Scelte della scheda principale, salvate appena fatte
            Dim compattazione As Object = f.ck_compattazione
            compattazione.Items.Add("Disattiva")
            compattazione.Items.Add(90)
            compattazione.SelectedIndex = 1
            ArchivioDiProva.Esegui(f, "ck_compattazione_SelectedIndexChanged", compattazione)

            Dim recenti As Object = f.combo_recenti
            recenti.Items.Add(30)
            recenti.SelectedIndex = 0
            ArchivioDiProva.Esegui(f, "combo_recenti_SelectedIndexChanged", recenti)

            Dim colore As Object = f.selezionacolore
            colore.Items.Add("Verde")
            colore.SelectedIndex = 0
            ArchivioDiProva.Esegui(f, "selezionacolore_SelectedIndexChanged", colore)

            Dim dim_file As Object = f.combo_dim_file
            dim_file.Items.Add("750.0F, 720.0F")
            dim_file.SelectedIndex = 0
            ArchivioDiProva.Esegui(f, "combo_dim_file_SelectedIndexChanged", dim_file)

            Dim trasferimento As Object = f.traferimento_file_windows
            trasferimento.Checked = True
            ArchivioDiProva.Esegui(f, "traferimento_file_windows_Click", trasferimento)
        Finally
            f.Dispose()
        End Try

        Assert.Equal("C:\Cloud\Dropbox", leggi("Addon", "percorsodropbox"))
        Assert.Equal("C:\Cloud\OneDrive", leggi("Addon", "percorso_onedrive"))
        Assert.Equal("C:\Cloud\Google Drive", leggi("Addon", "percorso_googledrive"))
        Assert.Equal("C:\Cloud\Personale", leggi("Addon", "percorso_personalizzato"))
        ' [Autosave]: 0 = salvataggio automatico attivo
        Assert.Equal("0", leggi("Autosave", "autosavedropbox"))
        Assert.Equal("1", leggi("Autosave", "autosaveonedrive"))
        Assert.Equal("0", leggi("Autosave", "autosavegoogledrive"))
        Assert.Equal("1", leggi("Autosave", "autosavepersonalizzato"))
        Assert.Equal("90", leggi("Generale", "giornipromemoriacompattazione"))
        Assert.Equal("30", leggi("Generale", "numerorecentidacaricare"))
        Assert.Equal("Verde", leggi("ColoreForm", "coloreform"))
        Assert.Equal("750.0F, 720.0F", leggi("pdf", "dimensione_importa_file"))
        Assert.Equal("1", leggi("Upload_File", "traferimento_file_windows"))

        ' Le copie in memoria che il programma usa senza rileggere l'ini
        Dim ld As Global.fennevia.loading = ArchivioDiProva.Caricamento
        Assert.Equal("C:\Cloud\Dropbox", ld.percorsodropbox.Text)
        Assert.Equal("750.0F, 720.0F", ld.dimensione_importa_file.Text)
        Assert.Equal(1, p.trasfermento_file_windows)
    End Sub

    <Fact>
    Public Sub Il_servizio_promemoria_attivato_avvia_l_agenda_accanto_al_programma()
        ricorda("Generale", "avvioagenda")
        Dim collegamento As String = IO.Path.Combine(Application.StartupPath, "Gestione Eventi.lnk")
        Dim gia_avviati As Integer() = ProcessiPerNome("evento").Select(Function(p) p.Id).ToArray()
        Dim agenda As Func(Of Process()) = Function() ProcessiPerNome("evento").Where(Function(p) Not gia_avviati.Contains(p.Id)).ToArray()
        ' Come dopo l'avvio: principale sa la cartella del programma.
        Global.fennevia.My.MyProject.Forms.principale.patch_avvioapplicazione = Application.StartupPath
        Dim f As New Global.fennevia.impostazioni()
        Try
            ' Clic sull'interruttore "Servizio Promemoria", Si alla domanda.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "avvio_evento_MouseClick", f.avvio_evento, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            Assert.True(f.avvio_evento.Value)
            Assert.Equal("0", leggi("Generale", "avvioagenda"))
            Assert.True(IO.File.Exists(collegamento))
            ' evento.exe gira accanto al programma, e non si chiude aprendo l'archivio.
            Dim limite As Date = Now.AddSeconds(10)
            Do Until agenda().Length > 0 OrElse Now > limite
                Threading.Thread.Sleep(100)
            Loop
            Threading.Thread.Sleep(4000)
            Assert.NotEmpty(agenda())
        Finally
            f.Dispose()
            For Each p As Process In agenda()
                p.Kill()
            Next
            IO.File.Delete(collegamento)
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue("Agenda", False)
        End Try
    End Sub

    <Fact>
    Public Sub La_casella_preferiti_aggiunge_e_toglie_il_documento()
        Dim p As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
        Const id_documento As Integer = 987654
        Assert.Equal("False", CStr(p.ckpreferiti(id_documento)))

        Dim v As New Global.fennevia.visualizza()
        Try
            v.idappoggio = id_documento
            Dim preferiti As Object = v.ck_preferiti

            ' Clic sulla casella: si spunta e il gestore aggiunge la riga
            preferiti.Checked = True
            ArchivioDiProva.Esegui(v, "ck_preferiti_Click", preferiti)
            Assert.Equal("True", CStr(p.ckpreferiti(id_documento)))

            ' Secondo clic: si toglie la spunta e il gestore cancella la riga
            preferiti.Checked = False
            ArchivioDiProva.Esegui(v, "ck_preferiti_Click", preferiti)
            Assert.Equal("False", CStr(p.ckpreferiti(id_documento)))
        Finally
            v.Dispose()
        End Try
    End Sub
End Class
