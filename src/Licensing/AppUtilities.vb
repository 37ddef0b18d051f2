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
                If GlobalVariables.HataBoxGoster Then
                    MsgBox(mesaj, MsgBoxStyle.Information, "Drabevo Bilgi")
                Else
                    ClsEbFonk.HataLog(mesaj)
                End If
            Case "Hata"
                If GlobalVariables.HataBoxGoster Then
                    MsgBox(mesaj, MsgBoxStyle.Critical, "Drabevo Hata")
                Else
                    ClsEbFonk.HataLog(mesaj)
                End If
        End Select
    End Sub
    Public Function EncodeChars(ByVal Text As String) As String

        Dim Result As String = ""
        For i As Integer = 0 To Text.Length - 1
            Result &= Format(Asc(Mid(Text, i + 1, 1)), "0")
        Next

        Return Result

    End Function
    Public Function DecodeChars(ByVal Text As String) As String
        Dim Result As String = ""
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
    Public Sub LoadSettings()
        GlobalVariables.eb = GlobalVariables.ConnectionStringDecrypt.Oku("DBSunucu")
        GlobalVariables.EBVeriTabani = GlobalVariables.ConnectionStringDecrypt.Oku("DBKullanici")
        GlobalVariables.EBPass = DecodeChars(GlobalVariables.ConnectionStringDecrypt.Oku("DBPass"))
        GlobalVariables.EBVeriAdi = GlobalVariables.ConnectionStringDecrypt.Oku("DBVeriAdi")
    End Sub
    Public Function CheckLicense() As Boolean
        CheckLicense = False
        Try
            Dim lCariAdi As String = ""
            Dim lLisansAnahtari As String = ""

            lCariAdi = GlobalVariables.ConnectionStringDecrypt.Oku("CariAdi")
            lLisansAnahtari = GlobalVariables.ConnectionStringDecrypt.Oku("LisansAnahtari")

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
                For Each Info As ManagementObject In Seacher.Get()
                    mcCpu = Info("ProcessorId").ToString
                Next

                Dim Query1 As New SelectQuery("Win32_NetworkAdapterConfiguration")
                Dim Seacher1 As New ManagementObjectSearcher(Query1)
                For Each Info As ManagementObject In Seacher1.Get()
                    mbCpu = Info("MacAddress").ToString
                Next
                gelenAnahtar = Mid(mcCpu & mbCpu, 1, 200).ToString.Trim

            Catch ex As Exception
                gelenAnahtar = Mid(lCariAdi, 1, 5) & "_H2D1A4"
            End Try

            ServicePointManager.Expect100Continue = False

            Dim lisansClient As New wsLisans.LisansKontrolClient(GlobalVariables.Paketkodu, GlobalVariables.Key)
            Dim gelenX As String = lisansClient.E_MukellefKontrol(lCariAdi, gelenAnahtar, lLisansAnahtari)
            Dim Altimi = DecodeChars(gelenX)

            If Altimi <> gelenAnahtar Then
                ShowMessage("Lisans Hatalı ", "Hata")
                lisansClient.Close()
                Return False
            End If

            lisansClient.Close()
            CheckLicense = True

        Catch ex As Exception
            ShowMessage("Lisans Exception : " & vbNewLine & ex.Message, "Hata")

            Return False
        End Try
        If CheckLicense Then
            GlobalVariables.ConnectionStringDecrypt.Yaz("CariAdi", EncodeChars(GlobalVariables.ConnectionStringDecrypt.Oku("CariAdi")))
            GlobalVariables.ConnectionStringDecrypt.Yaz("LisansAnahtari", GlobalVariables.LisansAnahtari)
        End If
    End Function
    Public Sub LoadCariData(ByVal EBMukellefKodu As String, ByVal Hangimukellef As String)
        Dim Sql As New SqlConnection
        Dim Komut As New SqlCommand
        Sql.ConnectionString = "Server=" & GlobalVariables.eb & ";Persist Security Info=True;Database=" & GlobalVariables.EBVeriAdi & ";User Id=" & GlobalVariables.EBVeriTabani & ";Password=" & GlobalVariables.EBPass & ";connection timeout=120;Current Language=Turkish(Turkey)" & GlobalVariables.EBBaglantiEk & ""

        Sql.Open()

        Komut.Connection = Sql
        Komut.CommandTimeout = 3600
        GlobalVariables.Sorgular.Clear()
        GlobalVariables.Sorgular.AppendLine("select * from (")

        If EBMukellefKodu <> "" Then
            GlobalVariables.Sorgular.AppendLine(" select * from HCARI Where Kod <>'' and " & EBMukellefKodu & " ")
        End If

        GlobalVariables.Sorgular.AppendLine(" Select *,1 as tableresult ")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='GIB') as GibKullanici")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='GIB') as GibSifre")
        GlobalVariables.Sorgular.AppendLine(" from HCARI" & " ")
        GlobalVariables.Sorgular.AppendLine(" where Kod<>''" & " ")
        GlobalVariables.Sorgular.AppendLine(" AND TUR='M'" & " ")

        GlobalVariables.Sorgular.AppendLine(" " & Hangimukellef & "")

        GlobalVariables.Sorgular.AppendLine(" union all")
        GlobalVariables.Sorgular.AppendLine(" Select *,2 as tableresult ")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EFA') as GibKullanici")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EFA') as GibSifre")
        GlobalVariables.Sorgular.AppendLine(" from HCARI" & " ")
        GlobalVariables.Sorgular.AppendLine(" where Kod<>''" & " ")
        GlobalVariables.Sorgular.AppendLine(" AND TUR='M'" & " ")
        GlobalVariables.Sorgular.AppendLine(" " & Hangimukellef & "")

        GlobalVariables.Sorgular.AppendLine(" union all")
        GlobalVariables.Sorgular.AppendLine(" Select *,3 as tableresult ")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as GibKullanici")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as GibSifre")
        GlobalVariables.Sorgular.AppendLine(" from HCARI" & " ")
        GlobalVariables.Sorgular.AppendLine(" where Kod<>''" & " ")
        GlobalVariables.Sorgular.AppendLine(" AND TUR='M'" & " ")

        GlobalVariables.Sorgular.AppendLine(" " & Hangimukellef & "")

        GlobalVariables.Sorgular.AppendLine(" union all")
        GlobalVariables.Sorgular.AppendLine(" Select *,4 as tableresult ")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EUDF') as GibKullanici")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EUDF') as GibSifre")
        GlobalVariables.Sorgular.AppendLine(" from HCARI" & " ")
        GlobalVariables.Sorgular.AppendLine(" where Kod<>''" & " ")
        GlobalVariables.Sorgular.AppendLine(" AND TUR='M'" & " ")
        GlobalVariables.Sorgular.AppendLine(" " & Hangimukellef & "")

        GlobalVariables.Sorgular.AppendLine(" Union All")
        GlobalVariables.Sorgular.AppendLine(" Select *,5 as tableresult ")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EBA') as GibKullanici")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EBA') as GibSifre")
        GlobalVariables.Sorgular.AppendLine(" ,(Select WebUsername from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as ETGibKullanici")
        GlobalVariables.Sorgular.AppendLine("  ,(Select WebPassword from HBAGLANTILAR Where MukellefKodu=Kod AND Tip='EDEFTER') as ETGibSifre")
        GlobalVariables.Sorgular.AppendLine(" from HCARI")
        GlobalVariables.Sorgular.AppendLine(" Where KOD<>''")
        GlobalVariables.Sorgular.AppendLine(" AND TUR='M'")

        GlobalVariables.Sorgular.AppendLine(" " & Hangimukellef & "")


        GlobalVariables.Sorgular.AppendLine(") as alt")
        GlobalVariables.Sorgular.AppendLine(" order by Grup asc")
        GlobalVariables.Sorgular.AppendLine("")

        Komut.CommandText = GlobalVariables.Sorgular.ToString
        Dim Reader As SqlDataReader = Komut.ExecuteReader
        CariData = New E_MukellefKontrol.dsEB.dtHCariDataTable
        CariData.Load(Reader)
        Reader.Close()

        Komut.Dispose()
        Sql.Dispose()
    End Sub
    Public Function CompressToBase64(unzippedString As String) As String
        Dim unzippedBytes As Byte() = Encoding.Unicode.GetBytes(unzippedString)
        Dim unzippedStream As New MemoryStream()
        Dim zippedBytes As Byte()
        Using zippedStream As New GZipStream(unzippedStream, CompressionMode.Compress, True)
            zippedStream.Write(unzippedBytes, 0, unzippedBytes.Length)

        End Using
        unzippedStream.Position = 0

        zippedBytes = New Byte(CInt(unzippedStream.Length - 1)) {}
        unzippedStream.Read(zippedBytes, 0, zippedBytes.Length)

        Dim gzBuffer As Byte() = New Byte(zippedBytes.Length + 3) {}
        System.Buffer.BlockCopy(zippedBytes, 0, gzBuffer, 4, zippedBytes.Length)
        System.Buffer.BlockCopy(BitConverter.GetBytes(unzippedBytes.Length), 0, gzBuffer, 0, 4)
        Return Convert.ToBase64String(gzBuffer)
    End Function
    Public Function DecompressToFile(zippedString As StringBuilder, tempPath As String) As Boolean
        DecompressToFile = False
        Try
            tempPath = tempPath & ".sql"


            Try
                If File.Exists(tempPath) Then
                    File.Delete(tempPath)
                End If
            Catch ex As Exception

            End Try

            Dim zippedBytes As Byte() = Convert.FromBase64String(zippedString.ToString)
            Using zippedStream As New MemoryStream()
                zippedStream.Write(zippedBytes, 4, zippedBytes.Length - 4)
                zippedStream.Position = 0
                Using FileStream As FileStream = File.Create(tempPath)
                    Using compressStream As New GZipStream(zippedStream, CompressionMode.Decompress)
                        compressStream.CopyTo(FileStream)
                    End Using
                End Using

                Return True
            End Using
        Catch ex As Exception
            Dim strBuilder As New StringBuilder("")
            strBuilder.Clear()
            strBuilder.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                strBuilder.AppendLine(ex.InnerException.ToString)
            End If

            Dim trace = New System.Diagnostics.StackTrace(ex, True)
            strBuilder.AppendLine("Satır No -> " & trace.GetFrame(0).GetFileLineNumber().ToString)
            strBuilder.AppendLine(ex.StackTrace)


            ClsEbFonk.HataLog("UnZipString Hata Kodu -> " & strBuilder.ToString)

            DecompressToFile = False
        End Try
        Return DecompressToFile
    End Function
End Module
End Namespace
