' Parte comune di pulizie.exe, ripristinabackup.exe ed esporta.exe (sostituti in stubs/): le cartelle
' dell'archivio che impostazioni.ini accanto al programma indica in [Percorsi], lette come le legge
' l'avvio del programma principale (loading.4.vb), la riga di log come la scrive il programma, e la
' chiusura del programma principale prima di sostituirne l'archivio, come fa autobackup.
Module Cartelle

    ''' <summary>
    ''' Il programma principale li avvia come "cartella\nome.exe": sotto Mono la "\" non separa, la cartella
    ''' base diventa quella sopra e le librerie accanto al programma (Windows, ADODB, DotNetZip) non si
    ''' troverebbero. Si cercano nella cartella del programma; va chiamata per prima, in Main.
    ''' </summary>
    Public Sub LibrerieAccanto()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(mittente As Object, e As ResolveEventArgs)
                Dim libreria As String = Path.Combine(Application.StartupPath, New Reflection.AssemblyName(e.Name).Name & ".dll")
                Return If(File.Exists(libreria), Reflection.Assembly.LoadFrom(libreria), Nothing)
            End Function
    End Sub

    Private Function LeggiIni(ByVal sezione As String, ByVal chiave As String) As String
        Dim valore As String = Space(1024)
        GetPrivateProfileString(sezione, chiave, "", valore, valore.Length, Application.StartupPath & "\impostazioni.ini")
        Return Trim(valore)
    End Function

    ''' <summary>"Database", "Documenti" o "Backup": con Percorso_Standard=0 la cartella scritta in [Percorsi], altrimenti quella accanto al programma.</summary>
    Public Function Percorso(ByVal cartella As String) As String
        If LeggiIni("Percorsi", "Percorso_Standard") = "0" Then Return PercorsoReale(LeggiIni("Percorsi", "Percorso_" & cartella))
        If cartella = "Database" Then Return Application.StartupPath
        Return Path.Combine(Application.StartupPath, cartella.ToLower())
    End Function

    ''' <summary>Il file dell'archivio, fennevia.dan nella cartella del database.</summary>
    Public Function FileArchivio() As String
        Return Path.Combine(Percorso("Database"), "fennevia.dan")
    End Function

    ''' <summary>Una riga con data e ora in error.log accanto al programma, come ScriviLogErroreData.</summary>
    Public Sub ScriviLog(ByVal testo As String)
        File.AppendAllText(Path.Combine(Application.StartupPath, "error.log"), DateTime.Now & testo & Environment.NewLine)
    End Sub

    ''' <summary>Termina il programma principale, se è aperto, e attende (al più 30 secondi) che sia chiuso. True se era aperto.</summary>
    Public Function ChiudiProgramma() As Boolean
        Dim aperti As Process() = ProcessiPerNome("fennevia")
        For Each p As Process In aperti
            Try
                p.Kill()
            Catch ex As Exception
            End Try
        Next
        Dim orologio As Stopwatch = Stopwatch.StartNew()
        Do While ProcessiPerNome("fennevia").Length > 0 AndAlso orologio.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(200)
        Loop
        Return aperti.Length > 0
    End Function

    ''' <summary>A lavoro fatto, la riga nel log e il messaggio all'utente.</summary>
    Public Sub Fatto(ByVal finestra As Form, ByVal riga_log As String, ByVal messaggio As String)
        ScriviLog(riga_log)
        MessageBox.Show(messaggio, finestra.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub Errore(ByVal ex As Exception)
        MessageBox.Show("Errore : " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>Se era aperto, il programma principale riparte (come dopo un backup di autobackup) e la finestra si chiude. True se riparte.</summary>
    Public Function Riavvia(ByVal finestra As Form, ByVal era_aperto As Boolean) As Boolean
        If era_aperto Then
            Process.Start(Path.Combine(Application.StartupPath, "fennevia.exe"))
            finestra.Close()
        End If
        Return era_aperto
    End Function

End Module
