''' <summary>
''' A movable help window that stays on top, follows the mouse while the left button is held on the
''' form, closes on Escape or its close button, and saves a checkbox choice to impostazioni.ini.
''' MouseDown records the cursor's offset from the form's corner and sets moving, MouseMove keeps
''' that offset while moving is set, and MouseUp clears it.
''' </summary>
Public Class Guida_ricerca

    Dim moving As Boolean
    Dim mX As Integer
    Dim mYcursore As Integer
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            moving = True
            ' Example: cursor X 500 with Left 420 gives mX 80, so a later cursor X of 600 puts
            ' Left at 520 and the grab point stays under the cursor.
            mX = System.Windows.Forms.Cursor.Position.X - Me.Left
            mYcursore = System.Windows.Forms.Cursor.Position.Y - Me.Top
        End If

    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If moving Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mYcursore
            Me.Left = System.Windows.Forms.Cursor.Position.X - mX
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        ' Any button release ends the drag, not only the left one.
        moving = False
    End Sub

    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub

    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub
    Private Sub guida_drag_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Hide()
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Guida_ricerca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(701, 267)

        Me.Icon = principale.Icon
        ' The version suffix is removed before being appended again, so loading the form more than
        ' once does not repeat it in the title.
        Me.Text = Replace(Me.Text, " - v." + FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text + " - v." + FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion

        ' Both gradient colours get the same RGB from loading, so the panel shows one flat colour.
        KryptonPanel4.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel4.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Me.TopMost = True
        ' Example: parent width 700 and button width 30 give Left 664, which leaves 6 pixels to
        ' the right edge.
        bt_chiudi.Left = (bt_chiudi.Parent.Width) - 6 - (bt_chiudi.Width)
        bt_chiudi.Top = bt_chiudi.Height - 3
    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then

            Me.Close()

        End If
    End Sub

    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        If visualizza.Checked = True Then
            ' Checking writes 1 under generale/guida_ricerca and closes the window, while
            ' unchecking writes 0 and leaves it open.
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_ricerca", 1)
            Me.Close()
        Else
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_ricerca", 0)
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
End Class
