''' <summary>
''' Lets the user drag this window with the left mouse button and close it with a button, the Escape
''' key or a checkbox. Dragging keeps the cursor's offset from the window's corner between MouseDown
''' and MouseUp, so the window moves with the cursor. On load, the window gets a fixed size, stays
''' on top, takes the main form's icon and colours, and shows the executable's file version in its
''' title. Ticking the checkbox writes 1 under generale/guida_split in impostazioni.ini before
''' closing, and unticking it writes 0.
''' </summary>
Public Class guida_split

#Region "movimento form driguida"
    Dim trascinamento As Boolean
    ''' <summary>
    ''' Offset of the cursor from the window's top-left corner at press time. For example, with the
    ''' cursor at X 500 and Left at 300, Xg is 200, so moving the cursor to 520 puts Left at 320.
    ''' </summary>
    Dim Xg, Yg As Integer

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            Xg = Cursor.Position.X - Me.Left
            Yg = Cursor.Position.Y - Me.Top
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If trascinamento Then
            Me.Top = Cursor.Position.Y - Yg
            Me.Left = Cursor.Position.X - Xg
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Releasing any mouse button ends the drag.
        trascinamento = False
    End Sub
#End Region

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

    Private Sub guida_split_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Size = New System.Drawing.Size(566, 343)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Any existing version suffix is removed before appending, so a repeated Load leaves only
        ' one suffix.
        Me.Text = Replace(Me.Text, " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text + " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion

        ' Color1 and Color2 get the same colour, so the panel has a flat fill. FromArgb throws if
        ' any value is outside 0–255.
        Me.KryptonPanel4.StateCommon.Color1 = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))

        Me.KryptonPanel4.StateCommon.Color2 = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))

        ' Places the button 6 pixels from its parent's right edge.
        Me.bt_chiudi.Left = Me.bt_chiudi.Parent.Width - 6 - Me.bt_chiudi.Width

        Me.bt_chiudi.Top = Me.bt_chiudi.Height - 3
    End Sub

    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub visualizza_CheckedChanged(sender As Object, e As EventArgs) Handles visualizza.CheckedChanged
        If visualizza.Checked = True Then
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_split", 1)
            ' Only the ticked state closes the window; unticking stores 0 and leaves it open.
            Me.Close()
        Else
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_split", 0)
        End If

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
End Class
