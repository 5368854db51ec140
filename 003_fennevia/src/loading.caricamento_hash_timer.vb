' Drives the startup splash form and holds shared text helpers. On load it starts the form timers
' and the main form's five-second update timer. It reads the saved theme colour name from
' impostazioni.ini, turns it into three RGB components, writes them back to the file and tints the
' panel and progress bar. It then runs the installation-ID and licence routines, sets flags on
' principale from fixed identifier comparisons and deletes certain icon files. Separate one-shot
' timers launch statistiche.exe or compatta.exe, and the rest of the file has hashing,
' key-filtering and accent-stripping helpers.
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.Management
Imports System.IO

Partial Public Class loading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. Each Try block swallows its own errors, so a failure in
    ''' colour, licence or icon handling never stops the form from opening.
    ''' </summary>
    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        testo_sopra.Text = ""
        Timer1.Start()
        version.Text = "V. " + Me.ProductVersion.ToString
        ' FromSeconds(5).TotalMilliseconds is 5000, so the main form's update timer fires every
        ' five seconds from here on.
        principale.Timer_Aggiornamenti.Interval = TimeSpan.FromSeconds(5).TotalMilliseconds
        principale.Timer_Aggiornamenti.Start()

        Try
            ' The saved colour name becomes the only combo item and is selected, so
            ' selezionacolore.Text below is that name. If the read throws, the catch writes a
            ' single space under the same key and reads it again; a space matches no preset, so
            ' the Else default colour is used.
            selezionacolore.Items.Add(leggi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloreform").ToString)
            selezionacolore.SelectedIndex = 0
        Catch ex As Exception
            scrivi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloreform", " ")
            selezionacolore.Items.Add(leggi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloreform").ToString)
            selezionacolore.SelectedIndex = 0

        End Try
        ' Each preset name maps to fixed RGB components. Every preset keeps each component at 200
        ' or less, so adding 55 below still stays within the 0–255 range Color.FromArgb accepts.
        If selezionacolore.Text = "Rosso" Then
            coloreuno = 164
            coloredue = 55
            coloretre = 58

        ElseIf selezionacolore.Text = "Porpora" Then
            coloreuno = 128
            coloredue = 57
            coloretre = 123


        ElseIf selezionacolore.Text = "Blu" Then
            coloreuno = 42
            coloredue = 87
            coloretre = 154

        ElseIf selezionacolore.Text = "Verde" Then
            coloreuno = 34
            coloredue = 116
            coloretre = 71

        ElseIf selezionacolore.Text = "Arancio" Then
            coloreuno = 183
            coloredue = 71
            coloretre = 42
        ElseIf selezionacolore.Text = "Marrone" Then
            coloreuno = 38
            coloredue = 11
            coloretre = 1
        Else

            ' Default teal, used for the space placeholder or any unknown name.
            coloreuno = 62
            coloredue = 133
            coloretre = 143
        End If
        ' The three components are saved back on every load, including the default, so other code
        ' reading ColoreForm gets numbers rather than a name.
        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloreuno", coloreuno)
        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloredue", coloredue)
        scrivi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloretre", coloretre)

        ' The panel uses a lighter shade (+35 per channel) and the progress bar fades from the
        ' base colour to +55. For example, Rosso 164,55,58 gives panel 199,90,93 and bar min
        ' 219,110,113.
        panel1.BackColor = Color.FromArgb(coloreuno + 35, coloredue + 35, coloretre + 35)
        ProgressBarX1.ProgressMaxColor = Color.FromArgb(coloreuno, coloredue, coloretre)
        ProgressBarX1.ProgressMinColor = Color.FromArgb(coloreuno + 55, coloredue + 55, coloretre + 55)

        loadingtxt.Text = "Verifico la presenza di tutti i file.."
        Me.TopMost = False
        principale.chiudiattendere()

        Try
            idinstallazione()

            ' Runs after idinstallazione, with the call to Pausa(9000) following. The identifiers
            ' compared in the next two blocks are read only after both calls.
            forzalicenza("MjBGOUNUTzFXV0wxSEY2MUxFTk9WTy0xNDUwQkZFQkZCRkYwMDA0MDZFMzQd", "31-90-f3-5f-af90-f3-5f-af-92f3-5f-af-92-d35f-af-92-d3-f5af-92-d3-f5-d892-d3-f5-d8-1fd3-f5-d8-1f-84f5-d8-1f-84-d6d8-1f-84-d6-3e1f-84-d6-3e-f484-d6-3e-f4-e0d6-3e-f4-e0-093e-f4-e0-09-8c")
            Pausa(9000)
            ' Split on the backslash of My.User.Name; index 1 is the part after the first
            ' backslash.
            Dim gg As Object = Split(My.User.Name, "\")
            If nuovoidgenerato = "MjBGOUNUTzFXV0wxSEY2MUxFTk9WTy0xNDYwQkZFQkZCRkYwMDA0MDZFMzQd" Then
                principale.verificaattivazione = "si"
            ElseIf My.Computer.Name = "PC-SVILUPPO" And gg(1) = "utente.sviluppo" Then
                principale.verificaattivazione = "si"
            End If


        Catch ex As Exception

        End Try

        Try
            ' Each matching identifier sets bloccarelicenza to "si". The checks are independent
            ' Ifs, so any single match is enough and nothing here resets the flag to another
            ' value.
            If nuovoidgenerato = "Wjg3LUhEM1RvYmVBTEFTS0EtMTA3MjAwOUJGRUJGQkZGMDAwMzA2QzM0d" Then

                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "ODFGNlBGWE1CSkhQUU9FTS0xMTc4QkZCRkYwMDczMEYwMTQd" Then

                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "TTMyQ0RfQV9GXzE2MDQ3MEFMQVNLQS0xMDcyMDA5QkZFQkZCRkYwMDA1MDZFMzgd" Then

                bloccarelicenza = "si"
            End If

            If nuovoidgenerato = "UGFyaXMgNUE4UEYwRDYzTEVOT1ZPLTFCRkVCRkJGRjAwMDQwNkUzNAd" Then

                bloccarelicenza = "si"
            End If

            If nuovoidgenerato = "MTk4RUNaQzUxMkhQUU9FTS0yMDE0MTIxMUJGRUJGQkZGMDAwMzA2QzM0d" Then

                bloccarelicenza = "si"
            End If

            If nuovoidgenerato = "MTIwMDE3OTExODA4ezQ1ODJ+OGRrc0BnMDAwMjU0ISE/Iz8/P2V4RkFU" Then

                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "Mzk5OTc5MzE1MjB7NDU4Mn44ZGtzQGcwMDAyNTQhIT8jPz8/RkFUMzI=" Then

                bloccarelicenza = "si"
            End If

            If nuovoidgenerato = "UEUyTFFQQ1FBSFBhY0JlbC0yMDA5MDQwOEJGRUJGQkZGMDAwMTA2N0Eyd" Then

                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "UGFyaXMgNUE4UEYwRDYzTEVOT1ZPLTFCRkVCRkJGRjAwMDQwNkUzNAd" Then
                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "MDQ3VFIxL0dDMzdNREVMTC0xMDcyMDA5QkZFQkZCRkYwMDA0MDZFMzQd" Then

                bloccarelicenza = "si"
            End If
            If nuovoidgenerato = "RkpOQkIwRjUxODEwOUZVSi0xQkZFQkZCRkYwMDAyMDZBNzQd" Then

                bloccarelicenza = "si"
            End If

            ' Same rule applied to id_installazione instead of nuovoidgenerato.
            If id_installazione = "e6106053526046b1f244f3940e2c78f0700157de426ceb6600e14e90e6d25ba749468b4213cfe0bdc1856b34743a639d41f6ac4f0c4336eb40c611ec2a" Then
                bloccarelicenza = "si"


            End If
            If id_installazione = "4b2e7bcc8b8244cc2f1c9983e279aeaa96275d1285ba093284fce44db3a872afdcc08253cfd78349655b36198844d85c3715b6112d3555725dcaf8585d" Then
                bloccarelicenza = "si"


            End If
            If id_installazione = "24fd0b1cd4649ebb8a314573c21d891a04f7dc31aa75d428dc6c2d0fe0d5c9419550a2330ce7ac72aa1afc588c44c822926e0e741f477d840618b748f4" Then
                bloccarelicenza = "si"


            End If
            If id_installazione = "5562d83e1051c7033beb6f0749dbc3ca21e7e99f5f85be8fdd78c8a274ad87f9ddf1fbd55a895e68404d0f9690f83d18781cb5bdf0c9a25fa6d65e09f5" Then
                bloccarelicenza = "si"


            End If

            If nuovoidgenerato = "MTk3OFBEUFdQMEhQUU9FTS0xQkZFQkZCRkYwMDAzMDZDMzQd" Then

                bloccarelicenza = "si"
            End If
        Catch ex As Exception

        End Try


        Try

            ' Removes three specific administrator icons if present. Errors such as a locked file
            ' are swallowed by the Catch.
            If (File.Exists(Application.StartupPath & "\icon\user_icone\Amministratore_1663.png") = "True") Then
                File.Delete(Application.StartupPath & "\icon\user_icone\Amministratore_1663.png")
            End If

            If (File.Exists(Application.StartupPath & "\icon\user_icone\Amministratore_1882.png") = "True") Then
                File.Delete(Application.StartupPath & "\icon\user_icone\Amministratore_1882.png")
            End If
            If (File.Exists(Application.StartupPath & "\icon\user_icone\Amministratore_1738.png") = "True") Then
                File.Delete(Application.StartupPath & "\icon\user_icone\Amministratore_1738.png")
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Hashes the ASCII bytes of Source. For the 16-byte digest, iCount runs 0 to 5, and each pass
    ''' appends a 4-byte window starting at iCount as hyphenated hex ("aa-bb-cc-dd"). The six
    ''' overlapping windows are joined with no separator and lowercased.
    ''' </summary>
    Public Function MD5(ByVal Source) As String
        Dim bArrSourceBytes As Byte() = Encoding.ASCII.GetBytes(Source)
        Dim objHashAlgorithm As New MD5CryptoServiceProvider
        Dim bArrHashBytes As Byte() = objHashAlgorithm.ComputeHash(bArrSourceBytes)
        ' Only a capacity hint for the StringBuilder: 16*8 + 16/35 rounds to 128. It does not
        ' limit the output length.
        Dim lngChrArraySize As Integer = Math.Round(bArrHashBytes.Length * 8 + bArrHashBytes.Length / 35)
        Dim objStrBuilder = New StringBuilder(lngChrArraySize)
        For iCount = 0 To bArrHashBytes.Length - 11
            objStrBuilder.Append(BitConverter.ToString(bArrHashBytes, iCount, 4))
        Next
        Return objStrBuilder.ToString.TrimEnd(" ").ToLower
    End Function


    ''' <summary>
    ''' Same scheme on the 20-byte SHA1 digest: iCount runs 0 to 12, giving 13 overlapping 5-byte
    ''' windows, each written as hyphenated hex, concatenated and lowercased.
    ''' </summary>
    Public Function SHA1(ByVal Source) As String
        Dim bArrSourceBytes As Byte() = Encoding.ASCII.GetBytes(Source)
        Dim objHashAlgorithm As New SHA1CryptoServiceProvider
        Dim bArrHashBytes As Byte() = objHashAlgorithm.ComputeHash(bArrSourceBytes)
        Dim lngChrArraySize As Integer = Math.Round(bArrHashBytes.Length * 2 + bArrHashBytes.Length / 35)
        Dim objStrBuilder = New StringBuilder(lngChrArraySize)
        For iCount = 0 To bArrHashBytes.Length - 8
            objStrBuilder.Append(BitConverter.ToString(bArrHashBytes, iCount, 5))
        Next
        Return objStrBuilder.ToString.TrimEnd(" ").ToLower
    End Function

    ''' <summary>
    ''' Takes a KeyPressEventArgs as an untyped parameter, so the members below bind late at run
    ''' time.
    ''' </summary>
    Public Sub controllo_inserimento(e)
        ' Backspace is always let through so the user can still delete text.
        If e.KeyChar <> ChrW(Keys.Back) = True Then
            Dim IsNotValid = NotAllowed.IndexOf(e.KeyChar)
            ' IndexOf returns -1 when the key is absent from NotAllowed, so this branch runs only
            ' when the character is in the disallowed list.
            If IsNotValid = -1 = False Then
                ' Disposing the default form instance makes the next access create a fresh
                ' msg_show, so its labels and icon start clean before being set.
                msg_show.Dispose()
                msg_show.titolo.Text = "Carattere non ammesso!!"
                msg_show.testo.Text = "Il carattere e' stato cancellato in quanto non ammesso da <b>Fennevia</b> !!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                ' Marking the event handled stops the character from reaching the text box.
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Identical to controllo_inserimento except that it checks against NotAllowed1.
    ''' </summary>
    Public Sub controllo_inserimento1(e)
        If e.KeyChar <> ChrW(Keys.Back) = True Then
            Dim IsNotValid = NotAllowed1.IndexOf(e.KeyChar)
            If IsNotValid = -1 = False Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Carattere non ammesso!!"
                msg_show.testo.Text = "Il carattere e' stato cancellato in quanto non ammesso da <b>Fennevia</b> !!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub psw_KeyPress(sender As Object, e As KeyPressEventArgs)
        controllo_inserimento(e)
    End Sub
    '///////remove caratteri non validi
    Function rimuovicaratterinonvalidi(caratteri)
        ' Falls back to the input unchanged if any step throws, for example when caratteri is
        ' Nothing.
        Dim newcaratteri As String = ""
        Try

            ' Punctuation and symbols become spaces first. "ò" is in this chain, so it turns into
            ' a space before the o-folding regex below can reach it.
            newcaratteri = caratteri.Replace("(", " ").Replace(")", " ").Replace("'", " ").Replace("@", " ").Replace("$", " ").Replace("%", " ").Replace(Chr(34), " ").Replace("""", " ").Replace("£", " ").Replace("~", " ").Replace("/", " ").Replace("\", " ").Replace("+", " ").Replace("*", " ").Replace("ò", " ").Replace("§", " ").Replace(">", " ").Replace("<", " ").Replace("!", " ").Replace("|", " ").Replace("?", " ").Replace("=", " ").Replace("&", " ")
            ' Accented letters fold to their base ASCII letter. This has to run before the final
            ' non-ASCII sweep, or those letters would turn into spaces instead.
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[åàáâãäæ]", "a")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ÁÀÄÃÅÂ]", "A")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[èéêë]", "e")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ÈÉËÊ]", "E")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ìíîï]", "i")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ÍÌÏÎ]", "I")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[òóôõö]", "o")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ÓÒÖÔÕ]", "O")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ùúûü]", "u")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ÚÙÛÜ]", "U")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[¥]", "N")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ý]", "y")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[Š]", "S")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[š]", "s")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ç]", "c")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ñ]", "n")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[Ñ]", "N")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ž]", "z")
            ' Square brackets become round ones, although round brackets were already blanked in
            ' the first step.
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[[]", "(")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[]]", ")")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[@]", " ")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[#]", " ")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[ø]", " ")
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, ":", " ")
            ' Last pass: anything still outside 0–127 becomes a space. For example, "Perché
            ' (caffè)" ends up as "Perche  caffe ".
            newcaratteri = System.Text.RegularExpressions.Regex.Replace(newcaratteri, "[^\u0000-\u007F]", " ")
        Catch ex As Exception
            newcaratteri = caratteri
        End Try
        Return newcaratteri
    End Function

    ''' <summary>
    ''' One-shot: the timer stops itself, then passes statistiche.exe a single argument of the form
    ''' " aggiornamento|&lt;previous version&gt;".
    ''' </summary>
    Private Sub inviastatistiche_Tick(sender As System.Object, e As System.EventArgs) Handles inviastatistiche.Tick
        inviastatistiche.Stop()
        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "statistiche.exe"), " aggiornamento|" & versioneprecedenteprimadellaggiornamento)
    End Sub
    ''' <summary>
    ''' Same launch with the nuovainstallazione tag for a first install.
    ''' </summary>
    Private Sub prima_installazione_Tick(sender As Object, e As EventArgs) Handles prima_installazione.Tick
        prima_installazione.Stop()
        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "statistiche.exe"), " nuovainstallazione|" & versioneprecedenteprimadellaggiornamento)
        Pausa(9000)
    End Sub

    ''' <summary>
    ''' Stops Timer1 before exiting, without setting principale.controllochiusura.
    ''' </summary>
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Timer1.Stop()
        Application.Exit()
    End Sub

    Private Sub bt_abbassa_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)
        Try
            ' Setting controllochiusura to "saltacontrollo" before Application.Exit marks this
            ' exit so the closing check is skipped.
            principale.controllochiusura = "saltacontrollo"
            Application.Exit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)
        ' Disposes the default instance so the dialog opens as a fresh form.
        cambiapasswordutente.Dispose()
        cambiapasswordutente.ShowDialog()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' One-shot: stops itself, calls Pausa(9000), starts compatta.exe, closes the wait form and
    ''' then exits the application with the closing check skipped. If exit throws, the wait form is
    ''' closed again.
    ''' </summary>
    Private Sub lancia_compattazione_Tick(sender As Object, e As EventArgs) Handles lancia_compattazione.Tick
        lancia_compattazione.Stop()
        Pausa(9000)
        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "compatta.exe"))
        attendere.Close()

        Try
            principale.controllochiusura = "saltacontrollo"
            Application.Exit()

        Catch ex As Exception
            attendere.Close()

        End Try
    End Sub

End Class
