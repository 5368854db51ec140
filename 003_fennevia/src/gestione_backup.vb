' Edits the automatic backup settings: Load reads the Backup section of impostazioni.ini into the
' form's lists and checkboxes, and each change handler writes its own key straight back. For the
' checkbox keys, 0 means checked and 1 means unchecked, and Load and the CheckedChanged handlers
' all use that mapping. The startup option also manages a shortcut beside the executable, a
' machine-wide Run registry value, and the running autobackup process. Errors are logged through
' loading.ScriviLogErroreData and then shown in a dialog form.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class gestione_backup

    Private Sub gestione_backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = principale.Icon
            Me.TopMost = True
            principale.attiva_admin()
            ' attendere stays visible while the settings load and is closed at the end of the Try
            ' on success or in the Catch on failure.
            attendere.Show()
            loading.Pausa(1000)

            ' These lists hold the values the user can pick from; the saved ini values are applied
            ' to them after they are filled.
            giorni.Items.Add("2")
            giorni.Items.Add("5")
            giorni.Items.Add("7")
            giorni.Items.Add("12")
            giorni.Items.Add("15")
            giorni.Items.Add("20")
            giorni.Items.Add("45")
            giorni.Items.Add("60")
            giorni.Items.Add("120")
            giorni.Items.Add("240")
            Threading.Thread.Sleep(0)
            giornodasalvare.Items.Add("3")
            giornodasalvare.Items.Add("4")
            giornodasalvare.Items.Add("5")
            giornodasalvare.Items.Add("6")
            giornodasalvare.Items.Add("7")
            giornodasalvare.Items.Add("8")
            ' CInt throws if the key is empty or not numeric. Control then jumps to the Catch, so
            ' none of the settings below are read.
            giornodasalvare.Text = CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backup_da_salvare"))
            ' A value is applied only if it is not empty, so a missing key leaves the list without
            ' text instead of failing.
            If Not loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup") = "" Then
                giorni.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup").ToString
            End If

            loading.Pausa(1)
            ' An ini value of 0 means checked. Setting Checked raises CheckedChanged only when the
            ' state actually changes. When it does, the handler writes the key back, and for
            ' ck_back_avvio_windows it also changes the shortcut, the Run value and the process.
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "autobackup")) = 0 Then
                attivabackup.Checked = True
            Else
                attivabackup.Checked = False
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdocumenti")) = 0 Then
                backdocumenti.Checked = True
            Else
                backdocumenti.Checked = False
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdb")) = 0 Then
                backupdatabase.Checked = True
            Else
                backupdatabase.Checked = False
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "ck_back_avvio_windows")) = 0 Then
                ck_back_avvio_windows.Checked = True
            Else
                ck_back_avvio_windows.Checked = False
            End If
            ' This repeats the enabling logic of Attivabackup_CheckedChanged, because that handler
            ' does not fire when the state is unchanged. Example: autobackup=1 leaves Checked
            ' False, so both sub-options are disabled.
            If attivabackup.Checked = True Then
                backupdatabase.Enabled = True
                backdocumenti.Enabled = True
            Else
                backupdatabase.Enabled = False
                backdocumenti.Enabled = False
            End If
            attendere.Close()
            Me.TopMost = False
        Catch ex As Exception
            ' Writes a framed log entry with the user, the message and the stack trace with spaces
            ' removed.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            ' Disposing the default instance first makes the next reference create a new msg_show
            ' form, so no text from an earlier use carries over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Ci sono impostazioni nel software non validi, controllare la corretta impostazione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End Try
        ' Runs after the Try whether or not it succeeded, and is not protected by it. Each channel
        ' is made 35 lighter. Color.FromArgb throws if a component goes past 255; for example,
        ' coloreuno 230 gives 265.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent using integer division. For example, a parent 400 wide
        ' and a label 120 wide give Left 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides and disposes the form on close so the next reference to the default instance builds a
    ''' new one. Any exception raised here is swallowed.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Hashes the ASCII bytes of Source, then builds text from overlapping slices of the 16-byte
    ''' digest and returns it in lower case. Characters outside ASCII become '?' before hashing.
    ''' </summary>
    Function MD5(ByVal Source) As String
        Dim StringBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Source)
        Dim Encryptor As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim ResultBytes As Byte() = Encryptor.ComputeHash(StringBytes)
        ' This is only a starting capacity: 16*8 + 16/35 = 128.46, which converts to 128.
        ' StringBuilder grows as needed.
        Dim StringLengthAprox As Int32 = ResultBytes.Length * 8 + ResultBytes.Length / 35
        Dim Result As StringBuilder = New StringBuilder(StringLengthAprox)
        Dim Count As Integer
        ' Count runs from 0 to 5, so six overlapping 4-byte windows are appended. Each window is
        ' "XX-XX-XX-XX" (11 characters), and no separator is added between windows, giving 66
        ' characters.
        For Count = 0 To ResultBytes.Length - 11
            Result.Append(BitConverter.ToString(ResultBytes, Count, 4))
        Next Count
        Return Result.ToString().TrimEnd(" "c).ToLower()
    End Function
    ''' <summary>
    ''' Same scheme as MD5, applied to the 20-byte SHA-1 digest.
    ''' </summary>
    Function SHA1(ByVal Source) As String
        Dim StringBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Source)
        Dim Encryptor As SHA1CryptoServiceProvider = New SHA1CryptoServiceProvider()
        Dim ResultBytes As Byte() = Encryptor.ComputeHash(StringBytes)
        Dim StringLengthAprox As Int32 = ResultBytes.Length * 2 + ResultBytes.Length / 35
        Dim Result As StringBuilder = New StringBuilder(StringLengthAprox)
        Dim Count As Integer
        ' Count runs from 0 to 12, appending thirteen overlapping 5-byte windows of 14 characters
        ' each, for 182 characters in total.
        For Count = 0 To ResultBytes.Length - 8
            Result.Append(BitConverter.ToString(ResultBytes, Count, 5))
        Next Count
        Return Result.ToString().TrimEnd(" "c).ToLower()
    End Function


    Private Sub giorni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles giorni.SelectedIndexChanged
        Try
            ' SelectedItem is Nothing when no item is selected. ToString then throws, and the
            ' Catch logs and shows the error.
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup", giorni.SelectedItem.ToString)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Uses the same dispose-then-reuse pattern as msg_show, so gestione_errore opens fresh
            ' with the current message and trace.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Although its name says CheckBox1, this handles backupdatabase and writes backupdb with the
    ''' same 0/1 mapping that Load reads.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles backupdatabase.CheckedChanged
        Try
            Dim valore_ritorno
            If backupdatabase.Checked = True Then
                valore_ritorno = 0
            Else
                valore_ritorno = 1
            End If
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdb", valore_ritorno)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the documents option under backupdocumenti, with 0 for checked and 1 for unchecked.
    ''' </summary>
    Private Sub backdocumenti_CheckedChanged(sender As Object, e As EventArgs) Handles backdocumenti.CheckedChanged
        Try
            Dim valore_ritorno
            If backdocumenti.Checked = True Then
                valore_ritorno = 0
            Else
                valore_ritorno = 1
            End If
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backupdocumenti", valore_ritorno)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 27 is Escape, so pressing Esc closes the form.
        If AscW(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub

    Private Sub giornodasalvare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles giornodasalvare.SelectedIndexChanged
        Try
            ' Stores the selected text as it is. As with giorni, having no selection throws and
            ' the error goes to the Catch.
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backup_da_salvare", giornodasalvare.SelectedItem.ToString)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Writes autobackup and allows the two sub-options only while automatic backup is on. The
    ''' ElseIf covers the only other state.
    ''' </summary>
    Private Sub Attivabackup_CheckedChanged(sender As Object, e As EventArgs) Handles attivabackup.CheckedChanged
        Try
            If attivabackup.Checked = True Then
                backupdatabase.Enabled = True
                backdocumenti.Enabled = True
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "autobackup", 0)
            ElseIf attivabackup.Checked = False Then
                backupdatabase.Enabled = False
                backdocumenti.Enabled = False
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "autobackup", 1)
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' This handler has no Try, so exceptions from the file, registry or process calls reach the
    ''' caller. Writing under LocalMachine requires administrative rights.
    ''' </summary>
    Private Sub Ck_back_avvio_windows_CheckedChanged(sender As Object, e As EventArgs) Handles ck_back_avvio_windows.CheckedChanged
        If ck_back_avvio_windows.Checked = True Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "ck_back_avvio_windows", 0)
            ' Removes any existing shortcut so Save writes a new one for the current folder.
            If File.Exists(Application.StartupPath & "\serv_autobackup.lnk") Then
                File.Delete(Application.StartupPath & "\serv_autobackup.lnk")
            End If
            Dim windowsshell As New IWshRuntimeLibrary.WshShellClass
            Dim DesktopPath As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim link As IWshRuntimeLibrary.IWshShortcut
            ' The shortcut is placed beside the executable and targets the autobackup program. Its
            ' working directory is the application folder, so relative paths in that program
            ' resolve there.
            link = windowsshell.CreateShortcut(Application.StartupPath & "\serv_autobackup.lnk")
            With link
                .TargetPath = Application.StartupPath & "\fennevia_serv_autobackup.exe"
            End With
            With link
                .WorkingDirectory = Application.StartupPath
                .Save()
            End With
            ' The Run value points at the .lnk, so Windows launches the autobackup program through
            ' the shortcut at sign-in. CreateSubKey opens the key, or creates it if it is missing.
            Dim rkApp As Microsoft.Win32.RegistryKey =
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            rkApp.SetValue("FenneviaAutobackup", Application.StartupPath & "\serv_autobackup.lnk", Microsoft.Win32.RegistryValueKind.String)
            rkApp.Close()
            ' Starts the program immediately, but only if its executable is present, so it does
            ' not wait for the next sign-in.
            If File.Exists(Application.StartupPath & "\fennevia_serv_autobackup.exe") Then
                Process.Start(IO.Path.Combine(Application.StartupPath, "fennevia_serv_autobackup.exe"))
            End If

        ElseIf ck_back_avvio_windows.Checked = False Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "ck_back_avvio_windows", 1)
            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
            ' Passing False suppresses the exception when the value is absent, so unchecking
            ' without a prior registration does not fail.
            regKey.DeleteValue("FenneviaAutobackup", False)
            regKey.Close()
            If File.Exists(Application.StartupPath & "\serv_autobackup.lnk") Then
                File.Delete(Application.StartupPath & "\serv_autobackup.lnk")
            End If
            Dim procList() As Process
            ' Each pass queries the processes again, kills the first match, and waits 300 ms for
            ' it to exit. The loop ends only once no process with that name remains.
            Do
                procList = ProcessiPerNome("fennevia_serv_autobackup")
                If procList.Length > 0 Then
                    procList(0).Kill()
                    Threading.Thread.Sleep(300)
                End If
            Loop While (procList.Length > 0)
        End If
    End Sub
End Class
