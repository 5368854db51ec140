' Runs an unattended backup as a chain of steps driven by Timer1. Each tick adds one to
' ProgressBar1, and the values 10, 25, 30, 38, 45, 55, 65, 75, 85 and the bar's maximum each start
' one job: closing related programs, checking that files are free, running a cleanup tool, copying
' the database file, zipping documents into an encrypted archive, recording the backup in the
' database, pruning old backups, waiting on encrypted copies, optionally launching an FTP
' uploader, and finally relaunching the main program. Settings come from impostazioni.ini in the
' exe folder through ReadIniData, and failures are appended to error.log through
' ScriviLogErroreData. A step that does work stops Timer1 and restarts it when finished, so the
' steps run one at a time; a step that returns without restarting the timer ends the chain. The
' fields data, nomebackupdb and nomebackupdoc carry this run's timestamp and file names from
' Form1_Load through the copy, record and pruning steps.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Threading
Imports ADODB
Imports Ionic.Zip
Imports dao
Imports System.Security.AccessControl
Imports DevComponents.DotNetBar

''' <summary>
''' Project: AUTOBACKUP Versiono 1.0
''' </summary>
''' <remarks></remarks>
Public Class Form1

    'Variabile per la chiave di cripto
    Dim MyKey As String = "YOUR-32-CHARACTER-ENCRYPTION-KEY" '< ======== cambiare la chiave originale, è consigliabile personalizzarla.

    ''' <summary>
    ''' Set at step 38 from data; step 55 stores it in the backup table together with the backup
    ''' folder path.
    ''' </summary>
    Private nomebackupdb As String = ""
    ''' <summary>
    ''' Set at the same time as nomebackupdb and also written to the backup table at step 55,
    ''' whether or not the document backup ran.
    ''' </summary>
    Private nomebackupdoc As String = ""
    ''' <summary>
    ''' Declared without a type, so it is an Object holding the run's start time as text. Form1_Load
    ''' swaps ":" and " " for "-", which turns it into dash-separated day, month, year, hour, minute
    ''' and second that can be used in file names.
    ''' </summary>
    Dim data = Now.ToString("dd-MM-yyyy H:mm:ss")
    ''' <summary>
    ''' Uses the same format string that built data, so the parse converts the text back into a
    ''' DateTime. It runs at construction, before Form1_Load rewrites data.
    ''' </summary>
    Dim resultDate As DateTime = DateTime.ParseExact(data, "dd-MM-yyyy H:mm:ss", System.Globalization.CultureInfo.CurrentCulture)


    'Funtion decripta stringa criptata con KEY
    Private Function decrypt(ByVal strCipherText As String, ByVal strKey As String) As String
        ' The Base64 text holds the 16-byte IV followed by the ciphertext. For example, 48 decoded
        ' bytes split into a 16-byte IV and two 16-byte cipher blocks.
        Dim cipherText() As Byte = Convert.FromBase64String(strCipherText)
        ' With a 128-bit block and CBC mode this is AES decryption. Padding stays at the provider
        ' default.
        Dim rijAlg As RijndaelManaged = Rijndael.Create
        rijAlg.BlockSize = 128
        rijAlg.FeedbackSize = 128
        ' A 256-bit key needs exactly 32 bytes, so strKey must be 32 ASCII characters or assigning
        ' Key below throws.
        rijAlg.KeySize = 256
        rijAlg.Mode = CipherMode.CBC
        ' The IV comes from the first 16 bytes of the payload, so each encrypted value carries its
        ' own IV.
        rijAlg.IV = cipherText.Take(16).ToArray
        rijAlg.Key = System.Text.Encoding.ASCII.GetBytes(strKey)
        Using encryptor As ICryptoTransform = rijAlg.CreateDecryptor()
            ' Only the bytes after the IV are decrypted.
            Using memoryStream As New MemoryStream(cipherText.Skip(16).ToArray)
                Using cryptStream As New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Read)
                    ' StreamReader decodes the plaintext with its default encoding and returns all
                    ' of it as one string.
                    Using streamReader As StreamReader = New StreamReader(cryptStream)
                        decrypt = streamReader.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Ends every running "attendere" process, the waiting window started at step 25. Any exception
    ''' is swallowed, because this also runs on close and on abort paths.
    ''' </summary>
    Public Sub chiudiattendere()
        Try
            Dim ps1() As Process
            Do
                ' The loop queries again after each kill and ends only when the lookup returns an
                ' empty array.
                ps1 = ProcessiPerNome("attendere", My.Computer.Name)
                If ps1.Length > 0 Then
                    ps1(0).Kill()
                    ' Gives the killed process time to leave the process list before the next
                    ' query, so the same one is not found and killed again.
                    Thread.Sleep(300)
                End If
            Loop While ps1.Length > 0
            Pausa(9000)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prepares the form and the run settings, then starts Timer1, which carries out the backup.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Puts the form in the bottom-right corner of the primary screen's working area with an
        ' 8-pixel margin, so it stays clear of the taskbar.
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Left = workingRectangle.Width - Me.Width - 8
        Me.Top = workingRectangle.Height - Me.Height - 8
        Me.TopMost = True
        ProgressBar2.Visible = False
        'Creo il cerchio
        ProgressBar1.Animated = True
        ' ProgressBar1's value is the step counter for Timer1_Tick, so it must start at zero for
        ' every step to be reached.
        ProgressBar1.Value = 0
        'settanto il colore al metro
        styleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(Color.White, Color.FromArgb(CByte(CInt(ReadIniData("ColoreForm", "coloreuno"))), CByte(CInt(ReadIniData("ColoreForm", "coloredue"))), CByte(CInt(ReadIniData("ColoreForm", "coloretre")))))

        ' The three ColoreForm values are the red, green and blue components. They must be numbers
        ' from 0 to 255, or the conversion or FromArgb throws outside the Try.
        ProgressBar2.ProgressMaxColor = Color.FromArgb(ReadIniData("ColoreForm", "coloreuno"), ReadIniData("ColoreForm", "coloredue"), ReadIniData("ColoreForm", "coloretre"))
        ' The lighter shade adds 55 to each component, so each ini value has to be 200 or less
        ' here. For example, 210 + 55 = 265 makes FromArgb throw, and Load then fails before
        ' Timer1 starts.
        ProgressBar2.ProgressMinColor = Color.FromArgb(CInt(ReadIniData("ColoreForm", "coloreuno")) + 55, CInt(ReadIniData("ColoreForm", "coloredue")) + 55, CInt(ReadIniData("ColoreForm", "coloretre")) + 55)
        ProgressBar1.ProgressMaxColor = Color.FromArgb(ReadIniData("ColoreForm", "coloreuno"), ReadIniData("ColoreForm", "coloredue"), ReadIniData("ColoreForm", "coloretre"))
        ProgressBar1.ProgressMinColor = Color.FromArgb(CInt(ReadIniData("ColoreForm", "coloreuno")) + 55, CInt(ReadIniData("ColoreForm", "coloredue")) + 55, CInt(ReadIniData("ColoreForm", "coloretre")) + 55)
        Try
            ' The colons and the space in the timestamp cannot appear in Windows file names, so
            ' both become dashes before data is used to name the backup files.
            data = data.Replace(":", "-")
            data = data.Replace(" ", "-")
        Catch ex As Exception
        End Try

        'Controlla se si sta già eseguendo un'ecea di backup automatico.
        If ProcessiPerNome("autobackup", My.Computer.Name).Length > 1 Then
            ' More than one match means another autobackup instance is already running besides
            ' this one.
            Application.Exit()
        End If

        '----------- inizio dell'errore
        Try

            'Variabile = vede se e presente il datadir dove è aperto il programma .exe 0 non esiste 1 esiste
            PercosoStandard.Text = ReadIniData("Percorsi", "Percorso_Standard")

            ' Comparing the Text string with 0 makes VB convert it to a number. Non-numeric or
            ' empty text throws InvalidCastException, which the Catch below logs and shows. Any
            ' value other than 0 or 1 leaves the path boxes untouched.
            If PercosoStandard.Text = 0 Then

                ' Mode 0 takes every path from the Percorsi section of the ini file.
                percorsodb.Text = ReadIniData("Percorsi", "Percorso_Database")
                ' Percorso_Database names a folder, and the database file name fennevia.dan is
                ' appended to it.
                percorsodb.Text = percorsodb.Text + "\fennevia.dan"
                percorsodoc.Text = ReadIniData("Percorsi", "Percorso_Documenti")

                percorsoback.Text = ReadIniData("Percorsi", "Percorso_Backup")


            ElseIf PercosoStandard.Text = 1 Then
                ' Mode 1 ignores the configured paths and keeps the database, documents and
                ' backups inside the exe's own folder.
                percorsodb.Text = Application.StartupPath + "\fennevia.dan"
                percorsodoc.Text = Application.StartupPath + "\documenti"

                percorsoback.Text = Application.StartupPath + "\backup"

            End If
            '----------- fine dell'errore

            'Legge dal file ini Habito o no il backup documenti 
            If ReadIniData("Backup", "backupdocumenti") = 0 Then
                ' In this ini, 0 means the option is on, so 0 checks the box. A missing key
                ' returns "" and the numeric comparison throws into the Catch.
                bk_doc.Checked = True
            Else
                bk_doc.Checked = False
            End If

            'Legge dal file ini Habito o no il backup db 
            If ReadIniData("Backup", "backupdb") = 0 Then
                ' Same inverted convention as backupdocumenti: 0 turns the database backup on.
                bk_db.Checked = True
            Else
                bk_db.Checked = False
            End If


            ' Everything after this point happens in Timer1_Tick, which advances one step per
            ' tick.
            Timer1.Enabled = True
            Timer1.Start() 'avvia il ticker per il cerchio.

            ScriviLogErroreData("  - Backup automatico avviato ", True)

        Catch ex As Exception
            ScriviLogErroreData("  *** Autobackup  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ' Removes every space from the stack trace to shorten the log line.
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            ScriviLogErroreData("  ***  ", False)
            MessageBoxEx.EnableGlass = False
            MessageBoxEx.Show("Errore : " & ex.Message, "Errore",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs whether or not the setup failed, so the form always gets its shadow.
            Guna.UI.Lib.GraphicsHelper.ShadowForm(Me)

        End Try

    End Sub

    ''' <summary>
    ''' Appends one line to error.log in the exe folder and creates the file first if it is missing.
    ''' When ValueData is True, the current date and time are put in front of the text with no
    ''' separator, which is why callers begin their messages with spaces.
    ''' </summary>
    Public Sub ScriviLogErroreData(ByVal NameErrore As String, ByVal ValueData As Boolean)

        ' This local hides the class field data and holds the time of this log call, not the time
        ' the run started.
        Dim data As Date = DateTime.Now

        If Not File.Exists(Application.StartupPath & "\error.log") Then
            Dim file__1 As FileStream = File.Create(Application.StartupPath & "\error.log")
            file__1.Dispose()
            file__1.Close()
        End If

        ' Opening and disposing the writer on each call means every line reaches the disk right
        ' away, even if the program ends abruptly.
        Dim writer As TextWriter = File.AppendText(Application.StartupPath & "\error.log")
        If ValueData = False Then
            writer.WriteLine(NameErrore)
        Else
            ' Concatenating with "" converts the Date to text in the current culture's format.
            writer.WriteLine("" & data & NameErrore)
        End If
        writer.Dispose()
        writer.Close()

    End Sub
    ''' <summary>
    ''' Reads Key from Section of impostazioni.ini in the exe folder through
    ''' GetPrivateProfileString. It returns "" when the key is missing. Callers compare or CInt the
    ''' result, so a missing key makes them throw.
    ''' </summary>
    Public Function ReadIniData(ByVal Section As String, ByVal Key As String) As String
        ' The 1024-space buffer caps how much of a value can be read, and Trim then removes the
        ' leftover padding.
        Dim sValue As String = Space(1024)
        Dim lLength As Integer = sValue.Length
        Dim sDefault As String = ""
        Dim lReturnedLength As Long = GetPrivateProfileString(Section, Key, sDefault, sValue, lLength, Application.StartupPath & "\impostazioni.ini")
        ReadIniData = Trim(sValue)
    End Function
    ''' <summary>
    ''' Writes Value under Section/Key in impostazioni.ini. The returned string is Trim of a buffer
    ''' that only ever holds spaces, so it is always "".
    ''' </summary>
    Public Function WriteIniData(ByVal Section As String, ByVal Key As String, ByVal Value As String) As String
        Dim sValue As String = Space(1024)
        WritePrivateProfileString(Section, Key, Value, Application.StartupPath & "\impostazioni.ini")
        WriteIniData = Trim(sValue)
    End Function


#Region "File Zip"

    ''' <summary>
    ''' Zips a single file with WinZip AES-256 and returns False instead of throwing on any failure.
    ''' </summary>
    Private Function ComprimiFileZip(ByVal FileNameAdd As String, ByVal DestinazioneFileZip As String, Optional ByVal Password As String = Nothing, Optional ByVal CryptPasswordMD5 As Boolean = False) As Boolean
        Try
            Dim ZipFile As ZipFile = New ZipFile()
            ZipFile.CompressionLevel = Ionic.Zlib.CompressionLevel.Level2
            ZipFile.ZipErrorAction = ZipErrorAction.Skip
            ' -1 turns off DotNetZip's parallel deflate.
            ZipFile.ParallelDeflateThreshold = -1
            ' Zip64 extensions are used only when sizes or counts exceed the classic zip limits.
            ZipFile.UseZip64WhenSaving = Zip64Option.AsNecessary
            ZipFile.Encryption = EncryptionAlgorithm.WinZipAes256
            ' Drops the first 3 characters (a drive prefix such as "C:\") and the last 4 (such as
            ' ".mdb"). For example, "C:\dati\a.mdb" (13 characters) gives Substring(3, 6) =
            ' "dati\a". A path shorter than 7 characters throws, and the function returns False.
            ZipFile.Comment = "Descrizione File Zip : " & FileNameAdd.Substring(3, FileNameAdd.Length - 7)
            ' In VB an empty string equals Nothing, so both "" and Nothing mean no password.
            If Not Password = Nothing Then
                ' With CryptPasswordMD5 the archive password becomes the 32-character hex MD5 of
                ' the text, so the same flag must be used when extracting.
                If CryptPasswordMD5 = True Then Password = stringtomd5(Password)
                ZipFile.Password = Password
            End If
            ZipFile.AddFile(FileNameAdd)
            ZipFile.Save(DestinazioneFileZip)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Zips a list of files into one archive. Encryption is applied only when a password is given.
    ''' </summary>
    Private Function ComprimiArrayFileZip(ByVal ArrayFileZip As List(Of String), ByVal DestinazioneFileZip As String, Optional ByVal Password As String = Nothing, Optional ByVal CryptPasswordMD5 As Boolean = False) As Boolean
        Try
            Dim ZipFile As ZipFile = New ZipFile()
            ZipFile.ZipErrorAction = ZipErrorAction.Skip
            ZipFile.Comment = "Descrizione File Zip : "
            For i As Integer = 0 To ArrayFileZip.Count - 1
                ' The comment lists each path without its first 3 characters, each followed by " -
                ' ". A path shorter than 3 characters throws, and the function returns False.
                ZipFile.Comment = ZipFile.Comment & ArrayFileZip(i).Substring(3, ArrayFileZip(i).Length - 3).ToString & " - "
            Next
            If Not Password = Nothing Then
                If CryptPasswordMD5 = True Then Password = stringtomd5(Password)
                ZipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                ZipFile.Password = Password
            End If
            ZipFile.AddFiles(ArrayFileZip)
            ZipFile.Save(DestinazioneFileZip)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function DecomprimereFileZip(ByVal SourceFileZip As String, ByVal FolderExstratFileZip As String, Optional ByVal Password As String = Nothing, Optional ByVal CryptPasswordMD5 As Boolean = False) As Boolean
        Try
            ' ZipFile.Read opens an existing archive. The password set below is used for entries
            ' when they are extracted.
            Using ZipFile As ZipFile = ZipFile.Read(SourceFileZip)
                If Not Password = Nothing Then
                    If CryptPasswordMD5 = True Then Password = stringtomd5(Password)
                    ZipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                    ZipFile.Password = Password
                End If
                ' Creates the target folder if it is missing so that ExtractAll has somewhere to
                ' write.
                If Not Directory.Exists(FolderExstratFileZip) Then MkDir(FolderExstratFileZip)
                ' Existing files with the same names are overwritten without asking.
                ZipFile.ExtractAll(FolderExstratFileZip, ExtractExistingFileAction.OverwriteSilently)

            End Using

            Return True
        Catch ex As Exception

            ' Unlike the two compress functions above it, a failed extraction is logged and also
            ' shown to the user before returning False.
            ScriviLogErroreData("  *** Autobackup  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            ScriviLogErroreData("  ***  ", False)
            MessageBoxEx.EnableGlass = False
            MessageBoxEx.Show("Errore : " & ex.Message, "Errore",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "Folder Zip"

    ''' <summary>
    ''' Adds a whole folder tree to a new archive saved at DestinazioneFileZip. Failures are logged,
    ''' shown, and reported as False.
    ''' </summary>
    Private Function ComprimiAllDirectory(ByVal DirectoryNameAdd As String, ByVal DestinazioneFileZip As String, Optional ByVal Password As String = Nothing, Optional ByVal CryptPasswordMD5 As Boolean = False) As Boolean

        Try

            Dim ZipFile As ZipFile = New ZipFile()
            ZipFile.ZipErrorAction = ZipErrorAction.Skip
            ZipFile.Comment = "Descrizione File Zip : " & DirectoryNameAdd.Substring(3, DirectoryNameAdd.Length - 3).ToString
            If Not Password = Nothing Then
                If CryptPasswordMD5 = True Then Password = stringtomd5(Password)
                ZipFile.Encryption = EncryptionAlgorithm.WinZipAes256
                ZipFile.Password = Password
            End If
            ZipFile.Comment = "Questo file è stato creato il " + System.DateTime.Now.ToString("G")
            ' AddDirectory includes the folder's subfolders.
            ZipFile.AddDirectory(DirectoryNameAdd)
            ZipFile.Save(DestinazioneFileZip)

            Return True
        Catch ex As Exception
            ScriviLogErroreData("  *** Autobackup  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            ScriviLogErroreData("  ***  ", False)
            MessageBoxEx.EnableGlass = False
            MessageBoxEx.Show("Errore : " & ex.Message, "Errore",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try
    End Function

#End Region

#Region "Crypt"
    ''' <summary>
    ''' Returns the MD5 of the text as 32 lowercase hex characters. For example, the 16 hash bytes
    ''' each become two digits through "x2".
    ''' </summary>
    Private Function stringtomd5(ByVal content As String) As String
        Dim MD5Provider As New MD5CryptoServiceProvider
        ' ASCII encoding turns every non-ASCII character into "?", so texts that differ only in
        ' such characters give the same hash.
        Dim hash_data As Byte() = Encoding.ASCII.GetBytes(content)
        hash_data = MD5Provider.ComputeHash(hash_data)
        Dim dencoder As String = Nothing
        For Each c As Byte In hash_data
            ' dencoder starts as Nothing; VB string concatenation treats Nothing as "", so the
            ' first += works.
            dencoder += c.ToString("x2")

        Next
        Return dencoder

    End Function
#End Region

    'Temporizzatore
    Public Sub Pausa(ByVal Millisecondi As Long)
        ' Environment.TickCount counts milliseconds and is compared against Inizio plus the
        ' requested delay.
        Dim Inizio As Long = Environment.TickCount
        Do
            ' DoEvents handles pending window messages, such as repaints and the manual copy's
            ' progress updates, while the UI thread is busy inside a step.
            Application.DoEvents()
        Loop While Inizio + Millisecondi <= Environment.TickCount AndAlso Inizio + Millisecondi >= Environment.TickCount
    End Sub
    'SubRutine finestra Allert
    Public Sub Alert(ByVal titolo As String, ByVal msg As String, ByVal type As frmAlert.alertTypeEnum)
        ' Builds a new alert window, hands it the title, message and type through setAlert, then
        ' calls Pausa.
        Dim frm As frmAlert = New frmAlert
        ' The alert shares the MDI parent of this form, if there is one.
        frm.MdiParent = MyBase.MdiParent
        frm.setAlert(titolo, msg, type)
        Pausa(900)
    End Sub
    ' Controllo dello stato della progress bar per effettuare le varie azioni
    Public Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Steps fire on exact values of ProgressBar1 after the increment, so each block runs once
        ' per run. Each block stops Timer1 while it works and starts it again when done.
        ' Exceptions that escape the step blocks are logged and shown by the outer Catch.
        Try

            ' myProcess is never started. Its StartInfo.Arguments only collects the quoted
            ' arguments passed to fennevia.exe at the end.
            Dim myProcess As New Process()
            Dim DB1 As New dao.DBEngine

            'Aggiorna il valore della progressBar
            ProgressBar1.Value += 1
            ' Shows the step counter as a percentage in the centre of the round bar.
            ProgressBar1.Text = ProgressBar1.Value & "%"

            ' Chiudo i processi interessati
            If ProgressBar1.Value = 10 Then

                ' Stopping the timer first keeps further ticks from running steps while this one
                ' is still busy.
                Timer1.Stop()
                scritta.Text = "Sto chiudendo i programmi aperti interessati."
                Try
                    Dim ps1() As Process
                    Do
                        ' Closes the programs that use the files being backed up, in order:
                        ' evento, then fennevia, then admin. Each loop kills the first match until
                        ' no process with that name is left.
                        ps1 = ProcessiPerNome("evento")
                        If ps1.Length > 0 Then
                            ps1(0).Kill()
                            Thread.Sleep(300)
                        End If
                    Loop While ps1.Length > 0
                    Pausa(9000)

                    Do
                        ps1 = ProcessiPerNome("fennevia", My.Computer.Name)
                        If ps1.Length > 0 Then
                            ps1(0).Kill()
                            Thread.Sleep(300)
                        End If
                    Loop While ps1.Length > 0
                    Pausa(9000)

                    Do
                        ps1 = ProcessiPerNome("admin", My.Computer.Name)
                        If ps1.Length > 0 Then
                            ps1(0).Kill()
                            Thread.Sleep(300)
                        End If
                    Loop While ps1.Length > 0
                Catch ex As Exception
                    ScriviLogErroreData("  *** Autobackup  ", False)
                    ScriviLogErroreData("  - Errore : " & ex.Message, True)
                    ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    ScriviLogErroreData("  ***  ", False)
                Finally
                    ' Restarted in Finally so the run continues to later steps even when closing a
                    ' program failed.
                    Timer1.Start()

                End Try

            End If

            'test eseguibile che fa controlli se i file che deve toccare sono open oppure no. 
            If ProgressBar1.Value = 25 Then
                Try
                    'dopo aver chiuso i programmi apro l'avvisatore che mi fa capire che deve aspettare perchè sto lavorando.
                    chiudiattendere()
                    Pausa(9000)
                    ' A waiting window is started so the user knows work is in progress.
                    ' chiudiattendere runs first, so at most one copy is open.
                    Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))

                Catch ex As Exception
                End Try
                scritta.Text = "Verifico se qualche file risulta aperto o in uso."
                Timer1.Stop()
                ' The timer is stopped only after the waiting window is launched, so the checks
                ' below run with no ticks in between.
                Pausa(1)
                '--------- CONTROLLO I FILE -----------------
                Try
                    'controlla il file percorso db
                    If ControlloFileAperto(percorsodb.Text) = True Then
                        Alert("Il file " & System.IO.Path.GetFileName(percorsodb.Text).ToString & vbLf & "risulta aperto da un'altra applicazione e" & vbLf & "non può essere caricato per il backup.", "", frmAlert.alertTypeEnum.Error)
                        Me.Hide() ' <------------------ Deve chiudere direttamente il back.
                        chiudi.Start()
                        chiudiattendere()
                        Exit Sub
                    End If
                    Pausa(9000)

                    'COntrolla i file documenti
                    For Each files As System.IO.FileInfo In New System.IO.DirectoryInfo(percorsodoc.Text).GetFiles("*.*", System.IO.SearchOption.AllDirectories)
                        If ControlloFileAperto(files.FullName) = True Then
                            Alert("Il file " & System.IO.Path.GetFileName(files.FullName).ToString & vbLf & "risulta aperto da un'altra applicazione e" & vbLf & "non può essere caricato per il backup.", "", frmAlert.alertTypeEnum.Error)
                            Me.Hide() ' <------------------ Deve chiudere direttamente il back.
                            chiudi.Start()
                            chiudiattendere()
                            Exit Sub
                        End If
                        Pausa(1)
                    Next
                    ' Reached only when every file passed. Timer1 is restarted in both the success
                    ' and exception paths.
                    Timer1.Start()
                Catch ex As Exception
                    Timer1.Start()
                End Try
            End If

            If ProgressBar1.Value = 30 Then
                'Cancello file temporanei per poter creare lo spazio x i backup.
                Timer1.Stop()
                scritta.Text = "Sto pulendo i file temporanei."

                Try
                    ' Starts the cleanup tool with the "auto" argument, then waits for it to
                    ' finish before the backup copies are made.
                    System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "pulizie.exe"), "auto")
                    Dim NumeroVolte As Integer
                    Dim ps1() As Process
                    Do
                        ' Polls for the cleanup process and restarts Timer1 once it no longer
                        ' appears. NumeroVolte counts the polls.
                        ps1 = ProcessiPerNome("Pulizie")
                        NumeroVolte += 1
                        Pausa(9000)
                        If ps1.Length <= 0 Then
                            Timer1.Start()

                            Thread.Sleep(300)
                        End If

                    Loop While ps1.Length > 0
                Catch ex As Exception
                    ScriviLogErroreData("  *** Autobackup  ", False)
                    ScriviLogErroreData("  - Errore nel ciclo Pulizie.exe  ", False)
                    ScriviLogErroreData("  - Errore : " & ex.Message, True)
                    ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    ScriviLogErroreData("  ***  ", False)
                    Timer1.Start()
                End Try 'end try pulizie


            End If

            If ProgressBar1.Value = 38 Then
                Timer1.Stop()
                ' variabili per le stringe dei file di backup.
                nomebackupdb = Me.data & "-Backup-database-automatico.bak"
                nomebackupdoc = Me.data & "-Backup-documenti-automatico.bk"

                Try '---------------------- creo i dati per il backup database.

                    For Each arg In My.Application.CommandLineArgs
                        ' A "manuale" command-line argument switches both names to the manual
                        ' suffix.
                        If arg = "manuale" Then
                            nomebackupdb = Me.data & "-Backup-database-manuale.bak"
                            nomebackupdoc = Me.data & "-Backup-documenti-manuale.bk"
                        End If
                    Next

                Catch ex As Exception
                End Try
                ' Crea la Copia del databse db.
                Pausa(9)
                Try 'inizio try backup database

                    'Vedo se esiste il file db.
                    Dim ps1() As Process
                    Do
                        ' Any cleanup process still running is killed so it cannot touch files
                        ' while the copy is made.
                        ps1 = ProcessiPerNome("Pulizie")
                        If ps1.Length > 0 Then
                            ps1(0).Kill()
                            Thread.Sleep(300)
                        End If
                    Loop While ps1.Length > 0


                    ' The copy is skipped when a file with this run's name already exists, so a
                    ' file is never overwritten.
                    If Not File.Exists(percorsoback.Text & "\" & nomebackupdb) = True Then
                        scritta.Text = "Sto eseguendo il backup database."
                        Pausa(9000)

                        Pausa(900)
                        With ProgressBar2
                            .Minimum = 0
                            .Maximum = 100
                            .Value = .Minimum
                        End With
                        ProgressBar2.Visible = True
                        Try
                            ' Setting 1 selects the chunked copy that drives ProgressBar2. Any
                            ' other number uses the Windows copy with its own dialog. A missing
                            ' key makes CInt throw, and the outer Catch shows the error in a
                            ' MsgBox.
                            If CInt(ReadIniData("Upload_File", "traferimento_file_windows")) = 1 Then
                                Using srcStream As FileStream = New FileStream(percorsodb.Text, FileMode.Open)
                                Using SaveToStream As FileStream = New FileStream(percorsoback.Text & "\" & nomebackupdb, FileMode.Create)
                                ' Length is the file size and drives the percentage.
                                ' Example: a 10,001-byte file gives Length 10,001, and after the
                                ' first 4096-byte read the bar shows 41.
                                Dim Length As Long = srcStream.Length
                                ' VB array bounds are inclusive, so this buffer has 4097 bytes,
                                ' but each Read asks for at most 4096.
                                Dim Buffer(4096) As Byte
                                While (srcStream.Position < Length)
                                    Dim BytesRead As Integer = srcStream.Read(Buffer, 0, 4096)
                                    ' Only BytesRead bytes are written, so a short final read does
                                    ' not add stray bytes.
                                    SaveToStream.Write(Buffer, 0, BytesRead)
                                    ' The last chunk leaves Position equal to Length, so the bar
                                    ' ends at exactly 100, its Maximum.
                                    ProgressBar2.Value = (srcStream.Position / Length) * 100
                                    Application.DoEvents()

                                End While
                                SaveToStream.Flush()
                                SaveToStream.Close()
                                srcStream.Close()
                                End Using
                                End Using
                            Else
                                ' AllDialogs shows the Windows progress dialog. If the user
                                ' cancels, OperationCanceledException is raised and handled just
                                ' below.
                                FileIO.FileSystem.CopyFile(percorsodb.Text, percorsoback.Text & "\" & nomebackupdb, FileIO.UIOption.AllDialogs)

                            End If
                        Catch ex As OperationCanceledException
                            ' After a cancelled copy, Timer1 is restarted and the run goes on
                            ' without a database backup. The timer is restarted here because Exit
                            ' Sub returns before the Finally below can.
                            Alert("Caricamento file..", "Trasferimento annullato.", frmAlert.alertTypeEnum.Error)
                            Pausa(0)
                            Timer1.Start()
                            Exit Sub
                        End Try
                        Pausa(9000)


                        ' Waits, calling Pausa, until the copied file can be seen before the
                        ' backup is logged.
                        While File.Exists(percorsoback.Text & "\" & nomebackupdb) = False
                            Pausa(9000)
                        End While
                        ScriviLogErroreData("  - Backup Database '" & nomebackupdb & "'", True)
                        Pausa(9000)

                    End If
                Catch ex As Exception
                    ' Other failures in this step are shown in a message box, and Finally still
                    ' restarts the timer.
                    MsgBox(ex.Message)
                Finally
                    Timer1.Start()

                End Try

            End If

            '----- fine creazione file database

            If ProgressBar1.Value = 45 Then

                ' Pausa runs before the timer is stopped, so the step counter already reads 45
                ' when the work starts.
                Pausa(9000)
                Timer1.Stop()
                ' Inverted flag as in Form1_Load: 0 means the document backup is on. Otherwise the
                ' Else restarts the timer directly.
                If ReadIniData("Backup", "backupdocumenti") = 0 Then
                    scritta.Text = "Sto caricando i documenti per il backup."
                    Pausa(9000)
                    Try
                        Try
                            Pausa(9000)

                            ' Only files directly inside the documents folder are zipped;
                            ' subfolders are left out, while the check at step 25 looked in them
                            ' too.
                            Dim files As String() = Directory.GetFiles(percorsodoc.Text)
                            Dim NomeZipFileDoc As String = percorsoback.Text & "\" & nomebackupdoc
                            ProgressBar2.Visible = True
                            With ProgressBar2
                                .Minimum = 0
                                ' Maximum is one more than the file count, so after the loop the
                                ' bar stops one step short of full. For example, 4 files give
                                ' Maximum 5 and a final value of 4.
                                .Maximum = files.Length + 1
                                .Value = 0
                            End With

                            ' The archive path is given to the constructor, so the Save call below
                            ' writes to it.
                            Using zip As ZipFile = New ZipFile(NomeZipFileDoc)
                                zip.Encryption = EncryptionAlgorithm.WinZipAes256
                                zip.Password = "CHANGE-ME-ZIP-PASSWORD"
                                zip.Comment = "Questo file è stato creato il " + System.DateTime.Now.ToString("G")
                                For Each s As String In files
                                    ProgressBar2.Value += 1
                                    ' The empty directory path puts each file at the archive root
                                    ' without its folder.
                                    zip.AddFile(s, "")
                                    Pausa(0)
                                Next
                                scritta.Text = "Sto salvando il file finale, non toccare il pc."
                                Pausa(0)
                                ' The archive is written only here; until then, entries exist only
                                ' in memory.
                                zip.Save()
                                ProgressBar2.Visible = False

                            End Using

                            ScriviLogErroreData("  - Backup Documenti '" & nomebackupdoc & "' ", True)
                            ' Waits for the archive to be visible on disk. The success line was
                            ' already logged just above.
                            While File.Exists(percorsoback.Text & "\" & nomebackupdoc) = False
                                Pausa(9000)

                            End While
                        Catch ex As Exception
                            ScriviLogErroreData("  *** Autobackup  ", False)
                            ScriviLogErroreData("  - Errore : " & ex.Message, True)
                            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                            ScriviLogErroreData("  ***  ", False)
                        End Try
                    Finally
                        Timer1.Start()

                    End Try

                Else : Timer1.Start()
                End If
            End If

            'fine backup documenti

            If ProgressBar1.Value = 55 Then

                ' Records this run in the database's backup table so that step 65 can find and
                ' prune old backups.
                Dim cn As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Try
                    Try
                        Timer1.Stop()
                        scritta.Text = "Memorizzo il Backup"
                        Pausa(9000)
                        ' The database password is decrypted at run time from a Base64 value with
                        ' the class key MyKey.
                        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & percorsodb.Text & ";Jet OLEDB:Database Password=" & decrypt("AAAAAAAAAAAAAAAAAAAAAHm1K+ZYcWhu5sf8xdB583A=", Me.MyKey) 'imposta la pass dell'uente
                        cn.Open()
                        Dim strSQL As String
                        strSQL = "Select * From backup"
                        ' A keyset cursor with optimistic locking allows the AddNew/Update below.
                        rs.Open(strSQL, cn, CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                            rs.AddNew()
                            rs.Fields("db").Value = percorsoback.Text & "\" & nomebackupdb
                            rs.Fields("doc").Value = percorsoback.Text & "\" & nomebackupdoc
                            ' The "data" field is stored as text in day/month/year
                            ' hour:minute:second order.
                            rs.Fields("data").Value = Format(Now(), "dd/MM/yyyy H:mm:ss")                                 ''     'Eventuale data di sapvataggio
                            rs.Update()
                            ScriviLogErroreData("  - Backup salvato sul database", True)
                            rs.Close() ' close recordset
                            cn.Close() 'Close connection
                    Catch ex As Exception
                        ScriviLogErroreData("  *** Auto Backup  ", False)
                        ScriviLogErroreData("  - Errore : " & ex.Message, True)
                        ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        ScriviLogErroreData("  ***  ", False)
                        Try
                            ' The State values are bit flags, so the open bit is tested with And
                            ' before closing whatever was opened.
                            If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                        Catch
                        End Try
                        If (cn.State And ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
                    End Try
                Finally
                    Timer1.Start()
                End Try 'fine memorizzo il file
            End If


            'Cancello i vecchi backup


            If ProgressBar1.value = 65 Then
                Try
                    Try
                        Pausa(9000)
                        Timer1.Stop()
                        ' This step writes its status to testo instead of scritta.
                        testo.Text = "Cancello i vecchi backup."

                        Dim cn4 As New ADODB.Connection
                        Dim rs4 As New ADODB.Recordset
                        Dim strSQL4 As String
                        Dim Reccounter As Integer = 0
                        cn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & percorsodb.Text & ";Jet OLEDB:Database Password=" & decrypt("AAAAAAAAAAAAAAAAAAAAAHm1K+ZYcWhu5sf8xdB583A=", Me.MyKey) 'imposta la pass dell'uente
                        cn4.Open()

                        ' Descending id order lists the newest backups first, so the records
                        ' skipped are the most recent ones.
                        strSQL4 = "Select * From backup ORDER BY id DESC"
                        rs4.Open(strSQL4, cn4, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        Do While Not (rs4.EOF = True)
                            Reccounter += +1
                            ' Every record past the first backup_da_salvare is deleted together
                            ' with its files. For example, a limit of 3 with 5 records removes the
                            ' 4th and 5th, the two lowest ids. A missing key makes CInt throw, and
                            ' the empty Catch skips pruning.
                            If Reccounter > CInt(ReadIniData("Backup", "backup_da_salvare")) Then

                                ' A file that is already gone is skipped, but its record is still
                                ' deleted.
                                If File.Exists(rs4.Fields("db").Value) Then
                                    File.Delete(rs4.Fields("db").Value)
                                End If

                                If File.Exists(rs4.Fields("doc").Value) Then
                                    File.Delete(rs4.Fields("doc").Value)
                                End If

                                ' Delete removes the current row, and MoveNext below moves on to
                                ' the next older one.
                                rs4.Delete()

                            End If

                            rs4.MoveNext()

                        Loop
                        rs4.Close() ' close recordset
                        cn4.Close() 'Close connection


                    Catch ex As Exception
                    End Try
                Finally
                    Timer1.Start()

                End Try
            End If
            'end try cancello i file vecchi.


            ''-------------- STEP Criptaggio -----------

            If ProgressBar1.Value = 75 Then
                Try
                    Timer1.Stop()
                    Pausa(9000)
                    scritta.Text = "Sto criptando i backup."
                    ' These paths are built from fixed suffixes: the database name always uses
                    ' "manuale" and the documents name always uses "automatico", whatever names
                    ' step 38 chose.
                    Dim backupBAK As Object = percorsoback.Text & "\" & Me.data & "-Backup-database-manuale.bak"
                    Dim backupCR1 As Object = backupBAK & ".Cr"
                    Dim DBfiles = File.Exists(backupBAK)
                    Pausa(9000)
                    ' Waits as long as a ".Cr" file next to the database backup exists, then does
                    ' the same for the documents backup.
                    While (File.Exists(backupCR1))
                        Pausa(9000)
                    End While
                    Dim backupBKD As Object = percorsoback.Text & "\" & Me.data & "-Backup-documenti-automatico.bk"
                    Dim backupCR2 As Object = backupBKD & ".Cr"
                    Dim DOCfiles = File.Exists(backupBKD)


                    Pausa(9000)
                    While (File.Exists(backupCR2))
                        Pausa(9000)
                    End While

                Catch ex As Exception
                Finally
                    Timer1.Start()

                End Try 'end ciyrtaggio
            End If
            '' Verifica se attivo il servizio FTP quindi lancia il frm che serve per l'upload dei file.

            If ProgressBar1.Value = 85 Then
                Try
                    Pausa(9000)
                    Timer1.Stop()
                        scritta.Text = "Verifica se attivo il servizio FTP."
                        ' Unlike the Backup flags read in Form1_Load, here 1 turns the option on.
                        ' The uploader is started and not waited for.
                        If CInt(ReadIniData("Backup", "backFTP")) = 1 Then
                            Process.Start(IO.Path.Combine(Application.StartupPath, "lancia_ftp.exe"))
                        End If
                Catch ex As Exception
                    ScriviLogErroreData("  *** Autobackup  ", False)
                    ScriviLogErroreData("  - Errore : " & ex.Message, True)
                    ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    ScriviLogErroreData("  ***  ", False)
                Finally
                    Timer1.Start()
                End Try

            End If
            'aprio fennevia
            '-------------- STEP avvio programma -----------

            If ProgressBar1.Value = ProgressBar1.Maximum Then
                ' Reached only when every earlier step has restarted the timer. It closes the
                ' waiting window and then either exits or relaunches the main program.
                Timer1.Stop()
                scritta.Text = "Backup terminato."
                chiudiattendere()

                For Each Arg In My.Application.CommandLineArgs
                    ' A "nonavviare" argument ends the program without relaunching it.
                    If Arg = "nonavviare" Then
                        Application.Exit()
                        Exit Sub
                    End If
                Next
                Pausa(9000)

                Try
                    'parametri da passare all'exe
                    If My.Application.CommandLineArgs.Count > 0 Then
                        For intArg As Integer = 0 To My.Application.CommandLineArgs.Count - 1
                            ' Each argument given to this program is wrapped in double quotes and
                            ' separated from the next by a space. For example, the arguments
                            ' manuale and x become "manuale" "x" for fennevia.exe.
                            myProcess.StartInfo.Arguments &= If(intArg > 0, " ", "") & """" & My.Application.CommandLineArgs.Item(intArg) & """"
                        Next
                    End If
                Catch ex As Exception
                End Try


                ' The main program is relaunched from the exe folder with the same arguments,
                ' including "manuale" when present.
                Process.Start(IO.Path.Combine(Application.StartupPath, "fennevia.exe"), myProcess.StartInfo.Arguments)

                Pausa(9000)
                Application.Exit()
            End If

        Catch ex As Exception
            ScriviLogErroreData("  *** Autobackup  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            ScriviLogErroreData("  ***  ", False)
            MessageBoxEx.EnableGlass = False
            MessageBoxEx.Show("Errore : " & ex.Message, "Errore",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub ' fine timer tick

    '' Controllo se il file è già aperto da un'altra applicazione e lo restituisce

    Public Function ControlloFileAperto(ByVal nomefile As String) As Boolean
        ' Returns True when the file cannot be opened with FileShare.None. Any exception counts,
        ' so missing files and denied access are treated like a file already open elsewhere.
        Dim ritorno As Boolean = False
        Try
            ' Opening with FileShare.None fails whenever another handle is open on the file, even
            ' a read-only one.
            Dim file As FileStream = IO.File.Open(nomefile, FileMode.Open, FileAccess.Read, FileShare.None)
            file.Close()
            file.Dispose()
            ritorno = False
        Catch ex As Exception
            ritorno = True
        End Try
        Return ritorno
    End Function

    Private Sub PictureBox1_Click_2(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub

    Private Sub chiudi_Tick(sender As Object, e As EventArgs) Handles chiudi.Tick

        ' Stopped first so the program exits on the first tick only.
        chiudi.Stop()

        Application.Exit()


    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Closing the form also closes the waiting window, so it does not stay on screen after
            ' an abort or a normal exit.
            chiudiattendere()

        Catch ex As Exception
        End Try
    End Sub

End Class
