Imports System.Collections.Generic
Imports System.Reflection
Imports Xunit

''' <summary>
''' La finestra Impostazioni salva le scelte dove l'avvio (loading.4.vb) le rilegge, e la casella
''' Preferiti di visualizza aggiunge e toglie la riga di preferiti. Il database è la copia fresca
''' che LoginTests prepara (e cancella) e su cui punta loading.stringa_connect_db.
''' </summary>
<Collection("database")>
Public Class ImpostazioniTests
    Implements IDisposable

    Private Const Tutti As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Private ReadOnly archivio As LoginTests
    Private ReadOnly file_ini As String = Application.StartupPath & "\impostazioni.ini"
    ' Chiavi dell'ini toccate dai test, con il valore di prima ("" = chiave assente)
    Private ReadOnly chiavi_originali As New List(Of String())

    Public Sub New()
        archivio = New LoginTests()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Dim ld As Global.fennevia.loading = caricamento()
            For Each c As String() In chiavi_originali
                ld.scrivi_ini(file_ini, c(0), c(1), If(c(2) = "", Nothing, c(2)))
            Next
        Catch
        End Try
        archivio.Dispose()
    End Sub

    ''' <summary>Istanza predefinita (My.Forms) di un form, con l'aiuto già scritto in LoginTests.</summary>
    Private Shared Function istanza_predefinita(ByVal nome As String) As Object
        Dim aiuto As MethodInfo = GetType(LoginTests).GetMethod("form_predefinito", BindingFlags.Static Or BindingFlags.NonPublic)
        Return aiuto.Invoke(Nothing, New Object() {nome})
    End Function

    Private Shared Function caricamento() As Global.fennevia.loading
        Return CType(istanza_predefinita("loading"), Global.fennevia.loading)
    End Function

    ''' <summary>Un controllo del form (i campi WithEvents sono Friend o Private).</summary>
    Private Shared Function controllo(ByVal form As Object, ByVal nome As String) As Object
        Dim p As PropertyInfo = form.GetType().GetProperty(nome, Tutti)
        If p IsNot Nothing Then Return p.GetValue(form, Nothing)
        Return form.GetType().GetField(nome, Tutti).GetValue(form)
    End Function

    ''' <summary>Esegue un gestore d'evento del form, come farebbe l'evento del controllo.</summary>
    Private Shared Sub gestore(ByVal form As Object, ByVal metodo As String, ByVal sender As Object, ByVal e As EventArgs)
        form.GetType().GetMethod(metodo, Tutti).Invoke(form, New Object() {sender, e})
    End Sub

    Private Function leggi(ByVal sezione As String, ByVal chiave As String) As String
        Return CStr(caricamento().leggi_ini(file_ini, sezione, chiave))
    End Function

    Private Sub ricorda(ByVal sezione As String, ByVal chiave As String)
        chiavi_originali.Add(New String() {sezione, chiave, leggi(sezione, chiave)})
    End Sub

    <Fact>
    Public Sub Le_impostazioni_salvate_sono_quelle_che_l_avvio_rilegge()
        ' Sezioni e chiavi come le legge loading.4.vb (passi 3, 21 e seguenti) e loading.8.vb.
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
        Dim p As Global.fennevia.principale = CType(istanza_predefinita("principale"), Global.fennevia.principale)
        p.verificacloud()

        Dim f As New Global.fennevia.impostazioni()
        Try
            ' Scheda cloud e il suo "Salva modifiche"
            controllo(f, "percorsodropbox").Text = "C:\Cloud\Dropbox"
            controllo(f, "percorso_onedrive").Text = "C:\Cloud\OneDrive"
            controllo(f, "percorso_googledrive").Text = "C:\Cloud\Google Drive"
            controllo(f, "percorso_personalizzato").Text = "C:\Cloud\Personale"
            controllo(f, "autosavedropbox").Value = True
            controllo(f, "autosaveonedrive").Value = False
            controllo(f, "autosavegoogledrive").Value = True
            controllo(f, "autosavepersonalizzato").Value = False
            gestore(f, "bt_salva_cloud_Click", controllo(f, "bt_salva_cloud"), EventArgs.Empty)

            ' Scelte della scheda principale, salvate appena fatte
            Dim compattazione As Object = controllo(f, "ck_compattazione")
            compattazione.Items.Add("Disattiva")
            compattazione.Items.Add(90)
            compattazione.SelectedIndex = 1
            gestore(f, "ck_compattazione_SelectedIndexChanged", compattazione, EventArgs.Empty)

            Dim recenti As Object = controllo(f, "combo_recenti")
            recenti.Items.Add(30)
            recenti.SelectedIndex = 0
            gestore(f, "combo_recenti_SelectedIndexChanged", recenti, EventArgs.Empty)

            Dim colore As Object = controllo(f, "selezionacolore")
            colore.Items.Add("Verde")
            colore.SelectedIndex = 0
            gestore(f, "selezionacolore_SelectedIndexChanged", colore, EventArgs.Empty)

            Dim dim_file As Object = controllo(f, "combo_dim_file")
            dim_file.Items.Add("750.0F, 720.0F")
            dim_file.SelectedIndex = 0
            gestore(f, "combo_dim_file_SelectedIndexChanged", dim_file, EventArgs.Empty)

            Dim trasferimento As Object = controllo(f, "traferimento_file_windows")
            trasferimento.Checked = True
            gestore(f, "traferimento_file_windows_Click", trasferimento, EventArgs.Empty)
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
        Dim ld As Global.fennevia.loading = caricamento()
        Assert.Equal("C:\Cloud\Dropbox", CStr(controllo(ld, "percorsodropbox").Text))
        Assert.Equal("750.0F, 720.0F", CStr(controllo(ld, "dimensione_importa_file").Text))
        Assert.Equal(1, p.trasfermento_file_windows)
    End Sub

    <Fact>
    Public Sub La_casella_preferiti_aggiunge_e_toglie_il_documento()
        Dim p As Global.fennevia.principale = CType(istanza_predefinita("principale"), Global.fennevia.principale)
        Const id_documento As Integer = 987654
        Assert.Equal("False", CStr(p.ckpreferiti(id_documento)))

        Dim v As New Global.fennevia.visualizza()
        Try
            v.idappoggio = id_documento
            Dim preferiti As Object = controllo(v, "ck_preferiti")

            ' Clic sulla casella: si spunta e il gestore aggiunge la riga
            preferiti.Checked = True
            gestore(v, "ck_preferiti_Click", preferiti, EventArgs.Empty)
            Assert.Equal("True", CStr(p.ckpreferiti(id_documento)))

            ' Secondo clic: si toglie la spunta e il gestore cancella la riga
            preferiti.Checked = False
            gestore(v, "ck_preferiti_Click", preferiti, EventArgs.Empty)
            Assert.Equal("False", CStr(p.ckpreferiti(id_documento)))
        Finally
            v.Dispose()
        End Try
    End Sub
End Class
