Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.ServiceProcess
Imports System.Text
Imports System.Threading
Imports System.Xml.Serialization

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Read only in NduSaat_Click, where it must be true, together with the status label text,
    ''' before the next send time is recalculated.
    ''' </summary>
    Private dtTemp As Boolean


    ''' <summary>
    ''' Fills the company list from SQL Server, marks EN_AZ on the companies of the saved list and
    ''' shows it in the grid. An error reaches the user.
    ''' </summary>
    Private Sub Yenile()
        Dim conn As New SqlConnection
        ' DB_NAME() returns the database the connection opened, so every row gets the same DBNAME.
        ' Together with NR, it forms the key that the saved company list uses.
        Dim comm As New SqlCommand("SELECT NR, NAME, ACCEPTEINV, USEEARCHIVE, USEEDESPATCH, DB_NAME() AS DBNAME FROM L_CAPIFIRM ORDER BY NR", conn)
        Try
            ShowWaitCursor()
            conn.ConnectionString = "Data Source=" & SqlSunucu & ";Initial Catalog=" & SqlVeritabani & ";User ID=" & SqlKullanici & ";Password=" & SqlSifre & ";" & SqlBaglantiEki
            conn.Open()
            ' The table is cleared before loading, so after a refresh it holds only this query's
            ' rows.
            dtFirmaLst.Clear()
            dtFirmaLst.Load(comm.ExecuteReader)
            ' Command and connection are released as soon as the rows are loaded. The marking loop
            ' below works only on the in-memory table.
            comm.Dispose()
            conn.Dispose()
            ' The leading ";" lets the first saved pair match the same ";NR,DBNAME;" pattern as
            ' the others. For example, "3,A;7,B;" becomes ";3,A;7,B;". Row 7/B finds ";7,B;" and
            ' gets 1, while row 73/B looks for ";73,B;" and gets 0.
            Dim kayitli As String = ";" & Ayar.Oku(Pfr)
            For Each satir As dsEB.dtFirmaLstRow In dtFirmaLst.Rows
                satir("EN_AZ") = If(kayitli.Contains(";" & satir.NR & "," & satir.DBNAME & ";"), 1, 0)
            Next
            ' The grid is bound only after EN_AZ is set on every row, so it shows the saved
            ' selection right away.
            GgvFirmalar.DataSource = dtFirmaLst
            ResetCursor()
        Catch ex As Exception
            ' Both objects are disposed here too, since the error may come before or after they
            ' were used.
            comm.Dispose()
            conn.Dispose()
            ResetCursor()
            ShowMessage(ex.Message, "Hata")
        End Try
    End Sub

    Private Sub GgvFirmalar_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GgvFirmalar.CellEndEdit

        If e.RowIndex >= 0 Then
            ' Every time any cell edit ends, the whole list is rebuilt from the rows matching the
            ' pooled filter, not only from the edited row. When no row matches, an empty string is
            ' stored.
            Dim drs() As dsEB.dtFirmaLstRow = dtFirmaLst.Select(StringPool.GetString(30433))

            Dim gDBNames As String = ""

            For i As Integer = 0 To drs.Length - 1
                gDBNames &= drs(i).NR.ToString & StringPool.GetString(30444) & drs(i).DBNAME.ToString & StringPool.GetString(958)
            Next
            Ayar.Yaz(StringPool.GetString(3091), gDBNames)

        End If

    End Sub

    Private Sub NduSaat_ValueChanged(sender As Object, e As EventArgs) Handles NduSaat.ValueChanged
        ' A value typed or stepped with the keys is saved as a click saves it; the designer's default,
        ' set before the box exists, is not, so it cannot overwrite the stored hours.
        If NduSaat.Created Then NduSaat_Click(sender, e)
    End Sub

    Private Sub NduSaat_Click(sender As Object, e As EventArgs) Handles NduSaat.Click
        ' Both NduSaat_ValueChanged and a direct click store the hours here.
        Ayar.Yaz(Psure, NduSaat.Value.ToString)
        ' The interval is in milliseconds, so 6 hours gives 21,600,000. The product must fit an
        ' Integer, which allows at most 596 hours.
        YenilemeZamanlayici.Interval = 3600000 * Val(NduSaat.Value)

        ' And does not short-circuit, so the label is compared even when dtTemp is false. The new
        ' time is read back from the value just stored.
        If dtTemp And LbDurum.Text = StringPool.GetString(30560) Then
            Ayar.Yaz(Psaat, Now.AddHours(Val(Ayar.Oku(Psure))).ToString(StringPool.GetString(552)))

        End If

    End Sub

    Private Sub LlbDalvevikBilgisayar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LlbDalvevikBilgisayar.LinkClicked
        Try
            ' If starting the pooled target directly throws, the same target is passed as an
            ' argument to a pooled program instead.
            Process.Start(StringPool.GetString(28948))
        Catch ex As Exception
            Process.Start(StringPool.GetString(36678), StringPool.GetString(28948))
        End Try
    End Sub

    Private Sub BtGuncelle_Click(sender As Object, e As EventArgs) Handles BtGuncelle.Click
        Dim thread1 As New Thread(AddressOf ProgramGuncelleIsThread)
        thread1.SetApartmentState(ApartmentState.STA)
        ' The update runs on its own STA thread so the form stays responsive. Every control access
        ' inside it goes through Invoke.
        thread1.Start()


    End Sub

    Private Sub ProgramGuncelleIsThread()
        ' The program files this run moved aside; a failed download puts them back.
        Dim tasinan As New List(Of String)
        Dim istemci As New Net.WebClient
        Try

            ShowWaitCursor(Nothing)

            ' The button text is read through Invoke because this is not the UI thread. On a
            ' match, the service button's click handler runs on the UI thread before any file is
            ' touched.
            If btSrvIslem.Invoke(Function() btSrvIslem.Text) = StringPool.GetString(30579) Then
                btSrvIslem.Invoke(Sub() btSrvIslem_Click(btSrvIslem, EventArgs.Empty))
            End If
            ' Disabling the button stops a second update thread from starting while this one runs.
            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = False)
            Dim srvAdres As String = StringPool.GetString(36695)

            Dim exeler(3) As String
            exeler(0) = StringPool.GetString(36808)
            exeler(1) = StringPool.GetString(36865)
            exeler(2) = StringPool.GetString(36908)
            exeler(3) = StringPool.GetString(36951)

            ' Leftover copies from an earlier run are deleted first, because File.Move throws when
            ' its destination already exists.
            For i As Integer = 0 To 3

                If System.IO.File.Exists(UygulamaYolu & StringPool.GetString(36994) & exeler(i)) Then
                    System.IO.File.Delete(UygulamaYolu & StringPool.GetString(36994) & exeler(i))

                End If
            Next
            ' Only files that exist are moved and recorded, so a restore after a failure never
            ' touches names that were absent.
            For i As Integer = 0 To 3

                If System.IO.File.Exists(UygulamaYolu & exeler(i)) Then
                    System.IO.File.Move(UygulamaYolu & exeler(i), UygulamaYolu & StringPool.GetString(36994) & exeler(i))
                    tasinan.Add(exeler(i))

                End If
            Next

            ' The pooled file is copied only when the destination is missing, so an existing copy
            ' is never overwritten.
            If System.IO.File.Exists(UygulamaYolu & StringPool.GetString(36997)) And Not System.IO.File.Exists(UygulamaYolu & StringPool.GetString(37022)) Then

                System.IO.File.Copy(UygulamaYolu & StringPool.GetString(36997), UygulamaYolu & StringPool.GetString(37022))

            End If

            ' The first failed download jumps to the catch, and the files after it are not
            ' fetched. Files already downloaded are replaced by the restore.
            For i As Integer = 0 To 3
                istemci.DownloadFile(srvAdres & exeler(i) & StringPool.GetString(37049), UygulamaYolu & exeler(i))

            Next
            istemci.Dispose()
            ' The list is emptied once every download has succeeded, so nothing is rolled back
            ' from here on.
            tasinan.Clear()


            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = True)

            ' The restarted process starts from the newly downloaded files.
            Application.Restart()


        Catch ex As Exception
            istemci.Dispose()
            ' A failed restore is ignored so the user still sees the error that stopped the update.
            Try
                For Each exe As String In tasinan
                    ' A partial or new download is deleted before the saved copy is moved back
                    ' into its place.
                    If System.IO.File.Exists(UygulamaYolu & exe) Then System.IO.File.Delete(UygulamaYolu & exe)
                    System.IO.File.Move(UygulamaYolu & StringPool.GetString(36994) & exe, UygulamaYolu & exe)
                Next
            Catch exept As Exception
            End Try
            ResetCursor()
            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = True)


            Dim errsb As StringBuilder = New StringBuilder("")


            errsb.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                errsb.AppendLine(ex.InnerException.ToString)
            End If

            Dim st As New StackTrace(ex, True)
            errsb.AppendLine(StringPool.GetString(22289) & st.GetFrame(0).GetFileLineNumber().ToString)

            errsb.AppendLine(ex.StackTrace)

            ShowMessage(errsb.ToString, "Hata")

        End Try

    End Sub

    Private Sub CbAlternatif_CheckedChanged(sender As Object, e As EventArgs) Handles CbAlternatif.CheckedChanged
        ' FrmMain_Load setting Checked also raises this event, so one of the two values is written
        ' again at startup.
        If CbAlternatif.Checked Then
            Ayar.Yaz(StringPool.GetString(755), StringPool.GetString(762))

        Else
            Ayar.Yaz(StringPool.GetString(755), StringPool.GetString(37058))
        End If
    End Sub

    Private Sub BtHKaydet_Click(sender As Object, e As EventArgs) Handles BtHKaydet.Click

        ResetCursor()


        ' Or evaluates all three tests. An empty server, password or database name stops here,
        ' before any connection is made; the user name is not checked.
        If SqlSunucu = "" Or SqlSifre = "" Or SqlVeritabani = "" Then

            ShowMessage(StringPool.GetString(30780), "Hata")
            Exit Sub
        End If
        Dim conn As New SqlClient.SqlConnection
        Dim comm As New SqlCommand
        Try
            ShowWaitCursor(Nothing)

            conn.ConnectionString = StringPool.GetString(821) & SqlSunucu & StringPool.GetString(846) & SqlVeritabani & StringPool.GetString(881) & SqlSifre & StringPool.GetString(900) & SqlKullanici & StringPool.GetString(921) & SqlBaglantiEki & StringPool.GetString(958)
            conn.Open()

            comm.Connection = conn
            comm.CommandTimeout = 3600

            SqlStr.Clear()
            SqlStr.AppendLine(StringPool.GetString(961))
            ' The database name is inserted into the statement text as it stands, with no quote
            ' escaping.
            SqlStr.AppendLine(StringPool.GetString(990) & SqlVeritabani & StringPool.GetString(1001))
            SqlStr.AppendLine(StringPool.GetString(37061))

            comm.CommandText = SqlStr.ToString

            ' This statement runs to completion before the bulk copy starts on the same open
            ' connection.
            comm.ExecuteNonQuery()

            ' Every row of dtHaricler goes to the pooled table, and only the one mapped column is
            ' copied. Like the commands, it may run for up to 3600 seconds.
            Dim bulkcopy As New SqlBulkCopy(conn)
            bulkcopy.BulkCopyTimeout = 3600
            bulkcopy.DestinationTableName = StringPool.GetString(37114)
            bulkcopy.ColumnMappings.Add(StringPool.GetString(29870), StringPool.GetString(29870))
            bulkcopy.WriteToServer(dtHaricler)

            bulkcopy.Close()
            comm.Dispose()
            conn.Dispose()

            ResetCursor()

            Return

        Catch ex As Exception
            comm.Dispose()
            conn.Dispose()
            ResetCursor()

            Dim errsb As StringBuilder = New StringBuilder("")

            errsb.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                errsb.AppendLine(ex.InnerException.ToString)
            End If

            Dim st As New StackTrace(ex, True)
            errsb.AppendLine(StringPool.GetString(22289) & st.GetFrame(0).GetFileLineNumber().ToString)

            errsb.AppendLine(ex.StackTrace)

            ShowMessage(errsb.ToString, "Hata")
        End Try

    End Sub

End Class
