Imports ADODB

Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            Me.Dispose()
            Close()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Close()
        End If
    End Sub

    Public Sub restituiscilistagruppi()
        Dim cn As New Connection, rs As New Recordset
        'con il cn.ConnectionString assegno la stringa di connessione al database
        cn.ConnectionString = My.Forms.loading.stringa_connect_db
        'apro il database
        cn.Open()

        Dim sSQL As String = "Select * From gruppo_contenitori where legame_gruppo ='Fascicoli' ORDER BY nomegruppo Asc"

        rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        'Ciclo ogni record dei gruppi di contenitori
        Do While Not rs.EOF


            'ricavo i due campi da aggiungere nelle due liste
            If Not listagruppi.ContainsKey(rs.Fields("id").Value) Then
                ' An id already present is skipped, so the first name read for it stays, and rows
                ' come in ascending name order.
                listagruppi.Add(rs.Fields("id").Value, rs.Fields("nomegruppo").Value)
            End If
            rs.MoveNext()

        Loop

        'chiudo tutto ciò che ho aperto
        rs.Close()
        cn.Close()

    End Sub


End Class
