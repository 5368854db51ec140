Imports System.IO
Imports System.Data.OleDb
Imports iTextSharp.text.pdf

Partial Public Class loading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the whole startup sequence as a state machine keyed on the progress bar. Each tick
    ''' adds one to ProgressBarX1.Value, and only the block whose number matches the new value does
    ''' any work: 1, 2, 3, 4, 6, 8, 21, 23, 24, 25, 27, 28, 29, 30, 32, 34 and 35. Ticks that land
    ''' on any other value do nothing beyond the increment. The block for 28 comes after the block
    ''' for 29 in the text, but it runs first, because the value reaches 28 one tick before 29. Each
    ''' stage stops Timer1 while it works and, on success, starts it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBarX1.Text = "Carico le impostazioni del programma."
        ' The value is read only after this increment. Starting from 0, the first tick therefore
        ' produces 1 and runs the settings stage. Setting the value back to 0 elsewhere would
        ' replay every stage from the start.
        ProgressBarX1.Increment(1)

        ' Stage 1 applies the UI colours, reads the command line, creates the "Send to" shortcut
        ' and checks the required files. It also fills in default paths, picks the database
        ' connection string, prepares the update addresses, migrates a few settings and loads the
        ' tree icons into principale.mImageList. This block has no Exit Sub at its end. The later
        ' If tests are all false for value 1, so the tick simply ends.
        If ProgressBarX1.Value = 1 Then

            ' The timer is stopped before the long work and before any modal dialog. Without this,
            ' further ticks could arrive while ShowDialog pumps messages and re-enter this
            ' handler, advancing the stage counter mid-stage. The Finally of this stage restarts
            ' it.
            Timer1.Stop()

            Try

                ' Builds the metro colour scheme from white plus an RGB triple taken from
                ' coloreuno, coloredue and coloretre. CByte throws on any component outside 0–255.
                ' That exception is caught by the outer handler of this stage, which logs it and
                ' shows the error form.
                StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(Color.White, Color.FromArgb(CByte(coloreuno), CByte(coloredue), CByte(coloretre)))

                'prendo gli argomenti
                Try
                    ' Only the first command-line argument selects a mode, and it must start with
                    ' the flag: IndexOf(...) = 0 means a prefix match. For example,
                    ' "-nomefiledaimportare:" followed by a file path as a second argument stores
                    ' both values. Each flag has its own Try, so a failure in one test does not
                    ' stop the others.
                    If My.Application.CommandLineArgs.Count > 0 Then
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-nomefiledaimportare:") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                            ' If the flag is present but no second argument follows, Item(1)
                            ' throws. The empty Catch swallows the exception, but argomentostring
                            ' has already been set on the line above, so the mode is recorded
                            ' without a file name.
                            nomedelfiledaimportare = My.Application.CommandLineArgs.Item(1)
                        End If
                    End If
                Catch ex As Exception

                End Try


                Try
                    If My.Application.CommandLineArgs.Count > 0 Then
                        ' The flags tested here and in the next blocks do not share a prefix with
                        ' one another. "-scorciatoia:" does not prefix "-scorciatoia_documento:",
                        ' and the latter does not prefix "-scorciatoia_documento_memo:". At most
                        ' one of these tests matches, and whichever matches leaves the whole first
                        ' argument in argomentostring.
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-lanciainseriscipromemoria") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    If My.Application.CommandLineArgs.Count > 0 Then
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-lanciavisualizzapromemoria") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                            ' The reminder-view mode also carries an id in the second argument. As
                            ' with the import flag, a missing second argument throws after
                            ' argomentostring is already set, and the exception is swallowed.
                            idargomentostringpromemoria = My.Application.CommandLineArgs.Item(1)
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    If My.Application.CommandLineArgs.Count > 0 Then
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-scorciatoia:") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    If My.Application.CommandLineArgs.Count > 0 Then
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-scorciatoia_documento:") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    If My.Application.CommandLineArgs.Count > 0 Then
                        If My.Application.CommandLineArgs.Item(0).IndexOf("-scorciatoia_documento_memo:") = 0 Then
                            argomentostring = My.Application.CommandLineArgs.Item(0)
                        End If
                    End If
                Catch ex As Exception

                End Try

                'creo la scorciatoia del senti to
                'Creo scorciatoia nel programma
                Try
                    ' Senza cartella "Invia a" (Mono la dà vuota) il collegamento finirebbe nella radice del disco.
                    If Environment.GetFolderPath(Environment.SpecialFolder.SendTo) = "" Then Exit Try
                    ' Recreates the shortcut on every start, overwriting any existing one with the
                    ' same name. Its target is the program executable in the startup folder, and
                    ' its working directory is that same folder.
                    Dim wsh As New IWshRuntimeLibrary.WshShell
                    Dim Percorso_Scorciatoie As String
                    Percorso_Scorciatoie = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ' The shortcut goes into the user's SendTo folder. When files are sent through
                    ' that menu, Windows appends their paths after the shortcut's own arguments.
                    ' That is how the second argument read by the "-nomefiledaimportare:" test
                    ' above gets filled.
                    Dim myShortCut As IWshRuntimeLibrary.IWshShortcut = wsh.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.SendTo) & "\Fennevia - Software Documentale.lnk")
                    myShortCut.TargetPath = Application.StartupPath & "\fennevia.exe"
                    ' The fixed first argument makes every launch through "Send to" enter the
                    ' file-import mode handled by the argument checks above.
                    myShortCut.Arguments = "-nomefiledaimportare:"
                    myShortCut.WorkingDirectory = Application.StartupPath
                    myShortCut.Save()
                Catch ex As Exception

                End Try

                ' Starts as Nothing, and Len(Nothing) is 0. Each missing file overwrites the
                ' message, so only the last missing file in the order ini, System.invio.dll,
                ' update.dll is reported. If both impostazioni.ini and update.dll are missing, the
                ' user sees only the update.dll message.
                Dim stringa_vuota
                If File.Exists(Application.StartupPath & "\impostazioni.ini") = False Then
                    stringa_vuota = "Non riesco a trovare il file impostazioni.ini"
                End If

                If File.Exists(Application.StartupPath & "\System.invio.dll") = False Then
                    stringa_vuota = "Non riesco a trovare il file System.invio.dll"
                End If

                If File.Exists(Application.StartupPath & "\update.dll") = False Then
                    stringa_vuota = "Non riesco a trovare il file update.dll"
                End If

                ' Any of the three messages is far longer than five characters, so this test is
                ' true exactly when at least one required file is missing.
                If Len(stringa_vuota) >= 5 Then
                    ScriviLogErroreData("  ***  ", False)
                    ScriviLogErroreData("  - Errore : " & stringa_vuota, True)
                    ScriviLogErroreData("  ***  ", False)

                    ' gestione_errore is used through its default form instance. Disposing it
                    ' first makes the next member access create a fresh form, so text from an
                    ' earlier error is never shown again.
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = stringa_vuota
                    gestione_errore.testo1.Text = stringa_vuota
                    gestione_errore.ShowDialog()


                    ' The controllochiusura flag is set on principale before Application.Exit, so
                    ' that form's own closing check is skipped during this forced shutdown.
                    principale.controllochiusura = "saltacontrollo"
                    Application.Exit()

                    ' This Exit Sub sits inside the Try. The Finally still runs and calls
                    ' Timer1.Start, even though Application.Exit has already been requested.
                    Exit Sub
                End If

                loadingtxt.Text = "Verifico la presenza di tutti i file.."


                ' A value shorter than two characters counts as unset. It is replaced by a default
                ' under the startup folder: the folder itself for the database, "\documenti" for
                ' documents and "\backup" for backups. The next reads therefore always see some
                ' path.
                If Len(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Database")) < 2 Then
                    'creo il file impostazioni vuoto
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Database", Application.StartupPath)
                End If

                If Len(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Documenti")) < 2 Then
                    'creo il documento ini vuoto
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Documenti", Application.StartupPath & "\documenti")
                End If

                If Len(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Backup")) < 2 Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Backup", Application.StartupPath & "\backup")
                End If

                'Carico le impostazioni
                PercosoStandard.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Standard")

                ' Percorso_Standard chooses where the three paths come from. With 0 they are read
                ' from the settings, and "\fennevia.dan" is appended to the database folder. With
                ' 1 they are fixed under the startup folder. Any other numeric value leaves the
                ' path text boxes unchanged.
                If PercosoStandard.Text = 0 Then
                    percorsodatabase.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Database").ToString
                    percorsodatabase.Text = percorsodatabase.Text & "\fennevia.dan"
                    percorsodoc.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Documenti").ToString
                    percorsoback.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "Percorso_Backup").ToString
                ElseIf PercosoStandard.Text = 1 Then
                    percorsodatabase.Text = Application.StartupPath & "\fennevia.dan"
                    percorsodoc.Text = Application.StartupPath & "\documenti"
                    percorsoback.Text = Application.StartupPath & "\backup"
                End If

                ' The lock file name is the database path lowercased, with ".dan" removed and
                ' ".ldb" appended. It is deleted only when inseriscidocumenti.ControlloFileAperto
                ' returns False for it. Any error here, such as a file still in use, is ignored so
                ' startup can continue.
                Try
                    'Vedo se è aperto il database e lo forzo
                    If File.Exists(percorsodatabase.Text.ToLower.Replace(".dan", "") & ".ldb") = True Then
                        'se ce è colleagato non lo cnacello
                        If inseriscidocumenti.ControlloFileAperto(percorsodatabase.Text.ToLower.Replace(".dan", "") & ".ldb") = False Then
                            'prima della cancellazione controllo che il file sia chiuso
                            File.Delete(percorsodatabase.Text.ToLower.Replace(".dan", "") & ".ldb")
                        End If
                    End If
                Catch ex As Exception

                End Try


                Pausa(1 * 900)

                Try
                    ' db_sql = 1 selects a SQL Server database through the sqloledb provider.
                    ' Instance, user, password and database name come from the DatabaseSql
                    ' section, and the password is run through Decrypt. Any other integer selects
                    ' the Jet provider on the local database file. The result goes into the shared
                    ' stringa_connect_db, which every later stage uses to connect.
                    If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "db_sql")) = 1 Then
                        database_sql = "si"
                        appoggio.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "NomeIstanza").ToString
                        sqlnomeistanza = appoggio.Text

                        appoggio.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "username").ToString

                        sqluserid = appoggio.Text

                        appoggio.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "password").ToString
                        sqlpsw = Decrypt(appoggio.Text)
                        appoggio.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "NomeDb").ToString
                        sqlnomedb = appoggio.Text
                        ' The connection string is plain concatenation, so a value containing ";"
                        ' would change the string's structure. The same string is reused unchanged
                        ' by ADODB and OleDb later in this method.
                        stringa_connect_db = "Provider=sqloledb; Data Source=" & sqlnomeistanza & "; Initial Catalog=" & sqlnomedb & "; User Id=" & sqluserid & "; Password=" & sqlpsw & ";"
                    Else
                        database_sql = "no"
                        stringa_connect_db = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & percorsodatabase.Text & ";Jet OLEDB:Database Password=" & Decrypt("")
                    End If
                Catch ex As Exception
                    ' When db_sql is missing or not an integer, the Jet connection is used. The
                    ' SQL section is then rewritten with its defaults: db_sql 0, a local instance
                    ' name, a database name, and empty user and password. This replaces whatever
                    ' SQL credentials were stored before.
                    stringa_connect_db = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & percorsodatabase.Text & ";Jet OLEDB:Database Password=" & Decrypt("")
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "db_sql", 0)
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "NomeIstanza", "localhost\fennevia")
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "NomeDb", "Fennevia")
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "username", "")
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "DatabaseSql", "password", "")
                End Try

                ' Unless update.dll has a Blocco entry that compares equal to True, the four
                ' update addresses are written again on every start, each passed through Crypt.
                ' Setting Blocco lets custom addresses survive restarts.
                If leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Blocco") = False Then
                    scrivi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Update", Crypt("http://www.vendor-site.example/update/update/update.exe"))
                    scrivi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Verifica", Crypt("http://www.vendor-site.example/update/update/versione.txt"))
                    scrivi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Updateok", Crypt("http://www.vendor-site.example/update/update/aggiorna.txt"))
                    scrivi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Report", Crypt("http://www.vendor-site.example/update/update/report.txt"))
                End If

                ' The four addresses are read back from update.dll and passed through Decrypt.
                ' This is the reverse of the Crypt calls above, so the text boxes end up holding
                ' the plain addresses.
                percorsoupdate.Text = leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Update")
                percorsoversione.Text = leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Verifica")
                controlloaggok.Text = leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Updateok")
                reportupdate.Text = leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Percorso_Report")
                percorsoupdate.Text = Decrypt(percorsoupdate.Text)
                percorsoversione.Text = Decrypt(percorsoversione.Text)
                controlloaggok.Text = Decrypt(controlloaggok.Text)
                reportupdate.Text = (Decrypt(reportupdate.Text))


                ' linkdownload and controlloagglink are shared fields. They carry the download and
                ' version-check addresses to code outside this form.
                linkdownload = percorsoupdate.Text
                controlloagglink = percorsoversione.Text

                Try
                    If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "Verifica_Installazione").ToString.Replace(".", "")) < 2733 Then
                        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visualizzacat_carpette", 0)
                    End If

                Catch ex As Exception
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visualizzacat_carpette", 0)
                End Try

                ' The current version is stored straight after the comparison, so the reset above
                ' happens once per upgrade and not on every start.
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "Verifica_Installazione", FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)

                Try
                    ' The pattern used by all these probes: assigning the setting to an Integer
                    ' throws when it cannot be converted, for example when it is empty or
                    ' non-numeric. The Catch then writes the default. A valid number is left
                    ' untouched and the variable itself is discarded.
                    Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_inserisci")
                Catch ex As Exception
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_inserisci", 0)
                End Try

                Try

                    ' CInt throws on a non-numeric value, and Len of a converted integer is always
                    ' at least 1. The test is therefore true exactly for numeric entries, which
                    ' are copied to principale.pausa. Anything else goes to the Catch, which
                    ' stores and uses 0.
                    If Len(CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausa"))) > 0 Then
                        principale.pausa = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausa")
                    End If

                Catch ex As Exception
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausa", 0)
                    principale.pausa = 0
                End Try

                Try

                    If Len(CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausaelementi"))) > 0 Then
                        principale.pausaelementi = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausaelementi")
                    End If

                Catch ex As Exception
                    ' The default stored for pausaelementi is the text "300 Elementi". It is read
                    ' back so that principale.pausaelementi holds the same value the settings file
                    ' now contains.
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausaelementi", "300 Elementi")
                    principale.pausaelementi = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "pausaelementi")
                End Try

                loadingtxt.Text = "Carico le icone delle categorie.."

                Pausa(0)

                Try

                    ' Tree icons are keyed by the strings the tree code looks up. Plain numbers
                    ' are used for the carpette set, and the prefixes "fascicoli" and
                    ' "sottofascicoli" are added for the other two sets. Adding a key that already
                    ' exists would not replace the first image. A file that ImmagineDaFile cannot
                    ' load throws here and ends the image loading.
                    principale.mImageList.Images.Add("0", ImmagineDaFile(Application.StartupPath & "\icon\carpette\categorie.png"))
                    principale.mImageList.Images.Add("14", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum6.png"))
                    principale.mImageList.Images.Add("31", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum6a.png"))
                    principale.mImageList.Images.Add("2", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum1.png"))
                    principale.mImageList.Images.Add("26", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum1a.png"))
                    principale.mImageList.Images.Add("10", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum2.png"))
                    principale.mImageList.Images.Add("27", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum2a.png"))
                    principale.mImageList.Images.Add("11", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum3.png"))
                    principale.mImageList.Images.Add("28", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum3a.png"))
                    principale.mImageList.Images.Add("12", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum4.png"))
                    principale.mImageList.Images.Add("29", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum4a.png"))
                    principale.mImageList.Images.Add("13", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum5.png"))
                    principale.mImageList.Images.Add("30", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum5a.png"))
                    principale.mImageList.Images.Add("17", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum7.png"))
                    principale.mImageList.Images.Add("32", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum7a.png"))
                    principale.mImageList.Images.Add("18", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum8.png"))
                    principale.mImageList.Images.Add("33", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum8a.png"))
                    principale.mImageList.Images.Add("19", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum9.png"))
                    principale.mImageList.Images.Add("34", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum9a.png"))

                    ' The same numeric keys repeat with the "fascicoli" prefix, pointing at the
                    ' matching files in the fascicoli folder. A tree node can then choose a set by
                    ' prefix while keeping the same number.
                    principale.mImageList.Images.Add("fascicoli0", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\categorie.png"))
                    principale.mImageList.Images.Add("fascicoli14", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum6.png"))
                    principale.mImageList.Images.Add("fascicoli31", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum6a.png"))
                    principale.mImageList.Images.Add("fascicoli2", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum1.png"))
                    principale.mImageList.Images.Add("fascicoli26", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum1a.png"))
                    principale.mImageList.Images.Add("fascicoli10", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum2.png"))
                    principale.mImageList.Images.Add("fascicoli27", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum2a.png"))
                    principale.mImageList.Images.Add("fascicoli11", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum3.png"))
                    principale.mImageList.Images.Add("fascicoli28", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum3a.png"))
                    principale.mImageList.Images.Add("fascicoli12", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum4.png"))
                    principale.mImageList.Images.Add("fascicoli29", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum4a.png"))
                    principale.mImageList.Images.Add("fascicoli13", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum5.png"))
                    principale.mImageList.Images.Add("fascicoli30", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum5a.png"))
                    principale.mImageList.Images.Add("fascicoli17", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum7.png"))
                    principale.mImageList.Images.Add("fascicoli32", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum7a.png"))
                    principale.mImageList.Images.Add("fascicoli18", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum8.png"))
                    principale.mImageList.Images.Add("fascicoli33", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum8a.png"))
                    principale.mImageList.Images.Add("fascicoli19", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum9.png"))
                    principale.mImageList.Images.Add("fascicoli34", ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum9a.png"))

                    ' Third set with the "sottofascicoli" prefix. The key numbers and file names
                    ' follow exactly the same pairing as the two sets above.
                    principale.mImageList.Images.Add("sottofascicoli0", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\categorie.png"))
                    principale.mImageList.Images.Add("sottofascicoli14", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6.png"))
                    principale.mImageList.Images.Add("sottofascicoli31", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6a.png"))
                    principale.mImageList.Images.Add("sottofascicoli2", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum1.png"))
                    principale.mImageList.Images.Add("sottofascicoli26", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum1a.png"))
                    principale.mImageList.Images.Add("sottofascicoli10", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2.png"))
                    principale.mImageList.Images.Add("sottofascicoli27", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2a.png"))
                    principale.mImageList.Images.Add("sottofascicoli11", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3.png"))
                    principale.mImageList.Images.Add("sottofascicoli28", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3a.png"))
                    principale.mImageList.Images.Add("sottofascicoli12", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4.png"))
                    principale.mImageList.Images.Add("sottofascicoli29", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4a.png"))
                    principale.mImageList.Images.Add("sottofascicoli13", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5.png"))
                    principale.mImageList.Images.Add("sottofascicoli30", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5a.png"))
                    principale.mImageList.Images.Add("sottofascicoli17", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7.png"))
                    principale.mImageList.Images.Add("sottofascicoli32", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7a.png"))
                    principale.mImageList.Images.Add("sottofascicoli18", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8.png"))
                    principale.mImageList.Images.Add("sottofascicoli33", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8a.png"))
                    principale.mImageList.Images.Add("sottofascicoli19", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9.png"))
                    principale.mImageList.Images.Add("sottofascicoli34", ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9a.png"))


                    ' Every PNG in icon\categorie is added under its own file name, such as
                    ' "x.png". The ContainsKey test keeps one image per name. A missing folder
                    ' makes GetFiles throw, which the Catch below reports.
                    Dim cartellaIcone As New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
                    Dim myfile As System.IO.FileInfo
                    For Each myfile In cartellaIcone.GetFiles("*.png")
                        If Not principale.mImageList.Images.ContainsKey(myfile.Name) Then
                            principale.mImageList.Images.Add(myfile.Name, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & myfile.Name))
                        End If
                    Next
                Catch ex As Exception
                    ' An icon failure is logged and shown, but it does not abort startup. The
                    ' Finally of the outer Try still restarts the timer, so the next stage runs
                    ' with whatever icons loaded.
                    ScriviLogErroreData("  ***  ", False)
                    ScriviLogErroreData("  - Errore : " & ex.Message, True)
                    ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try

            Catch ex As Exception
                ' Any other failure in stage 1 is logged with its stack trace, spaces removed, and
                ' shown in the error form. The sequence then continues, because the Finally
                ' restarts the timer.
                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            Finally
                Timer1.Start()
            End Try

        End If

        ' Stage 2 counts running processes named FenneVia whose owner, as returned by
        ' GetProcessOwner, matches the current Windows user name without regard to case. The count
        ' includes this process, so more than one means another instance is open for the same
        ' user.
        If ProgressBarX1.Value = 2 Then
            Timer1.Stop()

            testo_sopra.Text = "A "


            Try

                loadingtxt.Text = "Sto verificando se esistono altre istanze del programma aperte."

                Pausa(1 * 9000)


                Dim utenteloggato As String = System.Environment.UserName.ToLower
                Dim numero As Integer = 0

                For Each singololproc As Process In ProcessiPerNome("FenneVia")
                    If GetProcessOwner(singololproc.Id).ToLower = utenteloggato Then
                        numero = numero + 1
                    End If
                Next

                ' With a second instance found, the duplicate-open dialog is shown modally. Exit
                ' Sub then leaves, but the Finally below still restarts the timer once the dialog
                ' closes.
                If numero > 1 Then
                    verifica_doppia_apertura_software.Dispose()
                    verifica_doppia_apertura_software.ShowDialog()
                    Exit Sub
                End If

                ' Every path out of this Try ends in Exit Sub. The Finally runs in each case, so
                ' the stage counter always moves on, even after an exception while listing
                ' processes.
                Exit Sub

            Catch ex As Exception
                Exit Sub
            Finally
                Timer1.Start()
            End Try


        End If

        ' Stage 3 checks the three folders chosen in stage 1. When one is missing it shows an
        ' error, opens percorsi_software for the user to fix the path, hides this form and returns
        ' without restarting Timer1. That halts the sequence at this stage.
        If ProgressBarX1.Value = 3 Then
            Timer1.Stop()

            loadingtxt.Text = "Verifico i percorsi del programma."
            Pausa(1 * 9000)
            If System.IO.Directory.Exists(percorsodoc.Text) = False Then
                ScriviLogErroreData("  - Percorso dei documenti non trovato ", True)

                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul percorso dei documenti."
                msg_show.testo.Text = "Percorso documenti non trovato, verificare che non sia stata spostata la cartella o che si abbia i privilegi giusti per accedervi!!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                ' login.modifica_impostazioni is set before opening percorsi_software. This grants
                ' the right to edit settings while no user has logged in yet, and the other two
                ' failure branches below do the same.
                login.modifica_impostazioni = True
                percorsi_software.ShowDialog()
                Me.Hide()
                Exit Sub
            End If

            If System.IO.Directory.Exists(percorsoback.Text) = False Then
                ScriviLogErroreData("  - Percorso dei backup non trovato ", True)

                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul percorso dei backup."
                msg_show.testo.Text = "Percorso dei backup non trovato, verificare che non sia stata spostata la cartella o che si abbia i privilegi giusti per accdervi!!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                login.modifica_impostazioni = True
                percorsi_software.ShowDialog()

                Me.Hide()
                Exit Sub
            End If

            ' The database file is required only for the Jet configuration (db_sql = 0). With SQL
            ' Server the file path is irrelevant, and the connection is tested in stage 6 instead.
            If System.IO.File.Exists(percorsodatabase.Text) = False And CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "db_sql")) = 0 Then
                ScriviLogErroreData("  - Percorso del database non trovato ", True)


                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul database!!"
                msg_show.testo.Text = "Il database non è stato trovato!!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                login.modifica_impostazioni = True
                percorsi_software.ShowDialog()

                Me.Hide()
                Exit Sub
            End If

            Try
                ' The guida_* entries are first-run guide flags. Each gets 0 when missing or
                ' non-numeric, using the same conversion probe as above.
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_merge")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_merge", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_sottocarpetta")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_sottocarpetta", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_split")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_split", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_drag")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_drag", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_backup_ftp")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_backup_ftp", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_invia_a_di_windows")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_invia_a_di_windows", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_ricerca")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_ricerca", 0)
            End Try

            Try
                ' Default retention value for backups: 4. It is written only when the stored entry
                ' is not a valid integer.
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backup_da_salvare")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backup_da_salvare", 4)
            End Try

            Try
                ' Default number of days between automatic compactions: 120. Stage 23 compares
                ' this value with the days elapsed since the last compaction.
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione", 120)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdb")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdb", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "numerorecentidacaricare")
            Catch ex As Exception
                ' Default count of recent items to load: 15.
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "numerorecentidacaricare", 15)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backFTP")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backFTP", 0)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist", 0)
            Finally
                ' The Finally runs whether or not the default was just written, so visualizza
                ' always receives the stored value converted with CInt. An unconvertible value
                ' here would throw out of this stage.
                visualizza.Text = CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist"))
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "maximizzato")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "maximizzato", 1)
            End Try

            Try
                ' An empty entry and an unreadable one are treated alike. Both store 7 and then
                ' read it back, so the visulizzatitolodeidocumenti field always matches the file.
                If Len(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visulizzatitolodeidocumenti")) > 0 Then
                    visulizzatitolodeidocumenti = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visulizzatitolodeidocumenti")
                Else
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 7)
                    visulizzatitolodeidocumenti = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visulizzatitolodeidocumenti")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 7)
                visulizzatitolodeidocumenti = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "visulizzatitolodeidocumenti")
            End Try


            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat", 0)
            End Try
            ' vis_categorie receives the raw setting text, which the probe just above has ensured
            ' is convertible.
            vis_categorie.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat")

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat_carpette")
            Catch ex As Exception
                ' A missing visualizzacat_carpette defaults to 1 here. Stage 1 may already have
                ' written 0 for installations coming from a version below 2733, and in that case
                ' the probe succeeds and keeps the 0.
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat_carpette", 1)
            End Try
            vis_categorie_carpette.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzacat_carpette")


            Try
                ' Any non-negative integer is copied to principale.dimensionimassimeunionefile. A
                ' negative one leaves the field as it was. A non-numeric or missing entry stores
                ' 60 and uses that.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti")) >= 0 Then
                    principale.dimensionimassimeunionefile = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "file_max_consentiti", 60)
                Pausa(1 * 9000)
                principale.dimensionimassimeunionefile = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti").ToString
            End Try

            Try
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti")) >= 0 Then
                    principale.dimensionimassimeunionefile = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "file_max_consentiti", 60)
                Pausa(1 * 9000)
                principale.dimensionimassimeunionefile = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "file_max_consentiti").ToString
            End Try

            Try
                Try
                    ' eliminafilevuotohtml is a one-time migration marker: 2 means done. Any other
                    ' value, including a missing one, is set to 1. The migration below then runs
                    ' on this start.
                    If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "eliminafilevuotohtml")) <> 2 Then
                        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "eliminafilevuotohtml", 1)
                    End If
                Catch ex As Exception
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "eliminafilevuotohtml", 1)
                End Try

                Pausa(1 * 9000)

                ' Rewrites every doc row whose documento is "Vuoto.htm" so it points to
                ' "Vuota.pdf", the blank PDF that stage 4 creates. The marker becomes 2 only after
                ' the whole loop succeeds. A failure is swallowed and leaves 1, so the migration
                ' runs again next start.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "eliminafilevuotohtml")) <> 2 Then

                    Dim cnn As New ADODB.Connection
                    Dim rs As New ADODB.Recordset
                    Dim strSQL As String
                    cnn.ConnectionString = stringa_connect_db
                    cnn.Open()
                    strSQL = "Select * From doc"
                    rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While Not rs.EOF
                        If rs.Fields("documento").Value = "Vuoto.htm" Then
                            rs.Fields("documento").Value = "Vuota.pdf"
                            rs.Update()
                        End If
                        rs.MoveNext()
                    Loop
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "eliminafilevuotohtml", 2)
                End If

            Catch ex As Exception

            End Try

            Try
                ' Default PDF compression level of 9, stored when the entry is empty or cannot be
                ' read.
                livellocompressione.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "livello_di_compressionepdf")
                If livellocompressione.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "livello_di_compressionepdf", 9)
                    livellocompressione.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "livello_di_compressionepdf")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "livello_di_compressionepdf", 9)
                livellocompressione.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "livello_di_compressionepdf")
            End Try

            Try
                dimensione_importa_file.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_file")
                If dimensione_importa_file.Text = "" Then
                    ' The import page sizes are stored as text, for example "600.0F, 570.0F" for
                    ' files and "850.0F, 830.0F" for scanner input. Readers of these settings must
                    ' parse that exact format.
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_file", "600.0F, 570.0F")
                    dimensione_importa_file.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_file")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_file", "600.0F, 570.0F")
                dimensione_importa_file.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_file")
            End Try

            Try
                dimensione_importa_scanner.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_scanner")
                If dimensione_importa_scanner.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_scanner", "850.0F, 830.0F")
                    dimensione_importa_scanner.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_scanner")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_scanner", "850.0F, 830.0F")
                dimensione_importa_scanner.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "dimensione_importa_scanner")
            End Try


            Try
                ' Default upper size for ZIP imports: "20000", stored as text.
                dimensioni_max_zip_import.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensioni_max_zip_import")
                If dimensioni_max_zip_import.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensioni_max_zip_import", "20000")
                    dimensioni_max_zip_import.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensioni_max_zip_import")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensioni_max_zip_import", "20000")
                dimensioni_max_zip_import.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensioni_max_zip_import")
            End Try

            Try
                ' Any stored value other than 1 calls converttype. A missing or non-numeric entry
                ' calls it and then stores 1, so that case runs it only once.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensionetestolarge")) <> 1 Then
                    converttype()
                End If
            Catch ex As Exception
                converttype()
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "dimensionetestolarge", 1)
            End Try


            'CREO CARTELLA TEMP
            Try
                ' Ensures a temp folder exists under the documents path. Stage 34 later empties it
                ' and creates a per-user subfolder inside it.
                If System.IO.Directory.Exists(percorsodoc.Text & "\temp") = False Then
                    System.IO.Directory.CreateDirectory(percorsodoc.Text & "\temp")
                    ScriviLogErroreData("  - Creata la cartella 'Temp' in documenti ", True)
                End If
            Catch ex As Exception

            End Try

            Pausa(1 * 9000)

            ' End of stage 3. The timer restarts only on this success path; the three missing-path
            ' branches above leave it stopped.
            Timer1.Start()
            Exit Sub
        End If

        ' Stage 4 trims the error log, makes sure error.log and update.dll exist, and deletes
        ' leftover print files. It also creates the blank vuota.pdf if needed and removes an old
        ' drag-and-drop launcher.
        If ProgressBarX1.Value = 4 Then
            Timer1.Stop()
            Pausa(1 * 9000)

            loadingtxt.Text = "Verifica l'esistenza del file log.."

            Try
                ' The log is deleted once its size, in kilobytes rounded to two decimals, reaches
                ' 300. For example, 350,000 bytes is 341.8 KB, so the file is deleted. It is
                ' recreated empty just below. A missing log makes GetFileInfo(...).Length throw,
                ' and the empty Catch ignores that.
                Dim limitesize = 300
                If System.Math.Round(My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\error.log").Length / 1024, 2) >= limitesize Then
                    'Cancella file di log
                    If File.Exists(Application.StartupPath & "\error.log") = True Then
                        File.Delete(Application.StartupPath & "\error.log")
                    End If
                End If
            Catch ex As Exception

            End Try

            Try
                ' File.Create returns an open stream, and closing it at once releases the new file
                ' so ScriviLogErroreData can write to it. update.dll is created empty in the same
                ' way when absent.
                If System.IO.File.Exists(Application.StartupPath & "\error.log") = False Then
                    File.Create(Application.StartupPath & "\error.log").Close()
                    ScriviLogErroreData("  - File di log ricreato ", True)
                End If

                If System.IO.File.Exists(Application.StartupPath & "\update.dll") = False Then
                    File.Create(Application.StartupPath & "\update.dll").Close()
                End If

                ' Leftover print output named stampa.html and stampa.pdf is removed from both the
                ' startup folder and the documents folder.
                If System.IO.File.Exists(Application.StartupPath & "\stampa.html") = True Then
                    File.Delete(Application.StartupPath & "\stampa.html")
                End If

                If System.IO.File.Exists(percorsodoc.Text & "\stampa.html") = True Then
                    File.Delete(percorsodoc.Text & "\stampa.html")
                End If

                If System.IO.File.Exists(percorsodoc.Text & "\stampa.pdf") = True Then
                    File.Delete(percorsodoc.Text & "\stampa.pdf")
                End If

                'Creo file vuota.pdf
                If Not (File.Exists(percorsodoc.Text & "\vuota.pdf")) Then
                    ' Creates vuota.pdf, a Letter-size page with margins 10, 10, 42 and 35 holding
                    ' an empty chunk. It is created only when the file is absent. Rows migrated in
                    ' stage 3 refer to it under the name "Vuota.pdf".
                    Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.LETTER, 10, 10, 42, 35)
                    Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(percorsodoc.Text & "\vuota.pdf", FileMode.Create))
                    doc.Open()
                    Dim testoVuoto As New iTextSharp.text.Chunk("")
                    doc.Add(testoVuoto)
                    doc.Close()
                End If

                Try

                    ' Removes an older drag-and-drop shortcut, its launcher dll and the folder.
                    ' Directory.Delete without the recursive flag fails if the folder still holds
                    ' other files, and that error is ignored here.
                    If File.Exists(Application.StartupPath & "\drag_and_drop\Drag And Drop - Fennevia.lnk") = True Then
                        File.Delete(Application.StartupPath & "\drag_and_drop\Drag And Drop - Fennevia.lnk")
                    End If

                    If File.Exists(Application.StartupPath & "\drag_and_drop_avvia.dll") = True Then
                        File.Delete(Application.StartupPath & "\drag_and_drop_avvia.dll")
                    End If

                    If System.IO.Directory.Exists(Application.StartupPath & "\drag_and_drop") = True Then
                        System.IO.Directory.Delete(Application.StartupPath & "\drag_and_drop")
                    End If
                Catch ex As Exception

                End Try

            Catch ex As Exception
                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

                ' A failure in the file checks ends the program. Marking principale first skips
                ' its own closing check.
                principale.controllochiusura = "saltacontrollo"
                Application.Exit()
            End Try

            ' Reached both after success and after the Catch above. The Catch also requested
            ' Application.Exit, so the timer may still tick once more before the program closes.
            Timer1.Start()

            ProgressBarX1.Text = "Carico le impostazioni del programma."
            Exit Sub
        End If

        ' Stage 6 opens stringa_connect_db once as a connection test and then closes it. On
        ' failure it logs the error, tells the user, opens percorsi_software and hides this form.
        ' Timer1 stays stopped, so the sequence does not continue past this stage.
        If ProgressBarX1.Value = 6 Then
            Timer1.Stop()
            Pausa(1 * 9000)
            testo_sopra.Text = "A R"


            loadingtxt.Text = "Verifica il collegamento con il database."
            Dim cnn As New ADODB.Connection
            cnn.ConnectionString = stringa_connect_db
            Try
                cnn.Open()
            Catch ex As Exception

                ' Grants settings editing before the path dialog opens, for the same reason as in
                ' stage 3.
                login.modifica_impostazioni = True

                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)

                msg_show.Dispose()
                msg_show.titolo.Text = "Database non trovato."
                msg_show.testo.Text = "Avvio la procedura per ripristinare i percorsi"
                msg_show.icona = "errore"
                msg_show.ShowDialog()


                percorsi_software.ShowDialog()
                Me.Hide()

                cnn.Close()
                Exit Sub
            End Try
            cnn.Close()
            Timer1.Start()
            ProgressBarX1.Text = "Carico le impostazioni del programma."
            Exit Sub
        End If

        ' Stage 8 loads mail settings. It runs caricaparametridipostadafile, then reads the
        ' outgoing-mail row with id 1 from the database. Finally it launches the periodic cleanup
        ' program if the last cleanup is over 90 days old.
        If ProgressBarX1.Value = 8 Then
            Pausa(1 * 9000000000)
            Timer1.Stop()

            loadingtxt.Text = "Carico impostazioni di posta del programma."

            Try
                caricaparametridipostadafile()

                Pausa(1 * 90)

                Try
                    Dim cnn As New ADODB.Connection
                    Dim rs As New ADODB.Recordset
                    Dim strSQL As String
                    cnn.ConnectionString = stringa_connect_db
                    cnn.Open()
                    strSQL = "Select * From parametri_posta_uscita where id=1"
                    rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' The SMTP text boxes are filled only when the row's attiva field converts to
                    ' True. Host, user name and password are passed through Decrypt; port and
                    ' protection are copied as stored. A missing row or table falls into the empty
                    ' Catch, and the boxes keep their previous contents.
                    If CBool(rs.Fields("attiva").Value.ToString) = True Then
                        smtp.Text = (Decrypt(rs.Fields("host").Value))
                        smtp_user.Text = (Decrypt(rs.Fields("nome_utente").Value))
                        smtp_psw.Text = (Decrypt(rs.Fields("passw").Value))
                        smtp_porta.Text = (rs.Fields("porta").Value)
                        smtp_EnableSsl.Text = (rs.Fields("protezione").Value)
                    End If
                    rs.Close()
                    cnn.Close()
                    Pausa(1 * 9000)
                Catch ex As Exception

                End Try


                ultimapulizia.Text = (leggi_ini(Application.StartupPath & "\pulizia.ini", "Generale", "ultimapulizia"))
                txt_email.Text = (leggi_ini(Application.StartupPath & "\impostazioni.ini", "Gestione email", "emailpersonale"))

                Try
                    ' The last cleanup date comes from pulizia.ini. For example, a cleanup 91 days
                    ' ago gives DateDiff 91, which is over 90, so pulizie.exe is started with
                    ' "auto". An unreadable date throws in CDate, and the empty Catch skips the
                    ' launch.
                    If DateDiff("d", Format(CDate(ultimapulizia.Text), "dd/MM/yyyy"), Now) > 90 Then
                        Process.Start(IO.Path.Combine(Application.StartupPath, "pulizie.exe"), "auto") 'avvio pulizia automatica
                        Pausa(1 * 9000)

                        ' The timestamp is written after starting pulizie.exe, so the next launch
                        ' is again more than 90 days away. An alert then tells the user to wait
                        ' for the cleanup to finish.
                        scrivi_ini(Application.StartupPath & "\pulizia.ini", "Generale", "ultimapulizia", Now)
                        Alert("Pulizia programmata avviata." & vbLf & vbLf & "Attendi che il programma termini la pulizia.", "Pulizia temporanei", frmAlert.alertTypeEnum.Info)
                        Pausa(1 * 9000)

                    End If

                Catch ex As Exception

                End Try

            Catch ex As Exception
                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

                ' Any failure not caught by the inner handlers of this stage ends the program
                ' after logging and showing the error.
                principale.controllochiusura = "saltacontrollo"
                Application.Exit()
            End Try

            Timer1.Start()
            Exit Sub
        End If


        ' Stage 21 fills the cloud-folder paths and autosave options, plus several flags copied
        ' into principale. Each path has the same shape: an empty or unreadable entry stores a
        ' default under "C:\Documents and Settings\" plus username_estratto, then reads it back
        ' into its text box.
        If ProgressBarX1.Value = 21 Then
            Timer1.Stop()

            loadingtxt.Text = "Carico le impostazioni dei servizi cloud."
            Pausa(10 * 9000)

            Try
                percorsodropbox.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox")
                If percorsodropbox.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox", "C:\Documents and Settings\" & username_estratto & "\dropbox")
                    percorsodropbox.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox", "C:\Documents and Settings\" & username_estratto & "\dropbox")
                percorsodropbox.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox")
            End Try

            Try
                percorso_onedrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive")
                If percorso_onedrive.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive", "C:\Documents and Settings\" & username_estratto & "\OneDrive")
                    percorso_onedrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive", "C:\Documents and Settings\" & username_estratto & "\OneDrive")
                percorso_onedrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive")
            End Try

            Try
                percorso_personalizzato.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_personalizzato")
                If percorso_personalizzato.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_personalizzato", "C:\Documents and Settings\" & username_estratto & "\desktop")
                    percorso_personalizzato.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_personalizzato")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_personalizzato", "C:\Documents and Settings\" & username_estratto & "\desktop")
                percorso_personalizzato.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_personalizzato")
            End Try

            Try
                percorso_googledrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive")
                If percorso_googledrive.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive", "C:\Documents and Settings\" & username_estratto & "\Google Drive")
                    percorso_googledrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive", "C:\Documents and Settings\" & username_estratto & "\Google Drive")
                percorso_googledrive.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive")
            End Try

            Try
                ' The autosave checkboxes use inverted values: 0 means checked and any other
                ' integer means unchecked. A missing or non-numeric entry stores 1, meaning
                ' unchecked, and leaves the checkbox in its designer state for this run.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavedropbox")) = 0 Then
                    autosavedropbox.Checked = True
                Else
                    autosavedropbox.Checked = False
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavedropbox", 1)
            End Try

            Try
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosaveonedrive")) = 0 Then
                    autosaveonedrive.Checked = True
                Else
                    autosaveonedrive.Checked = False
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosaveonedrive", 1)
            End Try

            Try
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavegoogledrive")) = 0 Then
                    autosavegoogledrive.Checked = True
                Else
                    autosavegoogledrive.Checked = False
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavegoogledrive", 1)
            End Try

            Try
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavepersonalizzato")) = 0 Then
                    autosavepersonalizzato.Checked = True
                Else
                    autosavepersonalizzato.Checked = False
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavepersonalizzato", 1)
            End Try

            Try
                Dim valore As Integer = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Icone", "modificadb")
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Icone", "modificadb", 0)
            End Try

            Try
                ' The setting is collapsed to 0 or 1 in principale.trasfermento_file_windows: any
                ' non-zero integer becomes 1. An unreadable entry stores 0 and leaves the field
                ' unchanged this time.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Upload_File", "traferimento_file_windows")) = 0 Then
                    principale.trasfermento_file_windows = 0
                Else
                    principale.trasfermento_file_windows = 1
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Upload_File", "traferimento_file_windows", 0)
            End Try


            Try
                ' Same 0-or-1 reduction for principale.numero_protocollo. A missing entry is
                ' stored as 0 and the field keeps its current value.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "numero_protocollo")) = 0 Then
                    principale.numero_protocollo = 0
                Else
                    principale.numero_protocollo = 1
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "numero_protocollo", 0)
            End Try

            Try
                ' The stamp settings are a pipe-separated triple of size, colour and font. An
                ' entry of one character or less is replaced by "8|nero|helvetica".
                If Len(leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi").ToString) <= 1 Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi", "8|nero|helvetica")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi", "8|nero|helvetica")
            End Try


            Timer1.Start()
            Pausa(1 * 9000000000)
            ProgressBarX1.Text = "Carico le impostazioni...."
            Exit Sub
        End If


        ' Stage 23 decides whether to launch automatic database compaction. It needs a positive
        ' interval, at least that many days since the last compaction, and no Jet lock file beside
        ' the database. A lock file means the database is still in use.
        If ProgressBarX1.Value = 23 Then
            Timer1.Stop()

            loadingtxt.Text = "Verifico da quanto tempo non viene compattato il database."

            Pausa(10 * 9000)

            Try
                Dim ultimacompattazioneautomatica As String = ""

                ultimacompattazioneautomatica = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimacompattazioneautomatica").ToString
                Dim data_compattazione_corrente As String = Date.Parse(FormatDateTime(Now, DateFormat.ShortDate)).ToString("dd-MM-yyyy")

                ' The date is formatted and parsed again so that only the day counts. For example,
                ' a last compaction 130 days ago with an interval of 120 gives 120 ≤ 130, so
                ' compaction starts. An interval of 0 turns the feature off.
                Dim giorni_trascorsi_compattazione As Integer = DateDiff(DateInterval.Day, CDate(ultimacompattazioneautomatica), CDate(Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd-MM-yyyy")))

                giornipromemoriacompattazione = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione").ToString

                If CInt(giornipromemoriacompattazione) > 0 Then
                    If CInt(giornipromemoriacompattazione) <= giorni_trascorsi_compattazione And IO.File.Exists(percorsodatabase.Text.ToLower.Replace(".dan", "") & ".ldb") = False Then

                        ' inizio la compattazione automatica
                        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimacompattazioneautomatica", CDate(Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd-MM-yyyy")))

                        ' Today's date is written before the dialog appears, so a crash during
                        ' compaction does not trigger it again on the next start. The message
                        ' closes itself after the count set in contatorechiusura.
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Compattazione Database Automatica."
                        msg_show.testo.Text = vbLf & "Compattazione periodica in fase di lancio. " & vbLf & vbLf & "Questa procedura permette di ottimizzare e correggere eventuali errori sugli archivi." & vbLf & vbLf & "Attendere l'avvio dell'operazione, si prega di uscire tutti dalla procedura."
                        msg_show.icona = "autoclose"
                        msg_show.contatorechiusura = 10
                        msg_show.ShowDialog()

                        ' lancia_compattazione takes over from here. This path returns without
                        ' restarting Timer1, so the startup sequence pauses.
                        lancia_compattazione.Start()
                        Exit Sub
                    End If

                End If
            Catch ex As Exception
                ' An unreadable date or interval resets both values, to 120 days and today.
                ' Startup then carries on with no compaction this time.
                Timer1.Start()
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione", "120")
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimacompattazioneautomatica", CDate(Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd-MM-yyyy")))
            End Try
            ' Compattazione automatica

            Timer1.Start()
            Exit Sub
        End If


        ' Stage 24 makes sure a last-backup date exists, then either starts the automatic backup
        ' or moves on.
        If ProgressBarX1.Value = 24 Then
            Timer1.Stop()

            loadingtxt.Text = "Verifico l'esistenza dell'ultimo backup."
            Pausa(10 * 9000)


            Try
                ' A missing date stores today and sets giornodibackup to 7. If reading throws, the
                ' same defaults are written and the application restarts, marking principale first
                ' so its closing check is skipped.
                giorno_ultimobackup.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup")
                If giorno_ultimobackup.Text = "" Then
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup", CDate(Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd-MM-yyyy")))
                    'scrivo il giorno di backup
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup", 7)
                    giorno_ultimobackup.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup")
                End If
            Catch ex As Exception
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup", CDate(Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd-MM-yyyy")))
                'scrivo il giorno di backup
                scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup", 7)
                giorno_ultimobackup.Text = leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup")

                principale.controllochiusura = "saltacontrollo"
                Application.Restart()


            End Try

            'faccio backup in background
            If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "autobackup")) = 0 Then
                ' autobackup = 0 runs autobackup() and leaves Timer1 stopped. Only the other
                ' branch restarts the timer, so with autobackup on, the sequence continues only if
                ' something restarts the timer afterwards.
                loadingtxt.Text = "Lancio backup automatico.."
                Pausa(1 * 9000)
                autobackup()

            Else
                Timer1.Start()
            End If

            Pausa(1 * 9000)
            Exit Sub
        End If

        ' Stage 25 repairs doc rows whose numeric columns hold non-numeric values. Exit Sub in
        ' both the Try and the Catch still goes through the Finally, so the timer always restarts.
        If ProgressBarX1.Value = 25 Then
            Timer1.Stop()

            Pausa(10 * 9000)
            testo_sopra.Text = "A R K"

            Try
                loadingtxt.Text = "Verifico e carico il codice ID del programma.."

                Dim cnn As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Dim strSQL As String
                cnn.ConnectionString = stringa_connect_db
                cnn.Open()
                ' The query is written with IsNumeric in its WHERE clause. A row is selected when
                ' any of the four columns is not numeric, including empty values.
                strSQL = "Select * From doc where not(IsNumeric(id_fascicolo)) or not(IsNumeric(id_associato)) or not(IsNumeric(visualizza)) or not(IsNumeric(giorni_promemoria))"
                rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                Do While Not rs.EOF
                    ' Only empty values are repaired: DBNull and "" both give "" through ToString.
                    ' Each repaired field gets its default, is saved at once with Update and is
                    ' logged with the row id. Other non-numeric text stays as it is.
                    If rs.Fields("id_fascicolo").Value.ToString = "" Then
                        rs.Fields("id_fascicolo").Value = 0
                        rs.Update()
                        ScriviLogErroreData("  - Fixato un errore, L'ID Fascicolo risultavo essere vuoto " & rs.Fields("id").Value & "", True)
                    End If

                    If rs.Fields("id_associato").Value.ToString = "" Then
                        rs.Fields("id_associato").Value = 0
                        rs.Update()
                        ScriviLogErroreData("  - Fixato un errore, L'ID Associato risultavo essere vuoto " & rs.Fields("id").Value & "", True)
                    End If

                    If rs.Fields("visualizza").Value.ToString = "" Then
                        rs.Fields("visualizza").Value = 0
                        rs.Update()
                        ScriviLogErroreData("  - Fixato un errore, L'ID Visualizza risultavo essere vuoto " & rs.Fields("id").Value & "", True)
                    End If

                    ' giorni_promemoria defaults to 4, while the other three columns default to 0.
                    If rs.Fields("giorni_promemoria").Value.ToString = "" Then
                        rs.Fields("giorni_promemoria").Value = 4
                        rs.Update()
                        ScriviLogErroreData("  - Fixato un errore, L'ID Giorni Promemoria risultavo essere vuoto " & rs.Fields("id").Value & "", True)
                    End If

                    rs.MoveNext()
                Loop

                rs.Close()
                cnn.Close()
                Pausa(10 * 90000)

                ProgressBarX1.Text = "Carico le impostazioni....."
                Exit Sub

            Catch ex As Exception
                Exit Sub
            Finally

                Timer1.Start()

            End Try

        End If

        ' Stage 27 runs idinstallazione and controlloattivazionesoftware. Nothing in this block
        ' restarts Timer1, so the sequence moves past 27 only if those routines start it again.
        If ProgressBarX1.Value = 27 Then
            Timer1.Stop()

            Pausa(10 * 9000)

            loadingtxt.Text = "Verifico l'esistenza di una licenza valida."

            idinstallazione()
            controlloattivazionesoftware()

            Pausa(10 * 9000)

            ProgressBarX1.Text = "Carico le impostazioni....."
            Exit Sub
        End If


        ' Stage 29 checks that a fixed list of columns exists across several tables. It reads the
        ' OleDb column schema of each table and matches COLUMN_NAME exactly.
        If ProgressBarX1.Value = 29 Then
            Timer1.Stop()


            loadingtxt.Text = "Verifica l'esistenza di tutte le colonne sul database.."
            Pausa(1 * 9000)
            ' Each flag starts as "0" and becomes "1" only when its column is found. The test
            ' after the scan needs every flag to be "1".
            Dim controllo_replica As String = "0"
            Dim controllo_utenti As String = "0"
            Dim controllo_notafile As String = "0"
            Dim controllo_legame_memo As String = "0"
            Dim controllo_colonna_icona_carpetta As String = "0"
            Dim controllo_colonna_id_fascicolo As String = "0"
            Dim controllo_colonna_rubrica_tel As String = "0"
            Dim controllo_colonna_rubrica_cel As String = "0"
            Dim controllo_colonna_carpette_psw As String = "0"
            Dim controllo_colonna_utenti_password As String = "0"
            Dim controllo_colonna_documenti_id_carpetta As String = "0"
            Dim controllo_colonna_documenti_id_sottofascicolo As String = "0"
            Dim controllo_colonna_utenti_mem_password As String = "0"
            Dim controllo_colonna_doc_legame_email_doc As String = "0"
            Dim controllo_colonna_doc_id_gruppo As String = "0"
            Dim controllo_colonna_doc_data_inserimento As String = "0"
            Dim controllo_colonna_doc_documento_criptato As String = "0"
            Dim controllo_colonna_send_mail_oggetto As String = "0"
            Dim controllo_colonna_utenti_icona As String = "0"
            Dim controllo_colonna_doc_numeroprotocollo As String = "0"
            Dim controllo_colonna_send_mail_id_documento As String = "0"
            Dim controllo_colonna_doc_documento_md5 As String = "0"
            Dim controllo_colonna_aggiornamenti_data As String = "0"
            Dim controllo_colonna_doc_modfiche_elemento_eliminato As String = "0"
            Dim controllo_colonna_gruppo_pc_legame_gruppo As String = "0"
            Dim controllo_colonna_attivazione_esito_nomepc As String = "0"
            Dim controllo_colonna_doc_modfiche_doc_entrata As String = "0"

            Dim objConnection As New OleDbConnection
            objConnection.ConnectionString = stringa_connect_db
            objConnection.Open()
            Dim dt As DataTable

            ' The restriction array is catalog, schema, table name and column name. Nothing in the
            ' first two slots means "any", so this returns every column of the doc table.
            dt = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("COLUMN_NAME").ToString = "giorni_promemoria" Then
                    controllo_replica = "1"
                End If
            Next

            Dim dt1 As DataTable

            dt1 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt1.Rows.Count - 1
                If dt1.Rows(i)("COLUMN_NAME").ToString = "protezione" Then
                    controllo_utenti = "1"
                End If
            Next


            Dim dt2 As DataTable

            dt2 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt2.Rows.Count - 1
                If dt2.Rows(i)("COLUMN_NAME").ToString = "nota_file" Then
                    controllo_notafile = "1"
                End If
            Next

            Dim dt3 As DataTable

            dt3 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt3.Rows.Count - 1
                If dt3.Rows(i)("COLUMN_NAME").ToString = "legame_memo" Then
                    controllo_legame_memo = "1"
                End If
            Next

            Dim dt4 As DataTable

            dt4 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "carpette", Nothing})
            For i As Integer = 0 To dt4.Rows.Count - 1
                If dt4.Rows(i)("COLUMN_NAME").ToString = "icona" Then
                    controllo_colonna_icona_carpetta = "1"
                End If
            Next


            Dim dt5 As DataTable

            dt5 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt5.Rows.Count - 1
                If dt5.Rows(i)("COLUMN_NAME").ToString = "id_fascicolo" Then
                    controllo_colonna_id_fascicolo = "1"
                End If
            Next


            Dim dt6 As DataTable

            dt6 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "rubrica_email", Nothing})
            For i As Integer = 0 To dt6.Rows.Count - 1
                If dt6.Rows(i)("COLUMN_NAME").ToString = "tel" Then
                    controllo_colonna_rubrica_tel = "1"
                End If
            Next

            Dim dt7 As DataTable

            dt7 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "rubrica_email", Nothing})
            For i As Integer = 0 To dt7.Rows.Count - 1
                If dt7.Rows(i)("COLUMN_NAME").ToString = "cel" Then
                    controllo_colonna_rubrica_cel = "1"
                End If
            Next

            Dim dt8 As DataTable

            dt8 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "carpette", Nothing})
            For i As Integer = 0 To dt8.Rows.Count - 1
                If dt8.Rows(i)("COLUMN_NAME").ToString = "psw" Then
                    controllo_colonna_carpette_psw = "1"
                End If
            Next

            Dim dt9 As DataTable

            dt9 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "gestione_password", Nothing})
            For i As Integer = 0 To dt9.Rows.Count - 1
                If dt9.Rows(i)("COLUMN_NAME").ToString = "username" Then
                    controllo_colonna_utenti_password = "1"
                End If
            Next

            Dim dt10 As DataTable

            dt10 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt10.Rows.Count - 1
                If dt10.Rows(i)("COLUMN_NAME").ToString = "id_carpetta" Then
                    controllo_colonna_documenti_id_carpetta = "1"
                End If
            Next

            Dim dt12 As DataTable

            dt12 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt12.Rows.Count - 1
                If dt12.Rows(i)("COLUMN_NAME").ToString = "id_sottofascicolo" Then
                    controllo_colonna_documenti_id_sottofascicolo = "1"
                End If
            Next

            Dim dt14 As DataTable

            dt14 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "utenti", Nothing})
            For i As Integer = 0 To dt14.Rows.Count - 1
                If dt14.Rows(i)("COLUMN_NAME").ToString = "mem_password" Then
                    controllo_colonna_utenti_mem_password = "1"
                End If
            Next

            Dim dt15 As DataTable

            dt15 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt15.Rows.Count - 1
                If dt15.Rows(i)("COLUMN_NAME").ToString = "legame_di_riferimento_con_email" Then
                    controllo_colonna_doc_legame_email_doc = "1"
                End If
            Next

            Dim dt16 As DataTable

            dt16 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt16.Rows.Count - 1
                If dt16.Rows(i)("COLUMN_NAME").ToString = "id_gruppo" Then
                    controllo_colonna_doc_id_gruppo = "1"
                End If
            Next

            Dim dt17 As DataTable

            dt17 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt17.Rows.Count - 1
                If dt17.Rows(i)("COLUMN_NAME").ToString = "data_inserimento" Then
                    controllo_colonna_doc_data_inserimento = "1"
                End If
            Next

            Dim dt18 As DataTable

            dt18 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt18.Rows.Count - 1
                If dt18.Rows(i)("COLUMN_NAME").ToString = "documento_criptato" Then
                    controllo_colonna_doc_documento_criptato = "1"
                End If
            Next

            Dim dt19 As DataTable

            dt19 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "send_mail", Nothing})
            For i As Integer = 0 To dt19.Rows.Count - 1
                If dt19.Rows(i)("COLUMN_NAME").ToString = "oggetto" Then
                    controllo_colonna_send_mail_oggetto = "1"
                End If
            Next

            Dim dt20 As DataTable

            dt20 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "utenti", Nothing})
            For i As Integer = 0 To dt20.Rows.Count - 1
                If dt20.Rows(i)("COLUMN_NAME").ToString = "icona" Then
                    controllo_colonna_utenti_icona = "1"
                End If
            Next

            Dim dt21 As DataTable

            dt21 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt21.Rows.Count - 1
                If dt21.Rows(i)("COLUMN_NAME").ToString = "numeroprotocollo" Then
                    controllo_colonna_doc_numeroprotocollo = "1"
                End If
            Next

            Dim dt22 As DataTable

            dt22 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "send_mail", Nothing})
            For i As Integer = 0 To dt22.Rows.Count - 1
                If dt22.Rows(i)("COLUMN_NAME").ToString = "id_documento" Then
                    controllo_colonna_send_mail_id_documento = "1"
                End If
            Next

            Dim dt23 As DataTable

            dt23 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc", Nothing})
            For i As Integer = 0 To dt23.Rows.Count - 1
                If dt23.Rows(i)("COLUMN_NAME").ToString = "documento_md5" Then
                    controllo_colonna_doc_documento_md5 = "1"
                End If
            Next

            Dim dt24 As DataTable

            dt24 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "aggiornamento", Nothing})
            For i As Integer = 0 To dt24.Rows.Count - 1
                If dt24.Rows(i)("COLUMN_NAME").ToString = "data" Then
                    controllo_colonna_aggiornamenti_data = "1"
                End If
            Next

            Dim dt25 As DataTable

            dt25 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc_logmodifiche", Nothing})
            For i As Integer = 0 To dt25.Rows.Count - 1
                If dt25.Rows(i)("COLUMN_NAME").ToString = "elemento_eliminato" Then
                    controllo_colonna_doc_modfiche_elemento_eliminato = "1"
                End If
            Next

            Dim dt26 As DataTable

            dt26 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "gruppo_contenitori", Nothing})
            For i As Integer = 0 To dt26.Rows.Count - 1
                If dt26.Rows(i)("COLUMN_NAME").ToString = "legame_gruppo" Then
                    controllo_colonna_gruppo_pc_legame_gruppo = "1"
                End If
            Next

            Dim dt27 As DataTable

            dt27 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "attivazione_esito", Nothing})
            For i As Integer = 0 To dt27.Rows.Count - 1
                If dt27.Rows(i)("COLUMN_NAME").ToString = "nome_pc" Then
                    controllo_colonna_attivazione_esito_nomepc = "1"
                End If
            Next

            Dim dt28 As DataTable

            dt28 = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "doc_logmodifiche", Nothing})
            For i As Integer = 0 To dt28.Rows.Count - 1
                If dt28.Rows(i)("COLUMN_NAME").ToString = "doc_entrata" Then
                    controllo_colonna_doc_modfiche_doc_entrata = "1"
                End If
            Next

            objConnection.Close()

            Pausa(10 * 9000)

            ' A single missing column hands the schema repair to manipoladb.exe and closes this
            ' program. Adding a column check here also requires that manipoladb.exe can create
            ' that column, or startup will stop at this stage every time.
            If controllo_replica = "0" Or controllo_utenti = "0" Or controllo_notafile = "0" Or controllo_legame_memo = "0" Or controllo_colonna_icona_carpetta = "0" Or controllo_colonna_id_fascicolo = "0" Or controllo_colonna_rubrica_tel = "0" Or controllo_colonna_rubrica_cel = "0" Or controllo_colonna_carpette_psw = "0" Or controllo_colonna_utenti_password = "0" Or controllo_colonna_documenti_id_carpetta = "0" Or controllo_colonna_documenti_id_sottofascicolo = "0" Or controllo_colonna_utenti_mem_password = "0" Or controllo_colonna_doc_legame_email_doc = "0" Or controllo_colonna_doc_id_gruppo = "0" Or controllo_colonna_doc_data_inserimento = "0" Or controllo_colonna_doc_documento_criptato = "0" Or controllo_colonna_send_mail_oggetto = "0" Or controllo_colonna_utenti_icona = "0" Or controllo_colonna_doc_numeroprotocollo = "0" Or controllo_colonna_send_mail_id_documento = "0" Or controllo_colonna_doc_documento_md5 = "0" Or controllo_colonna_aggiornamenti_data = "0" Or controllo_colonna_doc_modfiche_elemento_eliminato = "0" Or controllo_colonna_gruppo_pc_legame_gruppo = "0" Or controllo_colonna_attivazione_esito_nomepc = "0" Or controllo_colonna_doc_modfiche_doc_entrata = "0" Then

                ScriviLogErroreData("  - Creazione colonna Mancanti ", True)
                ' The external tool is started before the exit, and principale is marked so its
                ' closing check is skipped.
                System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "manipoladb.exe"))

                Try
                    principale.controllochiusura = "saltacontrollo"
                    Application.Exit()
                Catch ex As Exception

                End Try

                Exit Sub
            End If


            ' Reached only when every column exists. This is the only place stage 29 restarts the
            ' timer.
            Timer1.Start()

            ProgressBarX1.Text = "Carico le impostazioni......"
            Exit Sub
        End If

        ' Stage 28 creates any missing tables and seeds some of them. The Finally restarts the
        ' timer after both success and failure, and a failure is shown in a message box and
        ' logged.
        If ProgressBarX1.Value = 28 Then
            Timer1.Stop()
            loadingtxt.Text = "Verifica l'esistenza di tutte le tabelle sul database .."

            Try
                'AGGIORNAMENTO DELLE ICONE PER ACCETARE UN NOME PIù LUNGO
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "Icone", "modificadb")) = 0 Then
                    ' Converts the icona column of four tables to MEMO so longer icon names fit.
                    ' The Icone/modificadb flag is set to 1 only after all four ALTERs succeed. A
                    ' failure is swallowed and leaves 0, so the conversion is tried again next
                    ' start.
                    Dim objConnection As New OleDbConnection(stringa_connect_db)

                    objConnection.Open()
                    Dim objCommand As OleDbCommand = New OleDbCommand
                    objCommand.CommandText = "ALTER TABLE sottofascicolo ALTER COLUMN icona MEMO"

                    objCommand.Connection = objConnection
                    objCommand.ExecuteNonQuery()
                    objCommand.Dispose()

                    objCommand.CommandText = "ALTER TABLE fascicolo ALTER COLUMN icona MEMO"
                    objCommand.Connection = objConnection
                    objCommand.ExecuteNonQuery()
                    objCommand.Dispose()

                    objCommand.CommandText = "ALTER TABLE carpette ALTER COLUMN icona MEMO"

                    objCommand.Connection = objConnection
                    objCommand.ExecuteNonQuery()
                    objCommand.Dispose()


                    objCommand.CommandText = "ALTER TABLE categorie ALTER COLUMN icona MEMO"

                    objCommand.Connection = objConnection
                    objCommand.ExecuteNonQuery()
                    objCommand.Dispose()

                    objConnection.Close()
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Icone", "modificadb", 1)
                    ScriviLogErroreData("  - Aggiornato il campo ICONA in MEMO in tutte le categorie per poter sfruttare le nuove icone.", True)

                End If
                Pausa(1 * 90)
            Catch ex As Exception

            End Try


            Try

                Dim objConnection As New Data.OleDb.OleDbConnection()
                Dim objCommand As New System.Data.OleDb.OleDbCommand()
                Dim objTable As DataTable
                ' age is the "table found" flag, and it must be 0 before each search. Every block
                ' below sets it to 1 when the table is found, then clears it in the Else branch,
                ' or leaves it at 0 after creating the table.
                Dim age As Integer = 0
                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                ' The list of user tables is read once, here. Every later search in this stage
                ' uses this snapshot, so tables created during this stage do not appear in it.
                objTable = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "backup" Then
                        age = 1
                    End If
                Next

                objConnection.Close()

                ' The table-creation DDL uses Jet types such as AutoIncrement and Memo. Only the
                ' codiceidentificativo table has a separate SQL Server form.
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE backup (ID AutoIncrement, db Memo, doc Memo, data Date)", .Connection = cn}
                    cc.ExecuteNonQuery()


                    cn.Close()


                    ScriviLogErroreData("  - Creazione Tabella Mancante backup ", True)

                    ' When the backup table is created, every file directly inside the backup
                    ' folder is deleted. Subfolders are kept. On an existing installation, this
                    ' removes all backups made before the table existed.
                    Dim cartellaBackup As New DirectoryInfo(percorsoback.Text)
                    Dim fi As FileInfo
                    For Each fi In cartellaBackup.GetFiles
                        Pausa(1 * 9000)
                        fi.Delete()

                    Next

                    Pausa(1 * 9000)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "qrcode" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' The qrcode table is created empty and no rows are seeded.
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE qrcode (ID AutoIncrement, codice Memo, descrizione Memo, titolo Memo, idcarpetta Int, idsottocarpetta Int, idfascicolo Int, idsottofascicolo Int, data Date, datascadenza Date, giorni_promemoria Int, nota_promemoria Memo, autosave bit)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante qrcode ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "partner" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE partner (ID AutoIncrement, codice Memo, sitoweb Memo, intestazione Memo, emailpartner Memo, emailassistenza Memo, numtel Memo, numcel Memo, piva Memo, cap Memo, data Date, via Memo, citta Memo, prov Memo, pivacliente Memo, attiva bit)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante partner ", True)

                    Dim cnn1 As New ADODB.Connection
                    Dim rs1 As New ADODB.RecordsetClass
                    Dim strSQL1 As String
                    cnn1.ConnectionString = stringa_connect_db
                    cnn1.Open()

                    strSQL1 = "partner"
                    rs1.Open(strSQL1, cnn1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' The new partner table gets one placeholder row, each text field passed
                    ' through Crypt. attiva is not set. Stage 30 loads partner data only when
                    ' attiva of row 1 is True, so the placeholder is not used.
                    rs1.AddNew()
                    rs1.Fields("codice").Value = Crypt("000000001")
                    rs1.Fields("intestazione").Value = Crypt("Intestazione Partner")
                    rs1.Fields("emailpartner").Value = Crypt("email@partner.example")
                    rs1.Fields("emailassistenza").Value = Crypt("assistenza@partner.example")
                    rs1.Fields("numtel").Value = Crypt("0900000000")
                    rs1.Fields("numcel").Value = Crypt("3400000000")
                    rs1.Fields("piva").Value = Crypt("00000000000")
                    rs1.Fields("cap").Value = Crypt("0000")
                    rs1.Fields("data").Value = Now
                    rs1.Fields("via").Value = Crypt("Via Partner")
                    rs1.Fields("citta").Value = Crypt("Citta' Partner")
                    rs1.Fields("prov").Value = Crypt("Pro")
                    rs1.Fields("pivacliente").Value = Crypt("00000000000")
                    rs1.Fields("sitoweb").Value = Crypt("http://www.vendor-site.example")
                    rs1.Update()
                    rs1.Close()

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "preferiti" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE preferiti (ID AutoIncrement, id_documento int, data Date)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante preferiti ", True)
                Else
                    age = 0
                End If


                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "parametri_posta_uscita" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE parametri_posta_uscita (ID AutoIncrement, nome_utente Memo, passw Memo, host Memo, porta Int, protezione bit, attiva bit)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante parametri_posta_uscita ", True)

                    Pausa(1 * 900)

                    Dim cnn1 As New ADODB.Connection
                    Dim rs1 As New ADODB.RecordsetClass
                    Dim strSQL1 As String
                    cnn1.ConnectionString = stringa_connect_db
                    cnn1.Open()

                    strSQL1 = "parametri_posta_uscita"
                    rs1.Open(strSQL1, cnn1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Seeds the outgoing-mail row that stage 8 reads as id 1. The fields are empty
                    ' values passed through Crypt, the port is 25, and attiva is left unset.
                    rs1.AddNew()
                    rs1.Fields("nome_utente").Value = Crypt("")
                    rs1.Fields("passw").Value = Crypt("")
                    rs1.Fields("host").Value = Crypt("")
                    rs1.Fields("porta").Value = "25"
                    rs1.Update()
                    rs1.Close()

                Else
                    age = 0
                End If

                ' crp records whether the existing aggiornamento table already has the
                ' idinstallazione column needed by stage 34.
                Dim crp = 0

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "aggiornamento" Then
                        age = 1
                    End If
                Next
                objConnection.Close()

                If age = 1 Then
                    objConnection.ConnectionString = stringa_connect_db
                    objConnection.Open()
                    Dim dt As DataTable

                    dt = objConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "aggiornamento", Nothing})
                    For i As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(i)("COLUMN_NAME").ToString = "idinstallazione" Then
                            crp = 1
                        End If
                    Next
                    objConnection.Close()
                    If crp = 0 Then

                        'Di seguito è creata la stringa di connessione al  database
                        Dim CnStr As String
                        CnStr = stringa_connect_db

                        ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                        'QUESTA FUNZIONA DA UTILIZZARW
                        Dim cn As New OleDbConnection(CnStr)
                        cn.Open()

                        ' An aggiornamento table without idinstallazione is dropped and age is set
                        ' to 0. The block below then recreates it with the column, and the stored
                        ' version history is lost.
                        Dim cc As New OleDbCommand With {.CommandText = "DROP TABLE aggiornamento", .Connection = cn}
                        cc.ExecuteNonQuery()
                        cn.Close()
                        age = 0
                        ScriviLogErroreData("  Cancella e ricrea la tabella Aggiornamento ", True)
                    End If
                End If

                ' Creates aggiornamento when it was missing or has just been dropped. Stage 34
                ' keeps one row per installation in it.
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE aggiornamento (ID AutoIncrement, versione Memo, data Date, idinstallazione Memo)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    Pausa(1 * 9000)
                    ScriviLogErroreData("  - Creazione Tabella Mancante aggiornamento ", True)

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "rubrica_email" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE rubrica_email (ID AutoIncrement, nome_cognome Memo, email Memo)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante rubrica_email ", True)

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "attivazione_esito" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE attivazione_esito (ID AutoIncrement, id_postazione Memo, testo Memo, data date)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante attivazione_esito ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "codiceidentificativo" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand
                    ' database_sql was set in stage 1. SQL Server needs an IDENTITY column and
                    ' NVARCHAR(Max), while Jet uses AutoIncrement and Memo.
                    If database_sql = "si" Then
                        cc.CommandText = "CREATE TABLE codiceidentificativo (id INT NOT NULL IDENTITY(1, 1), codice NVARCHAR(Max), PRIMARY KEY (ID))"
                    Else
                        cc.CommandText = "CREATE TABLE codiceidentificativo (ID AutoIncrement, codice Memo)"
                    End If

                    cc.Connection = cn
                    cc.ExecuteNonQuery()
                    cn.Close()

                    'assegno un nuovo codice alla tabella codice identificativo
                    Dim cnn As New ADODB.Connection
                    Dim rs As New ADODB.Recordset
                    Dim strSQL1 As String

                    ' Builds the installation code when the table is first created. Next(Length -
                    ' 2) returns values from 0 to Length - 3, so the last two characters of the
                    ' list are never chosen.
                    Dim generatore As New Random() 'creo un oggetto Random 
                    Dim caratteri As Char() = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLOMNOPQRSTUVWXYZ0123456789#@$0123456789()/&?!\".ToCharArray 'elenco dei caratteri da utilizzare
                    Dim Password As String = String.Empty 'stringa d'appoggio 
                    Dim i As Int32 'contatore 

                    For i = 0 To 47 'ripeto 48 volte il CICLO 
                        Password &= caratteri.GetValue(generatore.Next(caratteri.Length - 2)) 'Un carattere random presi dall'elenco del random tra 0 e posizioni array -2 
                    Next i 'incremento contatore 
                    ' Mid from position 3 of a 48-character string returns 46 characters:
                    ' positions 3 to 48. The 47 in the call is larger than what is available.
                    Dim crp0 As String = Mid(Password, 3, 47)
                    Dim crp1 As String = "_"
                    Dim crp2 As Date = Now
                    ' The current date and time is appended after "_", with ":" and "/" replaced
                    ' by "_". A time printed as hh:mm:ss becomes hh_mm_ss, so the code mixes
                    ' random characters with the creation moment.
                    Password = crp0 & crp1 & crp2.ToString.Replace(":", "_").Replace("/", "_")

                    cnn.ConnectionString = stringa_connect_db
                    cnn.Open()
                    strSQL1 = "Select * From codiceidentificativo"
                    rs.Open(strSQL1, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("codice").Value = Password
                    rs.Update()
                    rs.Close()

                    ScriviLogErroreData("  - Creazione Tabella Mancante codiceidentificativo ", True)

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "allegati" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                ' Creating the allegati table also migrates attachments. Paths held in the
                ' allegato1–3 columns of doc are copied into rows of the new table, and the
                ' attempt to drop those columns comes afterwards.
                If age = 0 Then
                    attendere.Show()

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db


                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE allegati (ID AutoIncrement, id_documento Int, titoloallegato Memo, percorso_allegato Memo)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante Allegati ", True)

                    'Ora porto gli allegati dalla tabella doc alla nuova tabella allegatii
                    Dim cnn As New ADODB.Connection
                    Dim rs As New ADODB.Recordset
                    Dim strSQL As String

                    Alert("Creo la nuova tabella Allegati.", "Sposo quelli attuali nella nuova tabella.", frmAlert.alertTypeEnum.Success)

                    cnn.ConnectionString = CnStr
                    cnn.Open()
                    strSQL = "Select * From doc ORDER BY id Desc"
                    rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    ' A VB array declared with n has n + 1 slots. RecordCount × 3 therefore leaves
                    ' room for three attachments per document plus one spare slot. Slots that are
                    ' never filled stay Nothing.
                    Dim record_id_documento(rs.RecordCount * 3) As String
                    Dim record_percorso_allegato(rs.RecordCount * 3) As String
                    Dim ae1 As Integer = 0
                    Do While Not rs.EOF
                        Pausa(1)
                        ' An attachment value of two characters or fewer counts as empty. Rows are
                        ' read in descending id order, so slot numbers follow that order.
                        If Len(CStr(rs.Fields("allegato1").Value.ToString)) > 2 Then
                            record_id_documento(ae1) = CStr(rs.Fields("id").Value)
                            record_percorso_allegato(ae1) = CStr(rs.Fields("allegato1").Value.ToString)
                            ae1 = ae1 + 1
                        End If

                        If Len(CStr(rs.Fields("allegato2").Value.ToString)) > 2 Then
                            record_id_documento(ae1) = CStr(rs.Fields("id").Value)
                            record_percorso_allegato(ae1) = CStr(rs.Fields("allegato2").Value.ToString)
                            ae1 = ae1 + 1
                        End If

                        If Len(CStr(rs.Fields("allegato3").Value.ToString)) > 2 Then
                            record_id_documento(ae1) = CStr(rs.Fields("id").Value)
                            record_percorso_allegato(ae1) = CStr(rs.Fields("allegato3").Value.ToString)
                            ae1 = ae1 + 1
                        End If

                        rs.MoveNext()
                    Loop

                    rs.Close()

                    Pausa(1 * 900)
                    rs.Open("allegati", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    For n As Integer = 0 To record_id_documento.Length - 1
                        ' CDbl(Nothing) is 0, so unfilled slots fail this test and are skipped.
                        ' The slot's stored document id is used for each row that is inserted.
                        If CDbl(record_id_documento(n)) > 0 Then
                            rs.AddNew()
                            ' The title uses the global slot index and not a per-document count.
                            ' For example, a first document with two attachments gets "Allegato 0"
                            ' and "Allegato 1", and the next document's first attachment gets
                            ' "Allegato 2".
                            rs.Fields("titoloallegato").Value = "Allegato " & CStr(n)
                            rs.Fields("id_documento").Value = record_id_documento(n)
                            rs.Fields("percorso_allegato").Value = record_percorso_allegato(n)
                            rs.Update()

                            Pausa(1 * 90)
                        End If
                    Next

                    rs.Close()

                    'Se di default presente le cancello, serve nella 2734
                    Try

                        Pausa(1 * 900)
                        ' Dropping the three attachment columns is attempted once the copies
                        ' exist. Any failure is ignored, and in that case cnn is left open.
                        strSQL = "ALTER TABLE Doc DROP COLUMN Allegato1, Allegato2, Allegato3"
                        rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        rs.Close()
                        Pausa(1 * 900)

                        cnn.Close()
                    Catch ex As Exception

                    End Try

                    attendere.Close()


                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "gestione_password" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE gestione_password (ID AutoIncrement, titolo Memo, descr Memo, pass Memo, icona Int)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante gestione_password ", True)

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "send_mail" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                Pausa(1 * 9000)
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    'Inserimento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE send_mail (ID AutoIncrement, email_mittente Memo, email_destinatario Memo, allegato Memo, messaggio Memo, data Date, oggetto Memo)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()

                    ScriviLogErroreData("  - Creazione Tabella Mancante send_mail ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "fascicolo" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                Pausa(1 * 9000)
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    'Inserimento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE fascicolo (ID AutoIncrement, id_associato int, nomefascicolo memo, icona int)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()

                    ScriviLogErroreData("  - Creazione Tabella Mancante fascicolo ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "sottofascicolo" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                Pausa(1 * 9000)
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    'Inserimento nuovo dato su database
                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE sottofascicolo (ID AutoIncrement, id_carpetta int, id_sottocarpetta int, id_fascicolo int, nomesottofascicolo memo, icona int)", .Connection = cn}
                    cc.ExecuteNonQuery()
                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante sottofascicolo ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "protocollo_email_entrata" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE protocollo_email_entrata (ID AutoIncrement, numero_protocollo int, email memo, datainserimento date, anno int, ultima_modifica memo, da memo, oggetto memo, data date, A memo, Mittente memo, msg memo)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante protocollo_email_entrata ", True)

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "protocollo_email_uscita" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE protocollo_email_uscita(ID AutoIncrement, numero_protocollo int, email memo, da memo, oggetto memo, data date, datainserimento date, anno int, ultima_modifica memo, A memo, Mittente memo, msg memo)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante protocollo_email_uscita ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "protocollo_anno" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE protocollo_anno(ID AutoIncrement, anno int)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante protocollo_anno ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                ' Creating the utenti table also seeds an administrator with every permission
                ' column set to True.
                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "utenti" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE utenti(ID AutoIncrement, nome memo, cognome memo, nomeutente memo, password_utente memo, email_untente memo, raccoglitori_inserisci Text, raccoglitori_modifica Text, raccoglitori_elimina Text, documenti_inserisci Text, documenti_modifica Text, documenti_elimina Text, accessogestioneutenti text, accesso_archivio_password Text, accesso_rubrica Text, modifica_impostazioni Text, visualizza_log Text, accesso_applicativo_promemoria text, datacreazione DateTime)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante utenti ", True)

                    'Creo diritti utente access
                    'check le attivazioni precendtei

                    Pausa(1 * 90000)

                    Dim cnn As New ADODB.Connection
                    cnn.ConnectionString = stringa_connect_db
                    cnn.Open()

                    Dim rs As New ADODB.RecordsetClass
                    Dim aggiornamenti As String
                    Dim strSQL As String
                    Try
                        ' The administrator's password is taken from the codiceattivazione field
                        ' of the attivazione row with id 2, when that row can be read.
                        strSQL = "Select * From attivazione Where id=2"
                        rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        aggiornamenti = rs.Fields("codiceattivazione").Value
                    Catch ex As Exception

                    End Try
                    rs.Close()

                    Dim clav = MD5("admin")
                    clav = SHA1(clav)

                    ' If that read failed or returned nothing, the variable is Nothing or "", and
                    ' both compare equal to "". The fallback is then a fixed literal hashed with
                    ' MD5 and then SHA1.
                    If aggiornamenti = "" Then
                        aggiornamenti = clav
                    End If

                    Pausa(1 * 9000)

                    rs.Open("utenti", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("nomeutente").Value = "Amministratore"
                    rs.Fields("password_utente").Value = aggiornamenti
                    rs.Fields("email_untente").Value = leggi_ini(Application.StartupPath & "\Impostazioni.ini", "Generale", "emailpersonale").ToString
                    rs.Fields("datacreazione").Value = Now
                    rs.Fields("raccoglitori_inserisci").Value = True
                    rs.Fields("raccoglitori_modifica").Value = True
                    rs.Fields("raccoglitori_elimina").Value = True
                    rs.Fields("documenti_inserisci").Value = True
                    rs.Fields("documenti_modifica").Value = True
                    rs.Fields("documenti_elimina").Value = True
                    rs.Fields("accessogestioneutenti").Value = True
                    rs.Fields("accesso_archivio_password").Value = True
                    rs.Fields("accesso_rubrica").Value = True
                    rs.Fields("modifica_impostazioni").Value = True
                    rs.Fields("visualizza_log").Value = True
                    rs.Fields("accesso_applicativo_promemoria").Value = True
                    rs.Fields("nome").Value = "Amministratore"
                    rs.Update()
                    rs.Close()

                    Pausa(1 * 900)
                    cnn.Close()

                    ' The seeded account is stored as the last logged-in user, so the login form
                    ' can offer that name.
                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimoutenteloggato", "Amministratore")

                Else
                    age = 0
                End If

                Pausa(1 * 9000)

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "account_email" Then
                        age = 1
                    End If
                Next
                objConnection.Close()
                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE account_email(ID AutoIncrement, username memo, pass memo, protezione memo, porta int, server memo)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante account_email ", True)

                Else
                    age = 0
                End If

                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "gruppo_documenti" Then
                        age = 1
                    End If
                Next
                objConnection.Close()

                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE gruppo_documenti(ID AutoIncrement, nomegruppo memo)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante gruppo_documenti ", True)

                Else
                    age = 0
                End If


                objConnection.ConnectionString = stringa_connect_db
                objCommand = New Data.OleDb.OleDbCommand
                objConnection.Open()
                objCommand.Connection = objConnection

                For Each Riga As DataRow In objTable.Rows()
                    If Riga("Table_Name") = "gruppo_contenitori" Then
                        age = 1
                    End If
                Next
                objConnection.Close()

                If age = 0 Then

                    'Di seguito è creata la stringa di connessione al  database
                    Dim CnStr As String
                    CnStr = stringa_connect_db

                    ' Creazione dell'oggetto connessione e apertura della connessione con il DB
                    'QUESTA FUNZIONA DA UTILIZZARW
                    Dim cn As New OleDbConnection(CnStr)
                    cn.Close()
                    cn.Open()

                    ' Insermiento nuovo dato su database

                    Dim cc As New OleDbCommand With {.CommandText = "CREATE TABLE gruppo_contenitori(ID AutoIncrement, nomegruppo memo)", .Connection = cn}
                    cc.ExecuteNonQuery()

                    cn.Close()
                    ScriviLogErroreData("  - Creazione Tabella Mancante gruppo_contenitori ", True)

                Else
                    age = 0
                End If

                ' Normal end of stage 28. The Finally restarts the timer.
                Exit Sub

            Catch ex As Exception
                MsgBox(ex.Message)
                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)
                Exit Sub
            Finally
                Timer1.Start()
            End Try


        End If


        ' Stage 30 may start the reminder program, makes sure the impostazioni row with id 2
        ' exists, and loads partner details into shared fields when that partner row is active.
        If ProgressBarX1.Value = 30 Then
            Timer1.Stop()

            testo_sopra.Text = "A R K I"

            loadingtxt.Text = "Verifico se l'agenda dei promemoria risulta già avviata."

            Try
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "avvioagenda")) = 0 Then
                    ScriviLogErroreData("  - Avvio Applicazione Eventi ", True)

                    ' evento.exe is started only when avvioagenda is 0 and ProcessiPerNome finds
                    ' no "evento" process for this computer name. That prevents a second copy.
                    If (ProcessiPerNome("evento", My.Computer.Name).Length < 1) Then
                        Process.Start(IO.Path.Combine(Application.StartupPath, "evento.exe"))
                        Pausa(1 * 9000)
                    End If
                End If
            Catch ex As Exception

            End Try

            Try
                Dim cnn As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Dim strSQL As String
                cnn.ConnectionString = stringa_connect_db
                cnn.Open()

                Try
                    ' ADO treats this source text as a table name followed by a WHERE clause. When
                    ' no row with id 2 exists, one is added holding a hashed marker value in
                    ' loginattiva.
                    strSQL = "impostazioni where id=2"
                    rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 0 Then
                        rs.AddNew()
                        rs.Fields("loginattiva").Value = SHA1(MD5("disablededitevento"))
                        rs.Update()
                    End If
                Catch ex As Exception

                Finally
                    rs.Close()
                End Try

                Try
                    ' Partner fields are passed through Decrypt into shared fields only when
                    ' attiva is True. principale.partner becomes "si", and the assistance address
                    ' becomes emailperricevereassistenza. Any error, such as a missing row, is
                    ' ignored.
                    strSQL = "partner where id=1"
                    rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.Fields("attiva").Value = True Then
                        partner_codice = Decrypt(rs.Fields("codice").Value.ToString)
                        partner_intestazione = Decrypt(rs.Fields("intestazione").Value.ToString)
                        partner_emailpartner = Decrypt(rs.Fields("emailpartner").Value.ToString)
                        partner_emailassistenza = Decrypt(rs.Fields("emailassistenza").Value.ToString)
                        partner_numtel = Decrypt(rs.Fields("numtel").Value.ToString)
                        partner_numcel = Decrypt(rs.Fields("numcel").Value.ToString)
                        partner_piva = Decrypt(rs.Fields("piva").Value.ToString)
                        partner_cap = Decrypt(rs.Fields("cap").Value.ToString)
                        partner_data = Decrypt(rs.Fields("data").Value.ToString)
                        partner_via = Decrypt(rs.Fields("via").Value.ToString)
                        partner_citta = Decrypt(rs.Fields("citta").Value.ToString)
                        partner_prov = Decrypt(rs.Fields("prov").Value.ToString)
                        partner_pivacliente = Decrypt(rs.Fields("pivacliente").Value.ToString)
                        partner_sitoweb = Decrypt(rs.Fields("sitoweb").Value.ToString)
                        attivapartner = rs.Fields("attiva").Value
                        principale.partner = "si"
                        emailperricevereassistenza = partner_emailassistenza
                    End If
                Catch ex As Exception

                Finally
                    rs.Close()
                End Try
                cnn.Close()

            Catch ex As Exception

            End Try
            Timer1.Start()
            Exit Sub
        End If


        ' Stage 32 scans every category and adds a "Memo" category with icon "20" when none has
        ' that exact name.
        If ProgressBarX1.Value = 32 Then
            Timer1.Stop()

            loadingtxt.Text = "Verifico se esistino le categorie di base.."

            Try

                Dim cnn As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Dim strSQL As String
                Dim trovato = 0
                cnn.ConnectionString = stringa_connect_db
                cnn.Open()
                strSQL = "Select * From categorie"
                rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Do While Not rs.EOF
                    If rs.Fields("categorie").Value = "Memo" Then
                        trovato = 1
                    End If
                    rs.MoveNext()
                Loop

                If trovato = 0 Then
                    ScriviLogErroreData("  - Aggiungo la categoria Memo ", True)

                    rs.AddNew()
                    rs.Fields("categorie").Value = "Memo"
                    rs.Fields("icona").Value = "20"
                    rs.Update()

                End If

                rs.Close()

                cnn.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


            Timer1.Start()
            Exit Sub
        End If


        ' Stage 34 empties the shared temp folder and the current user's temp subfolder, creating
        ' either one when absent. Only files are deleted; subfolders remain. It then records the
        ' program version for this installation.
        If ProgressBarX1.Value = 34 Then
            Timer1.Stop()

            loadingtxt.Text = "Svuoto la cartella Temp del programma .."

            Try

                Try
                    If System.IO.Directory.Exists(percorsodoc.Text & "\temp") = True Then
                        Dim dir2 As New DirectoryInfo(percorsodoc.Text & "\temp")
                        Dim gi As FileInfo
                        For Each gi In dir2.GetFiles
                            gi.Delete()
                        Next
                    Else
                        System.IO.Directory.CreateDirectory(percorsodoc.Text & "\temp")
                    End If
                Catch ex As Exception

                End Try

                Try
                    If System.IO.Directory.Exists(percorsodoc.Text & "\temp\" & System.Environment.UserName) = True Then
                        Dim dir3 As New DirectoryInfo(percorsodoc.Text & "\temp\" & System.Environment.UserName)
                        Dim gi As FileInfo
                        For Each gi In dir3.GetFiles
                            gi.Delete()
                        Next
                    Else
                        System.IO.Directory.CreateDirectory(percorsodoc.Text & "\temp\" & System.Environment.UserName)
                    End If
                Catch ex As Exception

                End Try

                loadingtxt.Text = "Verifico ultimo aggiornamento .."

                Dim cnn As New ADODB.Connection
                cnn.ConnectionString = stringa_connect_db
                cnn.Open()
                Dim rs As New ADODB.RecordsetClass
                ' The installation id goes into the query text with single quotes doubled, so a
                ' quote inside it stays part of the string literal.
                rs.Open("aggiornamento WHERE idinstallazione ='" & Replace(principale.id_installazione, "'", "''") & "'", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Try

                    If rs.RecordCount > 0 Then
                        If CInt(FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion.ToString.Replace(".", "")) > CInt(rs.Fields("versione").Value.ToString.Replace(".", "")) Then
                            ' A ricordopasswordstandard value of 0 marks the first run. The
                            ' notice, the stored-version update and inviastatistiche all wait
                            ' until that flag has been set, which happens in stage 35.
                            If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard")) <> 0 Then

                                versioneprecedenteprimadellaggiornamento = rs.Fields("versione").Value.ToString

                                msg_show.Dispose()
                                msg_show.titolo.Text = "Aggiornamento."
                                msg_show.testo.Text = "Nuovo aggiornamento installato correttamente." & vbLf & vbLf & "Versione precendente : " & rs.Fields("versione").Value.ToString & vbLf & "Attuale : " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
                                msg_show.icona = "autoclose"
                                msg_show.contatorechiusura = 10
                                msg_show.ShowDialog()

                                rs.Fields("versione").Value = FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
                                rs.Update()

                                inviastatistiche.Start()

                            End If

                        End If
                    Else
                        ' When there is no row for this installation, one is added with the
                        ' current version, the id and today's date. Statistics start only when
                        ' this is not the first run.
                        rs.AddNew()
                        rs.Fields("versione").Value = FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
                        rs.Fields("idinstallazione").Value = principale.id_installazione
                        rs.Fields("data").Value = Format(Now, "dd/MM/yyyy")
                        rs.Update()
                        If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard")) <> 0 Then
                            inviastatistiche.Start()
                        End If
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    rs.Close()
                    cnn.Close()
                End Try

                Exit Sub

            Catch ex As Exception
                Exit Sub
            Finally
                Timer1.Start()
            End Try
        End If

        ' Stage 35 shows the first-run notice when needed. It then either opens the main form
        ' directly or prepares and shows the login form, and finally hides this splash form.
        If ProgressBarX1.Value = 35 Then
            Timer1.Stop()


            testo_sopra.Text = "A R K I V"

            loadingtxt.Text = "Avvio programma il Form principale del programma .."

            Try
                festa()


                Pausa(1 * 9000)


                Dim ascontrollo As Integer = 0
                ' On first run it starts prima_installazione and shows the administrator notice.
                ' The flag is then stored as 1, so the notice appears only once, and ascontrollo
                ' makes the login form show its first-run text.
                If CInt(leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard")) = 0 Then
                    'scrivo che sono entrato
                    prima_installazione.Start()

                    msg_show.Dispose()
                    msg_show.titolo.Text = "Benvenuti e grazie per aver scelto Fennevia."
                    msg_show.testo.Text = "È stato appena creato un utente <b>Amministratore</b> con password <b>admin</b>. Questo messaggio verrà visualizzato solo al primo accesso. Si consiglia di cambiarla dalle impostazioni del programma."
                    msg_show.icona = "esclamativo"
                    msg_show.ShowDialog()

                    ascontrollo = 1

                    scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "ricordopasswordstandard", 1)
                End If

                Dim cnn As New ADODB.Connection
                Dim strSQL As String
                cnn.ConnectionString = stringa_connect_db
                cnn.Open()

                Pausa(1 * 9000)

                Dim rs As New ADODB.Recordset
                strSQL = "impostazioni WHERE id=1"
                rs.Open(strSQL, cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Try

                    ' When the loginattiva value of impostazioni row id 1 equals the hash of this
                    ' marker, login is skipped. Every permission on login is set to True and
                    ' principale is shown directly.
                    If rs.Fields("loginattiva").Value = SHA1(MD5("disabledlogin")) Then

                        'tolgo il form di login
                        login.nomeutente = True
                        login.password_utente = True
                        login.email_untente = True

                        login.raccoglitori_inserisci = True
                        login.raccoglitori_modifica = True
                        login.raccoglitori_elimina = True
                        login.documenti_inserisci = True
                        login.documenti_modifica = True
                        login.documenti_elimina = True
                        login.accessogestioneutenti = True
                        login.accesso_archivio_password = True
                        login.accesso_rubrica = True
                        login.modifica_impostazioni = True
                        login.visualizza_log = True
                        login.visualizza_cronologia = True
                        login.accesso_applicativo_promemoria = True
                        login.datacreazione = "00/00/0000 00:00:00"

                        principale.TopMost = True
                        principale.Show()

                        Pausa(1 * 90000)

                        Me.Hide()
                        Me.Opacity = 0
                        principale.TopMost = False

                        Me.Hide()

                    Else

                        ' Disposing the default login instance makes the next access build a fresh
                        ' form, clearing any state left from an earlier attempt.
                        login.Dispose()
                        'verifico se inserire il testo per solito avviso primo avvio autoinserito
                        If ascontrollo = 1 Then
                            login.txt_primoavvio.Visible = True
                        End If

                        ' Timer1 is disabled and the counter goes back to 0, so the stage sequence
                        ' ends here. Control passes to the login form, and avviologin "1" records
                        ' that login was started from this form.
                        Timer1.Enabled = False
                        login.bt_login.Enabled = True
                        login.txt_psw.Enabled = True
                        login.txt_psw.Focus()
                        login.txt_idutente.Enabled = True
                        Me.TopMost = True
                        Pausa(1 * 90000)
                        Me.avviologin = "1"
                        Me.TopMost = False
                        loadingtxt.Text = "Pronto.."
                        ProgressBarX1.Value = 0

                        login.txt_psw.BackColor = Color.LightBlue
                        login.Show()
                        Pausa(1 * 90000)

                        Me.Hide()
                        Me.Opacity = 0

                        Me.Hide()

                    End If
                Catch ex As Exception

                Finally
                    rs.Close()
                    cnn.Close()
                End Try

            Catch ex As Exception

                ScriviLogErroreData("  ***  ", False)
                ScriviLogErroreData("  - Errore : " & ex.Message, True)
                ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                ScriviLogErroreData("  ***  ", False)

            End Try

        End If

    End Sub

End Class
