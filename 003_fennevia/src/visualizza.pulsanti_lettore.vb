' Declares the reader window's controls (buttons, a PdfiumViewer PDF viewer, and a context menu
' with copy and select-all items) as WithEvents fields so Handles clauses in the class can bind to
' them, and hides the form after it closes.
Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    Private WithEvents bt_apri As System.Windows.Forms.Button
    Private WithEvents bt_email_inviate As System.Windows.Forms.Button
    Private WithEvents bt_cronologia As System.Windows.Forms.Button
    Private WithEvents bt_espa As System.Windows.Forms.Button
    ''' <summary>
    ''' Unlike the other controls, the viewer is Public, so code outside this form can reach it.
    ''' </summary>
    Public WithEvents lettorepdf As PdfiumViewer.PdfViewer
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents Button3 As System.Windows.Forms.Button
    Private WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents pdfViewerContextMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents copyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents selectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Button5 As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs after closing has finished; any exception from Hide is caught and discarded.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub
End Class
