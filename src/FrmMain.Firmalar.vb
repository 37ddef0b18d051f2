' Handles clicks on the two action columns of the GgvFirmalar grid for the clicked company row.
' Before any database work, a file-age check can lock the form through the shared Kilitli flag. A
' click in column 7 acts on that row's cell-7 value: "E" counts matching Mtu00 rows twice, runs a
' setup batch and then a report batch whose parts depend on those counts and the row's cell-5
' flag, while "H" runs one shorter batch; Yenile follows either way. A click in column 8 loads
' data for the row and opens FrmHC modally. Every SQL text is built in the shared SqlStr builder
' and run on one connection opened for that click.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub GgvFirmalar_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GgvFirmalar.CellContentClick
        ' A RowIndex of -1 means the header row was clicked, and it has no company data to read.
        If e.RowIndex < 0 Then Exit Sub
        ' Only the two action columns react: 7 runs the "E"/"H" batches and 8 opens the detail
        ' dialog. Clicks in any other column do nothing.
        If Not (e.ColumnIndex = 7 Or e.ColumnIndex = 8) Then Exit Sub
        Dim rowIndex As Int32 = e.RowIndex
        Dim conn As New SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Try
            ShowWaitCursor(Nothing)
            ' The age check runs only when TxtLsKey holds exactly this literal. With any other
            ' text the method goes straight to the row data.
            If TxtLsKey.Text = "ABC123" Then
                Try
                    Dim createdAt As DateTime = IO.File.GetCreationTime(DosyaYolu)
                    ' DateDiff counts whole days from the creation time of the file at DosyaYolu
                    ' to now. For example, a file created 31 days ago gives 31, which is over 30
                    ' and locks the form; at exactly 30 days the form stays unlocked.
                    Dim oDayDiff As Long = DateDiff(DateInterval.Day, createdAt, Now)
                    If oDayDiff > 30 Then
                        ResetCursor()
                        Dim result As [MsgBoxResult] = MsgBox("BU PROGRAM DENEME SÜRÜMÜ OLUP SÜRENİZ DOLMUŞTUR.")
                        Kilitli = True
                    End If
                Catch ex As Exception
                    ' If the creation time cannot be read for any reason, the form is locked as if
                    ' the period had run out.
                    Kilitli = True
                End Try
                ' Kilitli is global and nothing in this method resets it. Once set, every
                ' later click returns here without touching the database.
                If Kilitli Then
                    ResetCursor()
                    Return
                End If

            End If
            Dim firmaNo As String = ""
            Dim vkn As String
            Dim gibVeri As Boolean
            ' The company number is padded to three digits for the SQL text. A cell value of "7"
            ' becomes "007", and an empty cell goes through Val as 0 and becomes "000".
            firmaNo = Format(Val(GgvFirmalar.Rows(rowIndex).Cells(1).Value), "000")
            ' If the cell is empty, vkn may be Nothing. In VB, Nothing compares equal to "", so
            ' the later vkn = "" tests treat it as empty.
            vkn = GgvFirmalar.Rows(rowIndex).Cells(6).Value
            gibVeri = GgvFirmalar.Rows(rowIndex).Cells(5).Value
            Dim mtuVar As Boolean = False
            Dim smtuVar As Boolean = False

            ShowWaitCursor()
            ' The connection string is rebuilt from the global server, database and login values
            ' on every click. If Open fails, control jumps to the Catch block.
            conn.ConnectionString = "Data Source=" & SqlSunucu & ";Initial Catalog=" & SqlVeritabani & ";Persist Security Info=True;User ID=" & SqlKullanici & ";Password=" & SqlSifre & StringPool.GetString(921) & SqlBaglantiEki & StringPool.GetString(958)
            conn.Open()
            cmd.Connection = conn
            ' 3600 seconds lets the long multi-statement batches below run for up to an hour
            ' before the command times out.
            cmd.CommandTimeout = 3600
            If e.ColumnIndex = 7 Then
                Dim islem = GgvFirmalar.Rows(rowIndex).Cells(7).Value
                If islem = "E" Then
                    ' SqlStr is one shared builder. Every command must clear it first, or the
                    ' previous statement's text would run again in front of the new one.
                    SqlStr.Clear()
                    ' Replace doubles each single quote so the VKN stays inside its quoted
                    ' literal. For example, O'B becomes O''B.
                    SqlStr.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringPool.GetString(3392))
                    cmd.CommandText = SqlStr.ToString
                    Dim reader As SqlDataReader = cmd.ExecuteReader
                    If reader.Read Then
                        ' reader(0) is the COUNT result. Any positive count sets mtuVar, and a
                        ' query that returns no row counts as false.
                        If reader(0) > 0 Then
                            mtuVar = True
                        Else
                            mtuVar = False
                        End If
                    Else
                        mtuVar = False
                    End If
                    ' The reader must be closed before cmd runs again on the same connection,
                    ' because an open reader holds that connection.
                    reader.Close()
                    SqlStr.Clear()
                    ' This is the same count query as above with a different trailing part, and
                    ' its result sets smtuVar instead of mtuVar.
                    SqlStr.AppendLine("SELECT count( cbeMtu ) from Mtu00 where cbeMukVkn = '" & Replace(vkn, "'", "''") & "' and cbeFirNum = " & firmaNo & StringPool.GetString(3457))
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

                    SqlStr.Clear()
                    ' This setup batch runs as a single non-query before the report batch is
                    ' built. It does not use the counts or the row flags.
                    SqlStr.AppendLine(StringPool.GetString(961))
                    SqlStr.AppendLine(StringPool.GetString(33449))
                    SqlStr.AppendLine(StringPool.GetString(1168))
                    SqlStr.AppendLine(StringPool.GetString(1247))
                    SqlStr.AppendLine(StringPool.GetString(1314))
                    SqlStr.AppendLine(StringPool.GetString(1385))
                    SqlStr.AppendLine(StringPool.GetString(1444))
                    SqlStr.AppendLine(StringPool.GetString(1501))
                    SqlStr.AppendLine(StringPool.GetString(1564))
                    SqlStr.AppendLine(StringPool.GetString(1627))
                    SqlStr.AppendLine(StringPool.GetString(1676))
                    SqlStr.AppendLine(StringPool.GetString(1731))
                    SqlStr.AppendLine(StringPool.GetString(1792))
                    SqlStr.AppendLine(StringPool.GetString(1845))
                    SqlStr.AppendLine(StringPool.GetString(1914))
                    SqlStr.AppendLine(StringPool.GetString(1983))
                    SqlStr.AppendLine(StringPool.GetString(2086))
                    SqlStr.AppendLine(StringPool.GetString(2374))
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine(StringPool.GetString(2403))
                    SqlStr.AppendLine(StringPool.GetString(2530))
                    SqlStr.AppendLine("")
                    SqlStr.AppendLine(StringPool.GetString(1240))
                    SqlStr.AppendLine("")
                    cmd.CommandText = SqlStr.ToString
                    cmd.ExecuteNonQuery()

                    '---------------- RAPOR OLUSTUR --------------
                    SqlStr.Clear()
                    SqlStr.AppendLine(StringPool.GetString(961))
                    If Not vkn = "" Then
                        ' The VKN filter line is added only when the row has a VKN. An empty value
                        ' leaves that line out of the batch.
                        SqlStr.AppendLine(StringPool.GetString(990) & Replace(vkn, "'", "''") & StringPool.GetString(1001))
                    End If
                    SqlStr.AppendLine(StringPool.GetString(33621) & firmaNo & StringPool.GetString(33771))
                    SqlStr.AppendLine(StringPool.GetString(1168))
                    SqlStr.AppendLine(StringPool.GetString(33776))
                    SqlStr.AppendLine(StringPool.GetString(33837) & firmaNo & StringPool.GetString(1001))
                    SqlStr.AppendLine(StringPool.GetString(33948) & firmaNo & StringPool.GetString(33977))
                    SqlStr.AppendLine(StringPool.GetString(33996))
                    SqlStr.AppendLine(StringPool.GetString(34021))
                    SqlStr.AppendLine(StringPool.GetString(1168))
                    SqlStr.AppendLine(StringPool.GetString(34026))
                    SqlStr.AppendLine(StringPool.GetString(34057))
                    SqlStr.AppendLine(StringPool.GetString(1168))
                    SqlStr.AppendLine(StringPool.GetString(34142))
                    SqlStr.AppendLine(StringPool.GetString(34191))
                    SqlStr.AppendLine(StringPool.GetString(3669))
                    SqlStr.AppendLine(StringPool.GetString(3710))
                    SqlStr.AppendLine(StringPool.GetString(34226))
                    SqlStr.AppendLine(StringPool.GetString(34323) & firmaNo & StringPool.GetString(34392))
                    SqlStr.AppendLine(StringPool.GetString(1168))
                    SqlStr.AppendLine(StringPool.GetString(34485) & firmaNo & StringPool.GetString(34671))
                    SqlStr.AppendLine(StringPool.GetString(3567))
                    SqlStr.AppendLine(StringPool.GetString(3618))
                    SqlStr.AppendLine(StringPool.GetString(3753))
                    SqlStr.AppendLine(StringPool.GetString(3806))
                    SqlStr.AppendLine(StringPool.GetString(34760) & SqlVeritabani & StringPool.GetString(35206))
                    SqlStr.AppendLine(StringPool.GetString(35374))
                    SqlStr.AppendLine(StringPool.GetString(1168))

                    ' Four mutually exclusive cases pick the trailing text for this line. For
                    ' example, gibVeri True with mtuVar False takes the 35725 branch, and both
                    ' False takes 35857.
                    If gibVeri And mtuVar Then
                        SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35401))
                    Else
                        If (Not gibVeri And mtuVar) Then
                            SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35581))
                        Else
                            If gibVeri And Not mtuVar Then
                                SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35725))
                            Else
                                SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35857))
                            End If
                        End If

                    End If


                    ' Only gibVeri and smtuVar both True selects the 35952 text. Every other
                    ' combination falls through to 36202.
                    If gibVeri And smtuVar Then
                        SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(35952))
                    Else
                        SqlStr.AppendLine(StringPool.GetString(26035) & firmaNo & StringPool.GetString(36202))
                    End If
                    SqlStr.AppendLine(StringPool.GetString(1240))
                    SqlStr.AppendLine(StringPool.GetString(1240))
                    SqlStr.AppendLine(StringPool.GetString(1240))
                    SqlStr.AppendLine(StringPool.GetString(36352))
                    SqlStr.AppendLine(StringPool.GetString(32633))
                    SqlStr.AppendLine(StringPool.GetString(1240))
                    SqlStr.AppendLine("")
                    ' The closing statement uses firmaNo twice, and the whole report text is then
                    ' run as one non-query.
                    SqlStr.AppendLine(StringPool.GetString(36361) & firmaNo & StringPool.GetString(36454) & firmaNo & StringPool.GetString(36483))
                    cmd.CommandText = SqlStr.ToString
                    cmd.ExecuteNonQuery()

                ElseIf islem = "H" Then
                    SqlStr.Clear()
                    ' The "H" batch starts with the same opening line and the same optional VKN
                    ' filter as the report batch, but it skips the count queries.
                    SqlStr.AppendLine(StringPool.GetString(961))
                    If Not vkn = "" Then
                        SqlStr.AppendLine(StringPool.GetString(990) & Replace(vkn, "'", "''") & StringPool.GetString(1001))
                    End If
                    SqlStr.AppendLine(StringPool.GetString(36506) & firmaNo & StringPool.GetString(36454) & firmaNo & StringPool.GetString(36483))
                    SqlStr.AppendLine(StringPool.GetString(36601) & firmaNo)
                    cmd.CommandText = SqlStr.ToString
                    cmd.ExecuteNonQuery()

                End If
                ' Yenile runs after every column-7 click, even when the cell holds something other
                ' than "E" or "H" and no batch ran.
                Yenile()
            ElseIf e.ColumnIndex = 8 Then
                ' The data for the row is loaded before FrmHC's labels are set and before the
                ' dialog is shown.
                LoadCariData(vkn, firmaNo)
                FrmHC.lbFrmVt.Text = vkn
                FrmHC.lbFrmNr.Text = firmaNo
                ' ShowDialog is modal, so the wait cursor is reset only after the dialog is
                ' dismissed.
                FrmHC.ShowDialog(Me)

            End If
            ' On the normal path the cursor is reset and the command and connection are disposed
            ' here. The Catch block does the same on failure.
            ResetCursor()
            cmd.Dispose()
            conn.Dispose()

        Catch ex As Exception
            ' Every failure resets the wait cursor, including database errors and cast errors
            ' from the row's cells.
            cmd.Dispose()
            conn.Dispose()
            ResetCursor()
            Dim oSystemMessage As New System.Text.StringBuilder("")
            oSystemMessage.AppendLine(ex.Message)
            If IsNothing(ex.InnerException) = False Then
                oSystemMessage.AppendLine(ex.InnerException.ToString())
            End If
            ' Passing True asks the StackTrace to include file and line information.
            ' GetFileLineNumber returns 0 when that information is not available.
            Dim st1 As New StackTrace(ex, True)
            oSystemMessage.AppendLine(String.Concat("Source Line=", st1.GetFrame(0).GetFileLineNumber().ToString()))
            oSystemMessage.AppendLine(ex.StackTrace)
            ' The message shows the exception text, the full inner exception if there is one, the
            ' top frame's line number and the stack trace.
            ShowMessage(oSystemMessage.ToString, "Hata")
        End Try


    End Sub
End Class
