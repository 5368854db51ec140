' Partial Windows Forms form class: it overrides disposal to release the designer's component
' container, holds event-raising controls and menu items, and exposes public fields that other
' code can set or read. The constructor runs InitializeComponent first, so the controls exist
' before anything else uses the form.
Imports Bunifu
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports iTextSharp.text.xml
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, not from the finalizer, and
            ' only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Friend WithEvents ToolStripSeparator32 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents Panel1 As Panel
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpostaDiCategoriaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator

    ''' <summary>
    ''' These fields start empty or zero, so that is what a reader sees when no caller assigns them.
    ''' </summary>
    Public nomefascicolo As String = ""
    Public id_sottocarpetta As Integer = 0
    Public nomesottocarpette As String = ""
    ''' <summary>
    ''' Created with each form instance, so it is never Nothing unless reassigned.
    ''' </summary>
    Public listagruppi As New Dictionary(Of Integer, String)
    Dim LargeImageList As New ImageList()
    Dim SmallImageList As New ImageList()

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
