' Tints the separator and the cercaper dropdown from the three base colour components in loading,
' using +65 for lines and text and +35 for highlights, then mirrors principale's cercaper items
' and text.
Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    Private Sub caricacercaper()

        ' Each base component must be 190 or less so that the +65 sum stays within 0–255; for
        ' example, 100 becomes 165.
        BunifuSeparator1.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        Me.cercaper.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        Me.cercaper.BackgroundColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        Me.cercaper.BorderColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        Me.cercaper.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

        cercaper.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        cercaper.ItemHighLightForeColor = Color.White

        ' Clearing first keeps repeated calls from duplicating entries.
        cercaper.Items.Clear()
        For c As Integer = 0 To principale.cercaper.Items.Count - 1
            cercaper.Items.Add(principale.cercaper.Items(c).ToString())
        Next

        loading.Pausa(0)
        ' The text is set after the items are copied, so it can match a copied entry.
        cercaper.Text = principale.cercaper.Text

    End Sub
End Class
