Imports E_MukellefKontrol
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports System.Management
Imports System.Net
Imports System.IO
Imports System.Text

Namespace Global.Licensing
Module AppUtilities
    Public CariData As E_MukellefKontrol.dsEB.dtHCariDataTable
    Public Sub ShowMessage(mesaj As String, tip As String)
        Select Case tip
            Case "Bilgi"
                If FormModu Then
                    MsgBox(mesaj, MsgBoxStyle.Information, "Drabevo Bilgi")
                Else
                    ClsEbFonk.HataLog(mesaj)
                End If
            Case "Hata"
                If FormModu Then
                    MsgBox(mesaj, MsgBoxStyle.Critical, "Drabevo Hata")
                Else
                    ClsEbFonk.HataLog(mesaj)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each character becomes its Asc code padded to three digits, so "AB" gives "065066";
    ''' DecodeChars reverses this, and empty input gives an empty string.
    ''' </summary>
    Public Function EncodeChars(ByVal Text As String) As String

        Dim Result As String = ""
        For i As Integer = 0 To Text.Length - 1
            ' Mid is 1-based, hence i + 1; codes up to 255 fit the fixed three-digit width that
            ' DecodeChars depends on.
            Result &= Format(Asc(Mid(Text, i + 1, 1)), "000")
        Next

        Return Result

    End Function
    Public Function DecodeChars(ByVal Text As String) As String
        Dim Result As String = ""
        ' Reads the text in three-digit groups, so "065066" is read as 65 then 66 and gives "AB";
        ' input must be a whole number of groups or the last partial group is read as a shorter
        ' number.
        For i As Integer = 0 To Text.Length - 1 Step 3
            Result &= Chr(CInt(Val(Mid(Text, i + 1, 3))))
        Next
        Return Result

    End Function
    Public Sub ShowWaitCursor(Optional ByVal MesajIn As String = Nothing)
        System.Windows.Forms.Cursor.Current() = Cursors.WaitCursor
    End Sub
    Public Sub ResetCursor()
        System.Windows.Forms.Cursor.Current() = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills the shared connection globals that LoadCariData builds its connection string from, so
    ''' it must run before any data load.
    ''' </summary>
    Public Sub LoadSettings()
        SqlSunucu = Ayar.Oku("DBSunucu")
        SqlKullanici = Ayar.Oku("DBKullanici")
        ' The password is stored in the digit form written by EncodeChars and is turned back into
        ' text here.
        SqlSifre = DecodeChars(Ayar.Oku("DBPass"))
        SqlVeritabani = Ayar.Oku("DBVeriAdi")
        EbFid = Ayar.Oku("EbFid")
    End Sub
    Public Function CheckLicense() As Boolean
        ' Starts as False so every early exit and the outer Catch report failure, and the settings
        ' rewrite at the end runs only after a successful check.
        CheckLicense = False
        Try
            Dim lCariAdi As String = ""
            Dim lLisansAnahtari As String = ""

            lCariAdi = Ayar.Oku("CariAdi")
            lLisansAnahtari = Ayar.Oku("LisansAnahtari")

            ' A blank customer name stops the check before any hardware query or service call.
            If lCariAdi.Trim = "" Then
                ShowMessage("Cari adı Ayarlar Dosyasında Olmalı", "Hata")
                Return False
            End If
            Dim gelenAnahtar As String = ""
            Try
                Dim mcCpu As String = String.Empty

                Dim mbCpu As String = String.Empty
                Dim Query As New SelectQuery("Win32_Processor")

                Dim Seacher As New ManagementObjectSearcher(Query)
                ' The loop keeps only the last ProcessorId returned, so on a machine with several
                ' processors the key uses the last one.
                For Each Info As ManagementObject In Seacher.Get()
                    mcCpu = Info("ProcessorId").ToString
                Next

                Dim Query1 As New SelectQuery("Win32_NetworkAdapterConfiguration")
                Dim Seacher1 As New ManagementObjectSearcher(Query1)
                For Each Info As ManagementObject In Seacher1.Get()
                    ' Likewise only the last adapter configuration's MacAddress is kept; it is
                    ' joined after the processor id and the whole key is cut to 200 characters.
                    mbCpu = Info("MacAddress").ToString
                Next
                gelenAnahtar = Mid(mcCpu & mbCpu, 1, 200).ToString.Trim

            Catch ex As Exception
                ' Any failure while reading hardware data falls back to a key made from the first
                ' five characters of the customer name plus a fixed suffix, so the service call
                ' still goes ahead.
                gelenAnahtar = Mid(lCariAdi, 1, 5) & "_H2D1A4"
            End Try

            ' Turns off the HTTP "Expect: 100-continue" header process-wide through
            ' ServicePointManager before the web service request is sent.
            ServicePointManager.Expect100Continue = False

            Dim lisansClient As New wsLisans.LisansKontrolClient(SabitMetin1, SabitMetin2)
            Dim gelenX As String = lisansClient.E_MukellefKontrol(lCariAdi, gelenAnahtar, lLisansAnahtari)
            ' The service answers with a digit-encoded string; the licence holds only if it
            ' decodes to exactly the key this machine sent.
            Dim Altimi = DecodeChars(gelenX)

            If Altimi <> gelenAnahtar Then
                ShowMessage("Lisans Hatalı ", "Hata")
                ' The client is closed on both the failure and success paths before returning.
                lisansClient.Close()
                Return False
            End If

            lisansClient.Close()
            CheckLicense = True

        Catch ex As Exception
            ShowMessage("Lisans Exception : " & vbNewLine & ex.Message, "Hata")

            Return False
        End Try
        ' Reached only when the check succeeded; the customer name is rewritten in its encoded
        ' digit form and the licence key setting is replaced with UygulamaAnahtari.
        If CheckLicense Then
            Ayar.Yaz("CariAdi", EncodeChars(Ayar.Oku("CariAdi")))
            Ayar.Yaz("LisansAnahtari", UygulamaAnahtari)
        End If
    End Function
    Public Sub LoadCariData(ByVal EBMukellefKodu As String, ByVal Hangimukellef As String)
        Dim Sql As New SqlConnection
        Dim Komut As New SqlCommand
        ' Built from the globals set by LoadSettings; SqlBaglantiEki is appended as-is, so it must
        ' start with ";" if it adds keywords.
        Sql.ConnectionString = "Server=" & SqlSunucu & ";Persist Security Info=True;Database=" & SqlVeritabani & ";User Id=" & SqlKullanici & ";Password=" & SqlSifre & ";connection timeout=120;Current Language=Turkish(Turkey)" & SqlBaglantiEki

        Sql.Open()

        Komut.Connection = Sql
        ' Allows the query up to an hour (3600 seconds) before SqlCommand times out.
        Komut.CommandTimeout = 3600
        ' SqlStr is a shared builder, so it is cleared first to drop text from any earlier query.
        SqlStr.Clear()
        SqlStr.AppendLine("select * from (")

        If EBMukellefKodu <> "" Then
            SqlStr.AppendLine(" select * from HCARI Where Kod <>'' and " & EBMukellefKodu & " ")
        End If

        ' Each branch selects the same HCARI taxpayer rows (TUR='M') and tags them with a
        ' tableresult number from 1 to 5, pairing each with the web credentials for one connection
        ' type: GIB, EFA, EDEFTER, EUDF, then EBA.
        SqlStr.AppendLine(" Select *,1 as tableresult ")
        ' These scalar subqueries must find at most one HBAGLANTILAR row per code and type; SQL
        ' Server raises an error if one returns several rows.
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='GIB') as GibKullanici")
        SqlStr.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='GIB') as GibSifre")
        SqlStr.AppendLine(" from HCARI" & " ")
        SqlStr.AppendLine(" where Kod<>''" & " ")
        SqlStr.AppendLine(" AND TUR='M'" & " ")

        ' Hangimukellef is added raw to every branch's WHERE clause, so it must be empty or begin
        ' with a connector such as AND.
        SqlStr.AppendLine(" " & Hangimukellef)

        SqlStr.AppendLine(" union all")
        SqlStr.AppendLine(" Select *,2 as tableresult ")
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EFA') as GibKullanici")
        SqlStr.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EFA') as GibSifre")
        SqlStr.AppendLine(" from HCARI" & " ")
        SqlStr.AppendLine(" where Kod<>''" & " ")
        SqlStr.AppendLine(" AND TUR='M'" & " ")
        SqlStr.AppendLine(" " & Hangimukellef)

        SqlStr.AppendLine(" union all")
        SqlStr.AppendLine(" Select *,3 as tableresult ")
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as GibKullanici")
        SqlStr.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as GibSifre")
        SqlStr.AppendLine(" from HCARI" & " ")
        SqlStr.AppendLine(" where Kod<>''" & " ")
        SqlStr.AppendLine(" AND TUR='M'" & " ")

        SqlStr.AppendLine(" " & Hangimukellef)

        SqlStr.AppendLine(" union all")
        SqlStr.AppendLine(" Select *,4 as tableresult ")
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EUDF') as GibKullanici")
        SqlStr.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EUDF') as GibSifre")
        SqlStr.AppendLine(" from HCARI" & " ")
        SqlStr.AppendLine(" where Kod<>''" & " ")
        SqlStr.AppendLine(" AND TUR='M'" & " ")
        SqlStr.AppendLine(" " & Hangimukellef)

        SqlStr.AppendLine(" Union All")
        SqlStr.AppendLine(" Select *,5 as tableresult ")
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EBA') as GibKullanici")
        SqlStr.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EBA') as GibSifre")
        SqlStr.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as ETGibKullanici")
        SqlStr.AppendLine("  ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as ETGibSifre")
        SqlStr.AppendLine(" from HCARI")
        SqlStr.AppendLine(" Where KOD<>''")
        SqlStr.AppendLine(" AND TUR='M'")

        SqlStr.AppendLine(" " & Hangimukellef)


        SqlStr.AppendLine(") as alt")
        SqlStr.AppendLine(" order by Grup asc")
        SqlStr.AppendLine("")

        Komut.CommandText = SqlStr.ToString
        Dim Reader As SqlDataReader = Komut.ExecuteReader
        ' A new table replaces CariData on every call, so earlier rows are discarded rather than
        ' merged.
        CariData = New E_MukellefKontrol.dsEB.dtHCariDataTable
        CariData.Load(Reader)
        Reader.Close()

        Komut.Dispose()
        Sql.Dispose()
    End Sub
    ''' <summary>
    ''' Writes the taxpayer list text that the licence service sent to GIB_EFAT.xml in the folder.
    ''' </summary>
    Public Sub XMLYaz(ByVal liste As StringBuilder, ByVal klasor As String)
        ' The folder is joined by plain concatenation, so klasor must end with a path separator;
        ' an existing file is overwritten.
        File.WriteAllText(klasor & "GIB_EFAT.xml", liste.ToString, Encoding.UTF8)
    End Sub
    ''' <summary>
    ''' Removes a GIB_EFAT.xml that an earlier run left in the target folder, so a run reads only
    ''' the list it fetched itself.
    ''' </summary>
    Public Sub GIBEFATBak()
        ' The HedefDizin setting is also joined directly and must end with a separator.
        Dim eskiListe As String = Ayar.Oku("HedefDizin") & "GIB_EFAT.xml"
        If File.Exists(eskiListe) Then File.Delete(eskiListe)
    End Sub
    Public Function CompressToBase64(unzippedString As String) As String
        ' Text is taken as UTF-16 bytes, so "abc" yields 6 bytes and the prefix written below
        ' holds 6.
        Dim unzippedBytes As Byte() = Encoding.Unicode.GetBytes(unzippedString)
        Dim unzippedStream As New MemoryStream()
        Dim zippedBytes As Byte()
        ' leaveOpen is True so the memory stream can still be read after disposing the GZipStream,
        ' which flushes the final gzip block.
        Using zippedStream As New GZipStream(unzippedStream, CompressionMode.Compress, True)
            zippedStream.Write(unzippedBytes, 0, unzippedBytes.Length)

        End Using
        unzippedStream.Position = 0

        ' VB array bounds are upper indices, so Length - 1 gives exactly Length bytes.
        zippedBytes = New Byte(CInt(unzippedStream.Length - 1)) {}
        unzippedStream.Read(zippedBytes, 0, zippedBytes.Length)

        ' Upper bound Length + 3 makes room for the data plus a 4-byte prefix holding the
        ' uncompressed byte count in BitConverter's machine byte order.
        Dim gzBuffer As Byte() = New Byte(zippedBytes.Length + 3) {}
        System.Buffer.BlockCopy(zippedBytes, 0, gzBuffer, 4, zippedBytes.Length)
        System.Buffer.BlockCopy(BitConverter.GetBytes(unzippedBytes.Length), 0, gzBuffer, 0, 4)
        Return Convert.ToBase64String(gzBuffer)
    End Function
    Public Function DecompressToFile(zippedString As StringBuilder, tempPath As String) As Boolean
        DecompressToFile = False
        Try
            ' ".sql" is always appended, so callers pass the path without an extension.
            tempPath = tempPath & ".sql"


            Try
                ' A delete failure is ignored here; if the file is still locked, File.Create below
                ' fails and the outer Catch logs it.
                If File.Exists(tempPath) Then
                    File.Delete(tempPath)
                End If
            Catch ex As Exception

            End Try

            Dim zippedBytes As Byte() = Convert.FromBase64String(zippedString.ToString)
            Using zippedStream As New MemoryStream()
                ' Skips the 4-byte length prefix written by CompressToBase64; the prefix is not
                ' read or checked.
                zippedStream.Write(zippedBytes, 4, zippedBytes.Length - 4)
                ' Rewinds to the start so the decompressor reads from the first gzip byte.
                zippedStream.Position = 0
                Using FileStream As FileStream = File.Create(tempPath)
                    Using compressStream As New GZipStream(zippedStream, CompressionMode.Decompress)
                        ' Bytes are written as decompressed, so text made by CompressToBase64
                        ' lands in the file as UTF-16.
                        compressStream.CopyTo(FileStream)
                    End Using
                End Using

                Return True
            End Using
        Catch ex As Exception
            Dim strBuilder As New StringBuilder("")
            strBuilder.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                strBuilder.AppendLine(ex.InnerException.ToString)
            End If

            Dim trace = New System.Diagnostics.StackTrace(ex, True)
            ' GetFileLineNumber gives 0 when no debug symbols are available.
            strBuilder.AppendLine("Satır No -> " & trace.GetFrame(0).GetFileLineNumber().ToString)
            strBuilder.AppendLine(ex.StackTrace)


            ClsEbFonk.HataLog("UnZipString Hata Kodu -> " & strBuilder.ToString)

            ' Failure is only logged and reported through the False result; nothing is rethrown to
            ' the caller.
            DecompressToFile = False
        End Try
        Return DecompressToFile
    End Function
End Module
End Namespace
