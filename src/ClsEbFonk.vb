' Refreshes a set of SQL Server tables from a downloaded list of identity rows (vkn_tckn, aliases,
' title and document dates), and appends failures to a text log. E_MukullefYenile does all the
' work: it checks where the working folder lives and whether a test-mode expiry has passed, then
' takes the list either as XML from the licence service or as two zip archives from the provider
' postbox, and loads it through batched SQL text and SqlBulkCopy. After that it rebuilds one table
' per configured entry and starts ServisAc.exe if the helper service is running. HataLog records
' every error the run reports. Both methods use shared values such as UygulamaYolu, SqlStr,
' Kilitli, EbFid and the Ayar settings, so folder values must end with a separator and nothing
' else may touch SqlStr while a batch is being built.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

''' <summary>
''' All members are Shared, so callers never create an instance. Calls to E_MukullefYenile share the
''' same SqlStr builder and the same Kilitli flag, so they are meant to run one at a time.
''' </summary>
Public Class ClsEbFonk
    ''' <summary>
    ''' Appends one timestamped block to yenileme.log in UygulamaYolu. Every exception inside is
    ''' swallowed. This matters because the refresh calls it from its own Catch blocks, and a
    ''' failure to log must not raise a second exception there. The message is written as it stands,
    ''' with no trimming or escaping, so multi-line stack traces keep their layout.
    ''' </summary>
    Public Shared Sub HataLog(ByVal StrMsg As String)
        Try
            ' UygulamaYolu is joined to the file name without a separator, so it must already end
            ' with one. For example, "C:\Temp\" gives "C:\Temp\yenileme.log".
            Dim LogFile As String = UygulamaYolu & "yenileme.log"
            ' Both branches below return a writer positioned at the end of the file. The existence
            ' check only chooses between starting a new log and extending the old one.
            Dim objwriter As System.IO.StreamWriter
            If (Not System.IO.File.Exists(LogFile)) Then
                objwriter = System.IO.File.CreateText(LogFile)
            Else
                objwriter = System.IO.File.AppendText(LogFile)
            End If
            ' The header line is the local time in the current culture's default format. The extra
            ' vbCrLf after the header, added on top of WriteLine's own newline, leaves a blank
            ' line before the message. For example, the block reads "Zaman: <time> -", then an
            ' empty line, then the message, then the star rule.
            objwriter.WriteLine("Zaman: " & Now.ToString & " -" & vbCrLf)
            objwriter.WriteLine(StrMsg)
            ' The star line ends each entry, which keeps the entries apart when several runs
            ' append to the same file.
            objwriter.WriteLine("*******************************************************************" & vbCrLf)
            ' Flush and Close run only when the writes succeed. Close releases the file handle so
            ' the next call can open the file again.
            objwriter.Flush()
            objwriter.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs one refresh. It takes one of two sources: the licence service when setting PenAz is
    ''' "Evet", otherwise the provider postbox. It then loads the data into SQL Server, rebuilds the
    ''' per-company tables and starts ServisAc.exe if the helper service is running. Any exception
    ''' that escapes is logged and ends the run.
    ''' </summary>
    Public Shared Sub E_MukullefYenile()
        ' Collects the exception text, any inner exception, the first stack frame's line number
        ' and the stack trace for the log. Both the service-start Catch and the outer Catch clear
        ' it before they use it.
        Dim Str As New StringBuilder("")
        ' One outer handler covers the whole run. The first failure that is not caught further in
        ' (a service call, a file operation or a SQL batch) stops every later step, including the
        ' helper-service start at the end.
        Try
            ' KaynakOK is False when the working folder is on a network path. That blocks the
            ' TarihOnceki stamp and sends later file reads to OrjYedirizini instead of
            ' UygulamaYolu.
            Dim KaynakOK As Boolean = True
            ' HedefDizin is joined to file names without a separator, just like UygulamaYolu. It
            ' is used for the licence-service XML file and as the substitute folder when KaynakOK
            ' is False.
            Dim OrjYedirizini As String = Ayar.Oku("HedefDizin")
            ' Any error while checking drives is ignored and leaves KaynakOK True, so the run goes
            ' on as if the folder were local.
            Try
                ' In Visual Basic "\\" is two backslash characters. It matches a UNC path such as
                ' "\\server\share\app\" anywhere in the string.
                If (UygulamaYolu.Contains("\\")) Then
                    KaynakOK = False
                Else
                    ' Mid takes the first three characters, for example "D:\" from "D:\Data\App\".
                    ' That matches the DriveInfo.Name format, so the loop can find the drive and
                    ' test whether it is mapped from the network. Drives of any other type leave
                    ' KaynakOK True.
                    If (UygulamaYolu.Contains(":\")) Then
                        Dim Str1 As String = Mid(UygulamaYolu, 1, 3)
                        Dim drives As IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
                        For Each dr As IO.DriveInfo In drives
                            If (dr.Name = Str1) Then
                                If (dr.DriveType = IO.DriveType.Network) Then
                                    KaynakOK = False
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception

            End Try

            ' TarihOnceki is stamped only when the working folder is local. Val turns OrjSaatFarki
            ' into a number of hours, and text that is not numeric gives 0. For example, at 23:30
            ' on the 10th with OrjSaatFarki "3", the shifted time is 02:30 on the 11th, so the
            ' stored date is the 11th in dd.MM.yyyy form.
            If KaynakOK = True Then
                Ayar.Yaz("TarihOnceki", Now.AddHours(Val(Ayar.Oku("OrjSaatFarki"))).ToString("dd.MM.yyyy"))
            End If
            ' Test mode stops the run once DosyaYolu is more than 30 days old.
            If (Ayar.Oku("Test") = "Evet") Then
                Try
                    ' If DosyaYolu does not exist, GetCreationTime does not throw. It returns the
                    ' year-1601 default, so the day difference is far above 30 and the run locks.
                    ' Day counting with DateDiff counts calendar-date changes: a file created on
                    ' the 1st is 31 days old on the 1st of a 31-day month's successor, and 31 > 30
                    ' locks.
                    Dim OlusmaTarihi As DateTime = System.IO.File.GetCreationTime(DosyaYolu)
                    If DateDiff(DateInterval.Day, OlusmaTarihi, Now) > 30 Then
                        ' The log block written here has a time header and separator with an empty
                        ' message line, marking when the lock happened.
                        HataLog("")
                        ' Kilitli is shared state. Nothing in this method sets it back to False,
                        ' so later calls return here too.
                        Kilitli = True
                    End If
                Catch ex As Exception
                    ' Any error while reading the creation time, such as an invalid path, also
                    ' locks the run.
                    Kilitli = True
                End Try
                ' Kilitli is only checked inside test mode. Outside test mode, a True value left
                ' by an earlier run does not stop this one.
                If Kilitli Then
                    Return
                End If
            End If
            ' Both settings apply to the whole process. They affect every later HTTP call, not
            ' just the two clients below. Setting SecurityProtocol to Tls12 alone turns off the
            ' other protocol versions for new connections.
            Net.ServicePointManager.Expect100Continue = False
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ' Called on every run that gets past the test-mode check, before either source is
            ' read. No value from it is used here.
            GIBEFATBak()

            ' PenAz holds the name of a setting, not the setting itself. Only the exact text
            ' "Evet" selects the licence service. Any other value, including a missing setting,
            ' sends the run to the provider postbox.
            If (Ayar.Oku(PenAz) = "Evet") Then


                ' The two constructor values pick the client's endpoint setup. A single call
                ' fetches the whole list as a string.
                Dim wsLisansClient As New wsLisans.LisansKontrolClient(SabitMetin1, SabitMetin2)
                Dim ds As New dsEB.dtGIBEFATDataTable
                Dim InputXML As New StringBuilder("")
                ' The reply string goes through a file rather than straight into the table. The
                ' load below expects GIB_EFAT.xml to be in OrjYedirizini after XMLYaz returns;
                ' otherwise Load throws and the outer handler ends the run.
                InputXML.Append(wsLisansClient.E_Get_GIB_EFAT_Str("GIB_EFAT"))
                XMLYaz(InputXML, OrjYedirizini)
                Dim xdoc As New XmlDocument
                ' With no resolver, the document does not fetch external DTDs or entities while
                ' loading.
                xdoc.XmlResolver = Nothing
                xdoc.Load(OrjYedirizini & "GIB_EFAT.xml")
                Dim xnr As New XmlNodeReader(xdoc)
                ' The typed table reads from a node reader over the loaded document, so the file
                ' is parsed only once, with the resolver setting above.
                ds.ReadXml(xnr)
                wsLisansClient.Close()
                xnr.Dispose()
                xdoc = Nothing
                ' The temporary XML is removed once its rows are in memory. A failed delete is
                ' ignored and does not stop the load.
                Try
                    If (File.Exists(OrjYedirizini & "GIB_EFAT.xml")) Then
                        File.Delete(OrjYedirizini & "GIB_EFAT.xml")
                    End If
                Catch ex As Exception
                End Try
                ' When the service returns no rows, no SQL runs at all and EfaturaFirstZipDate
                ' keeps its old value, so the existing tables stay as they were.
                If (ds.Rows.Count > 0) Then
                    Dim SqlConn As New SqlConnection
                    Dim SqlKomut As New SqlCommand
                    ' The parts are joined with ";" and each one must already be a full key=value
                    ' pair. SqlBaglantiEki sits directly in front of SqlSunucu with no separator,
                    ' so it must end with whatever key or delimiter SqlSunucu needs.
                    SqlConn.ConnectionString = SqlBaglantiEki & SqlSunucu & ";" & SqlVeritabani & ";" & SqlKullanici & ";" & SqlSifre & ";"

                    SqlConn.Open()

                    SqlKomut.Connection = SqlConn
                    ' 3600 seconds gives each batch up to one hour before the client times out.
                    ' The bulk copies below use the same limit.
                    SqlKomut.CommandTimeout = 3600

                    ' SqlStr is shared, so it is cleared before every batch. Each batch goes to
                    ' the server as one command text with its statements on separate lines.
                    SqlStr.Clear()
                    ' EbFid is joined into the text rather than passed as a parameter, so it must
                    ' format as a plain number. Each batch in this method begins by clearing the
                    ' dtGIBEFAT rows for this FID.
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine(SqlSunucu)
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()


                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine(SqlSunucu)
                    ' GIB_EFAT is emptied and refilled from GIB_EFAT_TEMP in the same batch.
                    ' gb_alias and gb_box take the value from the joined g_gibhesap row first,
                    ' then from the first G_GIBHESAP row with the same VKN and box (a null box
                    ' counts as 'PK'), then from the temp row. For example, with no flagged
                    ' account but one G_GIBHESAP row for that VKN with box 'PK', that row's alias
                    ' is used.
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT")
                    SqlStr.AppendLine("        INSERT INTO GIB_EFAT SELECT GIB_EFAT_TEMP.vkn_tckn,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.pk_alias,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.pk_identifier,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.title,")
                    SqlStr.AppendLine("   COALESCE(g_gibhesap.GB_alias, coalesce((select top 1 GB_ALIAS from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box) ,GIB_EFAT_TEMP.gb_alias)) gb_alias, ")
                    SqlStr.AppendLine("         COALESCE(g_gibhesap.GB_Kutusu, coalesce((select top 1 GB_Kutusu from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box),GIB_EFAT_TEMP.gb_box)) gb_box, ")
                    SqlStr.AppendLine("    COALESCE(g_gibhesap.ALIAS_CREATION_DATE, GIB_EFAT_TEMP.ALIAS_CREATION_DATE) ALIAS_CREATION_DATE, GIB_EFAT_TEMP.first_creation_time,GIB_EFAT_TEMP.document_date,GIB_EFAT_TEMP.document_time,GIB_EFAT_TEMP.document_type FROM GIB_EFAT_TEMP LEFT JOIN ")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    ' Only accounts whose GB_EFatUret and GB_EFatMuk are both 'Evet' join. Because
                    ' this is a LEFT JOIN, these terms never remove a GIB_EFAT_TEMP row; they only
                    ' decide whether the account columns are filled.
                    SqlStr.AppendLine("     g_gibhesap ON  (g_gibhesap.VKN_TCKN=GIB_EFAT_TEMP.vkn_tckn    AND    COALESCE(g_gibhesap.GB_Kutusu,'PK')=COALESCE(GIB_EFAT_TEMP.gb_box,'PK') AND g_gibhesap.GB_EFatUret='Evet' and g_gibhesap.GB_EFatMuk='Evet')")
                    ' This term is part of the ON clause. GIB_EFAT was emptied earlier in the same
                    ' batch, so the subquery finds no rows and the NOT EXISTS holds. As a result
                    ' it does not narrow the join.
                    SqlStr.AppendLine("AND NOT EXISTS (select VKN_TCKN from GIB_EFAT where GIB_EFAT_TEMP.FID=" & EbFid & ")")
                    SqlStr.AppendLine("")
                    ' Removes every rebuilt row whose pk_alias has no match in Ceporta.
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT WHERE NOT EXISTS(SELECT * FROM Ceporta g WHERE GIB_EFAT.pk_alias=g.pk_alias) ")
                    ' Within each VKN, this drops rows older than the newest Ceporta
                    ' document_date. Only Ceporta rows whose alias before '@' is not
                    ' 'urn:mail:defaultpk' count. SUBSTRING from 0 to CHARINDEX returns exactly
                    ' the text before '@': for 'urn:mail:defaultpk@x', CHARINDEX is 19 and the
                    ' result is the 18 characters before it. If a VKN has no qualifying Ceporta
                    ' row, MAX is NULL, the comparison is unknown and the row is kept.
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT WHERE document_date<(SELECT MAX(document_date) FROM Ceporta g WHERE g.vkn_tckn=GIB_EFAT.vkn_tckn AND (select SUBSTRING( g.pk_alias, 0, CHARINDEX( '@', g.pk_alias ) )) <> 'urn:mail:defaultpk') ")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    ' One reader variable serves every query in the loop below. Each reader is
                    ' closed before the next command runs, because an open reader blocks further
                    ' commands on the same connection unless MARS is enabled.
                    Dim CmdDataReader As SqlDataReader
                    ' The bulk copy runs after the SQL rebuild. The batches above therefore work
                    ' from GIB_EFAT_TEMP and never see these rows. Ten columns are mapped by name,
                    ' and document_time is not among them.
                    Using Bcp As New SqlBulkCopy(SqlConn)
                        Bcp.BulkCopyTimeout = 3600
                        Bcp.DestinationTableName = "dtGIBEFAT"
                        Bcp.ColumnMappings.Add("VKN_TCKN", "VKN_TCKN")
                        Bcp.ColumnMappings.Add("pk_alias", "pk_alias")
                        Bcp.ColumnMappings.Add("pk_identifier", "pk_identifier")
                        Bcp.ColumnMappings.Add("title", "title")
                        Bcp.ColumnMappings.Add("gb_alias", "gb_alias")
                        Bcp.ColumnMappings.Add("gb_box", "gb_box")
                        Bcp.ColumnMappings.Add("alias_creation_date", "alias_creation_date")
                        Bcp.ColumnMappings.Add("first_creation_time", "first_creation_time")
                        Bcp.ColumnMappings.Add("document_date", "document_date")
                        Bcp.ColumnMappings.Add("document_type", "document_type")
                        ' Every source name in the mappings must be a column of the typed table,
                        ' or WriteToServer throws and the outer handler ends the run. Rows are
                        ' written with no surrounding transaction.
                        Bcp.WriteToServer(ds)
                        Bcp.Close()
                    End Using

                    ' The per-entry tables are rebuilt only when AktifKullanicilar has text. Each
                    ' entry gets its own table, filled by one batch.
                    If (Ayar.Oku("AktifKullanicilar") <> "") Then
                        Dim GB_aliaslar As String()
                        Dim SC_alias As String
                        Dim SC_Sayisi As String
                        Dim AktifEFtRes As Boolean
                        Dim GIBDurum As Boolean = False
                        Dim GIBIDurum As Boolean = False
                        ' The loop stops at Length - 2, so the last piece after the final ";" is
                        ' skipped. The setting is expected to end with ";". For example,
                        ' "1,Merkez;2,Sube;" gives three pieces and loops over the first two.
                        ' Without the trailing ";", the last real entry would be dropped.
                        GB_aliaslar = Ayar.Oku("AktifKullanicilar").Split(";")
                        For I As Integer = 0 To GB_aliaslar.Length - 2
                            ' Each entry is "number,alias". An entry with no comma has no AlSC(1),
                            ' so it throws and ends the whole run through the outer handler.
                            Dim AlSC As String() = GB_aliaslar(I).Split(",")
                            ' Val reads the leading digits and Format pads them to three places.
                            ' For example, "7" becomes "007" and "12x" becomes "012". Numbers of
                            ' four or more digits keep all their digits.
                            SC_Sayisi = Format(Val(AlSC(0)), "000")
                            ' Removing non-word characters keeps the alias usable inside a table
                            ' name, for example "Sube-2" becomes "Sube2". A non-empty alias gets a
                            ' leading underscore, giving names such as GIB_EFAT_Sube2_001. With no
                            ' alias the name is GIB_EFAT_001.
                            SC_alias = Regex.Replace(AlSC(1), "\W", "")
                            If SC_alias <> "" Then
                                SC_alias = "_" & SC_alias
                            End If
                            SqlStr.Clear()
                            SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                            SqlStr.AppendLine("SELECT * FROM GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlKomut.CommandText = SqlStr.ToString
                            ' AktifEFtRes is True only when the first column of the first row
                            ' returned is the text "Evet". An empty result gives False.
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If CmdDataReader(0).ToString = "Evet" Then
                                    AktifEFtRes = True
                                Else
                                    AktifEFtRes = False
                                End If
                            Else
                                AktifEFtRes = False
                            End If
                            CmdDataReader.Close()

                            SqlStr.Clear()
                            SqlStr.AppendLine("select count(VKN_TCKN) from GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlKomut.CommandText = SqlStr.ToString
                            ' The count is taken before this entry's table is emptied further
                            ' down. It therefore describes the rows left by the previous run. The
                            ' comparison with 0 is late-bound on the Object value from the reader.
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If (CmdDataReader(0) > 0) Then
                                    GIBDurum = True
                                Else
                                    GIBDurum = False
                                End If
                            Else
                                GIBDurum = False
                            End If
                            CmdDataReader.Close()

                            SqlStr.Clear()
                            SqlStr.AppendLine("select count(VKN_TCKN) from GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlKomut.CommandText = SqlStr.ToString
                            ' This query text is the same as the one before. As written, GIBIDurum
                            ' always ends up with the same value as GIBDurum.
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If (CmdDataReader(0) > 0) Then
                                    GIBIDurum = True
                                Else
                                    GIBIDurum = False
                                End If
                            Else
                                GIBIDurum = False
                            End If
                            CmdDataReader.Close()

                            ' The entry's table is emptied and refilled in one batch. The INSERT
                            ' chosen below depends on the three flags read above.
                            SqlStr.Clear()
                            SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                            SqlStr.AppendLine(SqlSunucu)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("DELETE FROM GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            ' With both counts equal, only two outcomes occur. If the previous
                            ' table had rows and AktifEFtRes is True, the first branch copies all
                            ' of GIB_EFAT_TEMP. If it had rows and AktifEFtRes is False, the
                            ' second branch runs. If the table was empty, the Else branch runs,
                            ' and the third branch is never taken.
                            If AktifEFtRes And GIBDurum And GIBIDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi & " SELECT * FROM GIB_EFAT_TEMP ")
                            ElseIf Not AktifEFtRes And GIBDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            ElseIf AktifEFtRes And Not GIBDurum And GIBIDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            ' This INSERT and the one after it depend only on AktifEFtRes, not on
                            ' the row counts.
                            If AktifEFtRes Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            If AktifEFtRes Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            ' The whole per-entry batch runs as one command. A failure here ends
                            ' the loop and the run, so later entries keep their old contents.
                            SqlKomut.CommandText = SqlStr.ToString
                            SqlKomut.ExecuteNonQuery()

                        Next

                    End If
                    ' Disposing the connection closes it. This point is reached only when every
                    ' batch and the bulk copy succeeded.
                    SqlKomut.Dispose()
                    SqlConn.Dispose()


                    ' This date is written only after a load that had rows. It uses plain local
                    ' time, unlike the TarihOnceki stamp, which applies OrjSaatFarki.
                    Ayar.Yaz("EfaturaFirstZipDate", Now.ToString("dd.MM.yyyy"))

                End If

            Else


                ' Provider branch. The endpoint address comes from setting Pdis and the user
                ' from PwsUser. The stored PwsPass value passes through DecodeChars before it is
                ' sent.
                Dim postbox As New evveBex.PostBoxServiceClient("", Ayar.Oku(Pdis))
                ' One login object serves both list downloads below.
                Dim GiriS As New evveBex.LoginType With {.appStr = "APP_STR_PLACEHOLDER", .source = "SOURCE_PLACEHOLDER", .version = "", .userName = Ayar.Oku(PwsUser), .passWord = DecodeChars(Ayar.Oku(PwsPass))}
                Dim SDT As New evveBex.DocumentType
                Dim zipRes As evveBex.base64BinaryData
                Dim ArrayZipRes As Byte()
                Dim StrStream As IO.FileStream
                Dim ZipPath As String = ""
                Dim ListPath As String = ""
                ' The first download is the GBLIST archive. The reply carries a file name and the
                ' archive bytes, which are written under UygulamaYolu with that name.
                SDT = postbox.getUserListNew(GiriS, evveBex.UserListType.GBLIST)
                Dim CmdDataReader As SqlDataReader
                Try
                    ' An older archive with the same name is removed first. If the delete fails,
                    ' FileMode.Create below still truncates the file.
                    If (File.Exists(UygulamaYolu & SDT.fileName)) Then
                        File.Delete(UygulamaYolu & SDT.fileName)
                    End If
                Catch ex As Exception

                End Try
                ' Each one-second pause comes between a file operation and the next step on the
                ' same path.
                Threading.Thread.Sleep(1000)
                ArrayZipRes = Nothing
                zipRes = SDT.binaryData
                ArrayZipRes = zipRes.Value
                ' If binaryData is missing, reading Value throws and the outer handler ends the
                ' run before anything reaches SQL.
                StrStream = New IO.FileStream(UygulamaYolu & SDT.fileName, IO.FileMode.Create)
                StrStream.Write(ArrayZipRes, 0, ArrayZipRes.Length)
                StrStream.Close()
                If (System.IO.File.Exists(UygulamaYolu & SDT.fileName)) Then
                    ' The loop keeps only the last entry's full name. For an archive holding one
                    ' XML file, ZipPath is that file. With several entries, it is the last one
                    ' listed.
                    Using zipFile As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(UygulamaYolu & SDT.fileName)
                        For Each entry As IO.Compression.ZipArchiveEntry In zipFile.Entries
                            ZipPath = UygulamaYolu & entry.FullName
                        Next
                    End Using
                Else
                    ' Returning here, or at any later Return, also skips the helper-service start
                    ' and the final collection at the end of the method.
                    Return
                End If
                Try
                    ' ExtractToDirectory throws if a target file already exists, so the earlier
                    ' copy of the extracted file is removed first. Only the last entry's file is
                    ' removed this way.
                    If (File.Exists(ZipPath)) Then
                        File.Delete(ZipPath)
                    End If
                Catch ex As Exception
                End Try
                Threading.Thread.Sleep(1000)
                ' All entries are extracted into UygulamaYolu, where the existence checks further
                ' down look for them.
                IO.Compression.ZipFile.ExtractToDirectory(UygulamaYolu & SDT.fileName, UygulamaYolu)

                ' The second download is the PKLIST archive, handled in the same steps. Its last
                ' entry becomes ListPath.
                SDT = postbox.getUserListNew(GiriS, evveBex.UserListType.PKLIST)
                Try
                    If (File.Exists(UygulamaYolu & SDT.fileName)) Then
                        File.Delete(UygulamaYolu & SDT.fileName)
                    End If
                Catch ex As Exception

                End Try
                Threading.Thread.Sleep(1000)
                ArrayZipRes = Nothing
                zipRes = SDT.binaryData
                ArrayZipRes = zipRes.Value
                StrStream = New IO.FileStream(UygulamaYolu & SDT.fileName, IO.FileMode.Create)
                StrStream.Write(ArrayZipRes, 0, ArrayZipRes.Length)
                StrStream.Close()
                If (System.IO.File.Exists(UygulamaYolu & SDT.fileName)) Then
                    Using zipFile As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(UygulamaYolu & SDT.fileName)
                        For Each entry As IO.Compression.ZipArchiveEntry In zipFile.Entries
                            ListPath = UygulamaYolu & entry.FullName
                        Next
                    End Using
                Else
                    Return
                End If
                Try
                    If (File.Exists(ListPath)) Then
                        File.Delete(ListPath)
                    End If
                Catch ex As Exception
                End Try
                Threading.Thread.Sleep(1000)
                IO.Compression.ZipFile.ExtractToDirectory(UygulamaYolu & SDT.fileName, UygulamaYolu)
                ' The postbox client is closed only after both archives are on disk. It is not
                ' needed for the database work that follows.
                postbox.Close()


                ' Extraction copies each entry's stored timestamp to the file, so this is the time
                ' recorded inside the archive, not the extraction time. For example, a list
                ' stamped ten days ago fails the seven-day test and the run stops with the tables
                ' untouched.
                Dim LastModTime As DateTime = File.GetLastWriteTime(ListPath)
                If (LastModTime < Now.AddDays(-7)) Then
                    Return
                End If

                ' A new connection is built from the same parts and with the same timeout as in
                ' the licence branch.
                Dim SqlConn As New SqlConnection
                Dim SqlKomut As New SqlCommand

                SqlConn.ConnectionString = SqlBaglantiEki & SqlSunucu & ";" & SqlVeritabani & ";" & SqlKullanici & ";" & SqlSifre & ";"

                SqlConn.Open()

                SqlKomut.Connection = SqlConn
                SqlKomut.CommandTimeout = 3600

                ' If either extracted file is missing, no SQL runs. The connection is still opened
                ' and disposed, and EfaturaFirstZipDate is still written below.
                If System.IO.File.Exists(ZipPath) And System.IO.File.Exists(ListPath) Then
                    If KaynakOK = False Then
                        ' Replace changes every occurrence of the UygulamaYolu text. The readers
                        ' below then open these names under OrjYedirizini, so the files must be
                        ' present there.
                        ZipPath = ZipPath.Replace(UygulamaYolu, OrjYedirizini)
                        ListPath = ListPath.Replace(UygulamaYolu, OrjYedirizini)
                    End If


                    ' This first batch of the provider branch runs before any data is read from
                    ' the files.
                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine(SqlSunucu)
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()


                    ' This rebuilds GIB_EFAT from GIB_EFAT_TEMP with the same joins, Ceporta
                    ' pruning and date rules as the licence branch. It then appends further INSERT
                    ' sections into GIB_EFAT in the same command text.
                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine(SqlSunucu)
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT")
                    SqlStr.AppendLine("        INSERT INTO GIB_EFAT SELECT GIB_EFAT_TEMP.vkn_tckn,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.pk_alias,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.pk_identifier,")
                    SqlStr.AppendLine("    GIB_EFAT_TEMP.title,")
                    SqlStr.AppendLine("   COALESCE(g_gibhesap.GB_alias, coalesce((select top 1 GB_ALIAS from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box) ,GIB_EFAT_TEMP.gb_alias)) gb_alias, ")
                    SqlStr.AppendLine("         COALESCE(g_gibhesap.GB_Kutusu, coalesce((select top 1 GB_Kutusu from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box),GIB_EFAT_TEMP.gb_box)) gb_box, ")
                    SqlStr.AppendLine("    COALESCE(g_gibhesap.ALIAS_CREATION_DATE, GIB_EFAT_TEMP.ALIAS_CREATION_DATE) ALIAS_CREATION_DATE, GIB_EFAT_TEMP.first_creation_time,GIB_EFAT_TEMP.document_date,GIB_EFAT_TEMP.document_time,GIB_EFAT_TEMP.document_type FROM GIB_EFAT_TEMP LEFT JOIN ")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("     g_gibhesap ON  (g_gibhesap.VKN_TCKN=GIB_EFAT_TEMP.vkn_tckn    AND    COALESCE(g_gibhesap.GB_Kutusu,'PK')=COALESCE(GIB_EFAT_TEMP.gb_box,'PK') AND g_gibhesap.GB_EFatUret='Evet' and g_gibhesap.GB_EFatMuk='Evet')")
                    SqlStr.AppendLine("AND NOT EXISTS (select VKN_TCKN from GIB_EFAT where GIB_EFAT_TEMP.FID=" & EbFid & ")")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT WHERE NOT EXISTS(SELECT * FROM Ceporta g WHERE GIB_EFAT.pk_alias=g.pk_alias) ")
                    SqlStr.AppendLine("DELETE FROM GIB_EFAT WHERE document_date<(SELECT MAX(document_date) FROM Ceporta g WHERE g.vkn_tckn=GIB_EFAT.vkn_tckn AND (select SUBSTRING( g.pk_alias, 0, CHARINDEX( '@', g.pk_alias ) )) <> 'urn:mail:defaultpk') ")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("AND NOT EXISTS (select VKN_TCKN from GIB_EFAT where GIB_EFAT_TEMP.FID=" & EbFid & ")")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("        INSERT INTO GIB_EFAT SELECT GIB_EFAT_TEMP.vkn_tckn,")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("         COALESCE(g_gibhesap.GB_Kutusu, coalesce((select top 1 GB_Kutusu from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box),GIB_EFAT_TEMP.gb_box)) gb_box, ")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("     g_gibhesap ON  (g_gibhesap.VKN_TCKN=GIB_EFAT_TEMP.vkn_tckn    AND    COALESCE(g_gibhesap.GB_Kutusu,'PK')=COALESCE(GIB_EFAT_TEMP.gb_box,'PK') AND g_gibhesap.GB_EFatUret='Evet' and g_gibhesap.GB_EFatMuk='Evet')")
                    SqlStr.AppendLine("AND NOT EXISTS (select VKN_TCKN from GIB_EFAT where GIB_EFAT_TEMP.FID=" & EbFid & ")")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("        INSERT INTO GIB_EFAT SELECT GIB_EFAT_TEMP.vkn_tckn,")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("         COALESCE(g_gibhesap.GB_Kutusu, coalesce((select top 1 GB_Kutusu from G_GIBHESAP where VKN_TCKN=GIB_EFAT_TEMP.VKN_TCKN AND coalesce(GB_Kutusu,'PK')=GIB_EFAT_TEMP.gb_box),GIB_EFAT_TEMP.gb_box)) gb_box, ")
                    SqlStr.AppendLine("    COALESCE(g_gibhesap.ALIAS_CREATION_DATE, GIB_EFAT_TEMP.ALIAS_CREATION_DATE) ALIAS_CREATION_DATE, GIB_EFAT_TEMP.first_creation_time,GIB_EFAT_TEMP.document_date,GIB_EFAT_TEMP.document_time,GIB_EFAT_TEMP.document_type FROM GIB_EFAT_TEMP LEFT JOIN ")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("     g_gibhesap ON  (g_gibhesap.VKN_TCKN=GIB_EFAT_TEMP.vkn_tckn    AND    COALESCE(g_gibhesap.GB_Kutusu,'PK')=COALESCE(GIB_EFAT_TEMP.gb_box,'PK') AND g_gibhesap.GB_EFatUret='Evet' and g_gibhesap.GB_EFatMuk='Evet')")
                    SqlStr.AppendLine("AND NOT EXISTS (select VKN_TCKN from GIB_EFAT where GIB_EFAT_TEMP.FID=" & EbFid & ")")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()


                    ' ReadXml builds one DataTable for each repeating element name in the list
                    ' file, so the bulk copies below read those tables by name. DTDs are ignored
                    ' and nothing external is resolved while reading.
                    Dim dTabl As New DataSet
                    Dim BulkCopie As SqlBulkCopy
                    Dim XmlAyar As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing}
                    Using XmlOkuyucu As XmlReader = XmlReader.Create(ListPath, XmlAyar)
                        dTabl.ReadXml(XmlOkuyucu)
                    End Using

                    ' Each write commits on its own with no transaction. If a later copy fails,
                    ' the rows from earlier copies stay in their tables.
                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    ' If this bulk copy fails, rows are retried one at a time. Any error in that
                    ' retry is logged, and the remaining rows are dropped.
                    Try
                        ' Only this fourth copy has a per-row fallback. A failure in any of the
                        ' first three reaches the outer handler and ends the run.
                        BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.WriteToServer(dTabl.Tables(""))
                    Catch ex As Exception
                        Try
                            ' The parameter list is cleared and rebuilt for each row. The nested
                            ' null checks decide whether that row's command runs. The first error,
                            ' for example CInt on a value that is not a number, leaves the loop,
                            ' so later rows are not attempted.
                            For Each Satir As Object In dTabl.Tables("").Rows
                                SqlKomut.Parameters.Clear()
                                SqlKomut.Parameters.AddWithValue("", CInt(Satir("")))
                                If Not IsDBNull(Satir("")) Then
                                    SqlKomut.Parameters.AddWithValue("", Satir("").ToString)
                                    If Not IsDBNull(Satir("")) Then
                                        SqlKomut.Parameters.AddWithValue("", CDate(Satir("")))
                                        If IsDBNull(Satir("")) Then
                                            SqlStr.Clear()
                                            SqlStr.AppendLine("")
                                            SqlKomut.CommandText = SqlStr.ToString
                                            SqlKomut.ExecuteNonQuery()
                                        End If
                                    End If
                                End If
                            Next
                        Catch ex2 As Exception
                            ' Only the message is logged here, without the stack trace that the
                            ' outer handler adds.
                            HataLog(ex2.Message)
                        End Try
                    End Try

                    ' A fresh DataSet is used for the GB list file, so no tables from the PK list
                    ' carry over. The same four copies and the same fallback follow.
                    dTabl = New DataSet
                    Using XmlOkuyucu As XmlReader = XmlReader.Create(ZipPath, XmlAyar)
                        dTabl.ReadXml(XmlOkuyucu)
                    End Using

                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.ColumnMappings.Add("", "")
                    BulkCopie.WriteToServer(dTabl.Tables(""))

                    Try
                        BulkCopie = New SqlBulkCopy(SqlConn) With {.BulkCopyTimeout = 3600, .DestinationTableName = ""}
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.ColumnMappings.Add("", "")
                        BulkCopie.WriteToServer(dTabl.Tables(""))
                    Catch ex As Exception
                        Try
                            For Each Satir As Object In dTabl.Tables("").Rows
                                SqlKomut.Parameters.Clear()
                                SqlKomut.Parameters.AddWithValue("", CInt(Satir("")))
                                If Not IsDBNull(Satir("")) Then
                                    SqlKomut.Parameters.AddWithValue("", Satir("").ToString)
                                    If Not IsDBNull(Satir("")) Then
                                        SqlKomut.Parameters.AddWithValue("", CDate(Satir("")))
                                        If IsDBNull(Satir("")) Then
                                            SqlStr.Clear()
                                            SqlStr.AppendLine("")
                                            SqlKomut.CommandText = SqlStr.ToString
                                            SqlKomut.ExecuteNonQuery()
                                        End If
                                    End If
                                End If
                            Next
                        Catch ex2 As Exception
                            HataLog(ex2.Message)
                        End Try
                    End Try
                    ' Close is called only on the last bulk copy instance made here.
                    BulkCopie.Close()

                    ' The five batches that follow run in order on the same command. Each one
                    ' again clears the dtGIBEFAT rows for this FID before its own statements.
                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    SqlStr.Clear()
                    SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine("")
                    SqlKomut.CommandText = SqlStr.ToString
                    SqlKomut.ExecuteNonQuery()

                    ' The per-entry tables are rebuilt here with the same entry format, table
                    ' naming, flag queries and INSERT choices as in the licence branch.
                    If (Ayar.Oku("AktifKullanicilar") <> "") Then
                        Dim GB_aliaslar As String()
                        Dim SC_alias As String
                        Dim SC_Sayisi As String
                        Dim AktifEFtRes As Boolean
                        Dim GIBDurum As Boolean = False
                        Dim GIBIDurum As Boolean = False
                        GB_aliaslar = Ayar.Oku("AktifKullanicilar").Split(";")
                        For I As Integer = 0 To GB_aliaslar.Length - 2
                            Dim AlSC As String() = GB_aliaslar(I).Split(",")
                            SC_Sayisi = Format(Val(AlSC(0)), "000")
                            SC_alias = Regex.Replace(AlSC(1), "\W", "")
                            If SC_alias <> "" Then
                                SC_alias = "_" & SC_alias
                            End If
                            SqlStr.Clear()
                            SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                            SqlStr.AppendLine("SELECT * FROM GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlKomut.CommandText = SqlStr.ToString
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If CmdDataReader(0).ToString = "Evet" Then
                                    AktifEFtRes = True
                                Else
                                    AktifEFtRes = False
                                End If
                            Else
                                AktifEFtRes = False
                            End If
                            CmdDataReader.Close()

                            SqlStr.Clear()
                            SqlStr.AppendLine("select count(VKN_TCKN) from GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlKomut.CommandText = SqlStr.ToString
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If (CmdDataReader(0) > 0) Then
                                    GIBDurum = True
                                Else
                                    GIBDurum = False
                                End If
                            Else
                                GIBDurum = False
                            End If
                            CmdDataReader.Close()

                            SqlStr.Clear()
                            SqlStr.AppendLine("select count(VKN_TCKN) from GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlKomut.CommandText = SqlStr.ToString
                            CmdDataReader = SqlKomut.ExecuteReader
                            If CmdDataReader.Read Then
                                If (CmdDataReader(0) > 0) Then
                                    GIBIDurum = True
                                Else
                                    GIBIDurum = False
                                End If
                            Else
                                GIBIDurum = False
                            End If
                            CmdDataReader.Close()

                            SqlStr.Clear()
                            SqlStr.AppendLine("DELETE FROM dtGIBEFAT WHERE FID=" & EbFid)
                            SqlStr.AppendLine(SqlSunucu)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("DELETE FROM GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            If AktifEFtRes And GIBDurum And GIBIDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi & " SELECT * FROM GIB_EFAT_TEMP ")
                            ElseIf Not AktifEFtRes And GIBDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            ElseIf AktifEFtRes And Not GIBDurum And GIBIDurum Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            If AktifEFtRes Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            If AktifEFtRes Then
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            Else
                                SqlStr.AppendLine("INSERT INTO GIB_EFAT" & SC_alias & "_" & SC_Sayisi)
                            End If
                            SqlStr.AppendLine("")
                            SqlStr.AppendLine("")
                            SqlKomut.CommandText = SqlStr.ToString
                            SqlKomut.ExecuteNonQuery()
                        Next
                    End If
                End If
                ' StrStream was already closed after the last archive write, so disposing it again
                ' has no further effect.
                SqlKomut.Dispose()
                SqlConn.Dispose()
                StrStream.Dispose()


                ' In this branch the date is written whenever the run gets this far, including the
                ' case where a missing extracted file meant no SQL ran.
                Ayar.Yaz("EfaturaFirstZipDate", Now.ToString("dd.MM.yyyy"))
                ' SuppressFinalize only stops a finalizer from running on each object. It does not
                ' free the objects or their memory.
                GC.SuppressFinalize(GiriS)
                GC.SuppressFinalize(SDT)
                GC.SuppressFinalize(zipRes)
                GC.SuppressFinalize(ArrayZipRes)
            End If

            Try
                ' The installer object is created only to read the service name. If that service
                ' is not installed, reading Status throws and the surrounding handler ignores it,
                ' so the run ends quietly.
                Dim Setup1 As New ProjectInstaller
                Dim servicemod As New ServiceProcess.ServiceController(Setup1.ServiceInstaller1.ServiceName)
                If (servicemod.Status = ServiceProcess.ServiceControllerStatus.Running) Then
                    Try
                        Dim proc As New Process
                        ' The bare file name is not joined to UygulamaYolu, so the normal process
                        ' search decides which ServisAc.exe starts. No window is shown and the
                        ' user profile is not loaded.
                        Dim psinf As ProcessStartInfo = New ProcessStartInfo With {.CreateNoWindow = True, .FileName = "ServisAc.exe", .Arguments = "", .LoadUserProfile = False, .UseShellExecute = False, .WindowStyle = ProcessWindowStyle.Hidden}
                        proc.StartInfo = psinf
                        ' The refresh does not wait for the started process or check its exit
                        ' code.
                        proc.Start()
                    Catch ex As Exception
                        Str.Clear()
                        Str.AppendLine(ex.Message)
                        If (Not IsNothing(ex.InnerException)) Then
                            Str.AppendLine(ex.InnerException.ToString)
                        End If
                        ' The line number is 0 when no symbol file is found for the frame, so the
                        ' "Hata Satır" line can read 0.
                        Dim EStackTrace As New StackTrace(ex, True)
                        Str.AppendLine("Hata Satır:" & EStackTrace.GetFrame(0).GetFileLineNumber.ToString)
                        Str.AppendLine(ex.StackTrace)
                        HataLog(vbCrLf & "Servis Başlatılırken Bir Hata Meydana Geldi." & vbCrLf & Str.ToString)

                    End Try
                End If

            Catch ex As Exception

            End Try

            ' A forced, blocking, compacting collection of every generation runs at the end of
            ' each run that reaches this point. Runs that returned early or threw skip it.
            GC.Collect(2, GCCollectionMode.Forced, True, True)
        Catch ex As Exception
            Str.Clear()
            Str.AppendLine(ex.Message)
            If (Not IsNothing(ex.InnerException)) Then
                Str.AppendLine(ex.InnerException.ToString)
            End If
            Dim EStackTrace As New StackTrace(ex, True)
            Str.AppendLine("Hata Satır:" & EStackTrace.GetFrame(0).GetFileLineNumber.ToString)
            Str.AppendLine(ex.StackTrace)
            ' This is the only record of a failed run. The method returns normally afterwards, so
            ' callers cannot tell that the refresh failed.
            HataLog(vbCrLf & "Bir Hata Meydana Geldi." & vbCrLf & Str.ToString)
        End Try

    End Sub

End Class
