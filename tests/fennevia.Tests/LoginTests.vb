Imports Xunit

''' <summary>
''' Accesso con i form del programma (login, gestione_utenti) su una copia fresca del database
''' spedito. I form leggono la connessione da loading.stringa_connect_db (istanza predefinita di
''' My.Forms), che qui punta alla copia.
''' </summary>
<Collection("database")>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so each test gets its own copy of
    ''' the database, and Dispose releases it when the test ends.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()

    Public Sub Dispose() Implements IDisposable.Dispose
        archivio.Dispose()
    End Sub

    <Fact>
    Public Sub Amministratore_con_admin_entra_con_tutti_i_diritti()
        ' The login form is used without being shown. verifica_credenziali returns whether the
        ' pair matches and fills the user fields on the same instance, which the asserts below
        ' then read.
        Dim f As New Global.fennevia.login()
        Try
            ' The shipped database must accept Amministratore with admin, and every rights flag
            ' that login exposes must come out True for that account.
            Assert.True(f.verifica_credenziali("Amministratore", "admin"))
            Assert.Equal("Amministratore", f.nomeutente)
            Assert.True(f.raccoglitori_inserisci)
            Assert.True(f.raccoglitori_modifica)
            Assert.True(f.raccoglitori_elimina)
            Assert.True(f.documenti_inserisci)
            Assert.True(f.documenti_modifica)
            Assert.True(f.documenti_elimina)
            Assert.True(f.accessogestioneutenti)
            Assert.True(f.accesso_archivio_password)
            Assert.True(f.accesso_rubrica)
            Assert.True(f.modifica_impostazioni)
            Assert.True(f.visualizza_log)
            Assert.True(f.accesso_applicativo_promemoria)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Password_errata_o_utente_sconosciuto_rifiutati()
        Dim f As New Global.fennevia.login()
        Try
            ' Three failed checks run in a row on the same form: a wrong password, an empty
            ' password and an unknown user. Afterwards the flags are still False and nomeutente is
            ' still empty, so a rejected check sets no rights.
            Assert.False(f.verifica_credenziali("Amministratore", "sbagliata"))
            Assert.False(f.verifica_credenziali("Amministratore", ""))
            Assert.False(f.verifica_credenziali("Nessuno", "admin"))
            Assert.False(f.raccoglitori_inserisci)
            Assert.False(f.accessogestioneutenti)
            Assert.Equal("", f.nomeutente)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Utente_aggiunto_da_gestione_utenti_entra_con_i_suoi_diritti()
        ' The order of colonne_diritti fixes the order of the Boolean array that salva_utente
        ' takes. Only the two positions looked up by name are True; every other position keeps the
        ' default False.
        Dim colonne As String() = Global.fennevia.gestione_utenti.colonne_diritti
        Dim diritti(colonne.Length - 1) As Boolean
        diritti(Array.IndexOf(colonne, "documenti_inserisci")) = True
        diritti(Array.IndexOf(colonne, "visualizza_log")) = True

        Dim g As New Global.fennevia.gestione_utenti()
        Try
            ' salva_utente returns an empty string when the save succeeds and a message when it
            ' fails. With 0 as the first argument, it adds a new user here.
            Assert.Equal("", g.salva_utente(0, "mario.rossi", "segreta1", "Mario", "Rossi", "mario@esempio.it", diritti))
            ' Lo stesso nome utente non si può aggiungere due volte.
            Assert.NotEqual("", g.salva_utente(0, "mario.rossi", "altra123", "Mario", "Rossi", "", diritti))
        Finally
            g.Dispose()
        End Try

        Dim f As New Global.fennevia.login()
        Try
            ' The rejected duplicate carried altra123, so that password must not have replaced
            ' segreta1.
            Assert.False(f.verifica_credenziali("mario.rossi", "altra123"))
            Assert.True(f.verifica_credenziali("mario.rossi", "segreta1"))
            Assert.Equal("mario.rossi", f.nomeutente)
            Assert.Equal("mario@esempio.it", f.email_untente)
            Assert.True(f.documenti_inserisci)
            Assert.True(f.visualizza_log)
            Assert.False(f.documenti_elimina)
            Assert.False(f.raccoglitori_inserisci)
            Assert.False(f.accessogestioneutenti)
            Assert.False(f.modifica_impostazioni)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub La_password_di_servizio_del_reset_fa_entrare_solo_il_suo_utente()
        ' genera_password_provvisoria calcola la password che recuperopassword manda per e-mail.
        Dim g As New Global.fennevia.genera_password_provvisoria()
        ' servizio is declared outside the Try so that it still holds the generated password after
        ' g is disposed.
        Dim servizio As String
        Try
            ' The generator's input is the installation id held by the loading form, joined with
            ' "||" and the user name, plus today's day and year.
            g.id_installazione.Text = ArchivioDiProva.Caricamento.id_installazione & "||Amministratore"
            g.giorno.Text = Now.Day
            g.anno.Text = Now.Year
            g.email.Text = "amministratore@esempio.it"
            ' The button handler is called by name through Esegui while ConDialoghiChiusi handles
            ' any dialog it opens. The generated password is then read from pswgenerata.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(g, "KryptonButton1_Click", g.KryptonButton1))
            servizio = g.pswgenerata.Text
        Finally
            g.Dispose()
        End Try
        Dim f As New Global.fennevia.login()
        Try
            ' The same password must let in Amministratore and no other user, so it is tied to the
            ' user name it was generated for.
            Assert.True(f.verifica_credenziali("Amministratore", servizio))
            Assert.False(New Global.fennevia.login().verifica_credenziali("mario.rossi", servizio))
            ' Vale solo oggi: quella dello stesso giorno senza il mese (uguale in ogni mese) no
            Dim ld As Global.fennevia.loading = ArchivioDiProva.Caricamento
            Assert.False(f.verifica_credenziali("Amministratore", ld.SHA1(ld.MD5(ld.id_installazione & "||Amministratore" & Now.Day & Now.Year)).Substring(0, 20).Replace("-", "")))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
