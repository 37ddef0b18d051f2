Public Class FrmHC
    Private Sub FrmHC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            MSet.Set_DtSet_Temizle(Nothing)
            dgvHC.DataSource = MSet.DtHCari
            dgvHC.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            MSet.Lst_A_Temizle()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuCariGuncelle_Click(sender As Object, e As EventArgs) Handles mnuCariGuncelle.Click
        Try
            If dgvHC.SelectedRows.Count <= 0 Then Exit Sub
            Dim intIndex As Integer = 0
            intIndex = dgvHC.SelectedRows(0).Index
            FrmHCGuncelle.lbFrmVt.Text = Me.lbFrmVt.Text
            FrmHCGuncelle.lbFrmNr.Text = Me.lbFrmNr.Text
            ' Cell indexes follow the designer column order (1 KOD, 2 UNVAN … 10 DURUM);
            ' reordering or inserting a column shifts every value below.
            FrmHCGuncelle.lbHata.Text = dgvHC.Rows(intIndex).Cells(10).Value
            FrmHCGuncelle.lbChKod.Text = dgvHC.Rows(intIndex).Cells(1).Value
            FrmHCGuncelle.txtChUnvan.Text = dgvHC.Rows(intIndex).Cells(2).Value
            ' Only the exact text SAHIS checks the box; any other value clears it.
            If dgvHC.Rows(intIndex).Cells(3).Value = "SAHIS" Then FrmHCGuncelle.cbSahis.Checked = True Else FrmHCGuncelle.cbSahis.Checked = False
            FrmHCGuncelle.txtVKN.Text = dgvHC.Rows(intIndex).Cells(4).Value
            FrmHCGuncelle.txtTCKNO.Text = dgvHC.Rows(intIndex).Cells(5).Value
            FrmHCGuncelle.txtAdi.Text = dgvHC.Rows(intIndex).Cells(6).Value
            FrmHCGuncelle.txtSoyadi.Text = dgvHC.Rows(intIndex).Cells(7).Value
            FrmHCGuncelle.txtUlkeKodu.Text = dgvHC.Rows(intIndex).Cells(8).Value
            FrmHCGuncelle.txtUlke.Text = dgvHC.Rows(intIndex).Cells(9).Value

            Dim diagR As DialogResult = FrmHCGuncelle.ShowDialog(Me)
            ' The list is reloaded whatever the dialog returns, using the database and company
            ' held in the hidden labels.
            MSet.Set_DtSet_Temizle(Nothing)
            MSet.Get_Donem_MuhHC(lbFrmVt.Text, lbFrmNr.Text)
            dgvHC.DataSource = MSet.DtHCari
            dgvHC.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            MSet.Lst_A_Temizle()
        Catch ex As Exception

        End Try
    End Sub
End Class
