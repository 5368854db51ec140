' Shows the documents just saved as a list with an icon per extension, then closes itself after a
' ten-step countdown driven by the autochiusura timer. The Load handler fills the list, reads from
' the ini file whether the summary should be shown, and closes at once when it should not. The OK
' button shortens the countdown, one checkbox pauses it, and the summary checkbox writes its
' choice back to the same ini key. The borderless window can be dragged with the left mouse
' button.
Option Explicit On
Public Class anteprima_inser_proto
    Public contatorechiusura As Integer
    Private trascinamento As Boolean
    ''' <summary>
    ''' X and Y hold the cursor's offset from the form's top-left corner, taken when the drag
    ''' starts.
    ''' </summary>
    Private X As Integer
    Private Y As Integer
    Private vScrollHelper As Guna.UI.Lib.ScrollBar.ListViewScrollHelper  'Scrollbar per ListView1 (ricerca)
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True                      'Se il pulsante sinistro viene premuto, impostare trascinamento come True
            ' Example: with Left at 100 and the cursor at 130, X is 30, so moving the cursor to
            ' 200 puts Left at 170.
            X = MousePosition.X - Me.Left
            Y = MousePosition.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If trascinamento Then
            Me.Top = MousePosition.Y - Y              'Quando trascinamento è impostato su True, capire il movimento del mouse attraverso MousePosition
            Me.Left = MousePosition.X - X
        End If
    End Sub
    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        trascinamento = False                         'Se il mouse viene rilasciato, trascinamento è impostato su false
    End Sub
    Private Sub ListView1_Resize(sender As Object, e As EventArgs) Handles ListView1.Resize
        ' Resize can fire before Load creates the helper, so the check avoids a null reference.
        If vScrollHelper IsNot Nothing Then vScrollHelper.UpdateScrollBar() 'Aggiorna Barra di scorrimento
    End Sub
    Private Sub anteprima_inser_proto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        vScrollHelper = New Guna.UI.Lib.ScrollBar.ListViewScrollHelper(ListView1, GunaVScrollBar1, True)
        Try

            '-------------------------- carica anteprima inserimento---------------------

            Dim contatore As Integer = inseriscidocumenti.listafilesalvati.Count - 1
            Dim i As Integer = 0
            While i <= contatore
                ' The extension is the ImageList key, so each icon is loaded once and then shared
                ' by every item with that extension.
                Dim estensionefile As String = inseriscidocumenti.listafilesalvatiicona(i)
                If Not mImageList.Images.ContainsKey(estensionefile) Then
                    ' Dots are stripped from the extension to build the file name, so ".pdf" looks
                    ' for icon\icons\pdf.png. Missing files fall back to
                    ' estensionenonpresente.png.
                    If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\icon\icons\" & estensionefile.Replace(".", "") & ".png") Then
                        If Not mImageList.Images.ContainsKey(estensionefile) Then
                            mImageList.Images.Add(estensionefile, ImmagineDaFile(System.Windows.Forms.Application.StartupPath & "\icon\icons\" & estensionefile.Replace(".", "") & ".png"))
                        End If

                    Else
                        If Not mImageList.Images.ContainsKey(estensionefile) Then
                            mImageList.Images.Add(estensionefile, ImmagineDaFile(System.Windows.Forms.Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        End If

                    End If
                End If
                Try
                    ' Each saved entry is expected as two fields separated by "|", shown as the
                    ' item's two subitems.
                    Dim parti As String() = inseriscidocumenti.listafilesalvati(i).Split("|")

                    With ListView1
                        Dim lvi As ListViewItem = .Items.Add("", estensionefile)
                        lvi.SubItems.Add(parti(0))
                        lvi.SubItems.Add(parti(1))
                    End With
                Catch ex As Exception
                End Try
                i += 1
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        vScrollHelper.UpdateScrollBar()
        ' Ten ticks make up the countdown before the form closes by itself.
        contatorechiusura = 10
        autochiusura.Start()
        Try
            ' Leggere da ini se visualizzare la Preview
            If loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo").ToString = 0 Then
                ck_riepilogo.Checked = True
            Else
                ck_riepilogo.Checked = False
            End If
            loading.Pausa(900)


            ' When the summary is off, the timer is stopped and the form closes without waiting
            ' for the countdown.
            If Me.ck_riepilogo.Checked = False Then
                autochiusura.Stop()

                loading.Pausa(900)

                Me.Close()
            End If

        Catch ex As Exception

        End Try
        Me.Icon = principale.Icon
        Me.TopMost = True
        ' Each colour part is raised by 35, so 20,40,60 becomes 55,75,95. A part above 220 makes
        ' FromArgb throw.
        sopra.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles autochiusura.Tick

        Try
            ' A 1 ms interval makes the first tick fire almost at once, and the later ticks come
            ' one second apart.
            If autochiusura.Interval = 1 Then
                autochiusura.Interval = 1000

            End If
            contatorechiusura -= 1
            bt_ok.Text = "( Chiusura automatica " & contatorechiusura & " )"
            ' Starting from 10, the label shows 9 down to 0 and the form closes on the tenth tick.
            If contatorechiusura = 0 Then
                autochiusura.Stop()
                loading.Pausa(900)

                Me.Close()
            End If

        Catch ex As Exception
            Me.Close()

        End Try

    End Sub

    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        ' Setting the counter to 1 makes the next tick reach 0, so the form closes through the
        ' normal timer path.
        contatorechiusura = 1
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            autochiusura.Stop()
        Else
            autochiusura.Start()

        End If
    End Sub


    Private Sub bt_chiudi_Click_1(sender As Object, e As EventArgs)
        contatorechiusura = 1
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles ck_riepilogo.CheckedChanged
        Try
            If Me.ck_riepilogo.Checked = True Then
                ' Checked writes 0 and unchecked writes 1, the same encoding that Load reads.
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo", 0)
            Else
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo", 1)
            End If
            ' Turning the summary off stops the countdown, tells the user where to turn it back
            ' on, and then closes the form.
            If Me.ck_riepilogo.Checked = False Then
                autochiusura.Stop()
                msg_show.Dispose()
                msg_show.titolo.Text = "Nascondi la schermata."
                msg_show.testo.Text = "Da questo momento questa schermata non verra' piu' riproposta." & vbLf &
                    "Per riattivare l'anteprima dei protocolli, bisogna riattivare la funzione dal modulo 'Inserisci Documenti', usando il menu' a tendina sotto il tasto Salva Documenti. "
                msg_show.icona = "esclamativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_backup.Visible = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()

                loading.Pausa(900)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
