' Shows a small window near the top-right corner of the screen that accepts dropped files and
' loads each one into the inseriscidocumenti form, filling its title, date and file name according
' to that form's check boxes. The window can be dragged by its own surface or by the sopra panel;
' both sets of handlers share one flag and one cursor offset, set on mouse-down and cleared on
' mouse-up. Load sets flagdiresetcategoriapermultifile to "no" and registers the handle for
' elevated drag and drop. Closing may set the flag to "si" and shows principale again, and Closed
' disposes the window.
Imports ComponentFactory.Krypton.Toolkit

Public Class drag_and_drop
    Dim controllo
    Public controllofilename
    Public test As String

#Region "Codici Per muovere form selezionato"

    ''' <summary>
    ''' True only between a left mouse-down and the next mouse-up on the form or on sopra, so moving
    ''' the mouse without the button held does not move the window.
    ''' </summary>
    Private trascinamento As Boolean
    ''' <summary>
    ''' X and Y hold the cursor's offset from the window's top-left corner at mouse-down, so the
    ''' window keeps the same spot under the cursor while it moves.
    ''' </summary>
    Private X As Integer
    Private Y As Integer

    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            trascinamento = True

            ' Example: cursor at screen (500,300) and window at Left 400, Top 250 gives X=100,
            ' Y=50; if the cursor then moves to (520,310), MouseMove places the window at Left
            ' 420, Top 260.
            X = MousePosition.X - Me.Left

            Y = MousePosition.Y - Me.Top

        End If

    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        If trascinamento Then

            Me.Top = MousePosition.Y - Y

            Me.Left = MousePosition.X - X

        End If

    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp

        trascinamento = False

    End Sub
#End Region

    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub

    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Same logic as the form's own handlers, so the sopra panel also works as a drag handle; it
    ''' writes the same offset and flag.
    ''' </summary>
    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles sopra.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            trascinamento = True

            X = MousePosition.X - Me.Left

            Y = MousePosition.Y - Me.Top

        End If

    End Sub

    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles sopra.MouseMove

        If trascinamento Then

            Me.Top = MousePosition.Y - Y

            Me.Left = MousePosition.X - X

        End If

    End Sub

    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles sopra.MouseUp

        trascinamento = False

    End Sub

    Private Sub drag_and_drop_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' Double buffering reduces flicker while the window is repainted during dragging.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True


        Me.Icon = principale.Icon

        Me.Size = New Size(243, 114)
        inseriscidocumenti.flagdiresetcategoriapermultifile = "no"

        Dim Largezza As Integer
        ' Places the window 15 pixels from the right edge and 15 from the top: on a
        ' 1920-pixel-wide screen, 1920 - 243 = 1677, so Left is 1662.
        Largezza = My.Computer.Screen.Bounds.Width - Me.Size.Width.ToString
        Me.Location = New Point(Largezza - 15, 15)


        ' If registration fails, the exception is swallowed and the window still opens, but
        ' elevated drops may then not arrive.
        Try
            ' Abilita il supporto Drag & Drop (UIPI Compliant)
            Utilities.ElevatedDragDropManager.Instance.EnableDragDrop(Me.Handle)

        Catch ex As Exception
        End Try

        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        titolo_form.Text = Me.Text
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent; a 200-wide parent and a 90-wide label
        ' give Left 100 - 45 = 55.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
        bt_chiudi.Left = bt_chiudi.Parent.Width - 8 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 3

        ' A value of 0 for guida_drag in impostazioni.ini makes the guida_drag window appear
        ' alongside this one.
        If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_drag")) = 0 Then
            guida_drag.Show()
        End If
    End Sub

    ''' <summary>
    ''' Receives the dropped paths in e.Files. It rejects multiple files unless both auto-insert and
    ''' title-from-name are on, rejects the whole drop if any file is open elsewhere, and otherwise
    ''' loads each file in order.
    ''' </summary>
    Public Sub Form1_ElevatedDragDrop(sender As Object, e As Utilities.ElevatedDragDropArgs)

        If e.Files.Count > 0 Then
            If e.Files.Count > 1 Then

                ' With Or, a multi-file drop is refused if either option is off; both must be
                ' checked.
                If inseriscidocumenti.ck_inserisci_salvati_auto.Checked = False Or inseriscidocumenti.ck_titolo.Checked = False Then
                    ' Disposing the default instance makes the next access to msg_show create a
                    ' fresh form, so the text set below starts from a new window.
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sull'inserimento multiplo dei file."
                    msg_show.testo.Text = "Per poter sfruttare l'inserimento multiplo dei file, devi attivare la funzione:" & vbCrLf & vbCrLf & "- Leggi il titolo dal nome del file." & vbCrLf & "- Passa i documenti automaticamente nei documenti da salvare."
                    msg_show.icona = "autoclose"
                    msg_show.contatorechiusura = 10
                    msg_show.ShowDialog()
                    e.Files.Clear() ' Elimina per sicurezza la lista dei file.
                    Exit Sub
                End If
            End If

            ' All files are checked before any is loaded, so a single open file stops the drop
            ' before inseriscidocumenti is changed.
            For Each Str As String In e.Files
                If inseriscidocumenti.ControlloFileAperto(Str) Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul file."
                    msg_show.testo.Text = "Il file " & System.IO.Path.GetFileName(Str).ToString & " risulta aperto da un'altra applicazione e non può essere caricato fin quando non verra' chiuso."
                    msg_show.icona = "autoclose"
                    msg_show.contatorechiusura = 10
                    msg_show.ShowDialog()
                    Exit Sub
                End If
            Next

            For Each Str As String In e.Files
                loading.Pausa(0)
                Try
                    inseriscidocumenti.attivaconversioneinpdfperalcunifile = "no"
                    If inseriscidocumenti.ck_data_dafile.Checked = True Then
                        Try
                            If System.IO.File.Exists(Str) = True Then
                                Dim myfile As System.IO.FileInfo
                                myfile = New System.IO.FileInfo(Str)
                                inseriscidocumenti.txt_data.Value = myfile.CreationTime
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    ' This runs after the creation-date step, so with both options on the
                    ' last-change time wins.
                    If inseriscidocumenti.ck_ultimamodifica.Checked = True Then
                        Try
                            If System.IO.File.Exists(Str) = True Then
                                Dim myfile2 As System.IO.FileInfo
                                myfile2 = New System.IO.FileInfo(Str)
                                inseriscidocumenti.txt_data.Value = myfile2.LastWriteTime
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    If inseriscidocumenti.ck_titolo.Checked = True Then
                        ' Strips characters such as quotes, ~, ?, #, & and others from the file
                        ' name: "Fattura #12 & co.pdf" becomes "Fattura 12  co".
                        inseriscidocumenti.titolo_documento.Text = System.IO.Path.GetFileNameWithoutExtension(Str).ToString.Replace(Chr(34), "").Replace("~", "").Replace("?", "").Replace("^", "").Replace("{", "").Replace("=", "").Replace("!", "").Replace("$", "").Replace("%", "").Replace("£", "").Replace("#", "").Replace("&", "")
                    End If
                    ' Show rather than ShowDialog: the message does not block, and the loop
                    ' continues with the empty title.
                    If inseriscidocumenti.titolo_documento.Text = "" Then
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Titolo del documento."
                        msg_show.testo.Text = "Manca il titolo al documento appena importato." & vbCrLf & vbCrLf & "Inserisci il titolo per proseguire."
                        msg_show.icona = "autoclose"
                        msg_show.contatorechiusura = 5
                        msg_show.Show()
                    End If

                    ' A non-empty FileName means an earlier file is being replaced, so the success
                    ' alert reports a replacement.
                    If Len(inseriscidocumenti.FileName.Text) > 0 Then
                        loading.Alert("File sostituito correttamente.", "File Aggiornato", frmAlert.alertTypeEnum.Success)
                    End If

                    ' In a multi-file drop each iteration overwrites FileName, and disabilatasti
                    ' is called once per file.
                    inseriscidocumenti.FileName.Text = Str
                    inseriscidocumenti.disabilatasti()

                Catch ex As Exception

                End Try
            Next
            e.Files.Clear() ' Elimina per sicurezza la lista dei file.
        End If

    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub

    Private Sub drag_and_drop_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The reset flag goes to "si" only when auto-insert is on; otherwise it keeps the "no" set
        ' in Load.
        If inseriscidocumenti.ck_inserisci_salvati_auto.Checked = True Then
            inseriscidocumenti.flagdiresetcategoriapermultifile = "si"
        End If
        principale.Visible = True
    End Sub

    ''' <summary>
    ''' Disposing on close means the next use of the default instance builds a new window, and Load
    ''' runs again.
    ''' </summary>
    Private Sub drag_and_drop_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub reflectionImage1_Click(sender As Object, e As EventArgs) Handles reflectionImage1.Click

    End Sub
End Class
