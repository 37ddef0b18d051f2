Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.ServiceProcess
Imports System.Text
Imports System.Threading
Imports System.Xml.Serialization

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form



    Private dtTemp As Boolean

    Private dtAlternatif As dsEB.dtHariclerDataTable


    Private Sub GgvFirmalar_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GgvFirmalar.CellEndEdit

        If e.RowIndex >= 0 Then
            Dim drs() As dsEB.dtFirmaLstRow = dtFirmaLst.Select(Modul.ReadTag(30433))

            Dim gDBNames As String = ""

            For i As Integer = 0 To drs.Length - 1
                gDBNames &= drs(i).NR.ToString & Modul.ReadTag(30444) & drs(i).DBNAME.ToString & Modul.ReadTag(958)
            Next
            My_Application.v_Setting.Yaz(Modul.ReadTag(3091), gDBNames)

        End If

    End Sub

    Private Sub NduSaat_ValueChanged(sender As Object, e As EventArgs) Handles NduSaat.ValueChanged


    End Sub

    Private Sub NduSaat_Click(sender As Object, e As EventArgs) Handles NduSaat.Click
        My_Application.v_Setting.Yaz(Modul.ReadTag(547), NduSaat.Value.ToString)
        My_Application.v_Timer.Interval = 3600000 * Val(NduSaat.Value)

        If dtTemp And LbDurum.Text = Modul.ReadTag(30560) Then
            My_Application.v_Setting.Yaz(Modul.ReadTag(534), Now.AddHours(Val(My_Application.v_Setting.Oku(Modul.ReadTag(547)))).ToString(Modul.ReadTag(552)))

        End If

    End Sub

    Private Sub LlbDalvevikBilgisayar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LlbDalvevikBilgisayar.LinkClicked
        Try
            Process.Start(Modul.ReadTag(28948))
        Catch ex As Exception
            Process.Start(Modul.ReadTag(36678), Modul.ReadTag(28948))
        End Try
    End Sub

    Private Sub BtGuncelle_Click(sender As Object, e As EventArgs) Handles BtGuncelle.Click
        Dim thread1 As New Thread(AddressOf thread4)
        thread1.SetApartmentState(ApartmentState.STA)
        thread1.Start()


    End Sub

    Private Sub thread4()
        Try

            Win.ExProc(Nothing)

            If btSrvIslem.Text = Modul.ReadTag(30579) Then
                btSrvIslem.Invoke(Sub() btSrvIslem_Click(btSrvIslem, EventArgs.Empty))
            End If
            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = False)
            Dim srvAdres As String = Modul.ReadTag(36695)

            Dim exeler(3) As String
            exeler(0) = Modul.ReadTag(36808)
            exeler(1) = Modul.ReadTag(36865)
            exeler(2) = Modul.ReadTag(36908)
            exeler(3) = Modul.ReadTag(36951)

            Dim komut As New Net.WebClient

            For i As Integer = 0 To 3

                If System.IO.File.Exists(My_Application.v_APPDIR & Modul.ReadTag(36994) & exeler(i)) Then
                    System.IO.File.Delete(My_Application.v_APPDIR & Modul.ReadTag(36994) & exeler(i))

                End If
            Next
            For i As Integer = 0 To 3

                If System.IO.File.Exists(My_Application.v_APPDIR & exeler(i)) Then
                    System.IO.File.Move(My_Application.v_APPDIR & exeler(i), My_Application.v_APPDIR & Modul.ReadTag(36994) & exeler(i))

                End If
            Next

            If System.IO.File.Exists(My_Application.v_APPDIR & Modul.ReadTag(36997)) And Not System.IO.File.Exists(My_Application.v_APPDIR & Modul.ReadTag(37022)) Then

                System.IO.File.Copy(My_Application.v_APPDIR & Modul.ReadTag(36997), My_Application.v_APPDIR & Modul.ReadTag(37022))

            End If

            For i As Integer = 0 To 3
                komut.DownloadFile(srvAdres & exeler(i) & Modul.ReadTag(37049), My_Application.v_APPDIR & exeler(i))

            Next
            komut.Dispose()


            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = True)

            Application.Restart()


        Catch ex As Exception
            Win.EndProc()
            BtGuncelle.Invoke(Sub() BtGuncelle.Enabled = True)


            Dim errsb As StringBuilder = New StringBuilder("")
            errsb.Clear()


            errsb.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                errsb.AppendLine(ex.InnerException.ToString)
            End If

            Dim st As New StackTrace(ex, True)
            errsb.AppendLine(Modul.ReadTag(22289) & st.GetFrame(0).GetFileLineNumber().ToString)

            errsb.AppendLine(ex.StackTrace)

            Win.WriteToEventLog(errsb.ToString, Modul.ReadTag(26359))

        End Try

    End Sub

    Private Sub CbAlternatif_CheckedChanged(sender As Object, e As EventArgs) Handles CbAlternatif.CheckedChanged
        If CbAlternatif.Checked Then
            My_Application.v_Setting.Yaz(Modul.ReadTag(755), Modul.ReadTag(762))

        Else
            My_Application.v_Setting.Yaz(Modul.ReadTag(755), Modul.ReadTag(37058))
        End If
    End Sub

    Private Sub BtHKaydet_Click(sender As Object, e As EventArgs) Handles BtHKaydet.Click

        Win.ClearProc()


        If My_Application.v_ServerIP = "" Or My_Application.v_Sifre = "" Or My_Application.v_DBName = "" Then

            Win.WriteToEventLog(Modul.ReadTag(30780), Modul.ReadTag(30827))
            Exit Sub
        End If
        Try
            Win.ExProc(Nothing)

            Dim conn As New SqlClient.SqlConnection
            Dim comm As New SqlCommand

            conn.ConnectionString = Modul.ReadTag(821) & My_Application.v_ServerIP & Modul.ReadTag(846) & My_Application.v_DBName & Modul.ReadTag(881) & My_Application.v_Sifre & Modul.ReadTag(900) & My_Application.v_KulAdi & Modul.ReadTag(921) & My_Application.v_SunFirmaID & Modul.ReadTag(958)
            conn.Open()

            comm.Connection = conn
            comm.CommandTimeout = 3600

            My_Application.sbGlobal.Clear()
            My_Application.sbGlobal.AppendLine(Modul.ReadTag(961))
            My_Application.sbGlobal.AppendLine(Modul.ReadTag(990) & My_Application.v_DBName & Modul.ReadTag(1001))
            My_Application.sbGlobal.AppendLine(Modul.ReadTag(37061))

            comm.CommandText = My_Application.sbGlobal.ToString

            Dim res As Integer = comm.ExecuteNonQuery()

            Dim sbc = New SqlBulkCopy(conn)

            Dim bulkcopy As New SqlBulkCopy(conn)
            bulkcopy.BulkCopyTimeout = 3600
            bulkcopy.DestinationTableName = Modul.ReadTag(37114)
            Dim acolm = bulkcopy.ColumnMappings.Add(Modul.ReadTag(29870), Modul.ReadTag(29870))
            bulkcopy.WriteToServer(dtAlternatif)

            bulkcopy.Close()
            comm.Dispose()
            conn.Dispose()

            Win.EndProc()

            Return

        Catch ex As Exception
            Win.EndProc()

            Dim errsb As StringBuilder = New StringBuilder("")
            errsb.Clear()

            errsb.AppendLine(ex.Message)

            If Not IsNothing(ex.InnerException) Then
                errsb.AppendLine(ex.InnerException.ToString)
            End If

            Dim st As New StackTrace(ex, True)
            errsb.AppendLine(Modul.ReadTag(22289) & st.GetFrame(0).GetFileLineNumber().ToString)

            errsb.AppendLine(ex.StackTrace)

            Win.WriteToEventLog(errsb.ToString, Modul.ReadTag(26359))
        End Try

    End Sub

End Class
