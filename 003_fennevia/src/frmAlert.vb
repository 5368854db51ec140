Public Class frmAlert
    ''' <summary>
    ''' Tipo dell'avviso: decide il colore della barra laterale.
    ''' </summary>
    Public Enum alertTypeEnum
        Success
        Info
        [Error]
    End Enum

    ''' <summary>
    ''' Mostra l'avviso in basso a destra dello schermo, senza togliere il fuoco alla finestra
    ''' attiva; il timer lo chiude da solo dopo qualche secondo.
    ''' </summary>
    Public Sub setAlert(ByVal titolo As String, ByVal msg As String, ByVal type As alertTypeEnum)
        lbl_titolo.Text = titolo
        lbl_messaggio.Text = msg
        Select Case type
            Case alertTypeEnum.Success
                barra.BackColor = Color.SeaGreen
            Case alertTypeEnum.Info
                barra.BackColor = Color.RoyalBlue
            Case alertTypeEnum.Error
                barra.BackColor = Color.DarkRed
        End Select
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Location = New Point(area.Right - Me.Width - 10, area.Bottom - Me.Height - 10)
        Me.Show()
        timer_chiusura.Start()
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub timer_chiusura_Tick(sender As Object, e As EventArgs) Handles timer_chiusura.Tick
        timer_chiusura.Stop()
        ' Dispose e non Close: mentre una finestra modale è aperta l'avviso è disabilitato e Close non lo chiude.
        Me.Dispose()
    End Sub

    Private Sub frmAlert_Click(sender As Object, e As EventArgs) Handles MyBase.Click, lbl_titolo.Click, lbl_messaggio.Click, barra.Click
        timer_chiusura.Stop()
        Me.Close()
    End Sub
End Class
