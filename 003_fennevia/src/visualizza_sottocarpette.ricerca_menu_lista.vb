' Partial form class whose handlers keep search input in step with other forms and open related
' dialogs from this form's menus and buttons. Search text and the search-by choice are copied into
' the matching controls of principale, visualizza_fascicoli, visualizza_sottofascicoli and
' cercadoc. Each dialog handler disposes the target form, sets its public fields, shows it modally
' with ShowDialog, and after it closes calls contatore and in some cases caricadocumenti. Because
' ShowDialog blocks, those follow-up calls run only after the dialog is closed.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every keystroke is copied into each other form's search box, so any TextChanged handlers on
    ''' those forms also run.
    ''' </summary>
    Private Sub text_cerca_TextChanged(sender As Object, e As EventArgs) Handles text_cerca.TextChanged
        principale.text_cerca.Text = text_cerca.Text
        visualizza_fascicoli.text_cerca.Text = text_cerca.Text
        visualizza_sottofascicoli.text_cerca.Text = text_cerca.Text
        cercadoc.textcerca.Text = text_cerca.Text
    End Sub

    Private Sub cercaper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cercaper.SelectedIndexChanged
        principale.cercaper.Text = cercaper.Text
        visualizza_fascicoli.cercaper.Text = cercaper.Text
        visualizza_sottofascicoli.cercaper.Text = cercaper.Text
        cercadoc.cercaper.Text = cercaper.Text
    End Sub

    ''' <summary>
    ''' Only a non-empty value reaches principale, so clearing this box leaves principale's text as
    ''' it was but clears the other two forms.
    ''' </summary>
    Private Sub BunifuTextBox1_TextChanged(sender As Object, e As EventArgs) Handles BunifuTextBox1.TextChanged
        If Len(BunifuTextBox1.Text) > 0 Then
            principale.BunifuTextBox1.Text = BunifuTextBox1.Text
        End If

        visualizza_fascicoli.BunifuTextBox1.Text = BunifuTextBox1.Text
        visualizza_sottofascicoli.BunifuTextBox1.Text = BunifuTextBox1.Text

    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        Try
            ' Disposing first means the fields set below are applied to a fresh form rather than
            ' one left over from an earlier opening, if the name is a default form instance.
            inseriscidocumenti.Dispose()
            ' The id_sottocarpetta value is handed over through a field on principale, so it must
            ' be set before ShowDialog. The other two flags are set to 0 and the page to
            ' "piupagine".
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = 0
            inseriscidocumenti.flagsottofascicoli = 0
            inseriscidocumenti.pagina = "piupagine"
            inseriscidocumenti.ShowDialog()
            contatore()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        ' Same pattern: dispose, tag with the calling page "vis_sottocarpette", show modally, then
        ' call contatore.
        inseriscimemo.Dispose()
        inseriscimemo.page = "vis_sottocarpette"
        inseriscimemo.pagecontrollosottocarpetta = "vis_sottocarpette"
        inseriscimemo.ShowDialog()
        contatore()
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        crea_fascicolo.Dispose()
        crea_fascicolo.page = "crea_fascicoli"
        principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
        crea_fascicolo.ShowDialog()
        contatore()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if wired up elsewhere.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs)
        crea_sottofascicolo.Dispose()
        principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
        crea_sottofascicolo.page = "aggiungisottofascicolo"
        crea_sottofascicolo.ShowDialog()
        contatore()
    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = ("contenitori")
        gestione_gruppi.categoria = ("SottoCarpette")
        gestione_gruppi.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    ''' <summary>
    ''' Same body as ButtonX3_Click, so the menu item and the button behave identically.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = ("contenitori")
        gestione_gruppi.categoria = ("SottoCarpette")
        gestione_gruppi.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    Private Sub ck_rilievo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_rilievo.CheckedChanged

    End Sub


    ''' <summary>
    ''' The reload is tied to Click, not CheckedChanged, so setting Checked in code does not call
    ''' caricadocumenti.
    ''' </summary>
    Private Sub ck_rilievo_Click(sender As Object, e As EventArgs) Handles ck_rilievo.Click
        caricadocumenti()
    End Sub

    Private Sub ordinamento1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ordinamento1.SelectedIndexChanged


    End Sub

    Private Sub KryptonLabel1_Click(sender As Object, e As EventArgs) Handles KryptonLabel1.Click

    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottocarpette"
        ' The "pdf" value goes into estraiunastampa. Unlike the other dialogs, contatore is not
        ' called afterwards.
        visualizzamemo.estraiunastampa = "pdf"
        visualizzamemo.ShowDialog()
    End Sub

    Private Sub ToolStripSeparator44_Click(sender As Object, e As EventArgs) Handles ToolStripSeparator44.Click

    End Sub

    Private Sub AggiungiAPreferitiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem.Click
        ' Requires at least one selected row: SelectedItems(0) throws when nothing is selected,
        ' and CInt throws if sub-item 5 is not numeric.
        principale.aggiungiapreferiti(CInt(ListView1.SelectedItems(0).SubItems(5).Text))
    End Sub

    Private Sub AggiungiAPreferitiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem1.Click
        principale.aggiungiapreferiti(CInt(ListView1.SelectedItems(0).SubItems(5).Text))
    End Sub


    Private Sub SpostaDiCategoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaDiCategoriaToolStripMenuItem.Click
        sposta_documento_categoria.Dispose()
        sposta_documento_categoria.iddocumento = CInt(ListView1.SelectedItems(0).SubItems(5).Text)
        sposta_documento_categoria.page = "sottocarpetta"
        sposta_documento_categoria.ShowDialog()
        ' The list is reloaded only when the dialog sets aggionaform to "si", so cancelling leaves
        ' the view unchanged.
        If sposta_documento_categoria.aggionaform = "si" Then
            caricadocumenti()
            contatore()

        End If
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        ' PerformClick sends this menu item through the same handler, so both entries share one
        ' code path.
        SpostaDiCategoriaToolStripMenuItem.PerformClick()

    End Sub

    Private Sub ToolStripSeparator18_Click(sender As Object, e As EventArgs) Handles ToolStripSeparator18.Click

    End Sub

End Class
