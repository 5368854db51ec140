' Designer-side part of a Windows Forms form: it declares the form's state fields and toolbar,
' menu, button, checkbox and panel controls, builds the controls through InitializeComponent in
' the constructor, and frees the component container on disposal.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Web
Imports DevComponents
Imports Microsoft

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without As, so the field is typed Object and starts as a boxed Integer 0.
    ''' </summary>
    Public controlloerrore = 0
    Dim appoggiocategoria = ""
    Public page As Object
    ''' <summary>
    ''' The Integer 0 is converted implicitly, so the field starts as the string "0", not an empty
    ''' string.
    ''' </summary>
    Public id_sottocarpetta As String = 0
    Public nomesottocarpette As String = "" ' di appoggio
    Public appoggio_categoria As String = "" ' di appoggio

    Public listagruppi As New Dictionary(Of Integer, String)()

    Private LargeImageList As New ImageList
    Private SmallImageList As New ImageList

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose runs even if components.Dispose throws.
        Try
            ' When disposing is False, the managed components are left alone.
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
    ''' Assigning a WithEvents field attaches any handlers declared with a Handles clause on it.
    ''' </summary>
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents Panel1 As Panel
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As ToolStripSeparator
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents SpostaDiCategoriaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
End Class
