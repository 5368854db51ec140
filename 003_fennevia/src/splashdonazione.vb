''' <summary>
''' Countdown splash that the user cannot close until its timer has counted conta down below one,
''' after which it closes itself following a short pause. Esito is the gate: Timer1_Tick sets it to
''' "si" only at the end, and the Closing handler cancels every close while it is "no". conta must
''' be set before the form loads, and the window can be dragged with the left mouse button.
''' </summary>
Public Class splashdonazione
    Dim Esito = "no"
    Public conta As Object
    Private Sub splashdonazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Timer1.Start()
        Me.TopMost = False
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Esito = "no" Then
            e.Cancel = True
        End If
    End Sub
    Private Mouse_Sotto As Boolean
    Private Mouse_X, Mouse_Y As Integer
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Mouse_Sotto = True
            ' The cursor's offset from the window's corner is reused by MouseMove, so the window
            ' follows the cursor without jumping.
            Mouse_X = System.Windows.Forms.Cursor.Position.X - Me.Left
            Mouse_Y = System.Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If Mouse_Sotto Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - Mouse_Y
            Me.Left = System.Windows.Forms.Cursor.Position.X - Mouse_X
        End If
    End Sub
    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        Mouse_Sotto = False
    End Sub
    Private Sub bt_attiva_Click_1(sender As Object, e As EventArgs)
        attiva.Dispose()
        attiva.ShowDialog()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Shows conta minus one padded to two digits: conta 10 shows "09", and at conta 1 it shows
        ' "00", conta becomes 0 and the form closes.
        txt_timer.Text = CInt(conta) - 1
        If Len(txt_timer.Text) < 2 Then
            txt_timer.Text = "0" & (CInt(conta) - 1)
        End If
        conta -= 1
        Esito = "no"
        If conta < 1 Then
            Esito = "si"
            loading.Pausa(900)
            Me.Close()
        End If
    End Sub

    Private Sub Salva_Click(sender As Object, e As EventArgs) Handles salva.Click
        ' attiva is disposed before ShowDialog so that a new default instance is shown.
        attiva.Dispose()
        attiva.ShowDialog()
    End Sub
End Class
