Imports System.Data
Imports System.Data.SqlClient
Public Class FrmChGuncelle
    Private Sub btGuncelle_Click(sender As Object, e As EventArgs) Handles btGuncelle.Click
        Dim sqlbgl As New SqlConnection
        Dim sqlstr As New SqlCommand
        Try
            LoadSettings()
            ShowWaitCursor()
            sqlbgl.ConnectionString = "Data Source=" & SqlSunucu & ";Initial Catalog=" & SqlVeritabani & ";uid='" & SqlKullanici & "';pwd='" & SqlSifre & "';Application Name='" & My.Application.Info.AssemblyName & "'"
            sqlbgl.Open()
            sqlstr.Connection = sqlbgl
            sqlstr.CommandTimeout = 3600
            sqlstr.Parameters.Add("@p0", SqlDbType.VarChar) ' ChKod
            sqlstr.Parameters.Add("@p1", SqlDbType.VarChar) ' Unvan1
            sqlstr.Parameters.Add("@p2", SqlDbType.SmallInt) ' sahıs Firması
            sqlstr.Parameters.Add("@p3", SqlDbType.VarChar) ' vergi no
            sqlstr.Parameters.Add("@p4", SqlDbType.VarChar) ' tc kimlik no
            sqlstr.Parameters.Add("@p5", SqlDbType.VarChar) ' Adı
            sqlstr.Parameters.Add("@p6", SqlDbType.VarChar) ' Soyadı
            sqlstr.Parameters.Add("@p7", SqlDbType.VarChar) ' Ülke kodu
            sqlstr.Parameters.Add("@p8", SqlDbType.VarChar) ' Ülkeİsmi
            sqlstr.Parameters("@p0").Value = lbChKod.Text ' ChKod
            sqlstr.Parameters("@p1").Value = txtChUnvan.Text.Trim ' Unvan1
            If cbSahis.Checked Then ' sahıs Firması
                sqlstr.Parameters("@p2").Value = 1
            Else
                sqlstr.Parameters("@p2").Value = 0
            End If
            sqlstr.Parameters("@p3").Value = txtVKN.Text.Trim ' vergi no
            sqlstr.Parameters("@p4").Value = txtTCKNO.Text.Trim ' tc kimlik no
            sqlstr.Parameters("@p5").Value = txtAdi.Text.Trim ' Adı
            sqlstr.Parameters("@p6").Value = txtSoyadi.Text ' Soyadı
            sqlstr.Parameters("@p7").Value = txtUlkeKodu.Text.Trim ' Ülke kodu
            sqlstr.Parameters("@p8").Value = txtUlke.Text.Trim ' Ülkeİsmi
            ' The shared builder is cleared first so text from an earlier query is not sent again.
            A.ModGenel.SqlStr.Clear()
            A.ModGenel.SqlStr.AppendLine("Update te_Cari Set ")
            ' Frm is added only when lbFrmVt holds a value; otherwise the column keeps its stored
            ' value.
            If Not lbFrmVt.Text = "" Then
                sqlstr.Parameters.Add("@p9", SqlDbType.VarChar).Value = lbFrmVt.Text
                A.ModGenel.SqlStr.AppendLine("Frm = @p9,") ' bireysel müşteri için tanımlanmış firma no
            End If
            ' VD2 is always written, so an empty lbFrmNr stores an empty string.
            sqlstr.Parameters.Add("@p10", SqlDbType.VarChar).Value = lbFrmNr.Text
            A.ModGenel.SqlStr.AppendLine("VD2 = @p10,") ' firma numarası
            ' Every optional SET part ends with a comma and the last one does not, so the list
            ' stays valid whether or not Frm is added.
            A.ModGenel.SqlStr.AppendLine("ChKodu = @p0, Unvan1 = @p1, SahisFirma = @p2,") ' Cari Kodu, Cari Ünvanı, Sahıs Firması Mı?
            A.ModGenel.SqlStr.AppendLine("VergiNu = @p3, TcKN = @p4, SahisAdi = @p5,") ' Vergi Numarası, Tc Kimlik No, Adı
            A.ModGenel.SqlStr.AppendLine("SahisSoyadi = @p6, AdresUlkeKodu = @p7,") ' Soyadı, Ülke Kodu
            ' ChKodu is set to the same value it is matched on, so the key never changes; every
            ' row with that code gets these values.
            A.ModGenel.SqlStr.AppendLine("Ulke = @p8 Where ChKodu = @p0") ' Ülke
            sqlstr.CommandText = A.ModGenel.SqlStr.ToString
            sqlstr.ExecuteNonQuery()
            sqlstr.Dispose()
            sqlbgl.Dispose()
            ResetCursor()
            ' The dialog closes only after a successful update; on an error it stays open.
            Close()
        Catch ex As Exception
            sqlstr.Dispose()
            sqlbgl.Dispose()
            ResetCursor()
            ShowMessage(ex.Message, "Hata")
        End Try
    End Sub

    Private Sub btVazgec_Click(sender As Object, e As EventArgs) Handles btVazgec.Click
        Close()
    End Sub


End Class
