' The class is the designer-maintained half of a Windows Form. It declares the form's controls,
' which come from WinForms, Guna, Krypton, DotNetBar and Bunifu, along with the form's public and
' private state fields. The constructor builds the controls through InitializeComponent. Dispose
' releases the designer's component container before handing off to the base Form. Other code can
' read and set the public fields directly, so those fields act as the state the form shares with
' its callers.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports System.Data.SqlClient
Imports Bunifu
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Web
Imports iTextSharp
Imports System.Drawing.Text
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form disposal run even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose, when disposing is True, and
            ' not during finalization. It can be Nothing if the designer never needed one, which
            ' is why the check is there.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form's Dispose releases the window handle and the child controls, so it
            ' must run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind event handlers to these controls. Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents titolo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txt_autore As System.Windows.Forms.TextBox
    Friend WithEvents txt_autore_data_prot As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents BunifuToolTip1 As Bunifu.UI.WinForms.BunifuToolTip
    Friend WithEvents txt_autore_modifiche As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents combo_carpetta As System.Windows.Forms.ComboBox
    Friend WithEvents combo_sottocarpetta As System.Windows.Forms.ComboBox
    Friend WithEvents combo_fascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents combo_sottofascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents txt_data As System.Windows.Forms.DateTimePicker
    Friend WithEvents testo As System.Windows.Forms.TextBox
    Friend WithEvents giorni As System.Windows.Forms.ComboBox
    Friend WithEvents verifica As System.Windows.Forms.Timer
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_preferiti As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents note_file As System.Windows.Forms.RichTextBox
    Friend WithEvents txt_tot_cerca As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level fields declared without an As clause are typed Object, because type inference
    ''' applies only to locals. This one starts as a boxed Integer 0.
    ''' </summary>
    Public controlloerrore = 0
    ''' <summary>
    ''' These fields have neither a type nor an initializer, so they are Object and start as
    ''' Nothing.
    ''' </summary>
    Public page
    Public id_item As Integer
    Public id_allegato
    Dim ricordamicat
    Public flag_aggiungifascicolo_idassociato = 0
    Public flag_aggiungicarpetta_idassociato = 0
    Public flagridimensionamento As Integer = 0
    Public numprotocollo As String = ""
    Public idcronologia As Integer
    Public estraiunastampa As String = ""
    Dim idsotto = 0
    Dim idfascicolo = 0
    Dim idsottofascicolo = 0
    Public nomefilefinale As String = ""
    Dim stringToPrint As String
    ''' <summary>
    ''' This holds the prompt text for an empty text area. The trailing Italian comment says to set
    ''' your own placeholder here.
    ''' </summary>
    Dim placeholderText As String = "Inserisci del testo qui..." ' Inserisci qui il tuo placeholder
    Dim totalOccurrences As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, because until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
