' Warns the user about a second running copy of the program. It shows a draggable, always-on-top
' window whose colours come from values on loading. One button simply closes the window. The other
' kills every process matching either program name that belongs to the current Windows user. Both
' the sopra panel and the form body share the trascinamento, X and Y state, so dragging either one
' moves the window the same way.
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Public Class verifica_doppia_apertura_software

    ''' <summary>
    ''' trascinamento is true only between a left-button press and the next release on the title bar or form.
    ''' </summary>
    Dim trascinamento As Boolean
    ''' <summary>
    ''' X and Y hold the cursor's offset from the form's top-left corner, taken at the press, so the
    ''' grabbed point stays under the cursor while moving.
    ''' </summary>
    Dim X As Integer
    Dim Y As Integer


    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles sopra.MouseDown
        If e.Button = MouseButtons.Left Then
            trascinamento = True
            ' Example: cursor at (500,300) with Left 400 and Top 200 gives X=100 and Y=100. Moving
            ' the cursor to (520,310) then places the form at Left 420, Top 210.
            X = Cursor.Position.X - Left
            Y = Cursor.Position.Y - Top
        End If
    End Sub

    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles sopra.MouseMove
        If trascinamento Then

            Top = Cursor.Position.Y - Y
            Left = Cursor.Position.X - X
        End If
    End Sub

    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles sopra.MouseUp
        trascinamento = False
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub verifica_doppia_apertura_software_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon

        ' Each loading colour channel must be 220 or less, because FromArgb throws when a
        ' component exceeds 255 after adding 35.
        Panel1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_avvia.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_chiudi.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Text = Me.Text
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent. For example, a parent 300 wide and a
        ' label 101 wide gives Left 100.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White


    End Sub


    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            trascinamento = True
            X = Cursor.Position.X - Left
            Y = Cursor.Position.Y - Top
        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If trascinamento Then

            Top = Cursor.Position.Y - Y
            Left = Cursor.Position.X - X
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        trascinamento = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bt_avvia.Click
        Me.Close()
    End Sub

    Private Sub riavvia_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click

        Dim currentUserName As String = Environment.UserName.ToLower

        ' ProcessiPerNome matches names without the .exe extension.
        Dim processNames() As String = {"fennevia", "FenneVia - Document Manager"}

        Try
            For Each p In processNames
                For Each item As Process In ProcessiPerNome(p)
                    ' Owner names are compared in lower case, so only processes run by this user
                    ' are killed, while copies in other users' sessions are left alone.
                    If loading.GetProcessOwner(item.Id).ToLower = currentUserName Then
                        ' The inner Try swallows a failed Kill, so one process that can't be
                        ' killed doesn't stop the remaining ones.
                        Try
                            item.Kill()
                            ' Waits one second after each kill, plus one more after the loops,
                            ' which blocks the UI thread for that time.
                            System.Threading.Thread.Sleep(1000)
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Next
            System.Threading.Thread.Sleep(1000)

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Label16_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Hiding on Closing takes the window off screen before FormClosed runs.
    ''' </summary>
    Private Sub verifica_doppia_apertura_software_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Me.Hide()
    End Sub
End Class
