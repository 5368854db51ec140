' Partial Windows Forms window that declares picture-box buttons, a rich text box, a panel, list
' column headers, a Bunifu form dock and public fields that other code can read or set on the
' instance. The constructor only calls InitializeComponent, so the controls exist once New
' returns.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class gestione_mail
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt_reset As PictureBox
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents testo As RichTextBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnLeft As PictureBox
    Friend WithEvents btnRight As PictureBox
    Friend WithEvents btnCenter As PictureBox

    Public controllocaricaemail As Integer = 0
    Public oggetto As String = ""
    Public iddi As Integer = 0
    Public id_visualizzadoc As Integer = 0
    Dim flagcolore As Integer = 0
    ''' <summary>
    ''' Declared without As, so this field has type Object.
    ''' </summary>
    Dim icona
    Dim lista As ListViewItem
    Private placeholderText As String = "Corpo del messaggio..." ' Testo segnaposto

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
