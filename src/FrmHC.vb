''' <summary>
''' Binds a grid to CariData after LoadSettings, and lets the selected row be copied into
''' FrmChGuncelle for editing. After that dialog closes, settings and data are reloaded and rebound.
''' Both handlers discard any exception silently.
''' </summary>
Public Class FrmHC
    Private Sub FrmHC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadSettings()
            dgvHC.DataSource = CariData
            dgvHC.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuCariGuncelle_Click(sender As Object, e As EventArgs) Handles mnuCariGuncelle.Click
        Try
            ' With no selected row nothing is copied; with several, only the first is used.
            If dgvHC.SelectedRows.Count <= 0 Then Exit Sub
            Dim intIndex As Integer = dgvHC.SelectedRows(0).Index
            ' These two label values are also the arguments for the reload after the dialog
            ' closes.
            FrmChGuncelle.lbFrmVt.Text = Me.lbFrmVt.Text
            FrmChGuncelle.lbFrmNr.Text = Me.lbFrmNr.Text
            ' Cell indexes follow the designer column order (1 KOD, 2 UNVAN … 10 DURUM);
            ' reordering or inserting a column shifts every value below.
            ' Each value is joined to "", so an empty database value (DBNull) is copied as empty text.
            FrmChGuncelle.lbHata.Text = dgvHC.Rows(intIndex).Cells(10).Value & ""
            FrmChGuncelle.lbChKod.Text = dgvHC.Rows(intIndex).Cells(1).Value & ""
            FrmChGuncelle.txtChUnvan.Text = dgvHC.Rows(intIndex).Cells(2).Value & ""
            ' Only the exact text "SAHIS" checks cbSahis; any other value, including empty, clears
            ' it.
            If dgvHC.Rows(intIndex).Cells(3).Value & "" = "SAHIS" Then FrmChGuncelle.cbSahis.Checked = True Else FrmChGuncelle.cbSahis.Checked = False
            FrmChGuncelle.txtVKN.Text = dgvHC.Rows(intIndex).Cells(4).Value & ""
            FrmChGuncelle.txtTCKNO.Text = dgvHC.Rows(intIndex).Cells(5).Value & ""
            FrmChGuncelle.txtAdi.Text = dgvHC.Rows(intIndex).Cells(6).Value & ""
            FrmChGuncelle.txtSoyadi.Text = dgvHC.Rows(intIndex).Cells(7).Value & ""
            FrmChGuncelle.txtUlkeKodu.Text = dgvHC.Rows(intIndex).Cells(8).Value & ""
            FrmChGuncelle.txtUlke.Text = dgvHC.Rows(intIndex).Cells(9).Value & ""

            ' ShowDialog blocks until the dialog closes, so the reload below always runs
            ' afterwards, whatever result it returned.
            FrmChGuncelle.ShowDialog(Me)
            LoadSettings()
            LoadCariData(lbFrmVt.Text, lbFrmNr.Text)
            ' Rebinding after LoadCariData shows the reloaded rows.
            dgvHC.DataSource = CariData
            dgvHC.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        Catch ex As Exception

        End Try
    End Sub
End Class
