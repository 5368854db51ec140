<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cercadoc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EliminaDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents men_doc As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents men_extra As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents combo_carpette As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ordinaper As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cercaper As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents bt_cerca As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents combo_sottofascicoli As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents combo_fascicoli As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents combo_sottocarpetta As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents testo_ricerca_tooltip As System.Windows.Forms.TextBox
    Friend WithEvents pannello_lancia_scadenziario As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ck_dividi_categorie As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_allegati As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_excel As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_doc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_txt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_pdf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ordinedivisualizzazione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents attiva_sottofascicoli As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents attiva_fascicoli As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents attiva_sottocarpetta As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents attiva_ricercacontenuto As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents totale_documenti_trovati As System.Windows.Forms.TextBox
    Friend WithEvents tot_file_esaminati As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents bt_ferma_ricerca As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents textcerca As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents cK_cerca_nome_categoria As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
End Class
