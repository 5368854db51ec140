' Handles mouse clicks on the search results in ListView1 and turns the clicked row into
' navigation elsewhere in the program. A left click with cK_cerca_nome_categoria set treats the
' row as a category result: column 8 names its level, and columns 4 to 7 hold the ids used to find
' and select the matching row in principale, visualizza_sottocarpette or visualizza_fascicoli.
' Otherwise column 3 picks the viewer form to open, and a column 4 value longer than one character
' sends the user through password_carpetta first. A right click picks a context menu from the same
' columns.
Imports DevComponents.DotNetBar.Controls

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch reads SelectedItems(0), so a row must be selected when the click arrives. In
    ''' the category path a missing selection raises an exception that the Catch below turns into a
    ''' message box.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Left Then
            Try
                ' While this is set, every left click ends at the Exit Sub at the end of this
                ' block, so category rows never reach the document branch.
                If cK_cerca_nome_categoria.Value Then
                    ' The main list is cleared and rebuilt through caricacat with flag set to 0.
                    ' Then the row whose column 1 equals the result's column 4 is selected.
                    If ListView1.SelectedItems(0).SubItems(8).Text = "carpetta" Then
                        principale.flag = 0
                        principale.ListView1.Items.Clear()
                        principale.caricacat()
                        For i As Integer = 0 To principale.ListView1.Items.Count - 1

                            If principale.ListView1.Items(i).SubItems(1).Text = ListView1.SelectedItems(0).SubItems(4).Text Then
                                principale.ListView1.Items(i).Selected = True
                                Exit For
                            End If
                        Next

                    ElseIf Len(ListView1.SelectedItems(0).SubItems(9).Text) > 0 Then
                        ' Disposing the default instance makes the next access create a fresh
                        ' form, so the fields set below start from a clean state.
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Carpetta Protetta."
                        msg_show.testo.Text = "Non puoi aprire dalla ricerca una categoria protetta da password."
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()

                    ElseIf ListView1.SelectedItems(0).SubItems(8).Text = "sottocarpetta" Then
                        principale.flag = 0
                        principale.ListView1.Items.Clear()
                        principale.caricacat()
                        For i As Integer = 0 To principale.ListView1.Items.Count - 1

                            If principale.ListView1.Items(i).SubItems(1).Text = ListView1.SelectedItems(0).SubItems(4).Text Then
                                principale.ListView1.Items(i).Selected = True
                                principale.ListView1.Items(i).Focused = True
                                ' Selecting and focusing the row and then calling principale's own
                                ' click handler repeats a user click on that folder before its
                                ' children are looked up.
                                principale.ListView1a_MouseClick(sender, e)

                                loading.Pausa(100)
                                For u As Integer = 0 To principale.ListView1.Items.Count - 1
                                    ' After the simulated click and the pause, the same ListView
                                    ' is searched by column 0 for the result's column 5 value.
                                    If principale.ListView1.Items(u).SubItems(0).Text = ListView1.SelectedItems(0).SubItems(5).Text Then
                                        principale.ListView1.Items(u).Selected = True
                                        Exit For
                                    End If
                                Next
                                ' The outer loop stops after the first folder match, whether or
                                ' not the inner search found a row.
                                Exit For
                            End If
                        Next


                    ElseIf ListView1.SelectedItems(0).SubItems(8).Text = "fascicolo" Then
                        visualizza_sottocarpette.Dispose()
                        ' The ids and names are assigned before Show, so the new form has them
                        ' before it is displayed.
                        visualizza_sottocarpette.id_sottocarpetta = ListView1.SelectedItems(0).SubItems(5).Text
                        visualizza_sottocarpette.appoggio_categoria = ListView1.SelectedItems(0).SubItems(0).Text
                        visualizza_sottocarpette.nomesottocarpette = ListView1.SelectedItems(0).SubItems(1).Text
                        principale.appoggio_idcarpetta = ListView1.SelectedItems(0).SubItems(4).Text

                        principale.flag_aggiungicarpetta_idassociato = ListView1.SelectedItems(0).SubItems(5).Text
                        principale.flag_aggiungifascicolo_idassociato = ListView1.SelectedItems(0).SubItems(6).Text

                        loading.Pausa(0)
                        visualizza_sottocarpette.Show()
                        ' The row is matched by comparing column 3 of the opened form with the
                        ' result's column 6.
                        For i As Integer = 0 To visualizza_sottocarpette.ListView1.Items.Count - 1
                            If visualizza_sottocarpette.ListView1.Items(i).SubItems(3).Text = ListView1.SelectedItems(0).SubItems(6).Text Then
                                visualizza_sottocarpette.ListView1.Items(i).Selected = True
                                Exit For
                            End If
                        Next

                    ElseIf ListView1.SelectedItems(0).SubItems(8).Text = "sottofascicolo" Then
                        visualizza_fascicoli.Dispose()
                        visualizza_fascicoli.nomefascicolo = ListView1.SelectedItems(0).SubItems(2).Text
                        ' CInt throws on a non-numeric column 5. The Catch reports it, and the
                        ' form is not shown.
                        visualizza_fascicoli.id_sottocarpetta = CInt(ListView1.SelectedItems(0).SubItems(5).Text)
                        visualizza_fascicoli.nomesottocarpette = ListView1.SelectedItems(0).SubItems(1).Text
                        principale.appoggio_idcarpetta = ListView1.SelectedItems(0).SubItems(4).Text

                        principale.flag_aggiungicarpetta_idassociato = ListView1.SelectedItems(0).SubItems(5).Text
                        principale.flag_aggiungifascicolo_idassociato = ListView1.SelectedItems(0).SubItems(6).Text
                        principale.flag_aggiungisottofascicolo_idassociato = ListView1.SelectedItems(0).SubItems(7).Text

                        loading.Pausa(0)

                        visualizza_fascicoli.Show()
                        For i As Integer = 0 To visualizza_fascicoli.ListView1.Items.Count - 1

                            If visualizza_fascicoli.ListView1.Items(i).SubItems(3).Text = ListView1.SelectedItems(0).SubItems(7).Text Then
                                visualizza_fascicoli.ListView1.Items(i).Selected = True
                                Exit For
                            End If
                        Next

                    End If
                    ' Ends the handler for category results, so the document branch below is never
                    ' run for them.
                    Exit Sub
                End If

            Catch ex As Exception
                ' After an exception the message is shown and the document branch below is not
                ' reached.
                MsgBox(ex.Message)
                Exit Sub

            End Try
            ' Cleared on every left click so that a protection value from an earlier row cannot
            ' carry over. It is set again only for protected rows.
            protezione = ""
            If ListView1.SelectedItems(0).SubItems(3).Text = "Eventi da ricordare" Then
                Dim open As New visualizzaunevento
                open.MdiParent = Me.MdiParent
                open.page = "cercadoc"
                open.Show()

            ElseIf ListView1.SelectedItems(0).SubItems(3).Text = "Memo" Then
                ' Length greater than one is the protection test. For example, "ab" opens
                ' password_carpetta, while "" or a single character opens visualizzamemo directly.
                If Len(ListView1.SelectedItems(0).SubItems(4).Text) > 1 Then
                    protezione = ListView1.SelectedItems(0).SubItems(4).Text
                    Dim open As New password_carpetta
                    open.MdiParent = Me.MdiParent
                    open.page = "ricercadocmemo"
                    ' Column 2 must be numeric here, because CInt throws otherwise and this branch
                    ' has no Catch.
                    open.visualizzamemoid = CInt(ListView1.SelectedItems(0).SubItems(2).Text)
                    open.Show()
                Else
                    Dim open As New visualizzamemo
                    open.MdiParent = Me.MdiParent
                    open.page = "cercadoc"
                    open.Show()

                End If

            Else
                If Len(ListView1.SelectedItems(0).SubItems(4).Text) > 1 Then
                    protezione = ListView1.SelectedItems(0).SubItems(4).Text
                    Dim open As New password_carpetta
                    open.MdiParent = Me.MdiParent
                    open.page = "ricercadoc"
                    open.Show()
                Else
                    Dim open As New visualizza
                    open.MdiParent = Me.MdiParent
                    open.page = "cercadoc"
                    open.Show()
                End If

            End If

        End If
        ' This is a separate test from the left-click block. Only one of the two can match for a
        ' given click.
        If e.Button = MouseButtons.Right Then
            ' Event and memo rows get men_extra. Other rows get men_doc unless column 5 reads
            ' "allegato", and those rows get no menu.
            If ListView1.SelectedItems(0).SubItems(3).Text = "Eventi da ricordare" Or ListView1.SelectedItems(0).SubItems(3).Text = "Memo" Then
                ' MousePosition is in screen coordinates, and the menu is shown at exactly that
                ' point.
                Dim PanelLoc As New Point
                PanelLoc.X = MousePosition.X
                PanelLoc.Y = MousePosition.Y
                men_extra.Show(PanelLoc.X, PanelLoc.Y)
                Exit Sub
            ElseIf Not ListView1.SelectedItems(0).SubItems(5).Text = "allegato" Then
                Dim PanelLoc As New Point
                PanelLoc.X = MousePosition.X
                PanelLoc.Y = MousePosition.Y
                men_doc.Show(PanelLoc.X, PanelLoc.Y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches the groups of ListView1 linearly by Name and stops at the first match. With no
    ''' match, or no groups, the function returns the Boolean default, False.
    ''' </summary>
    Private Function verificaesistenzagruppo(ByVal strName As String) As Boolean
        For counter As Integer = 0 To ListView1.Groups.Count - 1
            If ListView1.Groups(counter).Name = strName Then
                verificaesistenzagruppo = True
                Exit For
            End If
        Next
    End Function
End Class
