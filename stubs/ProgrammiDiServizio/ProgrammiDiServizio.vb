' Sostituto dei programmi di servizio che i tre programmi avviano dalla cartella del programma: un solo
' programma, copiato con il nome di ognuno, che fa il lavoro del nome con cui è stato avviato.
' - chiusura_programma.exe [riavvia]: chiude il programma principale in corso; con "riavvia" lo riavvia.
' - compatta.exe: chiuso il programma principale, verifica e compatta l'archivio che impostazioni.ini
'   indica, poi riavvia il programma come dopo un backup.
' - manipoladb.exe: chiuso il programma principale, aggiunge all'archivio le colonne dello schema
'   spedito che gli mancano, poi riavvia il programma.
' - backup_manuale.exe: passa il lavoro ad autobackup.exe con "manuale".
' - attendere.exe: la finestra di attesa del programma principale, finché non viene terminato.
' - pulizie.exe, del_log.exe, ripristinabackup.exe, esporta.exe, evento.exe: vedi i loro file.
' - chat.exe, lancia_ftp.exe, Visualizza_backup_ftp.exe, fennevia_serv_autobackup.exe: la chat
'   dell'assistenza, il backup via FTP e il servizio di backup all'avvio del sistema, servizi del
'   produttore che qui non si possono avere: terminano subito senza collegarsi a nulla.
' Qui anche la parte comune a tutti: le cartelle dell'archivio che impostazioni.ini accanto al programma
' indica in [Percorsi], lette come le legge l'avvio del programma principale (loading.passi_avvio.vb), la riga di
' log come la scrive il programma, la chiusura e il riavvio del programma principale.
Imports System.Threading
Imports Mono.Data.Sqlite

Module ProgrammiDiServizio

    Sub Main(args As String())
        Select Case Path.GetFileNameWithoutExtension(Application.ExecutablePath).ToLowerInvariant()
            Case "chiusura_programma"
                ChiudiProgramma()
                If args.Contains("riavvia") Then AvviaProgramma()
            Case "compatta"
                AttendiChiusura()
                Compatta()
                AvviaProgramma()
            Case "manipoladb"
                AttendiChiusura()
                AggiungiColonne()
                AvviaProgramma()
            Case "backup_manuale"
                Process.Start(Path.Combine(Application.StartupPath, "autobackup.exe"), "manuale")
            Case "attendere"
                Application.Run(New attendere())
            Case "pulizie"
                Pulizie.Main()
            Case "del_log"
                DelLog.Main()
            Case "ripristinabackup"
                RipristinaBackup.Main()
            Case "esporta"
                Esporta.Main(args)
            Case "evento"
                Evento.Main()
        End Select
    End Sub

    Function LeggiIni(ByVal sezione As String, ByVal chiave As String) As String
        Dim valore As String = Space(1024)
        GetPrivateProfileString(sezione, chiave, "", valore, valore.Length, Path.Combine(Application.StartupPath, "impostazioni.ini"))
        Return Trim(valore)
    End Function

    ''' <summary>"Database", "Documenti" o "Backup": con Percorso_Standard=0 la cartella scritta in [Percorsi], altrimenti quella accanto al programma.</summary>
    Function Percorso(ByVal cartella As String) As String
        If LeggiIni("Percorsi", "Percorso_Standard") = "0" Then Return PercorsoReale(LeggiIni("Percorsi", "Percorso_" & cartella))
        If cartella = "Database" Then Return Application.StartupPath
        Return Path.Combine(Application.StartupPath, cartella.ToLower())
    End Function

    ''' <summary>Il file dell'archivio, fennevia.dan nella cartella del database.</summary>
    Function FileArchivio() As String
        Return Path.Combine(Percorso("Database"), "fennevia.dan")
    End Function

    ''' <summary>Una riga nel log del programma (error.log), con data e ora come le scrive il programma.</summary>
    Sub ScriviLog(testo As String)
        File.AppendAllText(Path.Combine(Application.StartupPath, "error.log"), Now & testo & Environment.NewLine)
    End Sub

    ''' <summary>Aspetta (al più 30 secondi) che il programma principale non sia più in corso.</summary>
    Sub AttendiChiusura()
        Dim orologio As Stopwatch = Stopwatch.StartNew()
        Do While ProcessiPerNome("fennevia").Length > 0 AndAlso orologio.Elapsed.TotalSeconds < 30
            Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>Termina il programma principale, se è aperto, e ne attende la chiusura. True se era aperto.</summary>
    Function ChiudiProgramma() As Boolean
        Dim aperti As Process() = ProcessiPerNome("fennevia")
        For Each p As Process In aperti
            Try
                p.Kill()
            Catch ex As Exception
                ' già terminato
            End Try
        Next
        AttendiChiusura()
        Return aperti.Length > 0
    End Function

    ''' <summary>Riavvia il programma principale, come autobackup alla fine del backup.</summary>
    Sub AvviaProgramma()
        Process.Start(Path.Combine(Application.StartupPath, "fennevia.exe"))
    End Sub

    ''' <summary>Se era aperto, il programma principale riparte e la finestra si chiude. True se riparte.</summary>
    Function Riavvia(ByVal finestra As Form, ByVal era_aperto As Boolean) As Boolean
        If era_aperto Then
            AvviaProgramma()
            finestra.Close()
        End If
        Return era_aperto
    End Function

    ''' <summary>A lavoro fatto, la riga nel log e il messaggio all'utente.</summary>
    Sub Fatto(ByVal finestra As Form, ByVal riga_log As String, ByVal messaggio As String)
        ScriviLog(riga_log)
        MessageBox.Show(messaggio, finestra.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Sub Errore(ByVal ex As Exception)
        MessageBox.Show("Errore : " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>L'archivio SQLite (sotto i sostituti di ADODB e OleDb) che impostazioni.ini indica.</summary>
    Function ApriArchivio() As SqliteConnection
        Dim cn As New SqliteConnection("Data Source=" & FileArchivio() & ";Version=3;FailIfMissing=True;Default Timeout=30")
        cn.Open()
        Return cn
    End Function

    ''' <summary>Verifica (integrity_check) e compatta (VACUUM) l'archivio; l'esito va nel log.</summary>
    Sub Compatta()
        Try
            Using cn As SqliteConnection = ApriArchivio()
                Dim verifica As String
                Using cmd As New SqliteCommand("PRAGMA integrity_check", cn)
                    verifica = CStr(cmd.ExecuteScalar())
                End Using
                Using cmd As New SqliteCommand("VACUUM", cn)
                    cmd.ExecuteNonQuery()
                End Using
                ScriviLog("  - Database compattato, verifica integrità: " & verifica)
            End Using
        Catch ex As Exception
            ScriviLog("  - Errore nella compattazione del database: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Aggiunge alle tabelle dell'archivio le colonne dello schema spedito (database/fennevia.sql,
    ''' compilato qui dentro) che non hanno, con la loro definizione; le tabelle che mancano le crea
    ''' l'avvio del programma. Le colonne aggiunte vanno nel log.
    ''' </summary>
    Sub AggiungiColonne()
        Try
            Dim aggiunte As New List(Of String)
            Dim presenti As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim tabella As String = Nothing
            Using cn As SqliteConnection = ApriArchivio(), schema As New StreamReader(GetType(ProgrammiDiServizio).Assembly.GetManifestResourceStream("fennevia.sql"))
                Do Until schema.EndOfStream
                    Dim riga As String = schema.ReadLine()
                    If riga.StartsWith("CREATE TABLE ") Then
                        tabella = riga.Split(" "c)(2)
                        presenti.Clear()
                        Using cmd As New SqliteCommand("PRAGMA table_info(" & tabella & ")", cn), colonne As SqliteDataReader = cmd.ExecuteReader()
                            While colonne.Read()
                                presenti.Add(colonne.GetString(1))
                            End While
                        End Using
                    ElseIf riga.StartsWith(")") Then
                        tabella = Nothing
                    ElseIf tabella IsNot Nothing AndAlso presenti.Count > 0 Then
                        Dim definizione As String = riga.Trim().TrimEnd(","c)
                        Dim colonna As String = definizione.Split(" "c)(0)
                        If presenti.Add(colonna) Then
                            Using cmd As New SqliteCommand("ALTER TABLE " & tabella & " ADD COLUMN " & definizione, cn)
                                cmd.ExecuteNonQuery()
                            End Using
                            aggiunte.Add(tabella & "." & colonna)
                        End If
                    End If
                Loop
            End Using
            ScriviLog("  - Colonne aggiunte al database: " & String.Join(", ", aggiunte))
        Catch ex As Exception
            ScriviLog("  - Errore nell'aggiunta delle colonne al database: " & ex.Message)
        End Try
    End Sub

End Module
