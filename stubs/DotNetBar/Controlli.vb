' Sostituto di DevComponents DotNetBar: i controlli (pulsanti, etichette, pannelli, caselle, barre di avanzamento,
' controllo a schede, fumetto, finestra di messaggio). Ognuno deriva dal controllo WinForms più vicino e ne tiene
' il comportamento; le proprietà di solo aspetto sono semplici proprietà.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar

    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        ''' <summary>
        ''' Shape, ColorTable, Style, TextAlignment and TextColor are only stored, so the button
        ''' keeps the standard WinForms look instead of DotNetBar's styled colour schemes.
        ''' </summary>
        Public Property Shape As ShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property TextAlignment As eButtonTextAlignment
        Public Property TextColor As Color
    End Class

    ''' <summary>Etichetta: il testo può avere marcatori (&lt;b&gt;, &lt;p&gt;...), mostrati come testo semplice;
    ''' con WordWrap il testo va a capo, e con AutoSize la larghezza resta quella data e l'altezza segue il testo.</summary>
    Public Class LabelX
        Inherits System.Windows.Forms.Label

        Private _adatta As Boolean
        Private _aCapo As Boolean

        ''' <summary>
        ''' BackgroundStyle is never used in OnPaint, so no background colour, border or gradient
        ''' from it is drawn, unlike DotNetBar's LabelX.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TextLineAlignment As StringAlignment = StringAlignment.Center

        Public Shadows Property AutoSize As Boolean
            Get
                Return _adatta
            End Get
            Set(value As Boolean)
                _adatta = value
                Adatta()
            End Set
        End Property

        Public Property WordWrap As Boolean
            Get
                Return _aCapo
            End Get
            Set(value As Boolean)
                _aCapo = value
                Adatta()
            End Set
        End Property

        Private Sub Adatta()
            MyBase.AutoSize = _adatta AndAlso Not _aCapo
            If _adatta AndAlso _aCapo AndAlso Width > 0 Then
                Height = TextRenderer.MeasureText(MessageBoxEx.TogliMarcatori(Text), Font, New Size(Width, 0), TextFormatFlags.WordBreak).Height + Padding.Vertical
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Adatta()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Adatta()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            Adatta()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim allineamento = TextFormatFlags.Left
            If TextAlign = ContentAlignment.TopCenter OrElse TextAlign = ContentAlignment.MiddleCenter OrElse TextAlign = ContentAlignment.BottomCenter Then allineamento = TextFormatFlags.HorizontalCenter
            If TextAlign = ContentAlignment.TopRight OrElse TextAlign = ContentAlignment.MiddleRight OrElse TextAlign = ContentAlignment.BottomRight Then allineamento = TextFormatFlags.Right
            If TextLineAlignment = StringAlignment.Center Then allineamento = allineamento Or TextFormatFlags.VerticalCenter
            If TextLineAlignment = StringAlignment.Far Then allineamento = allineamento Or TextFormatFlags.Bottom
            If _aCapo Then allineamento = allineamento Or TextFormatFlags.WordBreak
            Dim area = New Rectangle(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical)
            TextRenderer.DrawText(e.Graphics, MessageBoxEx.TogliMarcatori(Text), Font, area, If(Enabled, ForeColor, SystemColors.GrayText), allineamento)
        End Sub
    End Class

    Public Class PanelEx
        Inherits Panel

        Public Property CanvasColor As Color
        Public Property DisabledBackColor As Color
        ''' <summary>
        ''' Style, CanvasColor and DisabledBackColor are only stored. The panel paints as a plain
        ''' Panel without the gradients and borders that DotNetBar's PanelEx draws from Style.
        ''' </summary>
        Public ReadOnly Property Style As New ItemStyle
    End Class

    ''' <summary>Fumetto: una finestra senza bordi che mostra il proprio testo.</summary>
    Public Class Balloon
        Inherits Form

        ''' <summary>
        ''' Only the form text is painted. There is no caption, icon, close button or pointer tip as
        ''' DotNetBar's balloon draws, and its size and position are left to the caller.
        ''' </summary>
        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            BackColor = SystemColors.Info
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, SystemColors.InfoText, TextFormatFlags.WordBreak)
        End Sub
    End Class

    ''' <summary>Finestra di messaggio: il testo può avere marcatori (&lt;b&gt;, &lt;br/&gt;), qui tolti.</summary>
    Public NotInheritable Class MessageBoxEx
        ''' <summary>
        ''' EnableGlass is stored but Show never reads it, so messages always appear as a standard
        ''' MessageBox.
        ''' </summary>
        Public Shared Property EnableGlass As Boolean

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(TogliMarcatori(text), caption, buttons, icon)
        End Function

        ''' <summary>Il testo senza marcatori: &lt;br/&gt; e &lt;p&gt; vanno a capo, gli altri si tolgono.</summary>
        Friend Shared Function TogliMarcatori(testo As String) As String
            If String.IsNullOrEmpty(testo) OrElse Not testo.Contains("<") Then Return testo
            Dim semplice = Regex.Replace(testo, "<(br\s*/?|p)>", vbCrLf, RegexOptions.IgnoreCase)
            Return Regex.Replace(semplice, "</?(b|i|u|p|font|span|a)\b[^>]*>", "", RegexOptions.IgnoreCase)
        End Function
    End Class

    ''' <summary>Controllo a schede: la striscia delle schede in alto e il pannello della scheda scelta.</summary>
    Public Class SuperTabControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _striscia As FlowLayoutPanel
        Private _indice As Integer = -1

        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Public Sub New()
            _striscia = BaseItem.NuovoPannello(False)
            _striscia.AutoSize = False
            _striscia.Dock = DockStyle.Top
            _striscia.Height = 28
            Tabs = New SubItemsCollection(Me, AddressOf SchedeCambiate)
            Controls.Add(_striscia)
        End Sub

        Public ReadOnly Property Tabs As SubItemsCollection
        ''' <summary>
        ''' ControlBox, ReorderTabsEnabled, TabFont, SelectedTabFont, TabStyle and the colour tables
        ''' are only stored. The strip shows no close or menu box, and tabs cannot be dragged to
        ''' reorder them, unlike DotNetBar's SuperTabControl.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font
        Public Property TabStripColor As Rendering.SuperTabColorTable
        Public Property TabStyle As eSuperTabStyle

        Public Property SelectedTabIndex As Integer
            Get
                Return _indice
            End Get
            Set(value As Integer)
                If value = _indice Then Return
                _indice = value
                MostraScheda()
                If Tabs.Count > 0 Then RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _striscia.SendToBack()
        End Sub

        ' Sotto Mono una disposizione rimasta in sospeso (ResumeLayout(False)) non viene rifatta da sola
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Private Sub SchedeCambiate()
            BaseItem.Riempi(_striscia, Tabs)
            MostraScheda()
        End Sub

        ''' <summary>Mostra il pannello della scheda scelta e nasconde gli altri.</summary>
        Friend Sub MostraScheda()
            For i = 0 To Tabs.Count - 1
                Dim scheda = TryCast(Tabs(i), SuperTabItem)
                If scheda Is Nothing Then Continue For
                scheda.Checked = (i = _indice)
                If scheda.AttachedControl IsNot Nothing Then scheda.AttachedControl.Visible = (i = _indice)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            MostraScheda()
        End Sub
    End Class

    ''' <summary>Pannello di una scheda di SuperTabControl.</summary>
    Public Class SuperTabControlPanel
        Inherits Panel

        Public Property TabItem As SuperTabItem
    End Class

    ''' <summary>Scheda di SuperTabControl: un pulsante nella striscia; il clic la seleziona.</summary>
    Public Class SuperTabItem
        Inherits ButtonItem

        Private _allegato As Control

        Public Property GlobalItem As Boolean
        Public Property TabColor As Rendering.SuperTabItemColorTable

        Public Property AttachedControl As Control
            Get
                Return _allegato
            End Get
            Set(value As Control)
                _allegato = value
                Dim schede = ControlloSchede()
                If schede IsNot Nothing Then schede.MostraScheda()
            End Set
        End Property

        Private Function ControlloSchede() As SuperTabControl
            Return If(Collezione Is Nothing, Nothing, TryCast(Collezione.Proprietario, SuperTabControl))
        End Function

        Friend Overrides Sub Premuto(origine As Control)
            Dim schede = ControlloSchede()
            If schede IsNot Nothing Then schede.SelectedTabIndex = schede.Tabs.IndexOf(Me)
            EseguiClick()
        End Sub
    End Class

    ''' <summary>Riquadro dei comandi della striscia (menu e chiusura).</summary>
    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property MenuBox As New BaseItem
    End Class

    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox

        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings
        Public Property DisabledBackColor As Color
        Public Property PreventEnterBeep As Boolean
        Public Property WatermarkColor As Color
        Public Property WatermarkImage As Image
        ''' <summary>
        ''' WatermarkText, WatermarkImage and the custom buttons are only stored, so an empty box
        ''' shows no watermark, unlike DotNetBar's TextBoxX.
        ''' </summary>
        Public Property WatermarkText As String
    End Class

    ''' <summary>Pulsante dentro una casella di testo (non visibile se non attivato).</summary>
    Public Class InputButtonSettings
        Public Property Image As Image
    End Class

    Public Class CheckBoxX
        Inherits CheckBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle
    End Class

    Public Class ListViewEx
        Inherits ListView

        Public ReadOnly Property Border As New ElementStyle
        Public Property DisabledBackColor As Color
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar

        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    ''' <summary>
    ''' This is an ordinary horizontal ProgressBar, not the circular indicator DotNetBar draws.
    ''' </summary>
    Public Class CircularProgress
        Inherits ProgressBar
    End Class

    ''' <summary>
    ''' This is shown as a plain PictureBox without the mirrored reflection DotNetBar adds under the
    ''' image.
    ''' </summary>
    Public Class ReflectionImage
        Inherits PictureBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class Slider
        Inherits TrackBar

        ' Come lo Slider di DotNetBar va da 0 a 100 (la TrackBar di Windows Forms da 0 a 10)
        Public Sub New()
            Maximum = 100
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property LabelWidth As Integer
        Public Property Style As eDotNetBarStyle
    End Class

    ''' <summary>Interruttore acceso/spento: il suo Value è lo stato della casella.</summary>
    Public Class SwitchButton
        Inherits CheckBox

        ''' <summary>
        ''' The switch is drawn as an ordinary check box rather than DotNetBar's sliding on/off
        ''' switch. ValueChanged fires after every change of Checked, including one made through
        ''' Value.
        ''' </summary>
        Public Event ValueChanged As EventHandler

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class

End Namespace
