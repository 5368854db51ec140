Public Class guida_drag
    ''' <summary>
    ''' Set only by a left-button press and cleared by any button release; the form follows the
    ''' cursor only while it is True.
    ''' </summary>
    Dim trascinamento As Boolean
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, captured on press so that dragging
    ''' keeps the grab point under the cursor.
    ''' </summary>
    Dim X, Y As Integer
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            ' For example, cursor at (500,300) and form at Left 450, Top 280 give X=50 and Y=20.
            X = Cursor.Position.X - Me.Left
            Y = Cursor.Position.Y - Me.Top
        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If trascinamento Then
            ' With that offset, moving the cursor to (520,310) puts the form at Top 290 and Left
            ' 470.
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
 

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try


            Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub guida_drag_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Size = New Size(487, 279)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        ' Both gradient colours get the same RGB triple from loading, so the panel shows one flat
        ' colour.
        KryptonPanel4.StateCommon.Color1 = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        KryptonPanel4.StateCommon.Color2 = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        ' The close button sits 6 pixels in from its parent's right edge.
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 3

    End Sub
    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub si_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub no_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        ' Checking the box stores 1 under guida_drag in the generale section of impostazioni.ini
        ' in the startup folder and closes the guide. Unchecking it stores 0.
        If visualizza.Checked = True Then
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_drag", 1)
            Me.Close()
        Else
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_drag", 0)
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub


    Private Sub guida_drag_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Hide()

    End Sub
End Class
