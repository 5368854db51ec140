Public Class visualizza_espandi
    Public page As String = ""
    Private placeholderText As String = "Inserisci del testo qui..."

    Private Sub visualizzamemo_espandi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = principale.Icon


        ' Mostra il testo placeholder al caricamento del form
        ShowPlaceholderText()

    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Nasconde il form
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub RichTextBox1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkClickedEventArgs) Handles note_file.LinkClicked
        ' The link text is handed to the shell, which opens it with its default handler.
        ApriIndirizzo(e.LinkText)
    End Sub

    ' Metodo per mostrare il testo placeholder se il campo è vuoto
    Private Sub ShowPlaceholderText()
        ' Whitespace-only text counts as empty and is replaced by the placeholder.
        If note_file.Text.Trim() = "" And note_file.Focused = False Then
            note_file.Text = placeholderText
        End If
    End Sub

    ' Gestione dell'evento Focus per rimuovere il testo placeholder
    Private Sub note_file_Enter(sender As Object, e As EventArgs) Handles note_file.Enter
        ' Only text exactly equal to the placeholder is cleared, so a note that really holds that
        ' sentence is cleared as well.
        If note_file.Text = placeholderText Then
            note_file.Text = ""
        End If
    End Sub

    ' Gestione dell'evento LostFocus per mostrare il testo placeholder se il campo è vuoto
    Private Sub note_file_Leave(sender As Object, e As EventArgs) Handles note_file.Leave
        ShowPlaceholderText()
    End Sub

    Private menu_note As ContextMenuStrip

    ' Creazione del menu contestuale
    Private Sub richTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles note_file.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Rilascia il menu contestuale precedente
            If menu_note IsNot Nothing Then menu_note.Dispose()
            ' Creazione del menu contestuale
            Dim contextMenu As New ContextMenuStrip()
            menu_note = contextMenu
            ' A new menu is built on each right-click, so the paste item reflects the clipboard at
            ' that moment.
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click
            contextMenu.Items.Add(copyMenuItem)

            ' Verifica se c'è del testo negli appunti
            If Clipboard.ContainsText() Then
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                contextMenu.Items.Add(pasteMenuItem)
            End If

            ' Mostra il menu contestuale
            contextMenu.Show(note_file, e.Location)
        End If
    End Sub

    ' Gestione della voce "Copia" nel menu contestuale
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs)
        note_file.Copy()
    End Sub

    ' Gestione della voce "Incolla" nel menu contestuale
    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs)
        note_file.Paste()
    End Sub

    Private totalOccurrences As Integer = 0

    ' Metodo per cercare ed evidenziare il testo da trovare
    Public Sub ShowSearchDialog()
        ' The dialog is only closed at this point, not disposed, so its text box can still be
        ' read.
        Dim searchText As String = ricercatestomemo.testo.Text

        If searchText <> "" Then
            ' Reset text color to black before searching
            ResetTextColor()

            Dim startIndex As Integer = 0
            Dim occurrenceIndex As Integer
            Dim searchOptions As RichTextBoxFinds = RichTextBoxFinds.None
            Dim firstIndex As Integer = -1 ' Initialize to -1 to track the first occurrence index

            totalOccurrences = 0 ' Reset the occurrence counter before searching

            ' Each match resumes the search just past its end, so matches never overlap: searching
            ' "aa" in "aaaa" counts 2, not 3.
            Do
                ' Find the next occurrence of the search text
                occurrenceIndex = note_file.Find(searchText, startIndex, note_file.TextLength, searchOptions)

                If occurrenceIndex <> -1 Then
                    ' If this is the first occurrence, record its index
                    If firstIndex = -1 Then
                        firstIndex = occurrenceIndex
                    End If

                    ' Highlight the text
                    note_file.SelectionStart = occurrenceIndex
                    note_file.SelectionLength = searchText.Length
                    note_file.SelectionColor = Color.Red

                    ' Move the start index to continue searching after the current occurrence
                    startIndex = occurrenceIndex + searchText.Length

                    ' Increment the occurrence counter
                    totalOccurrences += 1
                End If
            Loop Until occurrenceIndex = -1

            ' Scroll to the first occurrence if found
            If firstIndex <> -1 Then
                ' The caret goes to the first match with zero length, so the view scrolls there
                ' and no text is left selected.
                note_file.SelectionStart = firstIndex
                note_file.SelectionLength = 0 ' Assicura che non ci sia selezione di testo
                note_file.ScrollToCaret()
            End If
        Else
            ' Reset text color to black if search text is empty
            ResetTextColor()
        End If

        ' Update the occurrence counter label
        txt_tot_cerca.Text = "Trovati (" & totalOccurrences & ")"
    End Sub

    ' Method to reset text color to black
    Private Sub ResetTextColor()
        ' This leaves the whole text selected; a caller that wants the caret elsewhere has to move
        ' it afterwards.
        note_file.SelectAll()
        note_file.SelectionColor = Color.Black
    End Sub

    ' Handle search button click
    Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        ' Disposing the default instance makes the next reference create a new dialog, so each
        ' search starts from a freshly built dialog.
        ricercatestomemo.Dispose()
        ricercatestomemo.ShowDialog()

        txt_tot_cerca.Visible = True

        ShowSearchDialog()
    End Sub

End Class
