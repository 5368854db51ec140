' Declares a partial form class holding its controls (Krypton labels, Guna separators and text
' boxes, a Bunifu form-dock component), a public string-to-integer dictionary, two integer
' counters, a constructor that runs InitializeComponent, and a Dispose override that releases the
' components container before the base form's disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class statistiche
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and
    ''' reassigning a field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator24 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents tot_prom As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator23 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents tot_memo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents GunaSeparator25 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents txt_ultimo_prot As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator27 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tot_doc_rilievo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator26 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents tot_preferiti As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' Starts empty; Add with a key already present throws, so callers must check or use the
    ''' indexer.
    ''' </summary>
    Public listaestensioni As New Dictionary(Of String, Integer)
    Public total_total_email_uscita As Integer = 0
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the two Public fields above.
    ''' </summary>
    Dim tot_gruppi As Integer = 0

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
