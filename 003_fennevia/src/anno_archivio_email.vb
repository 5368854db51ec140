''' <summary>
''' Lets the user choose a year for the email archive and hands that choice to the principale form,
''' which then redisplays its documents. On load it fills the year list, preselects the current
''' year, takes the icon from principale and paints the header panels with the colours held in
''' loading. Escape or any close hides the form.
''' </summary>
Public Class anno_archivio_email

    Private Sub anno_archivio_email_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        TopMost = True
        ' Decido quale icona associare all'applicazione:
        '------------------------------------------------------
        Icon = principale.Icon
        ' Strips the " - v." plus executable file version suffix from the title; if that suffix is
        ' absent the title stays unchanged.
        Text = Replace(Text, " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Dim x As Integer
        Dim y As Integer
        ' Because y is incremented before each Add, x running 0 to 200 adds 201 years, 1951
        ' through 2151.
        y = 1950
        For x = 0 To 200 Step 1
            y = y + 1
            ComboBox1.Items.Add(y)
        Next x

        ComboBox1.Text = Year(Now)

        TopMost = False

        KryptonPanel24.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel24.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        barra_superiore.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        ' Centres the title in its parent with integer division, e.g. parent 400 and title 100
        ' give Left 150.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
    End Sub

    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'se digito ESC
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged


        ' The year text is stored before visualizzadocumenti runs.
        principale.annoarchivioemail = ComboBox1.Text

        'visualizzo i documenti in tabella
        principale.visualizzadocumenti()

    End Sub


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub


End Class
