Imports DevComponents.DotNetBar

Imports System.Drawing.Text
Imports Bunifu.Framework.UI
Imports System.IO.Compression
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class gestione_mail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the right button opens the menu; other buttons are ignored here.
    ''' </summary>
    Private Sub testo_MouseDown(sender As Object, e As MouseEventArgs) Handles testo.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu is rebuilt on every right-click, so the Paste entry reflects the clipboard
            ' at that moment.
            Dim cMenu As New ContextMenuStrip()

            ' Aggiungi il menu contestuale Copia
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            ' Copy is always offered, even when nothing is selected.
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click
            cMenu.Items.Add(copyMenuItem)


            ' Aggiungi il menu contestuale Incolla se il testo è nel clipboard
            If Clipboard.ContainsText() Then
                ' Paste is left out, not disabled, when the clipboard holds no text.
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                cMenu.Items.Add(pasteMenuItem)
            End If

            ' Libera il menu quando viene chiuso, dopo che l'eventuale clic è stato gestito
            AddHandler cMenu.Closed, Sub(s As Object, a As ToolStripDropDownClosedEventArgs) Me.BeginInvoke(New MethodInvoker(AddressOf cMenu.Dispose))

            ' Mostra il menu contestuale
            cMenu.Show(testo, e.Location)
        End If
    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Copia il testo selezionato nella clipboard
        testo.Copy()
    End Sub

    Private Sub PasteMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Incolla il testo dalla clipboard al punto corrente nella RichTextBox
        testo.Paste()
    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles btnLeft.Click

    End Sub


End Class
