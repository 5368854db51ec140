' Declares the controls of the visualizza form as WithEvents fields, so handlers with Handles
' clauses stay attached when a field is reassigned. It also declares public fields that other code
' can read or set on the form.
Imports Guna.UI.WinForms
Imports System.Drawing.Printing
Imports System.Web
Imports System.Data.OleDb
Imports Bunifu
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents agg_file_scanner As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Because each control is declared WithEvents, assigning a new instance to the field moves any
    ''' Handles-bound event handlers onto that new instance.
    ''' </summary>
    Friend WithEvents fileallegato1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents AcquisisciDaScannerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents combo_sottocarpetta As ComboBox
    Friend WithEvents combo_carpette As ComboBox
    Friend WithEvents combo_sottofascicoli As ComboBox
    Friend WithEvents combo_fascicoli As ComboBox
    Friend WithEvents titolo As TextBox
    Friend WithEvents verifica As Timer
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents timbroProtocolloSulFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents pannello_lettore_pdf As Panel
    Friend WithEvents pannello_toolbox_pdf As Panel
    Friend WithEvents txt_tot_page_pdf As Label
    Friend WithEvents pannello_toolbox_pdf_destra As Panel
    Friend WithEvents KryptonRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ck_preferiti As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents note_file As RichTextBox

    ''' <summary>
    ''' Declared As Object, so any value fits and member access on it is late-bound; the field
    ''' starts as Nothing.
    ''' </summary>
    Public page As Object
    Public nomefile As Object
    ''' <summary>
    ''' All four fields are Object, start as Nothing, and are public.
    ''' </summary>
    Public idappoggio, idassociato, idappoggiofascicoli, idappoggiosottofascicoli As Object
    ''' <summary>
    ''' Starts at 0 until something assigns it.
    ''' </summary>
    Public idcronologia As Integer
    ''' <summary>
    ''' Dim at class level makes this field Private to the form.
    ''' </summary>
    Dim listaallegati As ListViewItem
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Public imprimiprotocollosulfile As String
    Public numeroprotocollo As String
    Private nomeallegato As String
End Class
