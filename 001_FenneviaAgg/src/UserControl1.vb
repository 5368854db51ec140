'Riga dell'elenco delle novità: aggiornamento.leggireport ne crea una per ogni versione di report.txt.
Public Class UserControl1

End Class
