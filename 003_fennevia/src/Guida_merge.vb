' Runs a small always-on-top window that the user can drag by its body, styles itself on load from
' shared colours and the main form's icon, and closes on Escape or its close button. A left
' mouse-down records the cursor's offset from the window's corner, mouse-move reapplies that
' offset while the drag flag is set, and mouse-up clears the flag. Toggling the check box stores 1
' or 0 under the generale/guida_merge key of impostazioni.ini beside the executable, and checking
' it also closes the window.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Partial Public Class guida_merge

    Private trascinamento As Boolean
    Private X As Integer
    Private Y As Integer
    Private Sub Form1_MouseDown(ByVal sender As Object,
ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            ' Offset from the window's top-left corner: a cursor at 500 with Left at 420 gives 80,
            ' so moving the cursor to 600 puts Left at 520.
            X = Cursor.Position.X - Me.Left
            Y = Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object,
ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If trascinamento = True Then
            Me.Top = Cursor.Position.Y - Y
            Me.Left = Cursor.Position.X - X
        End If
    End Sub
    Private Sub Form1_MouseUp(ByVal sender As Object,
ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        trascinamento = False
    End Sub
    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub

    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub

    Private Sub guida_drag_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
    End Sub
  
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub guida_merge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New System.Drawing.Size(531, 333)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Strips any existing version suffix before appending it, so loading the form again never
        ' doubles the suffix in the title.
        Me.Text = Replace(Me.Text, " - v." & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion


        Me.KryptonPanel4.StateCommon.Color1 = System.Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Me.KryptonPanel4.StateCommon.Color2 = System.Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ' Places the close button 6 pixels from its container's right edge, and its top at its own
        ' height less 3.
        Me.bt_chiudi.Left = Me.bt_chiudi.Parent.Width - 6 - Me.bt_chiudi.Width
        Me.bt_chiudi.Top = Me.bt_chiudi.Height - 3
    End Sub


    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' 27 is the Escape character code.
        If AscW(e.KeyChar) = 27 Then Me.Close()
    End Sub


    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        If Me.visualizza.Checked = True Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_merge", 1)
            Me.Close()
        Else
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_merge", 0)
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
End Class
