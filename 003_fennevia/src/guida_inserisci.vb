''' <summary>
''' Pagina di aiuto dell'inserimento documenti. inseriscidocumenti la apre finché la chiave
''' [generale] guida_inserisci di impostazioni.ini vale 0; la spunta la porta a 1.
''' </summary>
Public Class guida_inserisci
    ''' <summary>
    ''' True from a left-button press until any button is released; Xg and Yg hold the cursor's
    ''' offset from the form's corner.
    ''' </summary>
    Dim trascinamento As Boolean
    Dim Xg, Yg As Integer

    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            ' Scostamento del cursore dall'angolo del form, così il form si sposta senza saltare.
            Xg = Cursor.Position.X - Me.Left
            Yg = Cursor.Position.Y - Me.Top
        End If
    End Sub

    ''' <summary>
    ''' The form follows the cursor with the offset kept. A cursor at (500, 300) over a form at
    ''' (450, 280) gives an offset of (50, 20), and moving to (600, 350) puts the form at (550,
    ''' 330).
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If trascinamento Then
            Me.Top = Cursor.Position.Y - Yg
            Me.Left = Cursor.Position.X - Xg
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        trascinamento = False
    End Sub

    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub

    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub

    Private Sub guida_inserisci_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' TopMost keeps the help above the window that opened it.
        Me.TopMost = True
        Try
            Me.Icon = principale.Icon
        Catch ex As Exception
        End Try
        ' Il suffisso di versione si toglie prima di riaggiungerlo, così compare una volta sola.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Try
            ' If the colour values cannot be converted, the panel keeps its designer colour.
            Panel4.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try
        ' Places the close button 6 pixels from its parent's right edge, with Top set to its own
        ' height minus 3.
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 3
    End Sub

    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        ' La spunta salva 1 e chiude; toglierla salva 0.
        If visualizza.Checked = True Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_inserisci", 1)
            Me.Close()
        Else
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_inserisci", 0)
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the form after closing; any error from Hide is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class
