''' <summary>
''' Displays the error log kept in the application's startup folder, newest line first, and lets the
''' user send it or delete it. On load it checks the user's permission, then reads error.log while a
''' waiting form is shown. It puts the non-empty lines into the testo box in reverse order and
''' colours the panels from the loading theme. The delete button asks for confirmation, then starts
''' del_log.exe. After that it closes this dialog and then principale.
''' </summary>
Public Class gestione_log
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub gestione_log_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Access is allowed when login.visualizza_log is set or the user id box reads exactly
        ' "Programmatore". Otherwise the error dialog is shown and the form closes before any file
        ' is read.
        If Not login.visualizza_log AndAlso login.txt_idutente.Text <> "Programmatore" Then
            ' Disposing the default instance first makes the next use of msg_show build a fresh
            ' form, so the title, text and icon start from a clean state.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Me.Icon = principale.Icon
        Me.TopMost = True

        ' attendere stays visible until the Finally block closes it, whether reading succeeds or
        ' fails.
        attendere.Show()
        'attendi 
        loading.Pausa(90000)

        Try
            If System.IO.File.Exists(Application.StartupPath & "\error.log") Then
                Dim log As String
                Using sr As New IO.StreamReader(Application.StartupPath & "\error.log")
                    log = sr.ReadToEnd()
                End Using
                Dim log2 As String
                log2 = ""
                Dim f() As String
                ' Splitting on both Cr and Lf works for either line end: a CrLf leaves an empty
                ' piece between the two, and empty pieces are dropped. Walking the pieces
                ' backwards puts the newest entry first.
                f = log.Split(ControlChars.Cr, ControlChars.Lf) 'break it line for line
                For t As Integer = f.Length - 1 To 0 Step -1
                    If f(t) <> "" Then
                        log2 = log2 + f(t) & Environment.NewLine
                    End If
                Next
                System.IO.File.AppendText(Application.StartupPath & "\error.log").Close()
                Me.testo.Text = log2
            End If
        Catch ex As Exception
            ' The exception text goes into testo, so the empty-log message below is not shown
            ' after a failure.
            testo.Text = "IMPOSSIBILE LEGGERE IL FILE DI LOG: " & ex.Message
        Finally
            attendere.Close()
            Me.TopMost = False
        End Try

        ' This text appears when the file is missing, or when it holds only line breaks so every
        ' piece was dropped.
        If Len(testo.Text) < 1 Then
            testo.Text = "NESSUN ERRORE MEMORIZZATO NEI LOG"
        End If

        ' Each channel is the theme colour plus 35. A base of 20,40,60 gives 55,75,95.
        ' Color.FromArgb throws above 255, so each base value must be 220 or less.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_cancella.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_invia.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent. A parent 300 wide with a 100-wide label gives Left =
        ' 150 - 50 = 100.
        titolo_form.Left = ((titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2))
        titolo_form.Top = ((titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2))
        titolo_form.ForeColor = Color.White
    End Sub

    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles bt_invia.Click
        ' Disposing before ShowDialog opens logerrori as a new instance each time.
        logerrori.Dispose()
        logerrori.ShowDialog()
    End Sub

    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles bt_cancella.Click
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        If DevComponents.DotNetBar.MessageBoxEx.Show(
        "Sei sicuro di voler cancellare tutti i log?",
        "Cancella log errori",
        MessageBoxButtons.YesNo,
        MessageBoxIcon.Question) = DialogResult.Yes Then

            ' Process.Start does not wait, so deletion runs alongside the closing steps below.
            Process.Start(IO.Path.Combine(Application.StartupPath, "del_log.exe"))

            principale.operazioneconclusa()


            Try
                principale.controllochiusura = "saltacontrollo"
                ' Mono non chiude principale finché questo dialogo modale è aperto: prima si chiude il dialogo.
                Me.Close()
                ' BeginInvoke queues the close, so it runs only after this handler returns.
                principale.BeginInvoke(New MethodInvoker(AddressOf principale.Close))
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                ' The stack trace is written with every space removed.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
        End If
    End Sub
End Class
