''' <summary>
''' A help window the user can drag by clicking anywhere on it, which closes on Escape or its close
''' button and saves a checkbox setting to impostazioni.ini. MouseDown records where the cursor
''' grips the window, MouseMove follows the cursor until MouseUp clears the flag, and Load sets the
''' size, icon, versioned title and panel colours.
''' </summary>
Public Class guida_bk_ftp
    Private trascinamento As Boolean
    ''' <summary>
    ''' Cursor offset from the form's top-left corner at press time, so at cursor X 500 and Left
    ''' 420, X is 80 and the window keeps that grip while dragged.
    ''' </summary>
    Private X, Y As Integer
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            X = Cursor.Position.X - Me.Left
            Y = Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' The flag is set only by a left-button press, so other buttons never move the window.
        If trascinamento = True Then
            Me.Top = Cursor.Position.Y - Y
            Me.Left = Cursor.Position.X - X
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

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub guida_bk_ftp_Load(sender As Object, e As EventArgs) Handles Me.Load
        Size = New Size(484, 328)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        DoubleBuffered = True
        TopMost = True
        Icon = principale.Icon
        ' Stripping the suffix first means the version appears only once, even if the title
        ' already carried it.
        Text = Replace(Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Text = Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion

        KryptonPanel4.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel4.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ' Keeps the button 6 pixels from the parent's right edge, so with a parent 484 wide and a
        ' button 20 wide, Left becomes 458.
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - (bt_chiudi.Width)
        bt_chiudi.Top = bt_chiudi.Height - 3
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then Close()
    End Sub

    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        ' Checking writes 1 and closes the window at once, while unchecking writes 0 and leaves it
        ' open.
        If visualizza.Checked Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_backup_ftp", 1)
            Close()
        Else
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_backup_ftp", 0)
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Close()
    End Sub
End Class
