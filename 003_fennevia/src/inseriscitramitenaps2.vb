' Lets the user choose a scanner driver and source and set scan options, then runs the bundled
' naps2.console program to produce a PDF that goes to whichever caller the page field names.
' Settings persist between sessions as key=value lines in impostazioni_naps2.dll: Load reads them
' through ReadIniData, and salvafileini writes them back through WriteIniData before each scan.
' ButtonX1_Click turns the combo and slider values into profiles.xml, which the console run
' selects with -p fennevia. It then waits for the process, can export a bitmap for QR reading, and
' dispatches on page. The driver radio handlers fill lista_sorgente, and for WIA also the
' deviceinfo array that the scan later reads back by index.
Imports System.IO
Imports System.Xml
Imports System.Text
Public Class inseriscitramitenaps2
#Region "Dichiarazione variabili"
    ''' <summary>
    ''' Set by the caller before showing the form. ButtonX1_Click compares it with
    ''' inseriscipiudocumenti, inserisciallegato, visualizzaacquisisciallegato and
    ''' visualizzaacquisisci to pick the file name, the output folder and where the PDF goes; any
    ''' other value, including an empty one, falls through to inseriscidocumenti.acquisisci_final.
    ''' </summary>
    Public page As String
    ''' <summary>
    ''' WIA device IDs, filled from index 1 by ck_driver_wia_CheckedChanged so that list item k
    ''' pairs with deviceinfo(k + 1). The scan writes deviceinfo(SelectedIndex + 1) as the profile
    ''' ID. Index 0 stays empty.
    ''' </summary>
    Dim deviceinfo(200) As String
    ''' <summary>
    ''' With passanumeroprotocollo, used only to build file names for the two visualizza pages; e.g.
    ''' 12 and "7" give a name starting ID12-prot.7.
    ''' </summary>
    Public passaidappoggiovisualizza As Integer
    Public passanumeroprotocollo As String
    ''' <summary>
    ''' Set to 1 by ProcessExited when the scan process exits.
    ''' </summary>
    Dim waitscan As Integer = 0
    ''' <summary>
    ''' Receives the scanned file name plus .pdf, without folder, for the visualizza pages; it is
    ''' public so it can be read from outside the form.
    ''' </summary>
    Public nomefileacquisito As String

#End Region
    Private Sub bt_chiudi_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    
    ''' <summary>
    ''' Sets one key by rewriting the whole file. Existing lines are loaded into tmpDoc, the value
    ''' of a matching key is replaced, and the key is appended if absent. Blank lines and lines
    ''' without '=' take a slot but stay empty and are dropped on write, as is any pair whose value
    ''' is empty. Writing an empty value therefore removes the key, which bt_avanzate_naps2_Click
    ''' relies on to clear the naps2esterno keys. Errors are caught without being reported.
    ''' </summary>
    Public Sub WriteIniData(ByVal nomefile As String, ByVal Param_PropName As String, ByVal Param_PropValue As String)
        Dim lReader As StreamReader
        Dim iWriter As StreamWriter
        Dim appo As String
        Dim iStrings() As String
        ' tmpDoc(0, n) holds the key and tmpDoc(1, n) the value. Only the second dimension grows,
        ' because ReDim Preserve can change only the last dimension.
        Dim tmpDoc(1, 0) As String
        Dim i As Integer
        Dim found As Boolean
        Try
            If System.IO.File.Exists(nomefile) Then
                'Leggi tutto il file INI in memoria
                lReader = New StreamReader(nomefile)
                Do
                    appo = lReader.ReadLine()
                    If appo IsNot Nothing Then
                        If Not appo = "" Then
                            ' Grows before the split so that column i always exists, even for a
                            ' line without '=' whose slot is then left empty.
                            ReDim Preserve tmpDoc(1, i)
                            iStrings = appo.Split("=")
                            If iStrings.GetUpperBound(0) > 0 Then
                                tmpDoc(0, i) = iStrings(0)
                                tmpDoc(1, i) = iStrings(1)
                                ' Every line with this key is updated, so duplicate keys all
                                ' receive the new value.
                                If iStrings(0) = Param_PropName Then
                                    tmpDoc(1, i) = Param_PropValue
                                    found = True
                                End If
                            End If
                            i = i + 1
                        End If
                    End If
                Loop Until appo Is Nothing

                lReader.Close()
            End If
            lReader = Nothing

            ' Missing file or missing key: the pair goes into column i, one past the last line
            ' read. For a new file i is 0, so the initial slot is reused; after three lines it is
            ' column 3.
            If Not found Then
                ReDim Preserve tmpDoc(1, i)
                tmpDoc(0, i) = Param_PropName
                tmpDoc(1, i) = Param_PropValue
            End If

            'Usa un writer per salvare le modifiche
            iWriter = File.CreateText(nomefile)
            ' The file was just recreated empty by CreateText, so only pairs with a non-empty
            ' value survive this loop.
            For i = 0 To tmpDoc.GetUpperBound(1)
                If Not tmpDoc(1, i) = "" Then iWriter.WriteLine(tmpDoc(0, i) & "=" & tmpDoc(1, i))
            Next i
            iWriter.Close()
            iWriter = Nothing
        Catch ex As Exception
        Finally
            iWriter = Nothing
            lReader = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file line by line and returns the value from the last line whose key equals
    ''' Param_PropName. It returns an empty string if the key is missing, the file is absent or
    ''' reading fails. Keys are not trimmed, so a line "dpi =200" does not match "dpi".
    ''' </summary>
    Public Function ReadIniData(ByVal nomefile As String, ByVal Param_PropName As String) As String
        Dim iReader As StreamReader
        Try
            Dim itempori As String
            Dim iStrings() As String, tempOutput As String = ""
            iReader = New StreamReader(nomefile)
            Do
                itempori = iReader.ReadLine()
                If itempori IsNot Nothing Then
                    If Not itempori = "" Then
                        iStrings = itempori.Split("=")
                        ' An upper bound above 0 means at least one '=' was found; the value taken
                        ' is the text after the first '=' up to any second one.
                        If iStrings.GetUpperBound(0) > 0 AndAlso iStrings(0) = Param_PropName Then
                            tempOutput = iStrings(1)
                        End If
                    End If
                End If
            Loop Until itempori Is Nothing
            iReader.Close()
            iReader = Nothing
            Return tempOutput
        Catch ex As Exception
            Return ""
        Finally
            iReader = Nothing
        End Try
    End Function
    Private Sub chiudi_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch oException As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Checks permissions and fills the option lists with fixed entries, then overwrites them from
    ''' the settings file if it exists. Without the file, the defaults are 200 DPI, quality 95 and
    ''' OCR on.
    ''' </summary>
    Private Sub acquisizione_naps2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A user without documenti_inserisci is refused unless the id text is Programmatore. Close
        ' and Exit Sub inside Load stop the form before any setup below runs.
        If Not login.documenti_inserisci Then
            If login.txt_idutente.Text <> "Programmatore" Then
                ' Disposing the default instance first makes the next access to msg_show create a
                ' fresh form, so the texts below start from a clean dialog. The same pattern is
                ' used for titolo_allegati and gestione_errore.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
                Exit Sub
            End If
        End If


        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        ' Setting TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
    
        KryptonPanel4.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel4.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        ' These item texts are the exact strings ButtonX1_Click maps to profile values (Piano to
        ' Glass, and so on). Renaming one here needs the same change there, or the matching
        ' profile element is written empty.
        alimentazione_carta.Items.Add("Piano")
        alimentazione_carta.Items.Add("Caricatore")
        alimentazione_carta.Items.Add("Front/Retro")
        alimentazione_carta.SelectedIndex = 0

        prof_bit.Items.Add("Colore a 24 Bit")
        prof_bit.Items.Add("Scala di Grigio")
        prof_bit.Items.Add("Bianco e Nero")
        prof_bit.SelectedIndex = 0


        allineamento.Items.Add("Destra")
        allineamento.Items.Add("Centro")
        allineamento.Items.Add("Sinistra")
        allineamento.SelectedIndex = 0

        scala.Items.Add("1:1")
        scala.Items.Add("1:2")
        scala.Items.Add("1:4")
        scala.Items.Add("1:8")
        scala.SelectedIndex = 0

        dimensione_pagina.Items.Add("A4")
        dimensione_pagina.Items.Add("A5")
        dimensione_pagina.Items.Add("A3")
        dimensione_pagina.Items.Add("B4")
        dimensione_pagina.SelectedIndex = 0

        dpi.Items.Add("100")
        dpi.Items.Add("150")
        dpi.Items.Add("200")
        dpi.Items.Add("300")
        dpi.Items.Add("400")
        dpi.Items.Add("600")
        dpi.Items.Add("800")
        dpi.Items.Add("1200")
        ' Index 2 selects 200 DPI. Together with quality 90 these match the minimums the QR
        ' warning at the end of Load checks.
        dpi.SelectedIndex = 2
        compressione.Value = 90
        If File.Exists(Application.StartupPath & "\impostazioni_naps2.dll") Then
            Try
                ' Setting Checked raises that radio's CheckedChanged handler, which fills
                ' lista_sorgente, so the source list already exists when sorgente_scanner is read
                ' below. A value other than the three names leaves every driver radio unchecked.
                If ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "driver_sorgente") = "twain" Then
                    ck_driver_twain.Checked = True
                ElseIf ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "driver_sorgente") = "wia" Then
                    ck_driver_wia.Checked = True
                ElseIf ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "driver_sorgente") = "naps2esterno" Then
                    ck_driver_avanzata.Checked = True
                End If
            Catch ex As Exception
                ck_driver_wia.Checked = True
            End Try
            loading.Pausa(900)
            Try
                loading.Pausa(9000)
                ' For the external profile, the saved source name is the only list item, so it is
                ' added before Text is set. For WIA and TWAIN, the CheckedChanged handler has
                ' already filled the list.
                If ck_driver_avanzata.Checked Then
                    lista_sorgente.Items.Add(ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "sorgente_scanner"))
                    loading.Pausa(0)
                    lista_sorgente.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "sorgente_scanner")
                Else
                    lista_sorgente.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "sorgente_scanner")
                End If

                ' The True/False strings from Checked.ToString and the integers from
                ' Value.ToString are converted back implicitly. An empty or unparsable value
                ' throws, and the outer Catch then skips every later setting in this block.
                ck_interfaccia.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "interfaccia")
                ck_interfaccia1.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "interfaccia1")
                allineamento.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "allineamento")
                scala.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "scala")
                alimentazione_carta.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "alimentazione_carta")
                prof_bit.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "prof_bit")
                dimensione_pagina.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "dimensione_pagina")
                dpi.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "dpi")
                luminosita.Value = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "luminosita")
                contrasto.Value = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "contrasto")
                compressione.Value = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "compressione")
                soglia_bianco.Value = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "soglia_bianco")
                elimina_page_vuote.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "elimina_page_vuote")
                capovolgi_front_retro.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "capovolgi_front_retro")
                adatta_pagina.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "adatta_pagina")
                allinea_pagine.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "allinea_pagine")
                Try
                    ' ocr has its own Try, so a missing or unreadable ocr key falls back to
                    ' quality 95 with OCR on and keeps the values already loaded.
                    ck_ocr.Checked = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "ocr")
                Catch ex As Exception
                    compressione.Value = 95
                    ck_ocr.Checked = True
                End Try

            Catch ex As Exception

            End Try

        Else
            ' No settings file: quality 95 and OCR on, with the list defaults chosen above.
            compressione.Value = 95
            ck_ocr.Checked = True
        End If

        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent using integer division.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
        ' When the calling form asks for QR reading, warns if quality is below 90 or DPI below
        ' 200; e.g. 150 DPI at quality 95 shows the message, and 200 DPI at 90 does not.
        If inseriscidocumenti.ck_qrcode.Checked Then
            If compressione.Value < 90 Or CInt(dpi.Text) < 200 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Impostazioni consigliate."
                msg_show.testo.Text = "Per una corretta lettura dei codice QRcode si consiglia di aumentare la qualità della scansione.." & vbNewLine & vbNewLine & "Si consiglia un minimo di 200 DPI e di impostare la qualità almeno a 90%."
                msg_show.icona = "info"
                msg_show.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a random string of the given length from ASCII digits and letters. Next(48, 123)
    ''' yields 48 to 122, and draws that land in the punctuation gaps 58 to 64 and 91 to 96 are
    ''' redrawn. The Static Random is created once and then reused on later calls, so calls made in
    ''' quick succession still differ.
    ''' </summary>
    Public Function Genera(ByVal lunghezzaPassword As Integer) As String
        Static generatore As New Random()
        Dim fraseSegreta As New StringBuilder(lunghezzaPassword)
        For i As Integer = 1 To lunghezzaPassword
            Dim codiceCarattere As Integer
            Do
                codiceCarattere = generatore.[Next](48, 123)
            Loop Until (codiceCarattere >= 48 AndAlso codiceCarattere <= 57) OrElse _
                       (codiceCarattere >= 65 AndAlso codiceCarattere <= 90) OrElse _
                       (codiceCarattere >= 97 AndAlso codiceCarattere <= 122)
            fraseSegreta.Append(Convert.ToChar(codiceCarattere))
        Next
        Return fraseSegreta.ToString()
    End Function
    ''' <summary>
    ''' Saves each option with one WriteIniData call per key, and each call rereads and rewrites the
    ''' whole file. Checked values are stored as True/False and sliders as integers, in the form
    ''' Load converts back. An empty driver_sorgente or sorgente_scanner removes that key, because
    ''' WriteIniData drops empty values.
    ''' </summary>
    Sub salvafileini()
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "versione_driver", versione_driver.Text)
        Dim driver_sorgente As String = ""
        If ck_driver_twain.Checked = True Then
            driver_sorgente = "twain"
        ElseIf ck_driver_wia.Checked = True Then
            driver_sorgente = "wia"
        ElseIf ck_driver_avanzata.Checked = True Then
            driver_sorgente = "naps2esterno"
        End If
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "driver_sorgente", driver_sorgente)


        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "sorgente_scanner", lista_sorgente.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "interfaccia", ck_interfaccia.Checked.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "interfaccia1", ck_interfaccia1.Checked.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "allineamento", allineamento.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "scala", scala.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "alimentazione_carta", alimentazione_carta.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "prof_bit", prof_bit.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "dimensione_pagina", dimensione_pagina.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "dpi", dpi.Text)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "luminosita", luminosita.Value.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "contrasto", contrasto.Value.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "compressione", compressione.Value.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "elimina_page_vuote", elimina_page_vuote.Checked.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "capovolgi_front_retro", capovolgi_front_retro.Checked.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "adatta_pagina", adatta_pagina.Checked.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "soglia_bianco", soglia_bianco.Value.ToString)
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "allinea_pagine", allinea_pagine.Checked.ToString)
        ' Passes a Boolean where a String is expected; VB converts it to True or False, the same
        ' text as the other Checked keys.
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "ocr", ck_ocr.Checked)
    End Sub
    ''' <summary>
    ''' Raised on a worker thread, not the UI thread, because EnableRaisingEvents is set on the scan
    ''' process.
    ''' </summary>
    Private Sub ProcessExited(ByVal sender As Object, ByVal e As EventArgs)
        waitscan = 1
    End Sub
 
    ''' <summary>
    ''' Runs the whole scan. It validates the source, maps each option to the profile's value text,
    ''' rewrites profiles.xml, saves the settings and builds a file name. It then runs the console
    ''' scanner synchronously on the UI thread and hands the PDF to the target named by page. The
    ''' form closes through Timer1 only after a successful run, and the Finally closes the wait
    ''' window on every path.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Try
            ' An empty source stops here before any file is written; the Catch shows the same
            ' message.
            If Len(lista_sorgente.Text) < 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore Scanner."
                msg_show.testo.Text = "Errore acquisizione documento." & vbCrLf & "Verificare la sorgente e riprovare"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
        Catch ex As Exception
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore Scanner."
            msg_show.testo.Text = "Errore acquisizione documento." & vbCrLf & "Verificare la sorgente e riprovare"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End Try
        attendere.Show()
        Try

            
            ' Each mapping below turns a display text from Load into the value the profile
            ' expects. Text outside the list leaves an empty string, so that element is written
            ' empty.
            Dim carta As String = ""
            If alimentazione_carta.Text = "Piano" Then
                carta = "Glass"
            ElseIf alimentazione_carta.Text = "Caricatore" Then
                carta = "Feeder"
            ElseIf alimentazione_carta.Text = "Front/Retro" Then
                carta = "Duplex"
            End If

            ' ck_interfaccia gives UseNativeUI false and ck_interfaccia1 gives true; with neither
            ' checked the element is empty.
            Dim interfaccia_nativa As String = ""
            If ck_interfaccia.Checked = True Then
                interfaccia_nativa = "false"
            ElseIf ck_interfaccia1.Checked = True Then
                interfaccia_nativa = "true"
            End If

            Dim profbit As String = ""
            If prof_bit.Text = "Colore a 24 Bit" Then
                profbit = "C24Bit"
            ElseIf prof_bit.Text = "Scala di Grigio" Then
                profbit = "Grayscale"
            ElseIf prof_bit.Text = "Bianco e Nero" Then
                profbit = "BlackWhite"
            End If

            Dim allineam As String = ""
            If allineamento.Text = "Destra" Then
                allineam = "Right"
            ElseIf allineamento.Text = "Centro" Then
                allineam = "Center"
            ElseIf allineamento.Text = "Sinistra" Then
                allineam = "Left"
            End If

            Dim scal As String = ""
            If scala.Text = "1:1" Then
                scal = "OneToOne"
            ElseIf scala.Text = "1:2" Then
                scal = "OneToTwo"
            ElseIf scala.Text = "1:4" Then
                scal = "OneToFour"
            ElseIf scala.Text = "1:8" Then
                scal = "OneToEight"
            End If
            Dim dimensione_pag As String = ""

            If dimensione_pagina.Text = "A4" Then
                dimensione_pag = "A4"
            ElseIf dimensione_pagina.Text = "A5" Then
                dimensione_pag = "A5"
            ElseIf dimensione_pagina.Text = "A3" Then
                dimensione_pag = "A3"
            ElseIf dimensione_pagina.Text = "B4" Then
                dimensione_pag = "B4"
            End If


            Dim dpi_impostazione As String = ""
            If dpi.Text = "100" Then
                dpi_impostazione = "Dpi100"
            ElseIf dpi.Text = "150" Then
                dpi_impostazione = "Dpi150"
            ElseIf dpi.Text = "200" Then
                dpi_impostazione = "Dpi200"
            ElseIf dpi.Text = "300" Then
                dpi_impostazione = "Dpi300"
            ElseIf dpi.Text = "400" Then
                dpi_impostazione = "Dpi400"
            ElseIf dpi.Text = "600" Then
                dpi_impostazione = "Dpi600"
            ElseIf dpi.Text = "800" Then
                dpi_impostazione = "Dpi800"
            ElseIf dpi.Text = "1200" Then
                dpi_impostazione = "Dpi1200"
            End If
            loading.Pausa(900)
            Dim versione_wia As String = ""
            ' Any text other than exactly Wia 1.0, including the TWAIN entry Standard, becomes
            ' Wia20.
            If versione_driver.Text = "Wia 1.0" Then
                versione_wia = "Wia10"
            Else
                versione_wia = "Wia20"
            End If

            ' Only wia or twain is set here. With the external profile selected, driver_sorgente
            ' stays empty and the device and driver values come from the naps2esterno keys
            ' instead.
            Dim driver_sorgente As String = ""
            If ck_driver_wia.Checked = True Then
                driver_sorgente = "wia"
            ElseIf ck_driver_twain.Checked = True Then
                driver_sorgente = "twain"
            End If
            loading.Pausa(9)


            Try
                ' A failed delete is ignored; File.CreateText below truncates any remaining file
                ' anyway.
                If System.IO.File.Exists(Application.StartupPath & "\Naps2\data\profiles.xml") = True Then
                    File.Delete(Application.StartupPath & "\Naps2\data\profiles.xml")
                End If
            Catch ex As Exception

            End Try
          
            loading.Pausa(9000)

            ' Writes a single ScanProfile marked IsDefault, with every option filled from the
            ' mapped values above or from fixed values.
            Dim stream2__2 As StreamWriter = File.CreateText(Application.StartupPath & "\Naps2\data\profiles.xml")
            stream2__2.WriteLine("<?xml version=""1.0""?>")
            stream2__2.WriteLine("<ArrayOfScanProfile xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">")
            stream2__2.WriteLine("<ScanProfile>")
            stream2__2.WriteLine("<Device>")
            If ck_driver_avanzata.Checked Then
                ' The external profile reuses the ID, Name and DriverName that
                ' bt_avanzate_naps2_Click copied from the profiles.xml NAPS2 itself saved.
                stream2__2.WriteLine("<ID>" & ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternoid") & "</ID>")
                stream2__2.WriteLine("<Name>" & ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternonome") & "</Name>")
            Else
                If driver_sorgente = "wia" Then
                    ' WIA writes the device ID kept by the WIA handler, offset by one because
                    ' deviceinfo was filled from index 1. TWAIN writes the product name for both
                    ' ID and Name.
                    stream2__2.WriteLine("<ID>" & deviceinfo(lista_sorgente.SelectedIndex + 1).ToString & "</ID>")
                Else
                    stream2__2.WriteLine("<ID>" & lista_sorgente.Text & "</ID>")
                End If

                stream2__2.WriteLine("<Name>" & lista_sorgente.Text & "</Name>")
            End If


            stream2__2.WriteLine("</Device>")
            If ck_driver_avanzata.Checked Then
                stream2__2.WriteLine("<DriverName>" & ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternotipo") & "</DriverName>")
            Else
                stream2__2.WriteLine("<DriverName>" & driver_sorgente & "</DriverName>")
            End If

            ' Must match the "-p fennevia" argument given to naps2.console below.
            stream2__2.WriteLine("<DisplayName>fennevia</DisplayName>")
            stream2__2.WriteLine("<IconID>0</IconID>")
            stream2__2.WriteLine("<MaxQuality>false</MaxQuality>")
            stream2__2.WriteLine("<IsDefault>true</IsDefault>")
            stream2__2.WriteLine("<Version>2</Version>")

            stream2__2.WriteLine("<UseNativeUI>" & interfaccia_nativa & "</UseNativeUI>")
            stream2__2.WriteLine("<AfterScanScale>" & scal & "</AfterScanScale>")
            stream2__2.WriteLine("<Brightness>" & luminosita.Value.ToString & "</Brightness>")
            stream2__2.WriteLine("<Contrast>" & contrasto.Value.ToString & "</Contrast>")
            stream2__2.WriteLine("<BitDepth>" & profbit & "</BitDepth>")
            stream2__2.WriteLine("<PageAlign>" & allineam & "</PageAlign>")
            stream2__2.WriteLine("<PageSize>" & dimensione_pag & "</PageSize>")
            stream2__2.WriteLine("<Resolution>" & dpi_impostazione & "</Resolution>")
            stream2__2.WriteLine("<PaperSource>" & carta & "</PaperSource>")
            stream2__2.WriteLine("<EnableAutoSave>false</EnableAutoSave>")

            stream2__2.WriteLine("<Quality>" & compressione.Value.ToString & "</Quality>")
            ' Lower-cased because Boolean.ToString gives True/False, while the profile uses
            ' true/false.
            stream2__2.WriteLine("<AutoDeskew>" & allinea_pagine.Checked.ToString.ToLower & "</AutoDeskew>")
            stream2__2.WriteLine("<BrightnessContrastAfterScan>false</BrightnessContrastAfterScan>")
            stream2__2.WriteLine("<ForcePageSize>" & adatta_pagina.Checked.ToString.ToLower & "</ForcePageSize>")
            stream2__2.WriteLine("<ForcePageSizeCrop>false</ForcePageSizeCrop>")
            stream2__2.WriteLine("<TwainImpl>Default</TwainImpl>")
            stream2__2.WriteLine("<ExcludeBlankPages>" & elimina_page_vuote.Checked.ToString.ToLower & "</ExcludeBlankPages>")
            stream2__2.WriteLine("<BlankPageWhiteThreshold>" & soglia_bianco.Value.ToString & "</BlankPageWhiteThreshold>")
            stream2__2.WriteLine("<BlankPageCoverageThreshold>25</BlankPageCoverageThreshold>")
            stream2__2.WriteLine("<WiaOffsetWidth>false</WiaOffsetWidth>")
            stream2__2.WriteLine("<WiaRetryOnFailure>false</WiaRetryOnFailure>")
            stream2__2.WriteLine("<WiaDelayBetweenScans>false</WiaDelayBetweenScans>")
            stream2__2.WriteLine("<WiaDelayBetweenScansSeconds>2</WiaDelayBetweenScansSeconds>")
            stream2__2.WriteLine("<WiaVersion>" & versione_wia & "</WiaVersion>")
            stream2__2.WriteLine("<FlipDuplexedPages>" & capovolgi_front_retro.Checked.ToString.ToLower & "</FlipDuplexedPages>")

            stream2__2.WriteLine("</ScanProfile>")
            stream2__2.WriteLine("</ArrayOfScanProfile>")
            stream2__2.Flush()
            stream2__2.Close()
            loading.Pausa(10)

            ' Settings are saved only after the profile is complete, so an exception above leaves
            ' the previous settings file unchanged.
            Call salvafileini()
            ' The default name is three random groups of 15, 8 and 6 characters joined by - and _,
            ' 31 characters in all. For the visualizza pages, ID 12 with protocol 7 gives
            ' ID12-prot.7-allegato_abc-def, or ID12-prot.7abc-def without the allegato part.
            Dim nomefile As String = Genera(15) & "-" & Genera(8) & "_" & Genera(6)
            If page = "visualizzaacquisisciallegato" Then
                nomefile = "ID" & passaidappoggiovisualizza & "-prot." & passanumeroprotocollo & "-allegato_" & Genera(3) & "-" & Genera(3)
            End If
            If page = "visualizzaacquisisci" Then
                nomefile = "ID" & passaidappoggiovisualizza & "-prot." & passanumeroprotocollo & Genera(3) & "-" & Genera(3)
            End If

            ' Both paths still lack an extension; .pdf and .bmp are appended later. The temp
            ' subfolder is used only for inseriscipiudocumenti.
            Dim percorso_file As String = loading.percorsodoc.Text & "\"
            percorso_file = percorso_file & nomefile
            Dim percorso_file_temp As String = loading.percorsodoc.Text & "\" & "temp" & "\"
            percorso_file_temp = percorso_file_temp & nomefile

            testo_out.Text = ""
            testo_out.Text = Now & vbCrLf
            TextBox1.Visible = True
            bt_opzioni_scanner.Visible = True

            ' OutputDataReceived is raised off the UI thread, and prg_OutputDataReceived posts the
            ' append to TextBox1 to the UI thread. This switch is process-wide: it turns off the cross-thread
            ' check for every control, not just this form.
            Control.CheckForIllegalCrossThreadCalls = False
            ' WaitForExit below blocks the UI thread, so the lines prg_OutputDataReceived posts to
            ' TextBox1 are appended only when the UI thread processes messages again.
            Dim prg As New System.Diagnostics.Process()
            prg.StartInfo.UseShellExecute = False
            prg.StartInfo.CreateNoWindow = True
            prg.StartInfo.RedirectStandardOutput = True
            prg.StartInfo.FileName = Application.StartupPath & "\Naps2\App\naps2.console"
            prg.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            AddHandler prg.OutputDataReceived, AddressOf prg_OutputDataReceived
            prg.EnableRaisingEvents = True
            AddHandler prg.Exited, New EventHandler(AddressOf ProcessExited)

            ' OCR adds --enableocr with the language code ita. An unchecked box adds no OCR
            ' arguments.
            Dim ocr As String = " --enableocr  --ocrlang " & Chr(34) & "ita" & Chr(34)
            If ck_ocr.Checked = False Then
                ocr = ""
            End If

            Dim percorsofile As String
            percorsofile = percorso_file & ".pdf"
            If page = "inseriscipiudocumenti" Then
                percorsofile = percorso_file_temp & ".pdf"
            End If

            ' The output path is wrapped in Chr(34) quotes so a folder with spaces stays one
            ' argument, and -p names the profile written above.
            prg.StartInfo.Arguments = "-o " & Chr(34) & percorsofile & Chr(34) & " -p  fennevia -v -f" & ocr & " --progress --pdfcompat A3-b "

            
            prg.Start()
            prg.BeginOutputReadLine()
            prg.WaitForExit()
            prg.Close()

            
            ' No PDF after the process exits means nothing was scanned. The method returns without
            ' dispatching, and the form stays open because Timer1 is not started.
            If System.IO.File.Exists(percorsofile) = False Then
                attendere.Close()
                Exit Sub
            End If

            ' For QR reading, a second console run takes the PDF as input with -i and exports it
            ' to percorso_file plus .bmp in the main folder, even when the PDF itself is in the
            ' temp folder.
            If inseriscidocumenti.ck_qrcode.Checked Then
                Dim prg1 As New System.Diagnostics.Process()
                prg1.StartInfo.UseShellExecute = False
                prg1.StartInfo.CreateNoWindow = True
                prg1.StartInfo.RedirectStandardOutput = True
                prg1.StartInfo.FileName = Application.StartupPath & "\Naps2\App\naps2.console"
                prg1.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                AddHandler prg1.OutputDataReceived, AddressOf prg_OutputDataReceived
                prg1.StartInfo.Arguments = "-i " & Chr(34) & percorsofile & Chr(34) & " -n 0 " & "-o " & Chr(34) & percorso_file & Chr(34) & ".bmp"
                prg1.Start()
                prg1.BeginOutputReadLine()
                prg1.WaitForExit()
                ' Checks for the file only while the export process is still running. The branches
                ' below spin on their PDF with no delay or timeout.
                Do
                Loop While System.IO.File.Exists(percorso_file & ".bmp") = False AndAlso Not prg1.HasExited
                prg1.Close()
            End If
            ' Each branch waits until its PDF is visible on disk before using it.
            If page = "inseriscipiudocumenti" Then
                Do
                Loop While System.IO.File.Exists(percorso_file_temp & ".pdf") = False
                If inseriscidocumenti.ck_qrcode.Checked Then
                    ' leggi_idqrcode reads the .bmp exported above, which exists only when
                    ' ck_qrcode is checked, so the same condition guards it.
                    inseriscidocumenti.leggi_idqrcode(percorso_file & ".bmp")
                End If
                ' The row holds the temp path as item text, then the displayed file name, then the
                ' size from visualizza.restituiscidimensionefile.
                Dim lstItem As ListViewItem = inseriscipiudocumenti.ListView1.Items.Add(percorso_file_temp & ".pdf", 0)
                lstItem.SubItems.Add(nomefile & ".pdf")
                lstItem.SubItems.Add(visualizza.restituiscidimensionefile(percorso_file_temp & ".pdf"))
            ElseIf page = "inserisciallegato" Then
                Do
                Loop While System.IO.File.Exists(percorso_file & ".pdf") = False
                ' Asks for a title through titolo_allegati, then passes the PDF path and the
                ' title, filtered by loading.rimuovicaratterinonvalidi, to
                ' inseriscidocumenti.inserisciallegato.
                titolo_allegati.Dispose()
                titolo_allegati.nome_allegato.Text = System.IO.Path.GetFileName(percorso_file & ".pdf")
                titolo_allegati.ShowDialog()
                Call inseriscidocumenti.inserisciallegato(percorso_file & ".pdf", loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text))
            ElseIf page = "visualizzaacquisisciallegato" Then
                Do
                Loop While System.IO.File.Exists(percorso_file & ".pdf") = False
                ' Stores the name with extension in nomefileacquisito and then shows the title
                ' dialog.
                nomefileacquisito = nomefile & ".pdf"
                titolo_allegati.Dispose()
                titolo_allegati.nome_allegato.Text = System.IO.Path.GetFileName(percorso_file & ".pdf")
                titolo_allegati.ShowDialog()
            ElseIf page = "visualizzaacquisisci" Then
                Do
                Loop While System.IO.File.Exists(percorso_file & ".pdf") = False
                nomefileacquisito = nomefile & ".pdf"
            Else
                Do
                Loop While System.IO.File.Exists(percorso_file & ".pdf") = False
                ' Passes the path and name without extension; the name with .pdf is stored in
                ' inseriscidocumenti.nomedelfileacquisito first.
                inseriscidocumenti.nomedelfileacquisito = nomefile & ".pdf"
                inseriscidocumenti.acquisisci_final(percorso_file, nomefile)
            End If
            loading.Pausa(9000)
            attendere.Close()
            ' Timer1 closes the form on its first tick, once this handler has returned.
            Timer1.Start()
        Catch ex As Exception
            ' Logs four lines (separator, message, stack trace with spaces removed, separator) and
            ' shows the same details in gestione_errore.
            Call loading.ScriviLogErroreData("  ***  ", False)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            Call loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Also runs after the early return for a missing PDF, where attendere was already
            ' closed.
            attendere.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and posts the line to the UI thread; with no window yet there is
    ''' nothing to show, so the line is dropped. e.Data is Nothing when the stream ends, which adds
    ''' a final empty line.
    ''' </summary>
    Private Sub prg_OutputDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs)

        ' Copies e.Data to a local first, so the delegate posted to the UI thread appends that
        ' exact line.
        Dim riga As String = e.Data
        If TextBox1.IsHandleCreated Then TextBox1.BeginInvoke(New MethodInvoker(Sub() TextBox1.AppendText(riga & vbCrLf)))

    End Sub
    ''' <summary>
    ''' Bound to compressione through Handles; shows the quality value as a percentage in
    ''' Label_qualita.
    ''' </summary>
    Private Sub Slider1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles compressione.ValueChanged
        Label_qualita.Text = compressione.Value.ToString & "%"
    End Sub


    Private Sub contrasto_ValueChanged(sender As System.Object, e As System.EventArgs) Handles contrasto.ValueChanged
        Label_contrasto.Text = contrasto.Value.ToString & "%"
    End Sub

    ''' <summary>
    ''' Runs both when WIA becomes checked and when it becomes unchecked. The source list is cleared
    ''' either way and refilled only when WIA is checked, through the WIA DeviceManager created
    ''' late-bound by name.
    ''' </summary>
    Private Sub ck_driver_wia_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_driver_wia.CheckedChanged

        If ck_driver_avanzata.Checked Then
            bt_avanzate_naps2.Visible = True
        Else
            bt_avanzate_naps2.Visible = False
        End If

        Try
            lista_sorgente.Items.Clear()
            If ck_driver_wia.Checked Then
                Dim deviceManager As Object
                deviceManager = CreateObject("WIA.DeviceManager")
                Dim itemdevice As String = 1
                ' DeviceInfos is indexed from 1, so the loop starts at 1 and deviceinfo uses the
                ' same index.
                For DeviceID As Object = 1 To deviceManager.DeviceInfos.Count
                    lista_sorgente.Items.Add(deviceManager.DeviceInfos(DeviceID).Properties("Name").Value)
                    deviceinfo(DeviceID) = deviceManager.DeviceInfos(DeviceID).DeviceID
                Next
                deviceManager = Nothing

                versione_driver.Items.Clear()
                versione_driver.Items.Add("Wia 1.0")
                versione_driver.Items.Add("Wia 2.0")
                loading.Pausa(90)
                Try
                    ' Restores the saved WIA version text, and the checks below pick a default
                    ' when it is too short.
                    versione_driver.Text = ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "versione_driver")
                Catch ex As Exception

                End Try
                loading.Pausa(90)
                ' A source name of two or more characters, already restored by Load, is kept;
                ' otherwise the first device is selected.
                If lista_sorgente.Items.Count > 0 Then
                    If Len(lista_sorgente.Text) < 2 Then
                        lista_sorgente.SelectedIndex = 0
                    End If
                End If
                If versione_driver.Items.Count > 0 Then
                    If Len(versione_driver.Text) < 2 Then
                        versione_driver.SelectedIndex = 0
                    End If
                End If
            End If
         
        Catch ex As Exception
            Call loading.ScriviLogErroreData("  ***  ", False)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            Call loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' When TWAIN is being unchecked, clears the source list and exits. Otherwise it lists each
    ''' TWAIN source by product name and selects the index _twain32 reports.
    ''' </summary>
    Private Sub ck_driver_twain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_driver_twain.CheckedChanged

        lista_sorgente.Items.Clear()

        If ck_driver_avanzata.Checked Then
            bt_avanzate_naps2.Visible = True
        Else
            bt_avanzate_naps2.Visible = False
        End If

        If Not ck_driver_twain.Checked Then Exit Sub

        Try
            ' Opens the TWAIN data source manager each time this radio becomes checked.
            _twain32.OpenDSM()
            lista_sorgente.Items.Clear()

            ' Load the list of scanner sources.
            For i As Integer = 0 To _twain32.SourcesCount - 1
                lista_sorgente.Items.Add(_twain32.GetSourceProductName(i))
            Next
            ' SelectedIndex is set only when at least one source exists.
            If _twain32.SourcesCount > 0 Then
                lista_sorgente.SelectedIndex = _twain32.SourceIndex
            End If
            
            ' TWAIN has only the Standard entry, which ButtonX1_Click writes to the profile as
            ' Wia20.
            versione_driver.Items.Clear()
            versione_driver.Items.Add("Standard")
            If versione_driver.Items.Count > 0 Then
                If Len(versione_driver.Text) < 2 Then
                    versione_driver.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            ' Shows the exception message with its type name as the caption.
            MessageBox.Show(ex.Message, ex.[GetType]().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Slider1_ValueChanged_1(sender As System.Object, e As System.EventArgs) Handles soglia_bianco.ValueChanged
        Label_soglia_bianca.Text = soglia_bianco.Value.ToString & "%"
    End Sub

    Private Sub luminosita_ValueChanged(sender As System.Object, e As System.EventArgs) Handles luminosita.ValueChanged
        Label_luminosita.Text = luminosita.Value.ToString & "%"
    End Sub
    
  
    ''' <summary>
    ''' The threshold only matters when blank pages are excluded, so its controls are enabled only
    ''' then. Its value is still saved and written to the profile either way.
    ''' </summary>
    Private Sub elimina_page_vuote_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles elimina_page_vuote.CheckedChanged
        If elimina_page_vuote.Checked = True Then
            soglia_bianco.Enabled = True
            Label_soglia_bianca.Enabled = True
        Else
            soglia_bianco.Enabled = False
            Label_soglia_bianca.Enabled = False
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the form is closed only once.
        Timer1.Stop()
        Me.Close()

    End Sub

    ''' <summary>
    ''' The WIA and TWAIN handlers repeat this rule, so whichever driver radio changes, the button
    ''' is visible only with the external profile.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_driver_avanzata.CheckedChanged
        If ck_driver_avanzata.Checked Then
            bt_avanzate_naps2.Visible = True
        Else
            bt_avanzate_naps2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Minimal profile named fennevia with an empty TWAIN device, so NAPS2 starts with a profile for
    ''' the user to complete.
    ''' </summary>
    Sub scriviprofilovuoto()
        ' Overwrites profiles.xml; bt_avanzate_naps2_Click calls this only when the file does not
        ' exist.
        Dim stream2__2 As StreamWriter = File.CreateText(Application.StartupPath & "\Naps2\data\profiles.xml")
        stream2__2.WriteLine("<?xml version=""1.0""?>")
        stream2__2.WriteLine("<ArrayOfScanProfile xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">")
        stream2__2.WriteLine("<ScanProfile>")
        stream2__2.WriteLine("<Device>")
        stream2__2.WriteLine("<ID>" & "" & "</ID>")
        stream2__2.WriteLine("<Name>" & "" & "</Name>")

        stream2__2.WriteLine("</Device>")
        stream2__2.WriteLine("<DriverName>twain</DriverName>")
        stream2__2.WriteLine("<DisplayName>fennevia</DisplayName>")
        stream2__2.WriteLine("<IconID>0</IconID>")
        stream2__2.WriteLine("<MaxQuality>false</MaxQuality>")
        stream2__2.WriteLine("<IsDefault>true</IsDefault>")
        stream2__2.WriteLine("<Version>2</Version>")

        stream2__2.WriteLine("<UseNativeUI>false</UseNativeUI>")
        stream2__2.WriteLine("<AfterScanScale>OneToOne</AfterScanScale>")
        stream2__2.WriteLine("<Brightness>0</Brightness>")
        stream2__2.WriteLine("<Contrast>0</Contrast>")
        stream2__2.WriteLine("<BitDepth>C24Bit</BitDepth>")
        stream2__2.WriteLine("<PageAlign>Left</PageAlign>")
        stream2__2.WriteLine("<PageSize>A4</PageSize>")
        stream2__2.WriteLine("<Resolution>Dpi200</Resolution>")
        stream2__2.WriteLine("<PaperSource>Glass</PaperSource>")
        stream2__2.WriteLine("<EnableAutoSave>false</EnableAutoSave>")

        stream2__2.WriteLine("<Quality>90</Quality>")
        stream2__2.WriteLine("<AutoDeskew>false</AutoDeskew>")
        stream2__2.WriteLine("<BrightnessContrastAfterScan>false</BrightnessContrastAfterScan>")
        stream2__2.WriteLine("<ForcePageSize>false</ForcePageSize>")
        stream2__2.WriteLine("<ForcePageSizeCrop>false</ForcePageSizeCrop>")
        stream2__2.WriteLine("<TwainImpl>Default</TwainImpl>")
        stream2__2.WriteLine("<ExcludeBlankPages>false</ExcludeBlankPages>")
        stream2__2.WriteLine("<BlankPageWhiteThreshold>0</BlankPageWhiteThreshold>")
        stream2__2.WriteLine("<BlankPageCoverageThreshold>25</BlankPageCoverageThreshold>")
        stream2__2.WriteLine("<WiaOffsetWidth>false</WiaOffsetWidth>")
        stream2__2.WriteLine("<WiaRetryOnFailure>false</WiaRetryOnFailure>")
        stream2__2.WriteLine("<WiaDelayBetweenScans>false</WiaDelayBetweenScans>")
        stream2__2.WriteLine("<WiaDelayBetweenScansSeconds>2</WiaDelayBetweenScansSeconds>")
        stream2__2.WriteLine("<WiaVersion>Wia10</WiaVersion>")
        stream2__2.WriteLine("<FlipDuplexedPages>false</FlipDuplexedPages>")

        stream2__2.WriteLine("</ScanProfile>")
        stream2__2.WriteLine("</ArrayOfScanProfile>")
        stream2__2.Flush()
        stream2__2.Close()
    End Sub
    ''' <summary>
    ''' Makes sure both files exist, opens the full NAPS2 window and waits for the user to close it.
    ''' It then copies the device ID, Name and DriverName from profiles.xml into the naps2esterno
    ''' keys ButtonX1_Click uses. The keys are cleared first, and WriteIniData drops empty values,
    ''' so a profile without those elements leaves none of the previous values behind.
    ''' </summary>
    Private Sub bt_avanzate_naps2_Click(sender As System.Object, e As System.EventArgs) Handles bt_avanzate_naps2.Click
        If Not File.Exists(Application.StartupPath & "\impostazioni_naps2.dll") Then
            Call salvafileini()
        End If
        If Not File.Exists(Application.StartupPath & "\Naps2\data\profiles.xml") Then
            Call scriviprofilovuoto()
        End If
        Dim prg As New System.Diagnostics.Process()
        prg.StartInfo.UseShellExecute = False
        prg.StartInfo.CreateNoWindow = True
        prg.EnableRaisingEvents = True
        prg.StartInfo.FileName = Application.StartupPath & "\Naps2\app\NAPS2.exe"
        prg.Start()
        ' Blocks the UI thread until the user closes the external program.
        prg.WaitForExit()
        prg.Close()

        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternoid", "")
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternonome", "")
        WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternotipo", "")
        lista_sorgente.Items.Clear()
        loading.Pausa(9)
        Dim pathFile__1 As String = Application.StartupPath & "\Naps2\data\profiles.xml"
        Dim impostazioniLettura As New XmlReaderSettings()
        ' DTDs are prohibited and no resolver is set, so reading the file never fetches external
        ' resources.
        impostazioniLettura.DtdProcessing = DtdProcessing.Prohibit
        impostazioniLettura.XmlResolver = Nothing
        Dim reader__2 As XmlReader = XmlReader.Create(pathFile__1, impostazioniLettura)

        ' Each matching element overwrites its key, so with several profiles the last ID, Name and
        ' DriverName read are kept.
        While reader__2.Read()
            If reader__2.NodeType = XmlNodeType.Element Then
                If reader__2.Name = "ID" Then WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternoid", reader__2.ReadInnerXml)
                If reader__2.Name = "Name" Then WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternonome", reader__2.ReadInnerXml)
                If reader__2.Name = "DriverName" Then WriteIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternotipo", reader__2.ReadInnerXml)

            End If
        End While
        reader__2.Dispose()
        loading.Pausa(9)
        ' The external source name becomes the only list item and is selected, as Load does for
        ' naps2esterno.
        If Len(ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternonome")) > 0 Then
            lista_sorgente.Items.Add(ReadIniData(Application.StartupPath & "\impostazioni_naps2.dll", "naps2esternonome"))
        End If
        loading.Pausa(9)
        If lista_sorgente.Items.Count > 0 Then
            lista_sorgente.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Hides the log box and this button again; ButtonX1_Click shows both when a scan starts.
    ''' </summary>
    Private Sub bt_opzioni_scanner_Click(sender As System.Object, e As System.EventArgs) Handles bt_opzioni_scanner.Click
        bt_opzioni_scanner.Visible = False
        TextBox1.Visible = False
    End Sub
End Class
