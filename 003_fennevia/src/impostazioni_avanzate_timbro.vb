''' <summary>
''' A settings form for the stamp's size, colour and font, which are stored as one pipe-separated
''' value under the "pdf" section of impostazioni.ini. Load splits that value and fills the three
''' combo boxes. Both buttons write the choices back in the same size|colour|font order. Saving then
''' closes the form on Timer1's tick. The test button instead passes sample text to
''' inseriscidocumenti.scrivisupdf on vuota.pdf and opens the resulting copy.
''' </summary>
Public Class impostazioni_avanzate_timbro


    Private Sub impostazioni_avanzate_timbro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = principale.Icon
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Dim tCursorPos As New Point
        tCursorPos.X = System.Windows.Forms.Control.MousePosition.X
        tCursorPos.Y = System.Windows.Forms.Control.MousePosition.Y

        Dim desktopSize As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' The form opens 200 pixels left of the mouse pointer and 15 pixels below it.
        Me.Left = MousePosition.X - 200
        Me.Top = MousePosition.Y + 15

        ' The stored value needs at least three fields, in the order size, colour, font. Fewer
        ' fields make the indexing below fail, and a non-numeric first field fails the Integer
        ' conversion.
        Dim impostazioni_doc As New ArrayList(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi").ToString.Split("|"))

        Dim size1 As Integer = impostazioni_doc(0)
        Dim colore_stamped As String = impostazioni_doc(1)
        Dim carattere As String = impostazioni_doc(2)

        combo_colore.Items.Add("nero")
        combo_colore.Items.Add("rosso")
        combo_colore.Items.Add("blu")
        combo_colore.Items.Add("arancione")
        combo_colore.Items.Add("magenta")
        combo_colore.SelectedIndex = 0
        ' The first item is selected as a default, then Text replaces it with the stored colour.
        combo_colore.Text = colore_stamped

        combo_carattere.Items.Add("HELVETICA")
        combo_carattere.Items.Add("HELVETICA_BOLD")
        combo_carattere.Items.Add("TIMES_ROMAN")
        combo_carattere.Items.Add("TIMES_ITALIC")
        combo_carattere.Items.Add("TIMES_BOLD")
        combo_carattere.Items.Add("WINANSI")
        combo_carattere.Items.Add("COURIER")
        combo_carattere.Items.Add("COURIER_BOLD")
        combo_carattere.SelectedIndex = 0
        combo_carattere.Text = carattere

        ' This offers sizes 2 to 20.
        For i As Integer = 2 To 20
            combo_size.Items.Add(i)
        Next

        combo_size.SelectedItem = 0
        combo_size.Text = size1

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub salva_Click(sender As Object, e As EventArgs) Handles salva.Click
        ' Writes the fields in the same order that Load reads them. CInt fails if the size text is
        ' not a number.
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi", CInt(combo_size.Text) & "|" & combo_colore.Text & "|" & combo_carattere.Text)
        principale.operazioneconclusa()
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi", CInt(combo_size.Text) & "|" & combo_colore.Text & "|" & combo_carattere.Text)

        Dim nome1 As String = visualizza.Genera(5) & ".pdf"

        ' The sample text is written from vuota.pdf into the temp subfolder under nome1, which is
        ' then opened.
        inseriscidocumenti.scrivisupdf(loading.percorsodoc.Text & "\" & "vuota.pdf", loading.percorsodoc.Text & "\temp\" & nome1, "Doc.Num.00 - N.Prot. 01 - TEST")
        loading.Pausa(90)
        ApriIndirizzo(loading.percorsodoc.Text & "\temp\" & nome1)
    End Sub
End Class
