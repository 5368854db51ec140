' A help window kept on top, styled from principale's icon and loading's colour values, closed by
' aggiorna and moved by dragging its body. MouseDown records the cursor's offset from the form's
' corner, MouseMove keeps that offset while drag is set, and MouseUp ends the drag.
Imports System.Diagnostics

Public Class guida_categorie
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub aggiorna_Click(sender As Object, e As EventArgs) Handles aggiorna.Click
        Me.Close()
    End Sub

    Private Sub guida_categorie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True

        Me.Icon = principale.Icon

        ' Removing any existing suffix before appending leaves exactly one version tag in the
        ' title.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion

        ' Each component is 35 above loading's value, and FromArgb rejects anything over 255, so
        ' each value must be at most 220.
        Panel_button.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))

        aggiorna.OnHovercolor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))

    End Sub

    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            drag = True
            ' For example, cursor X 500 with Left 300 gives mousex 200, and a later cursor X of
            ' 520 sets Left to 320.
            mousex = Windows.Forms.Cursor.Position.X - Me.Left
            mousey = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        drag = False
    End Sub

End Class
