Imports System.IO
Imports System.Data.SqlClient

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub GgvFirmalar_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GgvFirmalar.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Only column 7 (run or clear the check) and column 8 (open the detail dialog) react.
        ' Clicks in any other column do nothing, even before the trial check.
        If Not (e.ColumnIndex = 7 Or e.ColumnIndex = 8) Then Exit Sub
        Dim rowIndex As Int32 = e.RowIndex
        Dim conn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Try
            ShowWaitCursor(Nothing)
            ' The 30-day limit applies only when the key box holds exactly this literal. Any other
            ' key skips the check entirely.
            If TxtLsKey.Text = "ABC123" Then
                Try
                    Dim createdAt As DateTime = IO.File.GetCreationTime(DosyaYolu)
                    ' DateDiff by Day counts calendar-day boundaries crossed, not 24-hour spans. A
                    ' file created at 23:59 counts as one day old at 00:01. Day 30 still passes;
                    ' day 31 blocks.
                    Dim oDayDiff As Long = DateDiff(DateInterval.Day, createdAt, Now)
                    If oDayDiff > 30 Then
                        ResetCursor()
                        Dim result As [MsgBoxResult] = MsgBox("BU PROGRAM DENEME SÜRÜMÜ OLUP SÜRENİZ DOLMUŞTUR.")
                        Kilitli = True
                    End If
                Catch ex As Exception
                    ' Any failure while reading the license file's creation time also counts as
                    ' expired, but without showing the message.
                    Kilitli = True
                End Try
                ' TrialExpired is global and nothing in this method resets it. Once set, every
                ' later click returns here without touching the database.
                If Kilitli Then
                    ResetCursor()
                    Return
                End If

            End If
            Dim firmaNo As String = ""
            Dim vkn As String
            Dim gibVeri As Boolean
            ' The company number is always padded to three digits. For example, 7 gives "007" and
            ' 12.6 rounds to "013". Non-numeric text gives "000", and 1234 stays "1234".
            firmaNo = Format(Val(GgvFirmalar.Rows(rowIndex).Cells(1).Value), "000")
            vkn = GgvFirmalar.Rows(rowIndex).Cells(6).Value
            ' The cell value is converted to Boolean implicitly. A DBNull here throws, and the
            ' outer handler reports it.
            gibVeri = GgvFirmalar.Rows(rowIndex).Cells(5).Value
            Dim mtuVar As Boolean = False
            Dim smtuVar As Boolean = False

            ShowWaitCursor()
            conn.ConnectionString = "Data Source=" & SqlSunucu & ";Initial Catalog=" & SqlVeritabani & ";Persist Security Info=True;User ID=" & SqlKullanici & ";Password=" & SqlSifre & StringPool.GetString(921) & SqlBaglantiEki & StringPool.GetString(958)
            conn.Open()
            cmd.Connection = conn
            ' Each command here may run up to 3600 seconds (one hour) before timing out.
            cmd.CommandTimeout = 3600
            If e.ColumnIndex = 7 Then
                Dim islem = GgvFirmalar.Rows(rowIndex).Cells(7).Value
                If islem = "E" Then
                    ' SqlText is one shared builder, and sb only points at that same instance.
                    ' Every command must clear it first, or the previous statement's text would
                    ' run again in front of the new one.
                    Dim sb As System.Text.StringBuilder = SqlStr.Clear
                    sb = SqlStr.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringPool.GetString(3392))
                    cmd.CommandText = SqlStr.ToString
                    Dim reader As SqlDataReader = cmd.ExecuteReader
                    If reader.Read Then
                        If reader(0) > 0 Then
                            mtuVar = True
                        Else
                            mtuVar = False
                        End If
                    Else
                        mtuVar = False
                    End If
                    ' The reader must be closed before the next command runs on this connection,
                    ' or that command fails.
                    reader.Close()
                    sb = SqlStr.Clear
                    sb = SqlStr.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringPool.GetString(3457))
                    cmd.CommandText = SqlStr.ToString
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        If reader(0) > 0 Then
                            smtuVar = True
                        Else
                            smtuVar = False
                        End If
                    Else
                        smtuVar = False
                    End If
                    reader.Close()

                    sb = SqlStr.Clear
                    sb = SqlStr.AppendLine(StringPool.GetString(961))
                    sb = SqlStr.AppendLine(StringPool.GetString(33449))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))
                    sb = SqlStr.AppendLine(StringPool.GetString(1247))
                    sb = SqlStr.AppendLine(StringPool.GetString(1314))
                    sb = SqlStr.AppendLine(StringPool.GetString(1385))
                    sb = SqlStr.AppendLine(StringPool.GetString(1444))
                    sb = SqlStr.AppendLine(StringPool.GetString(1501))
                    sb = SqlStr.AppendLine(StringPool.GetString(1564))
                    sb = SqlStr.AppendLine(StringPool.GetString(1627))
                    sb = SqlStr.AppendLine(StringPool.GetString(1676))
                    sb = SqlStr.AppendLine(StringPool.GetString(1731))
                    sb = SqlStr.AppendLine(StringPool.GetString(1792))
                    sb = SqlStr.AppendLine(StringPool.GetString(1845))
                    sb = SqlStr.AppendLine(StringPool.GetString(1914))
                    sb = SqlStr.AppendLine(StringPool.GetString(1983))
                    sb = SqlStr.AppendLine(StringPool.GetString(2086))
                    sb = SqlStr.AppendLine(StringPool.GetString(2374))
                    sb = SqlStr.AppendLine("")
                    sb = SqlStr.AppendLine(StringPool.GetString(2403))
                    sb = SqlStr.AppendLine(StringPool.GetString(2530))
                    sb = SqlStr.AppendLine("")
                    sb = SqlStr.AppendLine(StringPool.GetString(1240))
                    sb = SqlStr.AppendLine("")
                    cmd.CommandText = SqlStr.ToString
                    ' The two counts above must be taken first, because the report text below
                    ' branches on mtuVar and smtuVar.
                    Dim insertCount As Int32 = cmd.ExecuteNonQuery

                    '---------------- RAPOR OLUSTUR --------------
                    sb = SqlStr.Clear
                    sb = SqlStr.AppendLine(StringPool.GetString(961))
                    ' `vkn = ""` is also true when vkn is Nothing, so a missing tax number leaves
                    ' this clause out too.
                    If Not vkn = "" Then
                        sb = SqlStr.AppendLine(StringPool.GetString(990) & Replace(vkn, "'", "''") & StringPool.GetString(1001))
                    End If
                    sb = SqlStr.AppendLine(StringPool.GetString(33621) & firmaNo & StringPool.GetString(33771))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))
                    sb = SqlStr.AppendLine(StringPool.GetString(33776))
                    sb = SqlStr.AppendLine(StringPool.GetString(33837) & firmaNo & StringPool.GetString(1001))
                    sb = SqlStr.AppendLine(StringPool.GetString(33948) & firmaNo & StringPool.GetString(33977))
                    sb = SqlStr.AppendLine(StringPool.GetString(33996))
                    sb = SqlStr.AppendLine(StringPool.GetString(34021))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))
                    sb = SqlStr.AppendLine(StringPool.GetString(34026))
                    sb = SqlStr.AppendLine(StringPool.GetString(34057))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))
                    sb = SqlStr.AppendLine(StringPool.GetString(34142))
                    sb = SqlStr.AppendLine(StringPool.GetString(34191))
                    sb = SqlStr.AppendLine(StringPool.GetString(3669))
                    sb = SqlStr.AppendLine(StringPool.GetString(3710))
                    sb = SqlStr.AppendLine(StringPool.GetString(34226))
                    sb = SqlStr.AppendLine(StringPool.GetString(34323) & firmaNo & StringPool.GetString(34392))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))
                    sb = SqlStr.AppendLine(StringPool.GetString(34485) & firmaNo & StringPool.GetString(34671))
                    sb = SqlStr.AppendLine(StringPool.GetString(3567))
                    sb = SqlStr.AppendLine(StringPool.GetString(3618))
                    sb = SqlStr.AppendLine(StringPool.GetString(3753))
                    sb = SqlStr.AppendLine(StringPool.GetString(3806))
                    sb = SqlStr.AppendLine(StringPool.GetString(34760) & SqlVeritabani & StringPool.GetString(35206))
                    sb = SqlStr.AppendLine(StringPool.GetString(35374))
                    sb = SqlStr.AppendLine(StringPool.GetString(1168))

                    ' Each of the four gibVeri/mtuVar combinations appends a different statement
                    ' for the company.
                    If gibVeri And mtuVar Then
                        sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35401))
                    Else
                        If (Not gibVeri And mtuVar) Then
                            sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35581))
                        Else
                            If gibVeri And Not mtuVar Then
                                sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35725))
                            Else
                                sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35857))
                            End If
                        End If

                    End If


                    ' smtuVar has only two outcomes: both flags true, or anything else.
                    If gibVeri And smtuVar Then
                        sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35952))
                    Else
                        sb = SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(36202))
                    End If
                    sb = SqlStr.AppendLine(StringPool.GetString(1240))
                    sb = SqlStr.AppendLine(StringPool.GetString(1240))
                    sb = SqlStr.AppendLine(StringPool.GetString(1240))
                    sb = SqlStr.AppendLine(StringPool.GetString(36352))
                    sb = SqlStr.AppendLine(StringPool.GetString(32633))
                    sb = SqlStr.AppendLine(StringPool.GetString(1240))
                    sb = SqlStr.AppendLine("")
                    sb = SqlStr.AppendLine(StringPool.GetString(36361) & firmaNo & StringPool.GetString(36454) & firmaNo & StringPool.GetString(36483))
                    cmd.CommandText = SqlStr.ToString
                    Dim reportCount As Int32 = cmd.ExecuteNonQuery

                ElseIf islem = "H" Then
                    Dim sb As System.Text.StringBuilder = SqlStr.Clear
                    sb = SqlStr.AppendLine(StringPool.GetString(961))
                    If Not vkn = "" Then
                        sb = SqlStr.AppendLine(StringPool.GetString(990) & Replace(vkn, "'", "''") & StringPool.GetString(1001))
                    End If
                    sb = SqlStr.AppendLine(StringPool.GetString(36506) & firmaNo & StringPool.GetString(36454) & firmaNo & StringPool.GetString(36483))
                    sb = SqlStr.AppendLine(StringPool.GetString(36601) & firmaNo)
                    cmd.CommandText = SqlStr.ToString
                    cmd.ExecuteNonQuery()

                End If
                ' The list is refreshed after both column-7 paths, so the grid shows the new state
                ' of the row.
                Yenile()
            ElseIf e.ColumnIndex = 8 Then
                LoadCariData(vkn, firmaNo)
                FrmHC.lbFrmVt.Text = vkn
                FrmHC.lbFrmNr.Text = firmaNo
                ' ShowDialog is modal, so the progress display is closed only after the dialog is
                ' dismissed.
                FrmHC.ShowDialog(Me)

            End If
            ResetCursor()
            cmd.Dispose()
            conn.Dispose()

        Catch ex As Exception
            ' Every failure closes the progress display, including database errors and cast errors
            ' from the row's cells.
            cmd.Dispose()
            conn.Dispose()
            ResetCursor()
            Dim oSystemMessage As New System.Text.StringBuilder("")
            oSystemMessage.Clear()
            oSystemMessage.AppendLine(ex.Message)
            If IsNothing(ex.InnerException) = False Then
                oSystemMessage.AppendLine(ex.InnerException.ToString())
            End If
            Dim st1 As New StackTrace(ex, True)
            ' GetFileLineNumber returns 0 when no debug symbols are available.
            oSystemMessage.AppendLine(String.Concat("Source Line=", st1.GetFrame(0).GetFileLineNumber().ToString()))
            oSystemMessage.AppendLine(ex.StackTrace)
            ShowMessage(oSystemMessage.ToString, "Hata")
        End Try


    End Sub
End Class
