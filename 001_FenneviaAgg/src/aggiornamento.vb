Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Security.Cryptography
Imports System.ComponentModel


''' <summary>
''' Update window: it compares the file version in versionefile with a version string fetched from a
''' remote address, lists release notes, downloads update.exe asynchronously with progress, checks
''' its size, closes the listed programs and starts the installer.
''' </summary>
Public Class aggiornamento
    Public versione
    ''' <summary>
    ''' Synchronous client for the short text requests (version, permission flag, report); the file
    ''' download goes through Scarica, so the two never share one WebClient.
    ''' </summary>
    Dim N As WebClient = New WebClient

    ''' <summary>
    ''' Static TripleDES helpers; both shared provider instances are reconfigured on every call, so
    ''' each call sets Key and Mode before creating its transform.
    ''' </summary>
    Public Class Crypto


        Private Shared DES As New TripleDESCryptoServiceProvider
        Private Shared MD5 As New MD5CryptoServiceProvider

        Public Shared Function MD5Hash(ByVal value As String) As Byte()

            ' Returns the 16-byte MD5 of the ASCII bytes; characters outside ASCII become '?'
            ' before hashing, so different keys can give the same digest.
            Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))

        End Function

        Public Shared Function Encrypt(ByVal stringToEncrypt As String, _
                                        ByVal key As String) As String

            ' The 16-byte MD5 digest is a valid two-key TripleDES key, so any key string of any
            ' length can be used.
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            Dim buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
            ' ECB with the provider's default padding; the result is Base64 so it can be stored as
            ' text and passed back to Decrypt with the same key.
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))

        End Function

        ''' <summary>
        ''' Inverse of Encrypt, given the same key string.
        ''' </summary>
        Public Shared Function Decrypt(ByVal encryptedString As String, _
                                        ByVal key As String) As String
            Dim decrypted As String

            Try
                DES.Key = MD5Hash(key)
                DES.Mode = CipherMode.ECB

                Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
                ' A wrong key or non-Base64 input fails here; unlike the form's own Decrypt, the
                ' exception is rethrown to the caller instead of being swallowed.
                decrypted = ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))

            Catch ex As Exception
                'messaggio='ERRORE LETTURA FILE NON CRIPTATO'
                Throw
            End Try

            Return decrypted
        End Function


    End Class




    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' WithEvents wiring sends this client's progress and completion to PrgChngd and PrgComplete.
    ''' </summary>
    Public WithEvents Scarica As New WebClient
    Public Event Percentuale As DownloadProgressChangedEventHandler
    Public Event AggiornamentoCompletato As EventHandler
    ''' <summary>
    ''' Address whose body is the latest version string; filled in by aggiornamento_Load from
    ''' update.dll.
    ''' </summary>
    Public controlloagglink
    ''' <summary>
    ''' Address whose body must be exactly "si" before lancia_aggiornamento starts a download.
    ''' </summary>
    Public controlloaggok
    Dim linkdownload
    Dim reportupdate
    ''' <summary>
    ''' Total size reported by the download; PrgComplete compares it with the length of the saved
    ''' update.exe.
    ''' </summary>
    Public dimensionfile = 0
    Public datascadenza = 0
    Public nuovoidgenerato As String
    ''' <summary>
    ''' Read while the form is constructed, so a missing executable at that path makes
    ''' GetVersionInfo throw before Load runs.
    ''' </summary>
    Private versionefile As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\fennevia.exe")
    ''' <summary>
    ''' Passphrase shared by Crypt and Decrypt; both derive the same AES key from it, so changing it
    ''' makes stored values unreadable.
    ''' </summary>
    Public cryptkey = "CRYPT_KEY_PLACEHOLDER"

    ''' <summary>
    ''' Encrypts input with Rijndael in ECB mode and returns Base64; on any failure the exception is
    ''' swallowed and Nothing is returned.
    ''' </summary>
    Public Function Crypt(ByVal input As String) As String
        Dim rijndaelAlg As New System.Security.Cryptography.RijndaelManaged
        Dim md5Provider As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim ivalue As String
        Try
            Dim byteHash() As Byte
            Dim byteBuff() As Byte
            ReDim byteHash(31)
            ' The key is built from the MD5 of cryptkey: the 16 digest bytes are copied to offset
            ' 0 and again to offset 15 of a 32-byte array, giving a 256-bit key that Decrypt
            ' rebuilds the same way.
            Dim byteTemp() As Byte = md5Provider.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(cryptkey))
            Array.Copy(byteTemp, 0, byteHash, 0, 16)
            Array.Copy(byteTemp, 0, byteHash, 15, 16)
            rijndaelAlg.Key = byteHash
            rijndaelAlg.Mode = CipherMode.ECB
            Dim ICEncrypt As System.Security.Cryptography.ICryptoTransform
            ICEncrypt = rijndaelAlg.CreateEncryptor()
            byteBuff = System.Text.ASCIIEncoding.ASCII.GetBytes(input)
            ivalue = Convert.ToBase64String(ICEncrypt.TransformFinalBlock(byteBuff, 0, byteBuff.Length))
        Catch ex As Exception
        End Try

        Return ivalue
    End Function

    Public Function SHA512cri(ByVal Source) As String
        'Prendiamo i byte dell'input
        Dim Byte_Source As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(Source)

        'Istanziamo l'algorimo Hash
        Dim Hash As System.Security.Cryptography.SHA512Managed = New System.Security.Cryptography.SHA512Managed()

        'Inizializziamo un buffer per la conversione esadecimale
        Dim Byte_Hash As Byte() = Hash.ComputeHash(Byte_Source)

        'Un piccolo trucco per la conversione esadecimale
        Dim capacity As Integer = (Byte_Hash.Length * 5) + (Byte_Hash.Length / 9)
        Dim EsadecimaleStringa As System.Text.StringBuilder = New System.Text.StringBuilder(capacity)

        For i As Integer = 0 To Byte_Hash.Length - 4
            EsadecimaleStringa.Append(BitConverter.ToString(Byte_Hash, i, 1))
        Next

        Return EsadecimaleStringa.ToString().TrimEnd(" ").ToLower
    End Function

    ''' <summary>
    ''' Decrypts Base64 produced by Crypt with the same cryptkey; the four addresses read in
    ''' aggiornamento_Load pass through here.
    ''' </summary>
    Public Function Decrypt(ByVal input As String) As String
        Dim rijndaelAlg As New System.Security.Cryptography.RijndaelManaged
        Dim md5Provider As New System.Security.Cryptography.MD5CryptoServiceProvider

        Dim retval As String

        Try
            Dim byteHash() As Byte
            Dim byteBuff() As Byte
            ReDim byteHash(31)
            Dim byteTemp() As Byte = md5Provider.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(cryptkey))
            Array.Copy(byteTemp, 0, byteHash, 0, 16)
            Array.Copy(byteTemp, 0, byteHash, 15, 16)
            rijndaelAlg.Key = byteHash
            rijndaelAlg.Mode = CipherMode.ECB
            Dim ICEncrypt As System.Security.Cryptography.ICryptoTransform
            ICEncrypt = rijndaelAlg.CreateDecryptor()
            byteBuff = System.Convert.FromBase64String(input)
            ' Bad Base64 or a wrong key lands in the empty Catch, so retval stays Nothing and the
            ' caller gets Nothing, not an error.
            retval = System.Text.ASCIIEncoding.ASCII.GetString(ICEncrypt.TransformFinalBlock(byteBuff, 0, byteBuff.Length))
        Catch ex As Exception
            'messaggio='ERRORE LETTURA FILE NON CRIPTATO'
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Formats a byte count with a unit suffix; Style is not read.
    ''' </summary>
    Public Function ritornadimensione(ByVal Bytes As Double, Optional Style As Integer = 1) As String
        Try
            Dim Suffixes = New String() {" B", " KB", " MB", " GB", " TB", " PB", " EB", " ZB", " YB", " XX"}
            ' Math.Abs makes the unknown size (-1) from progress events format as 0.00 KB rather
            ' than failing.
            Dim Number As Double = Math.Abs(Bytes)
            Dim Counter As Integer = 0
            ' The loop divides at least once, so the result is never in plain bytes: 500 gives
            ' 0.49 KB, 1536 gives 1.50 KB, 5242880 gives 5.00 MB.
            Do
                Number = (Number / 1024)
                Counter = Counter + 1
            Loop While (Number >= 1024)
            ' Counter is the number of divisions and indexes Suffixes directly; any failure is
            ' swallowed and the function returns Nothing.
            Return Format(Number, "###,###,##0.00") & Suffixes(Counter)
        Catch ex As Exception

        End Try
    End Function
    Dim speedtimer As Stopwatch = New Stopwatch()
    Dim currentspeed As Double = -1
    Dim readings As Integer = 0

    Public Mem1 As String
    Public Mem2 As String

    ''' <summary>
    ''' Runs on each progress report of the async download and mirrors it on the bar and the size
    ''' label.
    ''' </summary>
    Private Sub PrgChngd(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles Scarica.DownloadProgressChanged
        ProgressBarX1.Maximum = e.TotalBytesToReceive

        ' Saved for the integrity check in PrgComplete, which needs the server-reported length
        ' after the download ends.
        dimensionfile = e.TotalBytesToReceive

        Mem1 = (ritornadimensione(e.TotalBytesToReceive))
        Mem2 = (ritornadimensione(e.BytesReceived))

        ProgressBarX1.Value = e.BytesReceived
        Try
            ' Shown as received \ total, e.g. "1,50 MB \ 12,00 MB (12%)"; the decimal separator
            ' comes from the current culture.
            percentualedownload.Text = Mem2 & " \ " & Mem1 & " (" & e.ProgressPercentage & "%)"
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs Application.DoEvents at least once so queued window messages are handled; callers use
    ''' it, including Pausa(0), to let the form repaint between steps.
    ''' </summary>
    Sub Pausa(Millisecondi As Long)
        Dim Adesso As Long = Environment.TickCount
        Do
            Application.DoEvents()
        Loop While Adesso + Millisecondi <= Environment.TickCount AndAlso Adesso + Millisecondi >= Environment.TickCount
    End Sub
    ''' <summary>
    ''' Runs when the async download ends, either cancelled through CancelAsync in
    ''' lancia_aggiornamento or finished.
    ''' </summary>
    Private Sub PrgComplete(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles Scarica.DownloadFileCompleted
        Try
            If e.Cancelled = True Then
                DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
                DevComponents.DotNetBar.MessageBoxEx.Show("Il download è stato interrotto dall'utente.", "Errore!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()
            Else


                ScriviLogErroreData("  - Download della versione " & veragg.Text & " completato.", True)

                Pausa(900000)
                Dim nowaggiornamento As String = Date.Parse(FormatDateTime(Now, 2)).ToString("yyyy-MM-dd")

                Pausa(90000)
                aggiorna.Enabled = False


                ' Three checks must pass before installing: the file exists, it is larger than 100
                ' bytes, and its length equals dimensionfile from the last progress report.
                If IO.File.Exists(Application.StartupPath & "\update.exe") Then
                    Dim infoFile As New System.IO.FileInfo(Application.StartupPath & "\update.exe")

                    If infoFile.Length.ToString > 100 Then
                        Dim fsize As New IO.FileInfo(Application.StartupPath & "\update.exe")

                        ' Both sizes are compared as strings, so only an exact match of the byte
                        ' counts passes.
                        If dimensionfile.ToString = fsize.Length.ToString Then
                            ScriviLogErroreData("  - L'utente ha avviato l'aggiornamento ", True)
                            Pausa(9000)

                            Pausa(9000)



                            ' Each loop kills the first matching process, waits 300 ms and
                            ' searches again, repeating until none is left, so several instances
                            ' of one name are all closed before update.exe starts.
                            Dim procsevent() As Process
                            Do
                                'CHIUDI EVENTO
                                procsevent = ProcessiPerNome("evento")

                                If procsevent.Length > 0 Then
                                    procsevent(0).Kill()
                                    System.Threading.Thread.Sleep(300)
                                End If
                            Loop Until procsevent.Length = 0
                            Pausa(900)
                            Dim procs As Process()
                            Do
                                'CHIUDI fennevia
                                procs = ProcessiPerNome("fennevia", My.Computer.Name)

                                If procs.Length > 0 Then
                                    procs(0).Kill()
                                    System.Threading.Thread.Sleep(300)
                                End If
                            Loop Until procs.Length = 0
                            Pausa(900)

                            Dim procsamm() As Process
                            Do

                                'CHIUDI admin
                                procsamm = ProcessiPerNome("admin", My.Computer.Name)

                                If procsamm.Length > 0 Then
                                    procsamm(0).Kill()
                                    System.Threading.Thread.Sleep(300)
                                End If
                            Loop Until procsamm.Length = 0
                            Do

                                'CHIUDI fennevia_serv_autobackup
                                procsamm = ProcessiPerNome("fennevia_serv_autobackup", My.Computer.Name)

                                If procsamm.Length > 0 Then
                                    procsamm(0).Kill()
                                    System.Threading.Thread.Sleep(300)
                                End If
                            Loop Until procsamm.Length = 0
                            Pausa(900)
                            ' Path.Combine builds the same path that the download wrote to in
                            ' lancia_aggiornamento.
                            System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "update.exe"))
                            ' This window does not exit at once; the chiudiapp timer ends the
                            ' application on its first tick.
                            chiudiapp.Start()


                        Else
                            ScriviLogErroreData("  *** Aggiorna  ", False)
                            ScriviLogErroreData("  - Errore : il file d'origine non corrisponde al file scaricato", True)
                            ScriviLogErroreData("  ***  ", False)
                            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
                            DevComponents.DotNetBar.MessageBoxEx.Show("Errore : il file d'origine non corrisponde al file scaricato." & vbLf & "Prova a riscaricare l'aggiornamento.", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            ' A size mismatch ends the whole application after the message,
                            ' leaving the partial update.exe on disk; the next download deletes it
                            ' first.
                            Application.Exit()
                            Exit Sub
                        End If
                    Else
                        'file non presenti o errati 

                        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
                        DevComponents.DotNetBar.MessageBoxEx.Show("Problemi nel file remoto, contatta il programmatore per segnalare il problema.", "Errore!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Application.Exit()


                        Exit Sub
                    End If
                Else
                    'non esiste il file update , reinstalla il programma

                    DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
                    DevComponents.DotNetBar.MessageBoxEx.Show("Il file update non esiste.", "Errore!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Application.Exit()

                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ' Spaces are stripped from the stack trace before logging, which makes each frame
            ' shorter on the line.
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            DevComponents.DotNetBar.MessageBoxEx.Show("Errore : " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the window; the "{" key enables the download button whatever the version check
    ''' found.
    ''' </summary>
    Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
        If e.KeyChar = "{" Then
            e.Handled = True
            aggiorna.Enabled = True
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Dispose is called from the FormClosed handler; the Try absorbs any error from the
            ' following Close on the disposed form.
            Me.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads Key under Section from impostazioni.ini beside the executable; a missing key yields
    ''' the empty default, and surrounding spaces of the 1024-character buffer are trimmed.
    ''' </summary>
    Public Function ReadIniData(Section As String, ByVal Key As String) As String
        Dim RetVal As String = Space$(1024)
        Dim NullStr As String = ""
        Dim Valore As String
        Dim L As Integer = RetVal.Length
        GetPrivateProfileString(Section, Key, NullStr, RetVal, L, Application.StartupPath + "\impostazioni.ini")
        Valore = Trim$(RetVal)
        Return Valore
    End Function
    ''' <summary>
    ''' Same INI read, but from update.dll, which holds the encrypted addresses in INI format under
    ''' the section "Percorsi".
    ''' </summary>
    Public Function leggiupdate(Section As String, ByVal Key As String) As String
        Dim RetVal As String = Space$(1024)
        Dim NullStr As String = ""
        Dim Valore As String
        Dim L As Integer = RetVal.Length
        GetPrivateProfileString(Section, Key, NullStr, RetVal, L, Application.StartupPath + "\update.dll")
        Valore = Trim$(RetVal)
        Return Valore
    End Function
    ''' <summary>
    ''' Same INI read against System.invio.dll.
    ''' </summary>
    Public Function ReadIniData2(Section As String, ByVal Key As String) As String
        Dim RetVal As String = Space$(1024)
        Dim NullStr As String = ""
        Dim Valore As String
        Dim L As Integer = RetVal.Length
        GetPrivateProfileString(Section, Key, NullStr, RetVal, L, Application.StartupPath + "\System.invio.dll")
        Valore = Trim$(RetVal)
        Return Valore

    End Function
    ''' <summary>
    ''' Same INI read against aggiornamento.ini.
    ''' </summary>
    Public Function leggiagg(Section As String, ByVal Key As String) As String
        Dim RetVal As String = Space$(1024)
        Dim NullStr As String = ""
        Dim Valore As String
        Dim L As Integer = RetVal.Length
        GetPrivateProfileString(Section, Key, NullStr, RetVal, L, Application.StartupPath + "\aggiornamento.ini")
        Valore = Trim$(RetVal)
        Return Valore

    End Function
    Public Function MD5(ByVal Source) As String
        'Prendiamo i byte dell'input
        Dim Byte_Source As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(Source)

        'Istanziamo l'algorimo Hash
        Dim Hash As System.Security.Cryptography.MD5CryptoServiceProvider = New System.Security.Cryptography.MD5CryptoServiceProvider()

        'Inizializziamo un buffer per la conversione esadecimale
        Dim Byte_Hash As Byte() = Hash.ComputeHash(Byte_Source)

        'Un piccolo trucco per la conversione esadecimale
        Dim capacity As Integer = (Byte_Hash.Length * 8) + (Byte_Hash.Length / 35)
        Dim EsadecimaleStringa As System.Text.StringBuilder = New System.Text.StringBuilder(capacity)

        For i As Integer = 0 To Byte_Hash.Length - 11
            EsadecimaleStringa.Append(BitConverter.ToString(Byte_Hash, i, 4))
        Next

        Return EsadecimaleStringa.ToString().TrimEnd(" ").ToLower
    End Function
    Public Function SHA1(ByVal Source) As String
        'Prendiamo i byte dell'input
        Dim Byte_Source As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(Source)

        'Istanziamo l'algorimo Hash
        Dim Hash As System.Security.Cryptography.SHA1CryptoServiceProvider = New System.Security.Cryptography.SHA1CryptoServiceProvider()

        'Inizializziamo un buffer per la conversione esadecimale
        Dim Byte_Hash As Byte() = Hash.ComputeHash(Byte_Source)

        'Un piccolo trucco per la conversione esadecimale
        Dim capacity As Integer = (Byte_Hash.Length * 2) + (Byte_Hash.Length / 35)
        Dim EsadecimaleStringa As System.Text.StringBuilder = New System.Text.StringBuilder(capacity)

        For i As Integer = 0 To Byte_Hash.Length - 8
            EsadecimaleStringa.Append(BitConverter.ToString(Byte_Hash, i, 5))
        Next

        Return EsadecimaleStringa.ToString().TrimEnd(" ").ToLower
    End Function

    ''' <summary>
    ''' Drag state shared by the form and the sopra1a panel, so the window can be moved by either
    ''' surface.
    ''' </summary>
    Dim Muovendo As Boolean
    Dim X As Integer
    Dim Y As Integer

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner; MouseMove keeps that offset
    ''' constant while the button is down.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Muovendo = True
            X = Windows.Forms.Cursor.Position.X - Me.Left
            Y = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If Muovendo Then
            ' Both coordinates are screen positions, so the window follows the cursor even if it
            ' leaves the panel.
            Me.Top = Windows.Forms.Cursor.Position.Y - Y
            Me.Left = Windows.Forms.Cursor.Position.X - X
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Muovendo = False
    End Sub

    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles sopra1a.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Muovendo = True
            X = Windows.Forms.Cursor.Position.X - Me.Left
            Y = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub

    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles sopra1a.MouseMove
        If Muovendo Then
            Me.Top = Windows.Forms.Cursor.Position.Y - Y
            Me.Left = Windows.Forms.Cursor.Position.X - X
        End If
    End Sub

    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles sopra1a.MouseUp
        Muovendo = False
    End Sub
    ''' <summary>
    ''' Wraps Testo by inserting a line feed after the last space at or before every Maxcaratteri-th
    ''' position; text no longer than Maxcaratteri is returned unchanged.
    ''' </summary>
    Private Function SistemaRiga(Testo As String, Maxcaratteri As Integer) As String
        Dim contarighe As Integer = 0
        If Maxcaratteri < Testo.Length Then
            Do
                contarighe = contarighe + Maxcaratteri
                ' Scans back to the nearest space; if none is found the index reaches -1 and the
                ' text is returned as wrapped so far.
                Do While contarighe > -1 AndAlso Testo.Substring(contarighe, 1) <> " "
                    contarighe = contarighe - 1
                Loop
                If contarighe = -1 Then Return Testo
                Testo = Testo.Insert(contarighe + 1, vbLf)
            Loop While contarighe + Maxcaratteri < Testo.Length
            Return Testo
        Else
            Return Testo
        End If

    End Function

    ''' <summary>
    ''' Downloads the release-notes text and adds one row to pn_list per description entry; with no
    ''' network or a failed request it returns without adding rows.
    ''' </summary>
    Private Sub leggireport(percorso As String)

        Dim aa2 As String()
        Dim Modulo As String
        Dim Fase As String
        Dim appo As String

        Try
            If (My.Computer.Network.IsAvailable = True) Then
                ' Entries are separated by "*"; an entry containing "/" is a header stored in
                ' Modulo, and one containing "-" is a description shown under the latest header.
                aa2 = N.DownloadString(percorso).Split("*")
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try
        Pausa(0)

        Modulo = ""
        Fase = ""
        appo = ""
        Dim RowIndex As Integer = 0

        For I As Integer = 0 To aa2.Length - 1

            If aa2(I).Contains("/") Then
                appo = aa2(I)
                Modulo = aa2(I)
                Fase = ""

            ElseIf aa2(I).Contains("-") Then
                If aa2(I) = appo Then
                    Fase += aa2(I)
                Else
                    Fase = aa2(I)
                End If
                Dim riga = New UserControl1
                Dim descrizione As String = ""

                ' A description splits further on "-"; pieces of three or more characters are
                ' wrapped at 60 characters and each ends with its own line feed.
                Dim elementi = Fase.Split("-")
                For b As Integer = 0 To elementi.Length - 1
                    If Len(elementi(b)) > 2 Then descrizione += SistemaRiga(elementi(b), 60) + vbLf
                Next
                riga.Dock = DockStyle.Top

                riga.lb_versione.Text = Modulo
                riga.lb_descrizione.Text = descrizione
                ' Only the first description row gets black text and the FloralWhite background;
                ' RowIndex then stays 1.
                If RowIndex = 0 Then
                    riga.lb_descrizione.ForeColor = Color.Black
                    riga.lb_versione.ForeColor = Color.Black

                    riga.GunaLinePanel1.BackColor = Color.FloralWhite
                    RowIndex = 1
                End If

                ' Sizing from font size and screen DPI; any error here, such as a division by
                ' zero, is ignored and the row keeps its designer size.
                Try
                    Dim gr = Me.CreateGraphics()
                    Dim dpi As Integer

                    dpi = (riga.lb_descrizione.Font.Size / 75) * gr.DpiX
                    gr.Dispose()

                    Dim numcaratteri_permiterow As Integer
                    numcaratteri_permiterow = riga.lb_descrizione.Width / dpi

                    Dim numerialtezza As Long

                    numerialtezza = riga.lb_descrizione.Height / numcaratteri_permiterow

                    riga.lb_descrizione.Height = numerialtezza * dpi

                    Dim newSize As Integer = 0

                    newSize = riga.lb_descrizione.Height + 40

                    riga.Size = New Size(667, newSize)

                Catch ex As Exception

                End Try
                ' Label width follows this form's width, 100 pixels narrower, so long lines wrap
                ' inside the visible area.
                riga.lb_descrizione.Width = Size.Width - 100

                Pausa(0)

                ' Centres the label vertically in its parent after the height change; the integer
                ' divisions round down.
                riga.lb_descrizione.Top = riga.lb_descrizione.Parent.Height \ 2 - riga.lb_descrizione.Height \ 2

                pn_list.Controls.Add(riga)

            End If

        Next
        ' Mirrors the scroll position; from the minimum it moves to the maximum, so the panel
        ' opens at the far end of the list.
        Dim value = pn_list.VerticalScroll.Minimum + pn_list.VerticalScroll.Maximum - pn_list.VerticalScroll.Value
        pn_list.VerticalScroll.Value = value
    End Sub

    Private Sub aggiornamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'sposto form verso il basso
        Dim rect As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' Places the window in the bottom-right corner of the primary screen's working area with
        ' an 8-pixel margin.
        Me.Left = rect.Width - Me.Width - 8
        Me.Top = rect.Height - Me.Height - 8
        TopMost = True


        Pausa(400)

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        aggiorna.Enabled = False

        Try


            ' Records the startup folder under a key in HKLM; any failure, such as lacking rights
            ' to write there, is ignored and loading goes on.
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\WOW6432Node\Selbetra Garbebex")
            Microsoft.Win32.Registry.LocalMachine.Close()
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\WOW6432Node\Selbetra Garbebex\Fennevia")
            Microsoft.Win32.Registry.LocalMachine.Close()
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\WOW6432Node\Selbetra Garbebex\Fennevia", True).SetValue("Directory", Application.StartupPath, Microsoft.Win32.RegistryValueKind.String)

            Microsoft.Win32.Registry.LocalMachine.Close()

        Catch ex As Exception

        End Try
        ' Theme colour comes from three 0-255 values in impostazioni.ini; the strings are
        ' converted implicitly, so a missing or non-numeric value throws here, outside the Try.
        StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(Color.White, Color.FromArgb(ReadIniData("ColoreForm", "coloreuno"), ReadIniData("ColoreForm", "coloredue"), ReadIniData("ColoreForm", "coloretre")))

        Panel_button.BackColor = Color.FromArgb(ReadIniData("ColoreForm", "coloreuno"), ReadIniData("ColoreForm", "coloredue"), ReadIniData("ColoreForm", "coloretre"))


        ProgressBarX1.ProgressMaxColor = Color.FromArgb(ReadIniData("ColoreForm", "coloreuno"), ReadIniData("ColoreForm", "coloredue"), ReadIniData("ColoreForm", "coloretre"))
        ' The lighter end of the bar adds 55 to each channel, so a channel above 200 in the INI
        ' gives a value that Color.FromArgb rejects.
        ProgressBarX1.ProgressMinColor = Color.FromArgb(CInt(ReadIniData("ColoreForm", "coloreuno")) + 55, CInt(ReadIniData("ColoreForm", "coloredue")) + 55, CInt(ReadIniData("ColoreForm", "coloretre")) + 55)


        ' More than one process with this name means another updater is already open, so this
        ' instance exits.
        If ProcessiPerNome("FenneviaAgg", My.Computer.Name).Length > 1 Then

            Application.Exit()
            Exit Sub
        End If
        If ProcessiPerNome("aggiorna", My.Computer.Name).Length > 1 Then

            attendere.Close()
            Application.Exit()
            Exit Sub
        End If


        ver.Text = versionefile.FileVersion.ToString

        ' A value of 0 enables the download button even before the remote version is checked.
        If CDbl(ReadIniData("Generale", "Verifica_Installazione")) = 0 Then
            aggiorna.Enabled = True
        End If


        Pausa(400)


        ' appoggio is used as a scratch field: each encrypted address is read from update.dll into
        ' it and then decrypted into its field.
        appoggio.Text = leggiupdate("Percorsi", "Percorso_Update")
        linkdownload = Decrypt(appoggio.Text)
        appoggio.Text = leggiupdate("Percorsi", "Percorso_Verifica")
        controlloagglink = Decrypt(appoggio.Text)
        appoggio.Text = leggiupdate("Percorsi", "Percorso_Updateok")
        controlloaggok = Decrypt(appoggio.Text)

        appoggio.Text = leggiupdate("Percorsi", "Percorso_Report")
        reportupdate = Decrypt(appoggio.Text)

        Pausa(9000)

        ' Without a network the application ends immediately via End, skipping any further form
        ' events.
        If (My.Computer.Network.IsAvailable = False) Then


            attendere.Close()
            End
        End If

        Try
            ' Version objects compare numerically part by part, e.g. 1.2.10 is newer than 1.2.9; a
            ' string that is not a version throws into the Catch below.
            If New Version(ver.Text) < New Version(N.DownloadString(controlloagglink).Trim()) Then
                aggiorna.Enabled = True
            End If
            ' Fetches the same address a second time for the label, without trimming.
            veragg.Text = N.DownloadString(controlloagglink)


            aggiorna.Focus()
            TopMost = False
            aggiorna.OnHovercolor = Color.FromArgb(ReadIniData("ColoreForm", "coloreuno") + 35, ReadIniData("ColoreForm", "coloredue") + 35, CInt(ReadIniData("ColoreForm", "coloretre")) + 35)


            Try
                If (My.Computer.Network.IsAvailable = True) Then
                    leggireport(reportupdate)

                End If

            Catch ex As Exception

                attendere.Close()
            End Try


            attendere.Close()


            'forza aggiornamento
            For Each arg As String In My.Application.CommandLineArgs
                If arg = "forza" Then aggiorna.Enabled = True

            Next

        Catch ex As Exception
            'chiudo eventuali form backgorund aperti con text box di caricamento'
            attendere.Close()
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            DevComponents.DotNetBar.MessageBoxEx.Show("Errore : " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub


    Private Sub bt_abbassa_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized

    End Sub


    ''' <summary>
    ''' One button both starts and stops: its text tells which state the download is in.
    ''' </summary>
    Public Sub lancia_aggiornamento()
        Try

            If aggiorna.Text = "Scarica aggiornamento" Then

                ' The server must answer exactly "si"; any other body shows the upload_in_corso
                ' dialog and no download starts.
                If N.DownloadString(controlloaggok) <> "si" Then
                    Scarica.CancelAsync()
                    aggiorna.Enabled = True
                    aggiorna.Text = "Scarica aggiornamento"
                    upload_in_corso.Dispose()
                    upload_in_corso.ShowDialog()

                    Exit Sub
                End If


                ' An old update.exe is deleted first so the size check in PrgComplete only sees
                ' the new file.
                If System.IO.File.Exists(Application.StartupPath & "\update.exe") Then
                    System.IO.File.Delete(Application.StartupPath & "\update.exe")
                End If


                ' The permission address is queried a second time here before the download begins.
                If N.DownloadString(controlloaggok) = "si" Then
                    ScriviLogErroreData("  - Aggiornamento avviato ", True)
                    ' Returns at once; progress and completion arrive through PrgChngd and
                    ' PrgComplete.
                    Scarica.DownloadFileAsync(New Uri(linkdownload), Application.StartupPath & "\" & "update.exe")
                    aggiorna.Text = "Ferma aggiornamento"

                End If
            Else
                ScriviLogErroreData("  - Aggiornamento annullato ", True)
                ' Cancelling makes DownloadFileCompleted fire with Cancelled set, so PrgComplete
                ' shows the interruption message and closes this window.
                Scarica.CancelAsync()
                aggiorna.Enabled = True
                aggiorna.Text = "Scarica aggiornamento"
            End If
        Catch ex As Exception

            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            DevComponents.DotNetBar.MessageBoxEx.Show("Errore : " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub aggiorna_Click(sender As Object, e As EventArgs) Handles aggiorna.Click
        ProgressBarX1.Visible = True
        lancia_aggiornamento()
    End Sub


    ''' <summary>
    ''' Appends one line to error.log in the startup folder, creating the file if needed; with
    ''' ValueData True the line starts with the current date and time in the culture's default
    ''' format, immediately followed by the message.
    ''' </summary>
    Sub ScriviLogErroreData(ByVal NameErrore As String, ByVal ValueData As Boolean)

        Dim dataTime As DateTime = DateTime.Now
        If Not IO.File.Exists(Application.StartupPath & "\error.log") Then
            Dim objStream As FileStream
            objStream = File.Create(Application.StartupPath & "\error.log")
            objStream.Dispose()
            objStream.Close()
        End If
        Dim objstreamwriter As TextWriter

        ' The file is opened and closed for each line, so the log stays complete even if the
        ' application ends abruptly.
        objstreamwriter = File.AppendText(Application.StartupPath & "\error.log")
        If ValueData = False Then
            objstreamwriter.WriteLine(NameErrore)
        Else
            objstreamwriter.WriteLine(dataTime & NameErrore)
        End If
        objstreamwriter.Dispose()
        objstreamwriter.Close()

    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        ProgressBarX1.Value += 1
    End Sub

    Private Sub chiudiapp_Tick(sender As Object, e As EventArgs) Handles chiudiapp.Tick
        ' Stopped first so the tick cannot run again while the application is shutting down.
        chiudiapp.Stop()
        Application.Exit()
    End Sub

    Private Sub bt_chiudi_Click_1(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub

    Private Sub sopra1a_Paint(sender As Object, e As PaintEventArgs) Handles sopra1a.Paint

    End Sub

    Private Sub pn_list_Paint(sender As Object, e As PaintEventArgs) Handles pn_list.Paint

    End Sub

    Private Sub AggiungiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        aggiorna.Enabled = True
    End Sub
End Class
