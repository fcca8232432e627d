''' <summary>
''' Shared state and helpers for the program: licence values, ORCA connection settings read from the
''' per-user settings store, and one module-wide Npgsql connection, command and reader used by every
''' query. Get_Sys_ORCA2 loads the settings, and Create_Connection_Npgsql builds a connection string
''' from them. Execute_QueryNpgSQL runs SQL on NpgsqlConn and NpgsqlCmd, which callers must have
''' created beforehand. The rest picks files, detects kanji, and exports a DataGridView's formatted
''' cells as Shift_JIS CSV or page by page through the report control.
''' </summary>
Module modCommon

    '設定の保存先
    Public Const APP_NAME As String = "ORCA_DrugList"

    'ライセンス関連
    Public intUserComplet As Integer = -1       '-1:終了 0:試用中 1:登録済み
    Public intFreeDay As Integer                'お試し期間の日数
    Public strProductID1 As String
    Public strProductID2 As String
    Public intPassHoushiki As Integer           'パスワードの導き方
    Public strMemberHP As String

    'ORCA接続関連
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String
    Public strORCADatabase As String
    Public strORCAUser As String
    Public strORCAPassword As String

    'PostgreSQL関連
    Public strNpgsqlConnection As String
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader

    Public Function Get_Sys_ORCA2() As Integer

        strORCAIPAddress = GetSetting(APP_NAME, "ORCA", "IPAddress", "")
        ' Defaults apply only to missing keys: port 5432, database and user orca, empty address
        ' and password.
        strORCAPort = GetSetting(APP_NAME, "ORCA", "Port", "5432")
        strORCADatabase = GetSetting(APP_NAME, "ORCA", "Database", "orca")
        strORCAUser = GetSetting(APP_NAME, "ORCA", "User", "orca")
        strORCAPassword = GetSetting(APP_NAME, "ORCA", "Password", "")

        Return 0

    End Function

    Public Function Create_Connection_Npgsql() As String

        Dim objBuilder As New Npgsql.NpgsqlConnectionStringBuilder
        With objBuilder
            .Host = strORCAIPAddress
            ' CInt throws on an empty or non-numeric port.
            .Port = CInt(strORCAPort)
            .Database = strORCADatabase
            .Username = strORCAUser
            .Password = strORCAPassword
        End With

        Return objBuilder.ConnectionString

    End Function

    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer

        '前回の検索で開いたままのリーダーを閉じる
        If Not NpgsqlDataRdr Is Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then
            NpgsqlDataRdr.Close()
        End If

        ' The single command is reused for every query; only its connection and text change.
        NpgsqlCmd.Connection = NpgsqlConn
        NpgsqlCmd.CommandText = strSQL

        '1:結果をNpgsqlDataRdrに残す
        If intMode = 1 Then
            ' This reader stays open for the caller and is closed by the next call here.
            NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
            Return 0
        End If

        ' Any mode other than 1 returns the affected row count.
        Return NpgsqlCmd.ExecuteNonQuery()

    End Function

    '3:漢字を含む　0:含まない
    Public Function Check_CharacterSet(ByVal strText As String) As Integer

        ' Matches CJK ideographs, including extension A and the compatibility block, and 々. Kana
        ' alone gives 0.
        If System.Text.RegularExpressions.Regex.IsMatch(strText, "[\u3400-\u9FFF\uF900-\uFAFF々]") Then
            Return 3
        End If

        Return 0

    End Function

    'プログラムのフォルダ（最後の区切りなし）
    Public Function Get_AppPath2() As String
        Return System.AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
    End Function

    Public Function Get_CommandLine() As String
        Return Command()
    End Function

    Public Function Get_FileName(ByVal strFileName As String, ByVal strFolder As String, _
                                 ByVal strFilter As String, ByVal strTitle As String) As String

        Using objDialog As New SaveFileDialog
            objDialog.FileName = strFileName
            objDialog.InitialDirectory = strFolder
            objDialog.Filter = strFilter
            objDialog.Title = strTitle
            objDialog.OverwritePrompt = False       '上書きの確認は呼び出し側で行う
            If objDialog.ShowDialog() = DialogResult.OK Then
                Return objDialog.FileName
            End If
        End Using

        Return ""

    End Function

    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFile As String) As Integer

        Try
            Using objWriter As New System.IO.StreamWriter(strFile, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                ' A header line of column titles comes first, then one line per grid row built
                ' from each cell's formatted value.
                objWriter.WriteLine(String.Join(",", dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) Quote_CSV(c.HeaderText))))
                For Each objRow As DataGridViewRow In dgv.Rows
                    objWriter.WriteLine(String.Join(",", objRow.Cells.Cast(Of DataGridViewCell).Select(Function(c) Quote_CSV(CStr(c.FormattedValue)))))
                Next
            End Using
        Catch ex As Exception
            ' Any failure, such as a missing folder, returns 1 instead of throwing.
            Return 1
        End Try

        Return 0

    End Function

    Private Function Quote_CSV(ByVal strText As String) As String

        ' Fields with a comma, quote or line break are quoted with inner quotes doubled, so
        ' 軟膏,"基剤" becomes "軟膏,""基剤""".
        If strText.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then
            Return strText
        End If

        Return """" & strText.Replace("""", """""") & """"

    End Function

    Public Function DGV2EXCEL(ByVal objXls As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dgv As DataGridView, _
                              ByVal strFile As String, ByVal strSheet As String, ByVal intPageRows As Integer) As Integer

        Try
            objXls.ReportStart(strFile)
            ' Page tops step by intPageRows, and Math.Max still gives one titles-only page for an
            ' empty grid. For example, 83 rows at 41 per page give tops 0, 41 and 82.
            For intTop As Integer = 0 To Math.Max(dgv.Rows.Count - 1, 0) Step intPageRows
                objXls.PageStart(strSheet)
                For cc As Integer = 0 To dgv.Columns.Count - 1
                    ' Row 0 of each page holds the titles, so data rows start at page row 1.
                    objXls.Cell(0, cc) = dgv.Columns(cc).HeaderText
                    For rr As Integer = intTop To Math.Min(intTop + intPageRows, dgv.Rows.Count) - 1
                        objXls.Cell(rr - intTop + 1, cc) = CStr(dgv.Rows(rr).Cells(cc).FormattedValue)
                    Next
                Next
                objXls.PageEnd()
            Next
            objXls.ReportEnd()
        Catch ex As Exception
            Return 1
        End Try

        Return 0

    End Function

End Module
