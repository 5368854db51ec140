' Declares part of the partial form class principale, a DevComponents DotNetBar RibbonForm
' carrying the DesignerGenerated attribute, with ribbon labels, check boxes and buttons,
' context-menu items with separators, a style manager, and form-level fields of strings, integers
' and dates. The Friend WithEvents controls let event handlers attach through Handles clauses,
' while the Public fields can be read and set from outside the form.
Imports System.Web
Imports System.Drawing.Drawing2D
Imports Saraff.Twain
Imports ADODB
Imports System.ComponentModel
Imports zxing
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Threading
Imports System.Security.Permissions
Imports System.Threading.Thread
Imports System.Drawing.Imaging
Imports System.Net.WebRequestMethods
Imports Bunifu.UI
Imports Bunifu.Framework.Lib
Imports System.Management
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports PdfSharp.Pdf.IO
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.Net.Mail
Imports AxWMPLib
Imports WMPLib
Imports PdfiumViewer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a different object to one of these fields moves any
    ''' Handles-bound handlers over to the new object.
    ''' </summary>
    Friend WithEvents LabelItem52 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ck_titolo3 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents LabelItem53 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ck_titolo4 As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents SpostaDiCategoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Being Private, this balloon can only be reached from the form's own code.
    ''' </summary>
    Private m_AlertOnLoad As DevComponents.DotNetBar.Balloon
    Public protezione As String
    Public documentorecente As String
    Public idrecente As String
    Private PercentualeCpuIntera As Integer
    ''' <summary>
    ''' Dim at class level makes this field Private, as it does for ordina_a, ordina_da and
    ''' Font_in_rilievo.
    ''' </summary>
    Dim controllacaricocpu As String
    ''' <summary>
    ''' A single declaration gives all six names the type String, and each starts as Nothing until
    ''' it is assigned.
    ''' </summary>
    Public addons1, addons2, addons3, addons4, addons5, addons6 As String
    Public id_installazione_unita As String
    Public ordinaper, ordinaper1, urlanteprimapdf As String
    ''' <summary>
    ''' Both DateTime fields hold DateTime.MinValue until they are assigned.
    ''' </summary>
    Dim ordina_a, ordina_da As DateTime
    Public amministratore As String
    Public dimensionimassimeunionefile As Integer
    Public patch_avvioapplicazione, numerorecentidacaricare As String
    Public documentitotalipresenti As String
    ''' <summary>
    ''' This is the only field here with an initializer: it starts as the text no, so any check
    ''' against it is a string comparison.
    ''' </summary>
    Public forzariavvioarkiv As String = "no"
    Dim Font_in_rilievo As System.Drawing.Font
    ''' <summary>
    ''' Both Integer fields start at zero.
    ''' </summary>
    Public trasfermento_file_windows, numero_protocollo As Integer
    Public pausaelementi As String
    Public pausa As Integer
End Class
