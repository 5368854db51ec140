' A Windows Forms window declaring its toolkit controls, menu items and a few public fields that
' hold folder and subfolder names, ids and a category as strings or objects. The constructor
' builds the controls, and Dispose releases the component container before the base form.
Imports System.Management


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class visualizza_sottofascicoli
	Inherits System.Windows.Forms.Form

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
	''' field moves its event handlers to that instance.
	''' </summary>
	Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
	Friend WithEvents cercaper As Bunifu.UI.WinForms.BunifuDropdown
	Friend WithEvents BunifuSeparator1 As Bunifu.UI.WinForms.BunifuSeparator
	Friend WithEvents BunifuToolTip1 As Bunifu.UI.WinForms.BunifuToolTip
	Friend WithEvents separator_filtro As Bunifu.UI.WinForms.BunifuSeparator
	Friend WithEvents BunifuTextBox1 As DevComponents.DotNetBar.Controls.TextBoxX
	Friend WithEvents separator_cerca_text As Bunifu.UI.WinForms.BunifuSeparator
	Friend WithEvents text_cerca As DevComponents.DotNetBar.Controls.TextBoxX
	Friend WithEvents ordinamento As Bunifu.UI.WinForms.BunifuDropdown
	Friend WithEvents ordinamento1 As Bunifu.UI.WinForms.BunifuDropdown
	Friend WithEvents ordina_data_da As Bunifu.UI.WinForms.BunifuDatePicker
	Friend WithEvents ordina_data_a As Bunifu.UI.WinForms.BunifuDatePicker
	Friend WithEvents KryptonLabel1 As PictureBox
	Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents img As PictureBox
	Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.CircularProgress
	Friend WithEvents loadingtxt As Label
	Friend WithEvents NuovaMemoToolStripMenuItem1 As ToolStripMenuItem
	Friend WithEvents NuovoDocumentoToolStripMenuItem1 As ToolStripMenuItem
	Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
	Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggiungiAPreferitiToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator

    ''' <summary>
    ''' With no As clause and no initializer, this field is typed Object and starts as Nothing.
    ''' </summary>
    Public idappoggio
    Public nomesottofascicolo As String = ""
    Public appoggio_categoria As String = ""
    ''' <summary>
    ''' A field cannot infer its type, so this is an Object holding a boxed 0 rather than an
    ''' Integer.
    ''' </summary>
    Public id_sottocarpetta = 0
    Public nomesottocarpette As String = ""
    Public nomefascicolo As String = ""
    ''' <summary>
    ''' Each form instance creates its own pair of empty image lists when it is constructed.
    ''' </summary>
    Private LargeImageList As New ImageList()
    Private SmallImageList As New ImageList()

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

	'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally block ensures the base form is disposed even if disposing the container
		' throws.
		Try
			' The container is released only on an explicit Dispose call, and the Nothing check
			' covers a form that never created one.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
