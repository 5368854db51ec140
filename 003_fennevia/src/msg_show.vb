' A message dialog that shows a text, an icon and one of several button layouts, and reports which
' button closed it. Load reads icona and the current Visible state of bt_ok, bt_Si, bt_no,
' bt_annulla and bt_backup, so both must be set before the form is shown. A Yes, No or Cancel
' click sets its flag (si, no or annulla) to 1 and closes the form, and the caller reads the flags
' afterwards. With icona "autoclose" and no other buttons, a timer counts contatorechiusura down
' on the OK button and closes the form at zero. The form can also be dragged with the left mouse
' button.
Imports System.ComponentModel

Public Class msg_show
    Public icona As Object
    ''' <summary>
    ''' si, no and annulla start at 0, and each click handler sets only its own flag to 1. If all
    ''' three are still 0 after the dialog closes, it was closed by OK, Enter in OK-only mode, the
    ''' timer or the backup button.
    ''' </summary>
    Public si As Object = 0
    Public no As Object = 0
    Public annulla As Object = 0
    ''' <summary>
    ''' Seconds left for autoclose. The tick decrements before displaying, so starting from 5 the
    ''' button shows 4, 3, 2, 1 and 0, then the form closes.
    ''' </summary>
    Public contatorechiusura As Integer = 5
    ''' <summary>
    ''' Any failure while hiding during close is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Adding the CS_NOCLOSE class style (0x200) disables the window's system Close command.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            Dim CS_NOCLOSE As Integer = &H200
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property
    Private Sub errore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = principale.Icon
        Me.TopMost = True
        ' The header uses the theme colour from loading, brightened by 35 per channel. FromArgb
        ' throws if any channel goes above 255.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Any icona value not listed here gets the exclamation image, and so does "autoclose".
        If icona = "errore" Then
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_errore.png")

        ElseIf icona = "interrogativo" Then
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_interrogativo.png")
        ElseIf icona = "esclamativo" Then
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_esclamativo.png")
        ElseIf icona = "promemoria" Then
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_promemoria.png")
        ElseIf icona = "autoclose" Then
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_esclamativo.png")

        Else
            img_logo.Image = ImmagineDaFile(Application.StartupPath + "\icon\icone_principali\bt_esclamativo.png")

        End If

        ' A failure to play the sound does not stop the dialog from loading.
        Try
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
        Catch ex As Exception
        End Try

        Dim g As System.Drawing.Graphics  ' represents the area into which we will write
        Dim mylabelwidth As Integer
        g = Me.CreateGraphics()  ' get the drawing area of the form
        ' Rough width of one character. For example, font size 9 at 96 DPI gives 9 / 75 * 96 =
        ' 11.52, which rounds to 12 px.
        mylabelwidth = CInt(testo.Font.Size / 75 * g.DpiX) ' width of each character in pixels
        g.Dispose()  ' release the drawing area
        Dim lettere As Integer
        ' Characters per line. A 360 px label with 12 px characters gives 30.
        lettere = CInt(testo.Width / mylabelwidth)

        Dim controllo As Integer
        ' Estimated line count. 100 characters over 30 per line gives 3.33, which CInt rounds to
        ' 3, so a partly filled last line can be dropped.
        controllo = CInt(testo.Text.Length / lettere)

        testo.Height = controllo * mylabelwidth
        Dim altezza As Integer = 0

        altezza = testo.Height + 250
        Me.Size = New Size(460, altezza)

        ' The line estimate above used the label's earlier width. Only now is it set to 460 - 100
        ' = 360.
        testo.Width = Me.Size.Width - 100
        loading.Pausa(90)
        ' Centres the text in its parent, 20 px above the middle. The title sits 20 px above the
        ' text and the icon 45 px to its left.
        testo.Left = testo.Parent.Width \ 2 - testo.Width \ 2
        testo.Top = testo.Parent.Height \ 2 - testo.Height \ 2 - 20
        titolo.Left = testo.Left - 5
        titolo.Top = testo.Top - 20

        loading.Pausa(90)
        img_logo.Left = testo.Left - 45
        img_logo.Top = titolo.Top
        Dim altezzacinque As Integer
        Dim larghezzapannello As Integer
        Dim larghezzapulsante As Integer

        ' OK-only layout: bt_ok fills the whole width of Panel4, with a 5 px underline panel below
        ' it. The autoclose timer is started only in this branch, so "autoclose" has no effect
        ' when other buttons are visible.
        If bt_annulla.Visible = False And bt_no.Visible = False And bt_Si.Visible = False And bt_backup.Visible = False Then
            If icona = "autoclose" Then
                autochiusura.Start()
            End If
            bt_ok.Visible = True
            larghezzapannello = Panel4.Width
            larghezzapulsante = larghezzapannello
            altezzacinque = Panel4.Height - 1
            bt_ok.Size = New Size(larghezzapulsante + 1, altezzacinque)
            bt_ok.Location = New Point(0, 3)
            Panel_ok.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            bt_ok.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            Panel_si.Visible = False
            Panel_no.Visible = False
            Panel_backup.Visible = False
            Panel_annulla.Visible = False
            Panel_ok.Visible = True

            Panel_ok.Size = New Size((larghezzapulsante), 5)
            Panel_ok.Left = bt_ok.Left + 1

            ' Enter is routed to the hidden bt_ok_temp, whose handler decides what Enter means
            ' from the buttons that are visible.
            AcceptButton = bt_ok_temp


        End If


        ' Yes/No/Cancel layout in thirds. For a 460 px panel, CInt(460 / 3) = 153, and Cancel is
        ' one pixel wider, so 153 + 153 + 154 = 460. Button combinations that match none of the
        ' four branches keep their designer layout.
        If bt_ok.Visible = False And bt_Si.Visible = True And bt_no.Visible = True And bt_annulla.Visible = True And bt_backup.Visible = False Then
            larghezzapannello = Panel4.Width
            larghezzapulsante = CInt(larghezzapannello / 3)
            altezzacinque = Panel4.Height - 1
            bt_Si.Size = New Size(larghezzapulsante, altezzacinque)
            bt_no.Size = New Size(larghezzapulsante, altezzacinque)
            bt_annulla.Size = New Size(larghezzapulsante + 1, altezzacinque)
            bt_Si.Location = New Point(0, 3)
            bt_no.Left = bt_Si.Right
            bt_annulla.Left = bt_no.Right

            Panel_si.Visible = True
            Panel_no.Visible = True
            Panel_backup.Visible = False
            Panel_annulla.Visible = True
            Panel_ok.Visible = False

            Panel_si.Size = New Size(larghezzapulsante - 1, 5)
            Panel_no.Size = New Size(larghezzapulsante - 1, 5)
            Panel_annulla.Size = New Size(larghezzapulsante, 5)

            Panel_si.Left = bt_Si.Left + 1
            Panel_no.Left = bt_no.Left + 1
            Panel_annulla.Left = bt_annulla.Left + 1
            Try
                AcceptButton = bt_ok_temp
            Catch ex As Exception
            End Try

        End If


        ' Yes/No layout, each button half the width of Panel4.
        If bt_ok.Visible = False And bt_Si.Visible = True And bt_no.Visible = True And bt_annulla.Visible = False And bt_backup.Visible = False Then
            larghezzapannello = CInt(Panel4.Width / 2)
            altezzacinque = Panel4.Height - 1
            bt_Si.Size = New Size(larghezzapannello, altezzacinque)
            bt_no.Size = New Size(larghezzapannello, altezzacinque)
            bt_Si.Location = New Point(0, 3)
            bt_no.Left = bt_Si.Right

            Panel_si.Visible = True
            Panel_no.Visible = True
            Panel_backup.Visible = False
            Panel_annulla.Visible = False
            Panel_ok.Visible = False

            Panel_si.Size = New Size(larghezzapannello - 1, 5)
            Panel_no.Size = New Size(larghezzapannello - 1, 5)

            Panel_si.Left = bt_Si.Left + 1
            Panel_no.Left = bt_no.Left + 1

            Try
                AcceptButton = bt_ok_temp
            Catch ex As Exception
            End Try
        End If


        ' Yes/No/Backup layout, with the same thirds and extra-pixel rule as the Cancel layout.
        If bt_ok.Visible = False And bt_Si.Visible = True And bt_no.Visible = True And bt_annulla.Visible = False And bt_backup.Visible = True Then
            larghezzapannello = Panel4.Width
            larghezzapulsante = CInt(larghezzapannello / 3)
            altezzacinque = Panel4.Height - 1
            bt_Si.Size = New Size(larghezzapulsante, altezzacinque)
            bt_no.Size = New Size(larghezzapulsante, altezzacinque)
            bt_backup.Size = New Size(larghezzapulsante + 1, altezzacinque)
            bt_Si.Location = New Point(0, 3)
            bt_no.Left = bt_Si.Right
            bt_backup.Left = bt_no.Right

            Panel_si.Visible = True
            Panel_no.Visible = True
            Panel_backup.Visible = True
            Panel_annulla.Visible = False
            Panel_ok.Visible = False

            Panel_si.Size = New Size(larghezzapulsante - 1, 5)
            Panel_no.Size = New Size(larghezzapulsante - 1, 5)
            Panel_backup.Size = New Size(larghezzapulsante, 5)

            Panel_si.Left = bt_Si.Left + 1
            Panel_no.Left = bt_no.Left + 1
            Panel_backup.Left = bt_backup.Left + 1
            Try
                AcceptButton = bt_ok_temp
            Catch ex As Exception
            End Try
        End If


    End Sub
    ''' <summary>
    ''' In autoclose mode OK does not close the form directly. Setting the counter to 1 lets the
    ''' next tick bring it to 0, which runs the normal stop, pause and close path.
    ''' </summary>
    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        If icona = "autoclose" Then
            contatorechiusura = 1
            loading.Pausa(10)
        Else
            Me.Close()
        End If

    End Sub

    Private Sub bt_annulla_Click(sender As Object, e As EventArgs) Handles bt_annulla.Click
        annulla = 1
        Me.Close()
    End Sub

    Private Sub bt_no_Click(sender As Object, e As EventArgs) Handles bt_no.Click
        no = 1
        Me.Close()
    End Sub
    Private Sub bt_Si_Click(sender As Object, e As EventArgs) Handles bt_Si.Click
        si = 1
        Me.Close()
    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stores the offset between the cursor and the form's top-left corner. MouseMove keeps that
    ''' offset fixed while the button is held.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then

            f_mouse = True
            mouseX = MousePosition.X - Me.Left
            mouseY = MousePosition.Y - Me.Top
        End If
    End Sub

    ''' <summary>
    ''' Drag state shared by the form and panel mouse handlers. It is cleared on mouse up.
    ''' </summary>
    Dim f_mouse As Boolean, mouseX As Integer, mouseY As Integer
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If f_mouse Then
            Me.Top = MousePosition.Y - mouseY
            Me.Left = MousePosition.X - mouseX
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        f_mouse = False
    End Sub

    ''' <summary>
    ''' Same drag start as the form's own MouseDown handler, sharing the same fields.
    ''' </summary>
    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then

            f_mouse = True
            mouseX = MousePosition.X - Me.Left
            mouseY = MousePosition.Y - Me.Top
        End If
    End Sub

    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs)
        If f_mouse Then
            Me.Top = MousePosition.Y - mouseY
            Me.Left = MousePosition.X - mouseX
        End If
    End Sub

    Private Sub sopra_Paint(sender As Object, e As PaintEventArgs)
    End Sub

    ''' <summary>
    ''' Any exception in the countdown closes the form instead of leaving it open.
    ''' </summary>
    Private Sub autochiusura_Tick(sender As Object, e As EventArgs) Handles autochiusura.Tick
        Try
            ' An interval of 1 is raised to 1000 at the first tick, so the first tick fires almost
            ' at once and later ones follow at the longer interval.
            If autochiusura.Interval = 1 Then
                autochiusura.Interval = 1000
            End If

            contatorechiusura -= 1
            bt_ok.Text = "( Chiusura automatica " & contatorechiusura & " )"
            ' At zero the timer is stopped first, so no further tick runs during the pause before
            ' closing.
            If contatorechiusura = 0 Then
                autochiusura.Stop()
                loading.Pausa(900)
                Me.Close()
            End If
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

    Private Sub sopra1_Paint(sender As Object, e As PaintEventArgs) Handles sopra1.Paint
    End Sub


    ''' <summary>
    ''' Enter behaves like OK when only OK is shown. With any other button visible, Enter counts as
    ''' Yes and sets si = 1.
    ''' </summary>
    Private Sub bt_ok_temp_Click(sender As Object, e As EventArgs) Handles bt_ok_temp.Click
        If bt_annulla.Visible = False And bt_no.Visible = False And bt_Si.Visible = False And bt_backup.Visible = False Then

            If icona = "autoclose" Then
                contatorechiusura = 1
                loading.Pausa(10)
            Else
                Me.Close()
            End If

        Else

            si = 1
            Me.Close()
        End If

    End Sub

    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs)
        f_mouse = False
    End Sub

    ''' <summary>
    ''' Sets principale.controllochiusura to "saltacontrollo" before principale.Close() is called
    ''' below. After the pauses and the notice, it starts autobackup.exe from the application folder
    ''' with the argument "nonavviare", then closes the main form and this dialog. None of the si,
    ''' no or annulla flags is set.
    ''' </summary>
    Private Sub bt_backup_Click(sender As Object, e As EventArgs) Handles bt_backup.Click
        principale.controllochiusura = "saltacontrollo"

        loading.Pausa(9000)
        MsgBox("Se si lavora in Multiutenza tutte le istanze verranno chiuse.", vbInformation + vbOKOnly)

        Process.Start(IO.Path.Combine(Application.StartupPath, "autobackup.exe"), "nonavviare")

        loading.Pausa(9000)
        principale.Close()
        ' Sotto Mono principale.Close() qui non fa nulla (la sua FormClosing è in corso): la chiusura prosegue lì appena questo dialogo si chiude.
        Me.Close()
    End Sub
End Class
