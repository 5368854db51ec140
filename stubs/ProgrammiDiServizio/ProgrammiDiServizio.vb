' Sostituto dei programmi di servizio che i tre programmi avviano dalla cartella del programma: un solo
' programma, copiato con il nome di ognuno, che fa il lavoro del nome con cui è stato avviato.
' - chiusura_programma.exe [riavvia]: chiude il programma principale in corso; con "riavvia" lo riavvia.
' - compatta.exe: chiuso il programma principale, verifica e compatta l'archivio che impostazioni.ini
'   indica, poi riavvia il programma come dopo un backup.
' - manipoladb.exe: chiuso il programma principale, aggiunge all'archivio le colonne dello schema
'   spedito che gli mancano, poi riavvia il programma.
' - backup_manuale.exe: passa il lavoro ad autobackup.exe con "manuale".
' - attendere.exe: la finestra di attesa del programma principale, finché non viene terminato.
' - chat.exe, lancia_ftp.exe, Visualizza_backup_ftp.exe, fennevia_serv_autobackup.exe: la chat
'   dell'assistenza, il backup via FTP e il servizio di backup all'avvio del sistema, servizi del
'   produttore che qui non si possono avere: terminano subito senza collegarsi a nulla.
Imports System.IO
Imports System.Threading
Imports Mono.Data.Sqlite

Module ProgrammiDiServizio

    ' Questo file e la cartella del programma (fennevia.exe, autobackup.exe, impostazioni.ini, error.log).
    ' Avviato con un percorso a barre rovesciate, Mono prende come cartella dell'applicazione quella sopra.
    ReadOnly programma As String = Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, "/"c)
    ReadOnly cartella As String = Path.GetDirectoryName(programma)

    Sub Main(args As String())
        Select Case Path.GetFileNameWithoutExtension(programma).ToLowerInvariant()
            Case "chiusura_programma"
                For Each p As Process In ProcessiPerNome("fennevia")
                    Try
                        p.Kill()
                    Catch ex As Exception
                        ' già terminato
                    End Try
                Next
                AttendiChiusura()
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
                Process.Start(Path.Combine(cartella, "autobackup.exe"), "manuale")
            Case "attendere"
                Application.Run(New attendere())
        End Select
    End Sub

    ''' <summary>Aspetta che il programma principale non sia più in corso.</summary>
    Sub AttendiChiusura()
        Do While ProcessiPerNome("fennevia").Length > 0
            Thread.Sleep(300)
        Loop
    End Sub

    ''' <summary>Riavvia il programma principale, come autobackup alla fine del backup.</summary>
    Sub AvviaProgramma()
        Process.Start(Path.Combine(cartella, "fennevia.exe"))
    End Sub

    ''' <summary>Una riga nel log del programma (error.log), con data e ora come le scrive il programma.</summary>
    Sub ScriviLog(testo As String)
        File.AppendAllText(Path.Combine(cartella, "error.log"), Now & testo & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' L'archivio (SQLite, sotto i sostituti di ADODB e OleDb) che impostazioni.ini indica, come lo
    ''' apre l'avvio del programma (loading.4.vb): fennevia.dan nella cartella del programma con
    ''' Percorso_Standard=1, altrimenti in Percorso_Database.
    ''' </summary>
    Function ApriArchivio() As SqliteConnection
        Dim ini As String = Path.Combine(cartella, "impostazioni.ini")
        Dim standard As String = "", cartella_db As String = ""
        GetPrivateProfileString("Percorsi", "Percorso_Standard", "", standard, 1024, ini)
        GetPrivateProfileString("Percorsi", "Percorso_Database", "", cartella_db, 1024, ini)
        If standard = "1" Then cartella_db = cartella
        Dim cn As New SqliteConnection("Data Source=" & Path.Combine(cartella_db, "fennevia.dan").Replace("\"c, "/"c) & ";Version=3;FailIfMissing=True;Default Timeout=30")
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
