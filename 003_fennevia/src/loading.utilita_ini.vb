Imports System
Imports System.Data
Imports ADODB
Imports System.Threading
Imports System.Text
Imports System.Text.Encoding
Imports System.IO
Imports System.Security.Cryptography
Imports System.Management
Imports System.Net.Mail
Imports System.Net
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Web
Imports System.Diagnostics
Imports Microsoft.Office.Interop

Partial Public Class loading
    Inherits System.Windows.Forms.Form

    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents version As System.Windows.Forms.Label

    Public Sub Alert(ByVal titolo As String, ByVal msg As String, ByVal type As frmAlert.alertTypeEnum)
        Dim frm As New frmAlert
        frm.MdiParent = Me.MdiParent
        frm.setAlert(titolo, msg, type)
        Pausa(900)
    End Sub

    ''' <summary>
    ''' Encrypts ASCII text with Rijndael in ECB mode and returns Base64; the key is derived from
    ''' the MD5 of cryptkey, so Decrypt must use the same cryptkey. Any exception is swallowed and
    ''' res, never assigned, is returned, so callers get Nothing on failure.
    ''' </summary>
    Public Function Crypt(ByVal input As String) As String

        Dim res As String
        Dim RijndaelCipher As New RijndaelManaged
        Dim HashProvider As New MD5CryptoServiceProvider
        Try
            ' The 32-byte key: the first copy fills bytes 0–15 with the 16-byte digest, the second
            ' writes the same digest at bytes 15–30, and byte 31 keeps its initial value; Crypt
            ' and Decrypt must build it identically.
            Dim Key(31) As Byte
            Array.Copy(HashProvider.ComputeHash(ASCII.GetBytes(cryptkey)), 0, Key, 0, 16)
            Array.Copy(HashProvider.ComputeHash(ASCII.GetBytes(cryptkey)), 0, Key, 15, 16)
            RijndaelCipher.Key = Key
            RijndaelCipher.Mode = CipherMode.ECB
            Dim Transform As ICryptoTransform = RijndaelCipher.CreateEncryptor()
            ' ASCII encoding turns characters outside the ASCII range into '?', so they do not
            ' survive a round trip.
            Dim PlainText() As Byte = System.Text.Encoding.ASCII.GetBytes(input)
            Return (System.Convert.ToBase64String(Transform.TransformFinalBlock(PlainText, 0, PlainText.Length)))
        Catch ex As Exception
        End Try

        Return res
    End Function
    ''' <summary>
    ''' Reverses Crypt: Base64-decodes, decrypts with the same derived key and ECB mode, and reads
    ''' the bytes as ASCII. Invalid Base64, a different key or bad padding throw inside the Try, so
    ''' the result is Nothing.
    ''' </summary>
    Public Function Decrypt(ByVal input As String) As String


        Dim res As String
        Dim RijndaelCipher As New RijndaelManaged
        Dim HashProvider As New MD5CryptoServiceProvider
        Try
            Dim Key(31) As Byte
            Array.Copy(HashProvider.ComputeHash(ASCII.GetBytes(cryptkey)), 0, Key, 0, 16)
            Array.Copy(HashProvider.ComputeHash(ASCII.GetBytes(cryptkey)), 0, Key, 15, 16)
            RijndaelCipher.Key = Key
            RijndaelCipher.Mode = CipherMode.ECB
            Dim Transform As ICryptoTransform = RijndaelCipher.CreateDecryptor()
            Dim EncryptedText() As Byte = System.Convert.FromBase64String(input)
            Return System.Text.Encoding.ASCII.GetString(Transform.TransformFinalBlock(EncryptedText, 0, EncryptedText.Length))
        Catch ex As Exception
        End Try

        Return res
    End Function
 

	''' <summary>
	''' WritePrivateProfileString stores Value under Key in Section. The function returns the
	''' trimmed 1024-space buffer, which nothing fills, so it returns an empty string and the API
	''' status in iStat is not passed back.
	''' </summary>
	Public Function scrivi_ini(ByVal percorsofile As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)

		Dim iStat As Long
		Dim sTemp As String
		sTemp = Space(1024)
		iStat = WritePrivateProfileString(Section, Key, Value, percorsofile)
		scrivi_ini = Trim$(sTemp.ToString)

	End Function
	''' <summary>
	''' Scans key=value lines without regard to sections. Each line whose text before the first '='
	''' equals Param_PropName overwrites Value, so the last match wins. Only the text between the
	''' first and second '=' is kept: "url=a=b" gives "a". A missing file or read error gives "".
	''' </summary>
	Public Function ReadIniData(ByVal nomefile As String, ByVal key As String, ByVal Param_PropName As String) As String
		Dim File As System.IO.StreamReader
		Try

			'apriamo un buffer per leggere ogni riga del file di configurazione
			Dim Buffer As String
			Dim Value As String = ""

			File = New System.IO.StreamReader(nomefile)

			Do
				'leggiamo il file
				Buffer = File.ReadLine
				If Not (Buffer Is Nothing) Then

					If Buffer <> "" Then

						'separiamo la chiave dal valore
						Dim Split() As String = Buffer.Split(CChar("="))

						'successivamente cerchiamo la chiave
						If Split.GetUpperBound(0) > 0 Then

							If Split(0) = Param_PropName Then Value = Split(1)

						End If

					End If
				End If

			Loop Until Buffer Is Nothing

			File.Close()
			File = Nothing

			Return Value
		Catch ex As Exception
			Return ""

		Finally
			File = Nothing

		End Try
	End Function

	''' <summary>
	''' GetPrivateProfileString copies the value into the 1024-character buffer and returns how many
	''' characters it copied, so Substring(0, iStat) drops the padding. A missing key yields the
	''' default "" and iStat 0, giving "".
	''' </summary>
	Public Function leggi_ini(ByVal percorsofile As String, ByVal Section As String, ByVal Key As String)
		Dim iStat As Long
		Dim sTemp As String
		Dim lpdefault As String
		sTemp = Space(1024)
		lpdefault = ""
		iStat = GetPrivateProfileString(Section, Key, lpdefault, sTemp, sTemp.Length, percorsofile)
		leggi_ini = Trim$(sTemp.Substring(0, CInt(iStat)))
	End Function

	''' <summary>
	''' Sorts a ListView by the clicked column and marks its header with "&gt; " for ascending or
	''' "&lt; " for descending. m_SortingColumn remembers the last sorted header between calls.
	''' Example: the first click on "Nome" gives "&gt; Nome" ascending, a second gives "&lt; Nome"
	''' descending, and a third gives ascending again.
	''' </summary>
	Public Sub ordina_listview(nomelistview As ListView, e As ColumnClickEventArgs)
		Try

			' The wait form is closed in Finally on both success and error.
			attendere.Show()
			Pausa(9000)

			' Get the new sorting column. 
			Dim new_sorting_column As ColumnHeader = nomelistview.Columns(e.Column)

			' Figure out the new sorting order.
			Dim sort_order As System.Windows.Forms.SortOrder

			If m_SortingColumn Is Nothing Then ' New column. Sort ascending.

				sort_order = SortOrder.Ascending

			Else ' See if this is the same column.
				If new_sorting_column.Equals(m_SortingColumn) Then ' Same column. Switch the 
					' sort order.
					If m_SortingColumn.Text.StartsWith("> ") Then

						sort_order = SortOrder.Descending
					Else

						sort_order = SortOrder.Ascending
					End If

				Else ' New column. Sort ascending.

					sort_order = SortOrder.Ascending

				End If
				' Strips the two-character marker from the previous header before the new header
				' is marked, so markers do not pile up; this relies on the stored header always
				' carrying one.
				m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
			End If

			' Display the new sort order.
			m_SortingColumn = new_sorting_column


			If sort_order = SortOrder.Ascending Then

				m_SortingColumn.Text = "> " & m_SortingColumn.Text

			Else

				m_SortingColumn.Text = "< " & m_SortingColumn.Text

			End If

			' Create a comparer.
			nomelistview.ListViewItemSorter = New clsListviewSorter(e.Column, sort_order)

			' Sort.
			nomelistview.Sort()

		Catch ex As Exception
			' Errors are logged as a block framed by untimestamped "***" lines, then shown in the
			' gestione_errore dialog.
			ScriviLogErroreData("  ***  ", Nothing)
			ScriviLogErroreData("  - Errore : " & ex.Message, True)
			ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
			ScriviLogErroreData("  ***  ", Nothing)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
			gestione_errore.ShowDialog()
		Finally
			attendere.Close()
		End Try
	End Sub

	'SHA512 64 BIT
	Function SHA512cri(ByVal Source) As String

		Dim Res As String : Dim ResPart As String : Dim ResArray() As Byte
		Dim ResBuilder As StringBuilder = Nothing
		Dim HashSHA512 As SHA512Managed
		Dim SourceBytes As Byte() = ASCII.GetBytes(Source)
		HashSHA512 = New SHA512Managed()
		ResArray = HashSHA512.ComputeHash(SourceBytes)
		' Capacity estimate: 64*5 + 64/9 rounds to 327, more than the 122 characters written.
		Dim lenght As Integer = CInt((ResArray.Length * 5) + (ResArray.Length / 9))
		ResBuilder = New StringBuilder(lenght)
		For index = 0 To ResArray.Length - 4
			ResPart = BitConverter.ToString(ResArray, index, 1)
			ResBuilder.Append(ResPart)
		Next
		Res = ResBuilder.ToString()
		Return Res.TrimEnd(" "c).ToLower()

	End Function

	''' <summary>
	''' Builds the machine identifiers stored on principale from WMI hardware data and the startup
	''' drive. id_installazione is the SHA512cri of baseboard product, baseboard serial, BIOS
	''' version, processor id and processor count. The other identifiers are Base64 encodings of
	''' other combinations, kept alongside it.
	''' </summary>
	Public Sub idinstallazione()
		'HDD
		Dim serialNo As String = String.Empty

		' Get BaseBoard serial number
		Dim query As New SelectQuery("Win32_BaseBoard")
		Dim query_bios As New SelectQuery("Win32_bios")

		Dim search As New ManagementObjectSearcher(query)
		Dim search_bios As New ManagementObjectSearcher(query_bios)
		Dim info As New ManagementObject
		Dim serialNoHDD
		Dim serialNoOS

		' Each loop keeps the value from the last instance returned. serialNoOS receives the same
		' baseboard serial as serialNo, but is later cut to six characters.
		For Each info In search.Get()
			serialNo = info("SerialNumber").ToString()
			serialNoOS = info("SerialNumber").ToString()
		Next
		' serialNoHDD receives the BIOS version.
		For Each info2 In search_bios.Get()
			serialNoHDD = info2("version").ToString()
		Next


		Dim id As String = String.Empty
		Dim MotherBoardID As String = String.Empty

		Dim SerialId As String = String.Empty

		Dim sError As String = String.Empty
		Dim dError As String = String.Empty

		Dim strWinSysType As String
		Dim strTypeOfCPU As String
		Dim TempName As String
		Dim strOS As String

		'Grab Hardware Serial Number
		Dim strComputer As String = "localhost"

		'get Base board serial number
		MotherBoardID = Now

		'GO AND LOOK FOR CPU ID
		id = String.Empty

		Try
			Dim class1 As ManagementClass = New ManagementClass("Win32_Processor")
			Dim collection1 As ManagementObjectCollection = class1.GetInstances
			Dim obj1 As ManagementObject
			' Only the first processor's ProcessorId is kept. If WMI fails, id stays empty and the
			' fallback below applies.
			For Each obj1 In collection1
				If (id = String.Empty) Then
					id = obj1.Properties.Item("ProcessorId").Value.ToString
				End If
			Next
		Catch exception1 As Exception
		End Try
		'get c cpu name strTypeOfCPU
		Try
			' Holds the logical processor count as text, for example "8".
			strTypeOfCPU = Environment.ProcessorCount
		Catch exception1 As Exception
		End Try

		'BIOS info
		Dim biosInfo
		Dim serial_bios
		Dim versione_bios
		Try
			' Concatenates the Product of every baseboard instance; the result is later cut to ten
			' characters.
			For Each biosInfo In New ManagementClass("Win32_BaseBoard").GetInstances()
				serial_bios += biosInfo.product
			Next
		Catch ex As Exception
		End Try

		' Caps part lengths at six and ten characters and substitutes fixed fallback values for
		' empty WMI results.
		If Len(serialNoOS) > 6 Then serialNoOS = Mid(serialNoOS, 1, 6).ToString
		If Len(serial_bios) > 10 Then serial_bios = Mid(serial_bios, 1, 10).ToString
		If Trim(serialNo) = "" Then serialNo = "256345fg8rt"
		If Len(serialNoOS) < 1 Then serialNoOS = "@237e"
		If Len(id) <= 1 Then id = "@of"
		If Len(strTypeOfCPU) < 1 Then strTypeOfCPU = "25"
		If Len(serial_bios) < 1 Then strTypeOfCPU = "8"

		' Base64 of the concatenation with '=' padding removed, followed by a trailing "d" and a
		' cap of 100 characters.
		nuovoidgenerato = System.Convert.ToBase64String(ASCII.GetBytes(serial_bios & serialNoOS.Replace(" ", "").Trim & serialNoHDD.Replace(" ", "").Trim & id.ToString & strTypeOfCPU)).Replace("=", "")
		Dim id_nuovo = SHA512cri(serial_bios & serialNoOS.Replace(" ", "").Trim & serialNoHDD.Replace(" ", "").Trim & id.ToString & strTypeOfCPU)
		nuovoidgenerato += "d"
		If Len(nuovoidgenerato) > 100 Then nuovoidgenerato = Mid(nuovoidgenerato, 1, 100).ToString
		principale.id_installazione = id_nuovo '* DOPO AGGIORNAMENTO FENNEVIA 2.81.22
		principale.id_installazione_penultimo = System.Convert.ToBase64String(ASCII.GetBytes(serialNo.Replace(" ", "").Trim + serialNoHDD.Replace(" ", "").Trim)) '* SECONDO ID UTILIZZATO
		principale.id_installazione_vecchio = System.Convert.ToBase64String(ASCII.GetBytes(My.Computer.Name + serialNo)) '* PRECEDENTE AGGIORNAAMENTO FENNEVIA 2.81.22
		id_installazione = principale.id_installazione
		'* RICAVO PARAMETRI PER LA NUOVA VERSIONE DI CHIAVE SU FINGERPRINT MACHINE ID
		Dim Directory1() As String = System.Windows.Forms.Application.StartupPath.Substring(0, 3).Split("\")
		Dim Disco1 As IO.DriveInfo = My.Computer.FileSystem.GetDriveInfo(Directory1(0))
		Dim DriveInfo3 As New System.IO.DriveInfo(Directory1(0))
		' Joins the drive's total size in bytes, a fixed separator string and its file system name
		' such as NTFS, then Base64-encodes the result.
		principale.id_installazione_unita = System.Convert.ToBase64String(ASCII.GetBytes(Disco1.TotalSize & "{4582~8dks@g000254!!à#èàò" & DriveInfo3.DriveFormat.ToString)) '* SECONDO ID UTILIZZATO


	End Sub


	Public Sub Pausa(ByVal Millisecondi As Long)

		Dim iStartTime As Long = Environment.TickCount
		Do

			' Lets queued window messages run while the caller waits.
			Application.DoEvents()
		Loop While iStartTime + Millisecondi <= Environment.TickCount AndAlso iStartTime + Millisecondi >= Environment.TickCount

	End Sub

	''' <summary>
	''' Logs the shutdown, sets principale.controllochiusura to "saltacontrollo", disposes this form
	''' and closes login; any exception is ignored.
	''' </summary>
	Private Sub chiudi_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Try
			ScriviLogErroreData("  - Chiusura Fennevia ", True)
			principale.controllochiusura = "saltacontrollo"
			Me.Hide()
			Me.Dispose()
			login.Close()
		Catch ex As Exception

		End Try
	End Sub

	Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Closing here raises FormClosed, which runs chiudi_FormClosed.
		If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
	End Sub

    ''' <summary>
    ''' Appends one line to error.log in the application folder, creating the file first if it is
    ''' missing. With ValueData True the line starts with the current date-time string followed
    ''' directly by the text. Failures are swallowed so that logging never interrupts the caller.
    ''' </summary>
    Public Sub ScriviLogErroreData(ByVal NameErrore As String, Optional ByVal ValueData As Boolean = False)
        Try
            Dim vardata As DateTime
            vardata = DateTime.Now
            Dim fs As FileStream
            Dim sw As TextWriter
            If Not IO.File.Exists(Application.StartupPath & "\error.log") Then
                fs = System.IO.File.Create(Application.StartupPath & "\error.log")
                fs.Dispose()
                fs.Close()
            End If
            sw = File.AppendText(Application.StartupPath & "\error.log")
            If ValueData = False Then
                sw.WriteLine(NameErrore)
            Else
                sw.WriteLine(vardata & NameErrore)
            End If
            sw.Dispose()
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub senonattivoblocca()
        ' Marks activation as failed for principale by setting the flag to "no".
        principale.verificaattivazione = "no"
    End Sub

End Class
