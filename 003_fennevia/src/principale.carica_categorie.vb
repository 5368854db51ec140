' Fills ListView1 with the rows of the categorie table, each with its icon and placed either in
' the group named by its id_gruppo or in a group chosen by the first letter of its name. caricacat
' opens an ADODB connection, calling itself again after a failed open, and rebuilds the letter
' groups in the order set by ordinamento1. It then reads the categories, skipping rows that fail
' the BunifuTextBox1 search and the two special categories. Icons are loaded on first use into
' both LargeImageList and SmallImageList, and id and psw are stored as subitems. indietro resets
' three pieces of form state, one of which caricacat also clears when it finishes.
Imports System
Imports System.IO
Imports System.Management
Imports Microsoft.Win32
Imports ADODB
Imports iTextSharp
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Web
Imports System.Security
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Drawing.Imaging
Imports System.Environment
Imports Microsoft.Office.Interop
Imports System.Text.RegularExpressions
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.OleDb
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
Imports Microsoft.Office.Interop.Excel.XlColorIndex
Imports Microsoft.Office.Interop.Excel.XlLineStyle
Imports Microsoft.Office.Interop.Excel.XlThemeColor
Imports Microsoft.Office.Interop.Excel.XlThemeFont
Imports System.IO.Compression
Imports System.Data.SqlClient
Imports System.Text.Encoding
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports iTextSharp.text.pdf.security
Imports System.Drawing.Text
Imports Guna.UI.WinForms
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports WMPLib
Imports System.Data.Odbc

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm


    ''' <summary>
    ''' Rebuilds the category list from scratch on each call, so it can be called again after a
    ''' search, a sort change or a failed connection.
    ''' </summary>
    Public Sub caricacat()

        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset

        Try


            loading.Pausa(0)

            Dim nc As Integer
            nc = 0
            appoggionomegruppo = "Schermata Iniziale"
            ' Both items and groups are cleared, so groups created from id_gruppo on an earlier
            ' load do not survive into this one.
            ListView1.Items.Clear()
            ListView1.Groups.Clear()

            flag = 0

            Try

                With conn
                    .ConnectionString = loading.stringa_connect_db
                    .Open()
                End With


            Catch ex As Exception


                ' The connection attempt is retried by calling caricacat again, so controlloerrore
                ' counts consecutive failed opens. It is reset once an open succeeds or the retries stop.
                loading.Pausa(900000000000000000)

                controlloerrore += 1
                ' Only the 30th consecutive failure is logged and shown to the user. Every
                ' earlier failure retries; that one stops the retries.
                If controlloerrore = 30 Then

                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)


                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()

                    attendere.Close()

                    controlloerrore = 0
                    Exit Sub

                End If

                caricacat()
                Exit Sub

            End Try

            ' Reached only after a successful open, so the next run of failures starts counting
            ' again from zero.
            controlloerrore = 0


            ' GROUPS

            Dim grp1 As New ListViewGroup("A/B/C")
            ' These groups are built with a header only, so the lookup by key further down does
            ' not find them; only groups created from id_gruppo can be found that way.
            Dim grp2 As New ListViewGroup("D/E/F/G")
            Dim grp3 As New ListViewGroup("H/I/J/K/L")
            Dim grp4 As New ListViewGroup("M/N/O/P/Q")
            Dim grp5 As New ListViewGroup("R/S/T")
            Dim grp6 As New ListViewGroup("U/V/W/X/Y/Z")
            Dim grp8 As New ListViewGroup("0 a 9")
            Dim grp9 As New ListViewGroup("VARI")

            ' Any value other than "Crescente" gives the reversed order, with VARI first and A/B/C
            ' last.
            If ordinamento1.Text = "Crescente" Then
                Me.ListView1.Groups.Add(grp1)
                Me.ListView1.Groups.Add(grp2)
                Me.ListView1.Groups.Add(grp3)
                Me.ListView1.Groups.Add(grp4)
                Me.ListView1.Groups.Add(grp5)
                Me.ListView1.Groups.Add(grp6)
                Me.ListView1.Groups.Add(grp8)
                Me.ListView1.Groups.Add(grp9)
            Else
                Me.ListView1.Groups.Add(grp9)
                Me.ListView1.Groups.Add(grp8)
                Me.ListView1.Groups.Add(grp6)
                Me.ListView1.Groups.Add(grp5)
                Me.ListView1.Groups.Add(grp4)
                Me.ListView1.Groups.Add(grp3)
                Me.ListView1.Groups.Add(grp2)
                Me.ListView1.Groups.Add(grp1)

            End If

            restituiscilistagruppi()

            loading.Pausa(0)

            Dim stringaprincipale As String = "Select * From categorie where (categorie='Eventi da ricordare') ORDER BY categorie Asc"


            ' Each of these two lookups needs the query to return a row: reading Fields at EOF
            ' raises an ADODB error, which the outer Catch logs and shows, and then no categories
            ' are listed.
            rs.Open(stringaprincipale, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)


            Dim gg = rs.Fields("id").Value


            rs.Close()


            stringaprincipale = "Select * From categorie where (categorie='Memo') ORDER BY categorie Asc"

            rs.Open(stringaprincipale, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            gg = rs.Fields("id").Value

            rs.Close()


            Dim ordineverificato As String = ""
            ' Only "Asc" or "Desc" (any case, surrounding spaces ignored) is passed on; anything
            ' else leaves the direction empty, so the query falls back to the default ascending
            ' order and no other text from ordinaper1 reaches the SQL.
            If String.Equals(Trim(ordinaper1), "Asc", StringComparison.OrdinalIgnoreCase) Or String.Equals(Trim(ordinaper1), "Desc", StringComparison.OrdinalIgnoreCase) Then
                ordineverificato = ordinaper1
            End If

            stringaprincipale = "Select * From categorie ORDER BY categorie " & ordineverificato

            rs.Open(stringaprincipale, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            Dim valore As String


            Do While Not rs.EOF

                ' Both strings are lower-cased first, so the search ignores case; a result of -1
                ' means the row does not match and is skipped. Every branch must call MoveNext, or
                ' the loop would never end.
                If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("categorie").Value.ToLower.ToString) = -1 Then

                    rs.MoveNext()

                Else


                    ' The two special categories looked up above are never added to the list.
                    If Not rs.Fields("categorie").Value = "Eventi da ricordare" And Not rs.Fields("categorie").Value = "Memo" Then

                        Dim nomes As String = ""

                        nomes = rs.Fields("icona").Value

                        ' An icon is read from disk only once per file name; later rows with the
                        ' same icon reuse the key that is already in the lists.
                        If System.IO.File.Exists(Application.StartupPath & "\icon\categorie\" & nomes) = True Then

                            If Not LargeImageList.Images.ContainsKey(nomes) Then

                                Try
                                    LargeImageList.Images.Add(nomes, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomes))
                                    SmallImageList.Images.Add(nomes, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomes))
                                Catch ex As Exception


                                    loading.ScriviLogErroreData("  ***  ", False)
                                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                    loading.ScriviLogErroreData("  ***  ", False)

                                    ' The key becomes "0" when the image cannot be loaded, so the
                                    ' item still gets added, under that key instead of the file
                                    ' name.
                                    nomes = 0


                                End Try

                            End If

                        Else

                            ' A missing file still keeps its name as key if an image with that
                            ' name is already in the list; otherwise the key falls back to "0".
                            If Not LargeImageList.Images.ContainsKey(nomes) Then

                                nomes = 0


                            End If

                        End If

                        ' The second argument is used as an image key, which looks up the icon
                        ' loaded above in the ImageList by name.
                        Dim item As ListViewItem = ListView1.Items.Add(rs.Fields("categorie").Value, nomes)


                        valore = rs.Fields("categorie").Value


                        ' When vis_categorie_carpette shows 0, items are placed by id_gruppo or by
                        ' initial; any other value puts every item into one group.
                        If loading.vis_categorie_carpette.Text = 0 Then

                            If Not rs.Fields("id_gruppo").Value.ToString() = "" And Not rs.Fields("id_gruppo").Value.ToString() = "0" Then


                                ' listagruppi maps id_gruppo to a group name. A group with that
                                ' name is created once, with the name as both key and header, and
                                ' later rows with the same id_gruppo reuse it during this load.
                                Dim listakey As String = listagruppi.Item(rs.Fields("id_gruppo").Value).ToString()
                                Dim grupporecente As ListViewGroup = ListView1.Groups.Item(listakey)

                                If grupporecente Is Nothing Then

                                    grupporecente = New ListViewGroup(listakey, listakey)
                                    ListView1.Groups.Add(grupporecente)

                                End If

                                item.Group = grupporecente
                                listakey = ""

                            Else

                                ' The first character decides the group: "Banca" goes to A/B/C and
                                ' "2 ruote" to "0 a 9". Accented letters and symbols such as "È"
                                ' or "#" fall through to VARI. An empty name would fail on
                                ' Chars(0) and end the load in the outer Catch.
                                Select Case valore.Chars(0).ToString().ToUpper()

                                    Case "A", "B", "C"

                                        grp1.Items.Add(item)
                                    Case "D", "E", "F", "G"
                                        grp2.Items.Add(item)

                                    Case "H", "I", "J", "K", "L"
                                        grp3.Items.Add(item)

                                    Case "M", "N", "O", "P", "Q"
                                        grp4.Items.Add(item)

                                    Case "R", "S", "T"
                                        grp5.Items.Add(item)

                                    Case "U", "V", "W", "X", "Y", "Z"
                                        grp6.Items.Add(item)

                                    Case Else

                                        If IsNumeric(valore.Chars(0).ToString()) Then
                                            grp8.Items.Add(item)
                                        Else
                                            grp9.Items.Add(item)
                                        End If

                                End Select

                            End If
                        Else

                            ' Index 0 is whichever group was added first, so which group collects
                            ' the items depends on the order chosen by ordinamento1.
                            ListView1.Groups.Item(0).Items.Add(item)

                        End If

                        ' Subitem 1 holds the category id and subitem 2 holds psw as text, so code
                        ' reading the selected item depends on this order.
                        item.SubItems.Add(rs.fields("id").value)
                        item.SubItems.Add(rs.fields("psw").value.ToString)

                        nc = nc + 1

                        ' The test is for equality, so the wait form is shown and the pause taken
                        ' once, when the 50th item is added, and not again for larger lists.
                        If nc = 50 Then
                            attendere.Show()
                            loading.Pausa(10)
                        End If

                    End If

                    rs.MoveNext()

                End If
            Loop

            rs.Close()
            conn.Close()

            nomecarpetta.Text = ""

        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally

            ' This runs on every exit, including the early Exit Sub after the 30th failed open and
            ' each frame of the retry calls. State is a bit mask, so the open bit is tested before
            ' closing to avoid closing an object that is already closed.
            attendere.Close()
            If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (conn.State And ObjectStateEnum.adStateOpen) <> 0 Then conn.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Resets the blocked counter to 0 and clears appoggiocategoria and the nomecarpetta text.
    ''' </summary>
    Public Sub indietro()

        controllocarpettabloccata = 0


        appoggiocategoria = ""

        nomecarpetta.Text = ""

    End Sub

End Class
