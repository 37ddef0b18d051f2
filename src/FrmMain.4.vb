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
        Try
            AppUtil.ShowProgress(Nothing)
            ' The 30-day limit applies only when the key box holds exactly this literal. Any other
            ' key skips the check entirely.
            If TxtLsKey.Text = "ABC123" Then
                Try
                    Dim createdAt As DateTime = IO.File.GetCreationTime(AppGlobals.LicenseFilePath)
                    ' DateDiff by Day counts calendar-day boundaries crossed, not 24-hour spans. A
                    ' file created at 23:59 counts as one day old at 00:01. Day 30 still passes;
                    ' day 31 blocks.
                    Dim oDayDiff As Long = DateDiff(DateInterval.Day, createdAt, Now)
                    If oDayDiff > 30 Then
                        AppUtil.CloseProgress()
                        Dim result As [MsgBoxResult] = MsgBox("BU PROGRAM DENEME SÜRÜMÜ OLUP SÜRENİZ DOLMUŞTUR.")
                        AppGlobals.TrialExpired = True
                    End If
                Catch ex As Exception
                    ' Any failure while reading the license file's creation time also counts as
                    ' expired, but without showing the message.
                    AppGlobals.TrialExpired = True
                End Try
                ' TrialExpired is global and nothing in this method resets it. Once set, every
                ' later click returns here without touching the database.
                If AppGlobals.TrialExpired Then
                    AppUtil.CloseProgress()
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

            AppUtil.UpdateProgress()
            Dim conn As New SqlClient.SqlConnection
            Dim cmd As New SqlClient.SqlCommand
            conn.ConnectionString = "Data Source=" & AppGlobals.SqlServer & ";Initial Catalog=" & AppGlobals.SqlDatabase & ";Persist Security Info=True;User ID=" & AppGlobals.SqlUser & ";Password=" & AppGlobals.SqlPassword & StringTable.GetText(921) & AppGlobals.SqlOptions & StringTable.GetText(958)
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
                    Dim sb As System.Text.StringBuilder = AppGlobals.SqlText.Clear
                    sb = AppGlobals.SqlText.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringTable.GetText(3392))
                    cmd.CommandText = AppGlobals.SqlText.ToString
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
                    sb = AppGlobals.SqlText.Clear
                    sb = AppGlobals.SqlText.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringTable.GetText(3457))
                    cmd.CommandText = AppGlobals.SqlText.ToString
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

                    sb = AppGlobals.SqlText.Clear
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(961))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33449))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1247))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1314))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1385))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1444))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1501))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1564))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1627))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1676))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1731))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1792))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1845))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1914))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1983))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(2086))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(2374))
                    sb = AppGlobals.SqlText.AppendLine("")
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(2403))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(2530))
                    sb = AppGlobals.SqlText.AppendLine("")
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1240))
                    sb = AppGlobals.SqlText.AppendLine("")
                    cmd.CommandText = AppGlobals.SqlText.ToString
                    ' The two counts above must be taken first, because the report text below
                    ' branches on mtuVar and smtuVar.
                    Dim insertCount As Int32 = cmd.ExecuteNonQuery

                    '---------------- RAPOR OLUSTUR --------------
                    sb = AppGlobals.SqlText.Clear
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(961))
                    ' `vkn = ""` is also true when vkn is Nothing, so a missing tax number leaves
                    ' this clause out too.
                    If Not vkn = "" Then
                        sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(990) & Replace(vkn, "'", "''") & StringTable.GetText(1001))
                    End If
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33621) & firmaNo & StringTable.GetText(33771))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33776))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33837) & firmaNo & StringTable.GetText(1001))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33948) & firmaNo & StringTable.GetText(33977))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(33996))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34021))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34026))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34057))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34142))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34191))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3669))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3710))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34226))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34323) & firmaNo & StringTable.GetText(34392))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34485) & firmaNo & StringTable.GetText(34671))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3567))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3618))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3753))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(3806))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(34760) & AppGlobals.SqlDatabase & StringTable.GetText(35206))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(35374))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1168))

                    ' Each of the four gibVeri/mtuVar combinations appends a different statement
                    ' for the company.
                    If gibVeri And mtuVar Then
                        sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(35401))
                    Else
                        If (Not gibVeri And mtuVar) Then
                            sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(35581))
                        Else
                            If gibVeri And Not mtuVar Then
                                sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(35725))
                            Else
                                sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(35857))
                            End If
                        End If

                    End If


                    ' smtuVar has only two outcomes: both flags true, or anything else.
                    If gibVeri And smtuVar Then
                        sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(35952))
                    Else
                        sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(26035) & firmaNo & StringTable.GetText(36202))
                    End If
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1240))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1240))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1240))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(36352))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(32633))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(1240))
                    sb = AppGlobals.SqlText.AppendLine("")
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(36361) & firmaNo & StringTable.GetText(36454) & firmaNo & StringTable.GetText(36483))
                    cmd.CommandText = AppGlobals.SqlText.ToString
                    Dim reportCount As Int32 = cmd.ExecuteNonQuery

                ElseIf islem = "H" Then
                    Dim sb As System.Text.StringBuilder = AppGlobals.SqlText.Clear
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(961))
                    If Not vkn = "" Then
                        sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(990) & Replace(vkn, "'", "''") & StringTable.GetText(1001))
                    End If
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(36506) & firmaNo & StringTable.GetText(36454) & firmaNo & StringTable.GetText(36483))
                    sb = AppGlobals.SqlText.AppendLine(StringTable.GetText(36601) & firmaNo)
                    cmd.CommandText = AppGlobals.SqlText.ToString
                    cmd.ExecuteNonQuery()

                End If
                ' The list is refreshed after both column-7 paths, so the grid shows the new state
                ' of the row.
                RefreshFirmalar()
            ElseIf e.ColumnIndex = 8 Then
                AppUtil.LoadFirmaDetail(vkn, firmaNo)
                FrmFirmaDetail.lbFrmVt.Text = vkn
                FrmFirmaDetail.lbFrmNr.Text = firmaNo
                ' ShowDialog is modal, so the progress display is closed only after the dialog is
                ' dismissed.
                FrmFirmaDetail.ShowDialog(Me)

            End If
            AppUtil.CloseProgress()
            cmd.Dispose()
            conn.Dispose()

        Catch ex As Exception
            ' Every failure closes the progress display, including database errors and cast errors
            ' from the row's cells.
            AppUtil.CloseProgress()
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
            AppUtil.ShowError(oSystemMessage.ToString, "ListeListe")
        End Try


    End Sub
End Class
