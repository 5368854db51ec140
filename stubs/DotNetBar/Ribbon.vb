' Sostituto di DevComponents DotNetBar: barra multifunzione (RibbonControl, schede, pannelli, barre) e moduli.
' La barra mostra in alto la striscia con il pulsante dell'applicazione, le schede e gli altri elementi;
' sotto, il pannello della scheda scelta con le sue barre, i cui elementi sono controlli reali.

Namespace DevComponents.DotNetBar

    ''' <summary>Modulo in stile Office 2007.</summary>
    Public Class Office2007Form
        Inherits Form

        Public Property EnableGlass As Boolean
    End Class

    Public Class Office2007RibbonForm
        Inherits Office2007Form
    End Class

    Public Class RibbonForm
        Inherits Office2007RibbonForm
    End Class

    ''' <summary>Testi dei comandi della barra (personalizzazione della barra di accesso rapido).</summary>
    Public Class TestiRibbon
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

    ''' <summary>La barra multifunzione.</summary>
    Public Class RibbonControl
        Inherits Control

        Private ReadOnly _striscia As FlowLayoutPanel

        Public Sub New()
            _striscia = BaseItem.NuovoPannello(False)
            ' Gli elementi che non stanno nella larghezza vanno a capo
            _striscia.WrapContents = True
            _striscia.Dock = DockStyle.Top
            _striscia.MinimumSize = New Size(0, 32)
            Items = New SubItemsCollection(Me, AddressOf ElementiCambiati)
            QuickToolbarItems = New SubItemsCollection(Me, AddressOf ElementiCambiati)
            Controls.Add(_striscia)
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property QuickToolbarItems As SubItemsCollection
        Public ReadOnly Property TabGroups As New List(Of RibbonTabItemGroup)
        Public ReadOnly Property SystemText As New TestiRibbon
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CaptionVisible As Boolean
        Public Property KeyTipsFont As Font
        Public Property RibbonStripFont As Font
        Public Property Style As eDotNetBarStyle
        Public Property TabGroupHeight As Integer

        ' La striscia resta ultima nell'ordine dei controlli: viene agganciata per prima, in alto,
        ' e i pannelli delle schede riempiono il resto
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            _striscia.SendToBack()
        End Sub

        ' Sotto Mono una disposizione rimasta in sospeso (ResumeLayout(False)) non viene rifatta da sola
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Private Sub ElementiCambiati()
            BaseItem.Riempi(_striscia, QuickToolbarItems.Concat(Items))
            Dim schede = Items.OfType(Of RibbonTabItem)()
            Dim scelta = If(schede.FirstOrDefault(Function(t) t.Checked), schede.FirstOrDefault())
            If scelta IsNot Nothing Then SelezionaScheda(scelta)
        End Sub

        ''' <summary>Mostra il pannello della scheda scelta e nasconde gli altri.</summary>
        Friend Sub SelezionaScheda(scheda As RibbonTabItem)
            For Each t In Items.OfType(Of RibbonTabItem)()
                If t IsNot scheda AndAlso t.Checked Then t.Checked = False
                If t.Panel IsNot Nothing Then t.Panel.Visible = (t Is scheda)
            Next
        End Sub
    End Class

    ''' <summary>Scheda della barra: il clic la seleziona e ne mostra il pannello.</summary>
    Public Class RibbonTabItem
        Inherits ButtonItem

        Private _pannello As RibbonPanel

        Public Property Panel As RibbonPanel
            Get
                Return _pannello
            End Get
            Set(value As RibbonPanel)
                _pannello = value
                SelezioneCambiata()
            End Set
        End Property

        Public Sub [Select]()
            Checked = True
        End Sub

        Friend Overrides Sub SelezioneCambiata()
            Dim barra = If(Collezione Is Nothing, Nothing, TryCast(Collezione.Proprietario, RibbonControl))
            If Checked AndAlso barra IsNot Nothing Then barra.SelezionaScheda(Me)
        End Sub

        Friend Overrides Sub Premuto(origine As Control)
            Checked = True
            EseguiClick()
        End Sub
    End Class

    ''' <summary>Gruppo di schede: solo aspetto.</summary>
    Public Class RibbonTabItemGroup
        Inherits System.ComponentModel.Component

        Public Property Name As String
        Public Property GroupTitle As String
        Public Property Color As eRibbonTabGroupColor
        Public ReadOnly Property Style As New ElementStyle
    End Class

    ''' <summary>Pannello di una scheda: contiene le barre.</summary>
    Public Class RibbonPanel
        Inherits Panel

        ' Le barre che non stanno nella larghezza si raggiungono scorrendo
        Public Sub New()
            AutoScroll = True
        End Sub

        ' Mono riporta all'inizio il pannello che torna in vista senza ridisporre le barre, che resterebbero alte
        ' quanto tutto il pannello, con il titolo sotto la barra di scorrimento
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            PerformLayout()
        End Sub

        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
    End Class

    ''' <summary>Barra di un pannello: gli elementi in riga e il titolo sotto.</summary>
    Public Class RibbonBar
        Inherits Control

        Private ReadOnly _pannello As FlowLayoutPanel
        Private ReadOnly _titolo As New System.Windows.Forms.Label With {.Dock = DockStyle.Bottom, .Height = 18, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New()
            _pannello = BaseItem.NuovoPannello(False)
            _pannello.AutoSize = False
            _pannello.Dock = DockStyle.Fill
            Items = New SubItemsCollection(Me, Sub() BaseItem.Riempi(_pannello, Items))
            Controls.Add(_pannello)
            Controls.Add(_titolo)
            ' La larghezza segue quella degli elementi
            AutoSize = True
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property BackgroundMouseOverStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public ReadOnly Property TitleStyleMouseOver As New ElementStyle
        Public Property AutoOverflowEnabled As Boolean
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DialogLauncherVisible As Boolean
        Public Property DragDropSupport As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property VerticalItemAlignment As eVerticalItemsAlignment

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            _titolo.Text = Text
        End Sub

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Return New Size(Math.Max(_pannello.GetPreferredSize(Size.Empty).Width, _titolo.PreferredWidth) + 6, Height)
        End Function
    End Class

End Namespace
