Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Accesso con i form del programma (login, gestione_utenti) su una copia fresca del database
''' spedito. I form leggono la connessione da loading.stringa_connect_db (istanza predefinita di
''' My.Forms), che qui punta alla copia.
''' </summary>
<Collection("database")>
Public Class LoginTests
    Implements IDisposable

    Private ReadOnly copia_db As String

    Public Sub New()
        copia_db = Path.Combine(Path.GetTempPath(), "fennevia_login_" & Guid.NewGuid().ToString("N") & ".dan")
        File.Copy(database_spedito(), copia_db)
        Dim ld As Global.fennevia.loading = CType(form_predefinito("loading"), Global.fennevia.loading)
        ld.stringa_connect_db = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & copia_db & ";Jet OLEDB:Database Password="
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            File.Delete(copia_db)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Il database spedito: FENNEVIA_TEST_DB, oppure fennevia.dan accanto ai test, oppure
    ''' 003_fennevia/src/database/fennevia.dan cercato risalendo dalla cartella dei test.
    ''' </summary>
    Private Shared Function database_spedito() As String
        Dim da_ambiente As String = Environment.GetEnvironmentVariable("FENNEVIA_TEST_DB")
        If Not String.IsNullOrEmpty(da_ambiente) Then Return da_ambiente
        Dim cartella As String = AppDomain.CurrentDomain.BaseDirectory
        If File.Exists(Path.Combine(cartella, "fennevia.dan")) Then Return Path.Combine(cartella, "fennevia.dan")
        Dim d As DirectoryInfo = New DirectoryInfo(cartella)
        While d IsNot Nothing
            Dim candidato As String = Path.Combine(d.FullName, "003_fennevia", "src", "database", "fennevia.dan")
            If File.Exists(candidato) Then Return candidato
            d = d.Parent
        End While
        Throw New FileNotFoundException("Database spedito fennevia.dan non trovato")
    End Function

    ''' <summary>Istanza predefinita di un form del programma (My.Forms.nome).</summary>
    Private Shared Function form_predefinito(ByVal nome As String) As Object
        Dim programma As Assembly = GetType(Global.fennevia.login).Assembly
        Dim my_project As Type = programma.GetType("fennevia.My.MyProject", True)
        Dim forms As Object = my_project.GetProperty("Forms", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing, Nothing)
        Return forms.GetType().GetProperty(nome).GetValue(forms, Nothing)
    End Function

    <Fact>
    Public Sub Amministratore_con_admin_entra_con_tutti_i_diritti()
        Dim f As New Global.fennevia.login()
        Try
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
        Dim colonne As String() = Global.fennevia.gestione_utenti.colonne_diritti
        Dim diritti(colonne.Length - 1) As Boolean
        diritti(Array.IndexOf(colonne, "documenti_inserisci")) = True
        diritti(Array.IndexOf(colonne, "visualizza_log")) = True

        Dim g As New Global.fennevia.gestione_utenti()
        Try
            Assert.Equal("", g.salva_utente(0, "mario.rossi", "segreta1", "Mario", "Rossi", "mario@esempio.it", diritti))
            ' Lo stesso nome utente non si può aggiungere due volte.
            Assert.NotEqual("", g.salva_utente(0, "mario.rossi", "altra123", "Mario", "Rossi", "", diritti))
        Finally
            g.Dispose()
        End Try

        Dim f As New Global.fennevia.login()
        Try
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
End Class
