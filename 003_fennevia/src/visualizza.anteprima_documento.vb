Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Office.Interop
Imports PdfiumViewer
Imports WMPLib

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    Private Sub bt_salva_chiudi_Click(sender As Object, e As EventArgs) Handles bt_salva_chiudi.Click
        ' The recents timer is started before saving. Once saved, every field goes back to
        ' read-only before the form closes.
        principale.aggiorna_recenti.Start()
        salvamodifichefatte()
        loading.Pausa(9000)
        edit.Text = "Modifica"
        titolo.ReadOnly = True
        data.Enabled = False
        note_file.ReadOnly = True

        allarme.Enabled = False
        datascadenza.Enabled = False
        testo.ReadOnly = True
        allarme.Enabled = False
        giorni.Enabled = False

        combo_carpette.Enabled = False
        combo_sottocarpetta.Enabled = False
        combo_fascicoli.Enabled = False
        combo_sottofascicoli.Enabled = False


        fileallegato1.Enabled = False
        agg_file_scanner.Enabled = False

        Me.Close()


    End Sub

    Private Sub lista_allegati_MouseClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' "Modifica" on the edit button means not in edit mode, so deleting an attachment is
            ' allowed only while editing.
            If edit.Text = "Modifica" Then
                bt_del_allegato.Enabled = False
            Else
                bt_del_allegato.Enabled = True
            End If
            Dim mposition As Point
            mposition.X = MousePosition.X
            mposition.Y = MousePosition.Y
            ' MousePosition is in screen coordinates, which is what this Show overload expects.
            ContextMenuStrip2.Show(mposition.X, mposition.Y)
        End If
    End Sub
    Private Sub exprort_MouseHover(sender As Object, e As EventArgs) Handles exprort.MouseHover
        ' The side bar takes the hovered button's height and sits 8 pixels to its left. Each
        ' toolbar button repeats this.
        SidePanel_button.Height = exprort.Height
        SidePanel_button.Left = exprort.Left - 8
        SidePanel_button.Visible = True
    End Sub
    Private Sub exprort_MouseLeave(sender As Object, e As EventArgs) Handles exprort.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub edit_MouseLeave(sender As Object, e As EventArgs) Handles edit.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub edit_MouseHover(sender As Object, e As EventArgs) Handles edit.MouseHover
        SidePanel_button.Height = edit.Height
        SidePanel_button.Left = edit.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX1_MouseHover(sender As Object, e As EventArgs) Handles ButtonX1.MouseHover
        SidePanel_button.Height = ButtonX1.Height
        SidePanel_button.Left = ButtonX1.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX1_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX1.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub stampa_MouseHover(sender As Object, e As EventArgs) Handles stampa.MouseHover
        SidePanel_button.Height = stampa.Height
        SidePanel_button.Left = stampa.Left - 8
        SidePanel_button.Visible = True

    End Sub

    Private Sub stampa_MouseLeave(sender As Object, e As EventArgs) Handles stampa.MouseLeave
        SidePanel_button.Visible = False
    End Sub
    Private Sub anteprima_img_Click(sender As Object, e As EventArgs) Handles anteprima_img.Click
        If flagbarraaggiuntivapicture = 0 Then
            aprifile()
        Else


            ' zoompicture starts at 0, so the first click gives mode 1. It then cycles 1, 2, 3, 1.
            zoompicture += 1
            If zoompicture > 3 Then
                zoompicture = 1
            End If
            Select Case zoompicture
                Case 1
                    pannello_picture.AutoScroll = False
                    anteprima_img.SizeMode = PictureBoxSizeMode.StretchImage

                Case 2
                    ' Scrolling is on only in mode 2, where AutoSize can make the picture larger
                    ' than its panel.
                    pannello_picture.AutoScroll = True
                    anteprima_img.SizeMode = PictureBoxSizeMode.AutoSize
                Case 3
                    pannello_picture.AutoScroll = False
                    anteprima_img.SizeMode = PictureBoxSizeMode.Zoom
            End Select

        End If
    End Sub
    Public Function OpenDocument(fileName As String) As PdfDocument
        Try
            Return PdfDocument.Load(Me, fileName)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Stopping first makes the timer fire only once per load. Every toolbar is hidden and the
    ''' click flag reset to 0, so only the branch that matches the extension shows its own tools.
    ''' </summary>
    Private Sub carica_documento_Tick(sender As Object, e As EventArgs) Handles carica_documento.Tick
        carica_documento.Stop()
        Try
            flagbarraaggiuntivapicture = 0
            pannello_strumenti_img.Visible = False
            pannello_toolbox_pdf.Visible = False
            pannello_toolbox_pdf_destra.Visible = False
            stampa.Enabled = False
            If File.Exists(url) = True Then

                ' The extension is lowercased so ".PDF" and ".pdf" reach the same case.
                Select Case IO.Path.GetExtension(url).ToLower

                    Case ".pdf"
                        pannello_picture.Visible = False
                        pannello_toolbox_pdf.Visible = True
                        pannello_toolbox_pdf_destra.Visible = True
                        pannello_lettore_pdf.Visible = True
                        ' OpenDocument returns Nothing after showing its own error box.
                        lettorepdf.Document = OpenDocument(url)
                        If lettorepdf.Document IsNot Nothing Then
                            stampa.Enabled = True
                            Dim tot_pagine As Integer = 0
                            tot_pagine = lettorepdf.Document.PageCount
                            ' D4 pads the count to four digits: 12 pages shows as "Pagine ( 0012 )".
                            txt_tot_page_pdf.Text = "Pagine ( " + tot_pagine.ToString("D4") + " )"
                        End If


                    Case ".xls", ".xlsx", ".doc", ".docx", ".ppt", ".pptx"
                        pannello_lettore_pdf.Visible = False
                        anteprima_img.Visible = True
                        anteprima_img.Image = ImmagineDaFile(Application.StartupPath & "\icon\anteprima\file_office.jpg")

                    Case ".tif", ".tiff", ".png", ".bmp", ".jpeg", ".jpg", ".gif", ".emf", ".exif", ".wmf", ".mdl", ".pcd", ".pcx", ".pic", ".pnm", ".ico"
                        pannello_lettore_pdf.Visible = False

                        pannello_picture.Visible = True

                        ' Image.FromFile keeps the file open while the image is in use.
                        anteprima_img.Image = ImmagineDaFile(url)
                        ' Only real images set the flag to 1. Clicks then cycle the zoom instead
                        ' of opening the file, and the image toolbar appears on hover.
                        flagbarraaggiuntivapicture = 1

                        pannello_strumenti_img.Visible = True
                        stampa.Enabled = True

                    Case ".psd"
                        pannello_lettore_pdf.Visible = False
                        anteprima_img.Visible = True
                        anteprima_img.Image = ImmagineDaFile(Application.StartupPath & "\icon\anteprima\file_immagini.jpg")


                    'video
                    Case ".asx", ".wax", ".wvx", ".wmx", ".wpl", ".asf", ".wma", ".wmv", ".avi", ".wm", ".mpg", ".mpeg", ".m1v", ".mp2", ".mp3", ".mpa", ".mpe", ".m3u", ".mid", ".midi", ".rmi", ".aif", ".aifc", ".aiff", ".wav", ".wmz", ".wms", ".mov", ".m4a", ".mp4", ".m4v", ".mp4v", ".3g2", ".3gp2", ".3gp", ".3gpp", ".aac", ".adt", ".adts", ".m2ts", ".flac"

                        pannello_lettore_pdf.Visible = False
                        loadmediaplayer(url)
                    Case ".zip", ".rar"
                        pannello_lettore_pdf.Visible = False
                        anteprima_img.Visible = True
                        anteprima_img.Image = ImmagineDaFile(Application.StartupPath & "\icon\anteprima\file_compressi.jpg")

                    Case Else
                        pannello_lettore_pdf.Visible = False
                        pannello_picture.Visible = True
                        pannello_lettore_pdf.Visible = False

                        anteprima_img.Image = ImmagineDaFile(Application.StartupPath & "\icon\anteprima\file_vari.jpg")


                End Select
            Else
                ' If the file is missing, nothing is previewed, but the details below are still
                ' loaded.
                pannello_lettore_pdf.Enabled = False
            End If
        Catch ex As Exception
            ' On any failure the message is shown and loading goes on, so caricainfo always runs.
            MsgBox(ex.Message)
        End Try
        loading.Pausa(1)
        caricainfo()
    End Sub
    Sub loadmediaplayer(url As String)
        AxWindowsMediaPlayer1.Visible = True
        loading.Pausa(900)
        ' Windows Media Player starts playing when URL is set. The stop right after leaves the
        ' media loaded but not playing.
        AxWindowsMediaPlayer1.URL = url
        AxWindowsMediaPlayer1.Ctlcontrols.stop()

    End Sub

    Private Sub invia_mail_MouseHover(sender As Object, e As EventArgs) Handles invia_mail.MouseHover
        SidePanel_button.Height = invia_mail.Height
        SidePanel_button.Left = invia_mail.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub invia_mail_MouseLeave(sender As Object, e As EventArgs) Handles invia_mail.MouseLeave
        SidePanel_button.Visible = False

    End Sub

    ''' <summary>
    ''' The three radio buttons set the same modes as the click cycle: adatta Zoom, allarga Stretch,
    ''' KryptonRadioButton1 AutoSize with scrolling.
    ''' </summary>
    Private Sub KryptonRadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles bt_radio_picture_adatta.CheckedChanged
        If bt_radio_picture_adatta.Checked = True Then
            pannello_picture.AutoScroll = False
            anteprima_img.SizeMode = PictureBoxSizeMode.Zoom
        End If
    End Sub
    Private Sub aprifile()
        Try

            ' The file opened is the text of the first column of the first item in
            ' lista_documenti.
            Dim fileToOpen As String = lista_documenti.Items(0).SubItems(0).Text
            If File.Exists(fileToOpen) = True Then

                ' The file opens in the program associated with its extension (xdg-open on
                ' Linux, where the path needs its own separators).
                ApriIndirizzo(fileToOpen.Replace("\"c, IO.Path.DirectorySeparatorChar))

            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul file."
                msg_show.testo.Text = "Il file da te richiesto non risulta presente nella cartella dei documenti."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            ' This compares the Italian system message text. On other languages the generic error
            ' dialog is shown.
            If ex.Message = "Nessuna applicazione associata al file specificato per questa operazione" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sull'associazione del file."
                msg_show.testo.Text = "Al file non risulta associata nessuna applicazione per poterla aprire."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            Else

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
        End Try
    End Sub
    Private Sub KryptonRadioButton1_CheckedChanged_1(sender As Object, e As EventArgs) Handles KryptonRadioButton1.CheckedChanged
        If KryptonRadioButton1.Checked = True Then
            pannello_picture.AutoScroll = True
            anteprima_img.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bt_ruota.Click
        Dim Img As Image
        Img = anteprima_img.Image
        ' RotateFlip turns the shown image 90 degrees clockwise in place. Four clicks bring it
        ' back.
        Img.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' The image is assigned again so the box lays out and redraws the turned image.
        anteprima_img.Image = Img
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub KryptonRadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles bt_radio_picture_allarga.CheckedChanged
        If bt_radio_picture_allarga.Checked = True Then
            pannello_picture.AutoScroll = False
            anteprima_img.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    Private Sub anteprima_img_MouseEnter(sender As Object, e As EventArgs) Handles anteprima_img.MouseEnter
        ' The image toolbar shows only when an image file is previewed.
        If flagbarraaggiuntivapicture = 1 Then
            pannello_strumenti_img.Visible = True
        Else
            pannello_strumenti_img.Visible = False
        End If
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles bt_apri.Click
        aprifile()

    End Sub
End Class
