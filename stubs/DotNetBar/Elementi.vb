' Sostituto di DevComponents DotNetBar: gli elementi (item) della barra multifunzione, dei menu e delle schede.
' Gli elementi sono Component, non Control: stanno nelle collezioni SubItems/Items e ognuno crea, quando serve,
' un controllo WinForms reale che lo mostra (pulsante, casella di controllo, casella combinata, etichetta,
' pannello) e ne solleva gli eventi. Un ButtonItem con sottoelementi li mostra in un menu a discesa.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    ''' <summary>Collezione di elementi: avvisa il proprietario a ogni modifica.</summary>
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)

        Friend ReadOnly Proprietario As Object
        Private ReadOnly _cambiati As Action
        Private _inAggiunta As Boolean

        Friend Sub New(proprietario As Object, cambiati As Action)
            Me.Proprietario = proprietario
            _cambiati = cambiati
        End Sub

        Public Sub AddRange(elementi As BaseItem())
            _inAggiunta = True
            For Each el In elementi
                Add(el)
            Next
            _inAggiunta = False
            Notifica()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Collezione = Me
            Notifica()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As BaseItem)
            MyBase.SetItem(index, item)
            item.Collezione = Me
            Notifica()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Notifica()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Notifica()
        End Sub

        Private Sub Notifica()
            If Not _inAggiunta AndAlso _cambiati IsNot Nothing Then _cambiati()
        End Sub
    End Class

    ''' <summary>Elemento di base: tiene lo stato e lo riporta sul proprio controllo reale.</summary>
    Public Class BaseItem
        Inherits Component

        Private _testo As String = ""
        Private _visibile As Boolean = True
        Private _abilitato As Boolean = True
        Private _immagine As Image
        Private _cursore As Cursor
        Private _controllo As Control
        Private Shared _suggerimenti As ToolTip

        ' Collezione in cui si trova l'elemento
        Friend Collezione As SubItemsCollection

        Public Event Click As EventHandler

        Public Sub New()
            SubItems = New SubItemsCollection(Me, AddressOf SubItemsCambiati)
        End Sub

        Public Property Name As String
        Public Property Tag As Object
        Public Property BeginGroup As Boolean
        Public ReadOnly Property SubItems As SubItemsCollection

        Public Overridable Property Text As String
            Get
                Return _testo
            End Get
            Set(value As String)
                _testo = If(value, "")
                Aggiorna()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibile
            End Get
            Set(value As Boolean)
                _visibile = value
                Aggiorna()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _abilitato
            End Get
            Set(value As Boolean)
                _abilitato = value
                Aggiorna()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _immagine
            End Get
            Set(value As Image)
                _immagine = value
                Aggiorna()
            End Set
        End Property

        Public Property Cursor As Cursor
            Get
                Return _cursore
            End Get
            Set(value As Cursor)
                _cursore = value
                Aggiorna()
            End Set
        End Property

        ''' <summary>Il controllo reale dell'elemento, creato al primo uso.</summary>
        Friend ReadOnly Property Controllo As Control
            Get
                If _controllo Is Nothing Then
                    _controllo = CreaControllo()
                    Aggiorna()
                End If
                Return _controllo
            End Get
        End Property

        Friend ReadOnly Property ControlloCreato As Boolean
            Get
                Return _controllo IsNot Nothing
            End Get
        End Property

        Friend Overridable Function CreaControllo() As Control
            Return New System.Windows.Forms.Label With {.AutoSize = True}
        End Function

        ' Riporta lo stato sul controllo; le classi derivate aggiungono il resto
        Friend Overridable Sub AggiornaControllo(c As Control)
            c.Visible = _visibile
            c.Enabled = _abilitato
            If _cursore IsNot Nothing Then c.Cursor = _cursore
            If TypeOf c Is System.Windows.Forms.Label Then
                c.Text = _testo
                DirectCast(c, System.Windows.Forms.Label).Image = _immagine
            End If
        End Sub

        Friend Sub Aggiorna()
            If _controllo IsNot Nothing Then AggiornaControllo(_controllo)
        End Sub

        Friend Overridable Sub SubItemsCambiati()
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend Sub EseguiClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _controllo IsNot Nothing Then _controllo.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ' --- aiuti per chi mostra gli elementi ---

        Friend Shared Function NuovoPannello(verticale As Boolean) As FlowLayoutPanel
            Return New FlowLayoutPanel With {
                .FlowDirection = If(verticale, FlowDirection.TopDown, FlowDirection.LeftToRight),
                .WrapContents = False, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                .Margin = Padding.Empty, .Padding = Padding.Empty}
        End Function

        ''' <summary>Mette nel pannello i controlli degli elementi, nell'ordine.</summary>
        Friend Shared Sub Riempi(pannello As Control, elementi As IEnumerable(Of BaseItem))
            pannello.SuspendLayout()
            pannello.Controls.Clear()
            For Each el In elementi
                pannello.Controls.Add(el.Controllo)
            Next
            pannello.ResumeLayout()
        End Sub

        Friend Shared Sub ImpostaSuggerimento(c As Control, testo As String)
            If _suggerimenti Is Nothing Then
                If String.IsNullOrEmpty(testo) Then Return
                _suggerimenti = New ToolTip()
            End If
            _suggerimenti.SetToolTip(c, testo)
        End Sub

        ''' <summary>Chiude i menu a discesa che contengono il controllo (anche quelli annidati).</summary>
        Friend Shared Sub ChiudiMenu(c As Control)
            Dim p As Control = c
            While p IsNot Nothing
                Dim menu = TryCast(p, ToolStripDropDown)
                If menu IsNot Nothing Then
                    menu.Close()
                    p = TryCast(menu.Tag, Control)
                Else
                    p = p.Parent
                End If
            End While
        End Sub
    End Class

    ''' <summary>Pulsante: un Button reale; con sottoelementi apre un menu a discesa.</summary>
    Public Class ButtonItem
        Inherits BaseItem

        Private _selezionato As Boolean
        Private _posizione As eImagePosition
        Private _suggerimento As String
        Private _menu As ToolStripDropDown
        Private _pannelloMenu As FlowLayoutPanel

        ''' <summary>
        ''' AutoExpandOnClick and the properties after it up to Shortcuts, except OptionGroup, only
        ''' keep their value in this stub. The Button never reads them, so colours, styles,
        ''' ImageSmall, notification marks and padding change nothing on screen, and shortcuts
        ''' trigger nothing. DotNetBar instead draws the item with them and runs its click on a
        ''' shortcut key.
        ''' </summary>
        Public Property AutoExpandOnClick As Boolean
        Public Property ButtonStyle As eButtonStyle
        Public Property ColorTable As eButtonColor
        Public Property ForeColor As Color
        Public Property HotForeColor As Color
        Public Property HotTrackingStyle As eHotTrackingStyle
        Public Property ImageListSizeSelection As eButtonImageListSelection
        Public Property ImagePaddingHorizontal As Integer
        Public Property ImagePaddingVertical As Integer
        Public Property ImageSmall As Image
        Public Property ItemAlignment As eItemAlignment
        Public Property NotificationMarkColor As Color
        Public Property NotificationMarkText As String
        Public Property OptionGroup As String
        Public Property SubItemsExpandWidth As Integer
        Public ReadOnly Property Shortcuts As New List(Of eShortcut)

        Public Property Checked As Boolean
            Get
                Return _selezionato
            End Get
            Set(value As Boolean)
                _selezionato = value
                Aggiorna()
                SelezioneCambiata()
            End Set
        End Property

        Public Property ImagePosition As eImagePosition
            Get
                Return _posizione
            End Get
            Set(value As eImagePosition)
                _posizione = value
                Aggiorna()
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return _suggerimento
            End Get
            Set(value As String)
                _suggerimento = value
                Aggiorna()
            End Set
        End Property

        Friend Overridable Sub SelezioneCambiata()
        End Sub

        Friend Overrides Function CreaControllo() As Control
            Dim b As New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .FlatStyle = FlatStyle.Flat}
            b.FlatAppearance.BorderSize = 0
            AddHandler b.Click, Sub() Premuto(b)
            Return b
        End Function

        Friend Overrides Sub AggiornaControllo(c As Control)
            MyBase.AggiornaControllo(c)
            Dim b = DirectCast(c, Button)
            b.Text = Text
            b.Image = Image
            If _posizione = eImagePosition.Top Then
                b.TextImageRelation = TextImageRelation.ImageAboveText
                b.TextAlign = ContentAlignment.MiddleCenter
            Else
                b.TextImageRelation = TextImageRelation.ImageBeforeText
                b.TextAlign = ContentAlignment.MiddleLeft
            End If
            b.BackColor = If(_selezionato, SystemColors.GradientActiveCaption, SystemColors.Control)
            ImpostaSuggerimento(b, _suggerimento)
        End Sub

        ''' <summary>Clic sul pulsante: gruppo di opzioni, evento Click, poi il menu dei sottoelementi.</summary>
        Friend Overridable Sub Premuto(origine As Control)
            If Not String.IsNullOrEmpty(OptionGroup) AndAlso Collezione IsNot Nothing Then
                For Each altro In Collezione.OfType(Of ButtonItem)()
                    If altro IsNot Me AndAlso altro.OptionGroup = OptionGroup Then altro.Checked = False
                Next
                Checked = True
            End If
            If SubItems.Count > 0 Then
                EseguiClick()
                MostraMenu(origine)
            Else
                ChiudiMenu(origine)
                EseguiClick()
            End If
        End Sub

        ''' <summary>Mostra i sottoelementi, come controlli reali, in un menu sotto il pulsante.</summary>
        Friend Sub MostraMenu(origine As Control)
            If _menu Is Nothing Then
                _pannelloMenu = NuovoPannello(True)
                _pannelloMenu.BackColor = SystemColors.Window
                Riempi(_pannelloMenu, SubItems)
                Dim ospite As New ToolStripControlHost(_pannelloMenu) With {.Margin = Padding.Empty, .Padding = Padding.Empty}
                ' Sotto Mono il finalizzatore di ToolStripControlHost distrugge il controllo fuori dal thread dell'interfaccia
                GC.SuppressFinalize(ospite)
                _menu = New ToolStripDropDown With {.Padding = Padding.Empty}
                _menu.Items.Add(ospite)
            End If
            _menu.Font = origine.Font
            _pannelloMenu.Font = origine.Font
            ' Mono non ridimensiona da solo il pannello ospitato: prende la misura che gli serve
            _pannelloMenu.Size = _pannelloMenu.GetPreferredSize(Size.Empty)
            _menu.Tag = origine
            _menu.Show(origine, New Point(0, origine.Height))
        End Sub

        Friend Overrides Sub SubItemsCambiati()
            If _pannelloMenu IsNot Nothing Then Riempi(_pannelloMenu, SubItems)
        End Sub
    End Class

    ''' <summary>Pulsante dell'applicazione: apre il menu principale.</summary>
    Public Class ApplicationButton
        Inherits ButtonItem

        Public Property CanCustomize As Boolean
        Public Property ImageFixedSize As Size
        Public Property ShowSubItems As Boolean
    End Class

    ''' <summary>Selettore di colore a discesa.</summary>
    Public Class ColorPickerDropDown
        Inherits ButtonItem

        ''' <summary>
        ''' This is only a ButtonItem here. A click shows its subitems, if there are any, and no
        ''' colour palette. The rectangle is stored but never used, while DotNetBar's colour picker
        ''' opens a colour chooser.
        ''' </summary>
        Public Property SelectedColorImageRectangle As Rectangle
    End Class

    ''' <summary>Casella di controllo: un CheckBox reale.</summary>
    Public Class CheckBoxItem
        Inherits BaseItem

        Private _stato As CheckState
        Private _treStati As Boolean

        Public Property CheckBoxStyle As eCheckBoxStyle

        Public Property Checked As Boolean
            Get
                Return _stato <> CheckState.Unchecked
            End Get
            Set(value As Boolean)
                CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
            End Set
        End Property

        Public Property CheckState As CheckState
            Get
                Return _stato
            End Get
            Set(value As CheckState)
                _stato = value
                Aggiorna()
            End Set
        End Property

        Public Property ThreeState As Boolean
            Get
                Return _treStati
            End Get
            Set(value As Boolean)
                _treStati = value
                Aggiorna()
            End Set
        End Property

        Friend Overrides Function CreaControllo() As Control
            Dim ck As New CheckBox With {.AutoSize = True, .AutoCheck = False}
            AddHandler ck.Click, Sub() Premuto()
            Return ck
        End Function

        Friend Overrides Sub AggiornaControllo(c As Control)
            MyBase.AggiornaControllo(c)
            Dim ck = DirectCast(c, CheckBox)
            ck.Text = Text
            ck.ThreeState = _treStati
            ck.CheckState = _stato
        End Sub

        ' Una casella in stile pulsante di opzione si seleziona e deseleziona le altre dello stesso stile
        Private Sub Premuto()
            If CheckBoxStyle = eCheckBoxStyle.RadioButton Then
                If Collezione IsNot Nothing Then
                    For Each altra In Collezione.OfType(Of CheckBoxItem)()
                        If altra IsNot Me AndAlso altra.CheckBoxStyle = eCheckBoxStyle.RadioButton Then altra.Checked = False
                    Next
                End If
                Checked = True
            ElseIf _treStati Then
                CheckState = CType((_stato + 1) Mod 3, CheckState)
            Else
                Checked = Not Checked
            End If
            EseguiClick()
        End Sub
    End Class

    ''' <summary>Casella combinata: un ComboBox reale, che tiene elementi, testo e selezione.</summary>
    Public Class ComboBoxItem
        Inherits BaseItem

        Private ReadOnly _combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private _caratteri As Boolean

        Public Event SelectedIndexChanged As EventHandler
        Public Event LostFocus As EventHandler
        Public Event MouseLeave As EventHandler

        Public Sub New()
            AddHandler _combo.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, e)
            ' La scelta dell'utente vale come clic sull'elemento
            AddHandler _combo.SelectionChangeCommitted, Sub(s, e) EseguiClick()
            AddHandler _combo.LostFocus, Sub(s, e) RaiseEvent LostFocus(Me, e)
            AddHandler _combo.MouseLeave, Sub(s, e) RaiseEvent MouseLeave(Me, e)
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _combo.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _combo.SelectedIndex
            End Get
            Set(value As Integer)
                _combo.SelectedIndex = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return _combo.Text
            End Get
            Set(value As String)
                _combo.Text = value
            End Set
        End Property

        Public Property ComboWidth As Integer
            Get
                Return _combo.Width
            End Get
            Set(value As Integer)
                _combo.Width = value
            End Set
        End Property

        Public Property DropDownHeight As Integer
            Get
                Return _combo.DropDownHeight
            End Get
            Set(value As Integer)
                _combo.DropDownHeight = value
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return _combo.DropDownWidth
            End Get
            Set(value As Integer)
                _combo.DropDownWidth = value
            End Set
        End Property

        Public Property ItemHeight As Integer
            Get
                Return _combo.ItemHeight
            End Get
            Set(value As Integer)
                _combo.ItemHeight = value
            End Set
        End Property

        ''' <summary>Con True la casella elenca i tipi di carattere installati.</summary>
        Public Property FontCombo As Boolean
            Get
                Return _caratteri
            End Get
            Set(value As Boolean)
                If value AndAlso Not _caratteri Then
                    For Each famiglia In FontFamily.Families
                        _combo.Items.Add(famiglia.Name)
                    Next
                End If
                _caratteri = value
            End Set
        End Property

        Friend Overrides Function CreaControllo() As Control
            Return _combo
        End Function
    End Class

    ''' <summary>Casella di testo: un TextBox reale.</summary>
    Public Class TextBoxItem
        Inherits BaseItem

        Private ReadOnly _casella As New TextBox With {.Width = 120}

        Public Event KeyDown As KeyEventHandler

        Public Sub New()
            AddHandler _casella.KeyDown, Sub(s, e) RaiseEvent KeyDown(Me, e)
        End Sub

        ''' <summary>
        ''' This is stored only: the TextBox draws no watermark, unlike DotNetBar, whose text box
        ''' item can show a watermark.
        ''' </summary>
        Public Property WatermarkColor As Color

        Public Overrides Property Text As String
            Get
                Return _casella.Text
            End Get
            Set(value As String)
                _casella.Text = value
            End Set
        End Property

        Friend Overrides Function CreaControllo() As Control
            Return _casella
        End Function
    End Class

    ''' <summary>Etichetta: un Label reale, con immagine e testo.</summary>
    Public Class LabelItem
        Inherits BaseItem

        ''' <summary>
        ''' Colours, border and padding values are only stored. The Label ignores them and gets its
        ''' own padding from the image, while DotNetBar draws the label with these settings.
        ''' </summary>
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property BorderSide As eBorderSide
        Public Property BorderType As eBorderType
        Public Property CanCustomize As Boolean
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingTop As Integer
        Public Property SingleLineColor As Color

        Friend Overrides Sub AggiornaControllo(c As Control)
            MyBase.AggiornaControllo(c)
            ' L'immagine sta a sinistra del testo
            Dim l = DirectCast(c, System.Windows.Forms.Label)
            l.ImageAlign = ContentAlignment.MiddleLeft
            l.Padding = New Padding(If(Image Is Nothing, 0, Image.Width + 4), 2, 0, 2)
            l.MinimumSize = New Size(0, If(Image Is Nothing, 0, Image.Height + 4))
        End Sub
    End Class

    ''' <summary>Contenitore di elementi, in riga o in colonna: un pannello reale.</summary>
    Public Class ItemContainer
        Inherits BaseItem

        Private _orientamento As eOrientation
        Private _dimensioneMinima As Size

        ''' <summary>
        ''' Styles, alignments, spacing and title are stored but not applied. The panel shows no
        ''' title and spaces or aligns items only as FlowLayoutPanel does by default. DotNetBar
        ''' draws the title when TitleVisible is set and spaces items by ItemSpacing.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleMouseOverStyle As New ElementStyle
        Public Property HorizontalItemAlignment As eHorizontalItemsAlignment
        Public Property VerticalItemAlignment As eVerticalItemsAlignment
        Public Property ItemSpacing As Integer
        Public Property TitleText As String
        Public Property TitleVisible As Boolean

        Public Property LayoutOrientation As eOrientation
            Get
                Return _orientamento
            End Get
            Set(value As eOrientation)
                _orientamento = value
                Aggiorna()
            End Set
        End Property

        Public Property MinimumSize As Size
            Get
                Return _dimensioneMinima
            End Get
            Set(value As Size)
                _dimensioneMinima = value
                Aggiorna()
            End Set
        End Property

        Public Property FixedSize As Size
            Get
                Return _dimensioneMinima
            End Get
            Set(value As Size)
                MinimumSize = value
            End Set
        End Property

        Friend Overrides Function CreaControllo() As Control
            Dim p = NuovoPannello(False)
            Riempi(p, SubItems)
            Return p
        End Function

        Friend Overrides Sub AggiornaControllo(c As Control)
            MyBase.AggiornaControllo(c)
            Dim p = DirectCast(c, FlowLayoutPanel)
            p.FlowDirection = If(_orientamento = eOrientation.Vertical, FlowDirection.TopDown, FlowDirection.LeftToRight)
            p.MinimumSize = _dimensioneMinima
        End Sub

        Friend Overrides Sub SubItemsCambiati()
            If ControlloCreato Then Riempi(Controllo, SubItems)
        End Sub
    End Class

    ''' <summary>Galleria: un contenitore di dimensione fissa che scorre.</summary>
    Public Class GalleryContainer
        Inherits ItemContainer

        ''' <summary>
        ''' These settings are stored but unused. The gallery here is just a scrolling panel, with
        ''' no popup listing all items and no equal sizing of items, both of which DotNetBar's
        ''' gallery provides.
        ''' </summary>
        Public Property DefaultSize As Size
        Public Property EnableGalleryPopup As Boolean
        Public Property EqualItemSize As Boolean
        Public Property MultiLine As Boolean
        Public Property PopupUsesStandardScrollbars As Boolean

        Friend Overrides Sub AggiornaControllo(c As Control)
            MyBase.AggiornaControllo(c)
            Dim p = DirectCast(c, FlowLayoutPanel)
            p.AutoSize = False
            p.AutoScroll = True
            p.Size = If(MinimumSize.IsEmpty, DefaultSize, MinimumSize)
        End Sub
    End Class

    ''' <summary>Elemento che ospita un controllo.</summary>
    Public Class ControlContainerItem
        Inherits BaseItem

        ''' <summary>
        ''' This stub has no Control property and hosts nothing: the item shows only the base Label
        ''' with its text. DotNetBar's ControlContainerItem places a given control inside the bar.
        ''' </summary>
        Public Property AllowItemResize As Boolean
        Public Property MenuVisibility As eMenuVisibility
    End Class

    ''' <summary>
    ''' With no members of its own, the item appears as the base Label with its text and offers no
    ''' list, unlike DotNetBar's list box item.
    ''' </summary>
    Public Class ListBoxItem
        Inherits BaseItem
    End Class

    ''' <summary>
    ''' No chart is drawn here: the item is only the base Label. DotNetBar draws a small chart from
    ''' the item's data.
    ''' </summary>
    Public Class MicroChartItem
        Inherits BaseItem
    End Class

End Namespace

Namespace DevComponents.Editors

    ''' <summary>Voce di una casella combinata: mostra il proprio testo.</summary>
    Public Class ComboItem
        Inherits Component

        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
