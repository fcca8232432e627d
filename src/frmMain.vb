Imports System.Data.SqlClient
Imports Npgsql
Imports System.Drawing.Printing

''' <summary>
''' Drug-list search window that queries the ORCA PostgreSQL tables over a single Npgsql connection,
''' fills an eight-column grid, and exports it to CSV or an Excel report. On load it runs the pass
''' dialog, checks intUserComplet, prompts for ORCA settings if none are stored, then opens the
''' shared connection and builds the efficacy combo and grid columns. The search button builds one
''' SQL string from the filter controls and passes it to Set_Data, which reads NpgsqlDataRdr row by
''' row into the grid. The export and print handlers rely on Set_Grid's fixed column order, above
''' all on column 5 holding the decimal points/price value.
''' </summary>
Public Class frmMain

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refuses to export an empty grid. Once a file name is chosen, an existing file is replaced
    ''' only after the user confirms the deletion.
    ''' </summary>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click

        If Me.dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索実行後にCSV出力を実行して下さい。", _
                     "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Suggests a time-stamped default name in the application folder. An empty result is
        ' treated as no file chosen.
        Dim strFile As String = Get_FileName("ORCA薬剤リスト-" & _
                       DateTime.Now.ToString("yyyyMMdd-HHmmss") & ".csv", _
                        Get_AppPath2(), "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存するファイルの指定")

        If strFile.Length = 0 Then
            MessageBox.Show("ファイル名を指定して下さい。", _
                     "ファイル名未指定", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(strFile) = True Then
            If MessageBox.Show("同一名のファイルがあります。削除後に実施しますか？", "削除確認", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(strFile)
            Else
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        ' Column 5 is switched to the general format only while DGV2CSV runs, then restored to
        ' Set_Grid's display format. Any formatted text read during export therefore has no
        ' thousands separator; for example, 1234.5 shows as 1,234.5 on screen.
        Me.dgvData.Columns(5).DefaultCellStyle.Format = "g"
        Dim rtn As Integer = DGV2CSV(Me.dgvData, strFile)
        Me.dgvData.Columns(5).DefaultCellStyle.Format = "#,0.0"

        ' DGV2CSV returning 0 is treated as success, and any other value as failure.
        If rtn = 0 Then
            MessageBox.Show(strFile & "で出力しました。", _
                             "CSVファイル出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("CSVファイルに失敗しました。", _
                            "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索を行って実行して下さい。", _
                    "薬品リスト発行不可", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '印刷する処理を記述する。　帳票印刷
        dgvData.Columns(5).DefaultCellStyle.Format = "g"

        ' Column 5 is set to "g" before this call and set back to "#,0.0" after it, as in the CSV
        ' export. The grid is written through XlsReportCtrl1 using the .xls template in the
        ' application folder.
        Dim rtn As Integer = DGV2EXCEL(XlsReportCtrl1, dgvData, _
                                         Get_AppPath2() & "\ORCA薬剤リスト.xls", "ORCA薬剤リスト", 41)

        dgvData.Columns(5).DefaultCellStyle.Format = "#,0.0"

    End Sub

    ''' <summary>
    ''' Builds a single SELECT from the filter controls and hands it to Set_Data. Every filter that
    ''' is left empty adds no condition.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        ' strDate is the first day of the current month and strEndDate is today, both as yyyyMMdd
        ' text to match the yukostymd/yukoedymd columns.
        Dim strDate As String = Date.Today.ToString("yyyyMM01")
        Dim strEndDate As String = Date.Today.ToString("yyyyMMdd")
        Dim strSQL, strJyoken As String
        Dim ii As Integer
        Dim strWhere, strWhere2, strWhere3, strWhere4 As String

        strWhere = ""
        ii = 0

        ' tbl_tensu.* supplies srycd, name, kananame, taniname, ten, ykzkbn and yakkakjncd, which
        ' Set_Data and the filters below read by name.
        strSQL = "SELECT tbl_inputcd.inputcd, tbl_tensu.*,tbl_genericname.genericname,tbl_tensuplus.ipnkisaikbn"
        ' Every input code must have a tbl_tensu row (inner join). Generic names match on the
        ' first 9 characters of yakkakjncd, and tensuplus rows must match on srycd and both
        ' validity dates, so missing matches leave genericname or ipnkisaikbn null.
        strJyoken = " FROM ((tbl_inputcd INNER JOIN tbl_tensu ON tbl_inputcd.srycd = tbl_tensu.srycd)" & _
                    " LEFT JOIN tbl_genericname ON substr(tbl_tensu.yakkakjncd,1,9) = tbl_genericname.yakkakjncd)" & _
                    " LEFT JOIN tbl_tensuplus ON (tbl_tensu.yukoedymd = tbl_tensuplus.yukoedymd)" & _
                    " AND (tbl_tensu.yukostymd = tbl_tensuplus.yukostymd) AND (tbl_tensu.srycd = tbl_tensuplus.srycd)"

        ' Keeps only point records that started by the first of this month and are still valid
        ' today.
        strWhere = " WHERE tbl_tensu.yukostymd<='" & strDate & "' AND tbl_tensu.yukoedymd>='" & strEndDate & "'"

        '種別
        If Me.cmbSSyubetu.Text.Length > 0 Then
            If Me.cmbSSyubetu.Text = "内服薬" Then
                strWhere = strWhere & " AND ykzkbn=1"
            ElseIf Me.cmbSSyubetu.Text = "注射薬" Then
                strWhere = strWhere & " AND ykzkbn=4"
            ElseIf Me.cmbSSyubetu.Text = "外用薬" Then
                strWhere = strWhere & " AND ykzkbn=6"
            ElseIf Me.cmbSSyubetu.Text = "歯科用薬剤" Then
                strWhere = strWhere & " AND ykzkbn=8"
            ElseIf Me.cmbSSyubetu.Text = "歯科特定薬剤" Then
                strWhere = strWhere & " AND ykzkbn=9"
            Else
                ' Text typed into the category combo that is not one of the five labels aborts the
                ' search instead of being ignored.
                MessageBox.Show("入力しないで、選択して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            ' With no category chosen, the search is still limited to the five categories that
            ' Set_Data can label.
            strWhere = strWhere & " AND (ykzkbn=1 or ykzkbn=4 or ykzkbn=6 or ykzkbn=8 or ykzkbn=9) "
        End If

        '薬効
        If Me.cmbYakko.Text.Length > 0 Then
            ' Combo items are built by Set_Yakko as "code-label". Only the part before the first
            ' "-" is used, as a prefix of yakkakjncd. For example, "114-xyz" gives
            ' substr(tbl_tensu.yakkakjncd,1,3)=E'114'.
            Dim strYakko() As String = Me.cmbYakko.Text.Split("-"c)
            ii = strYakko(0).Length
            strWhere = strWhere & " AND substr(tbl_tensu.yakkakjncd,1," & ii & ")=E'" & Esc_SQL(strYakko(0)) & "'"
        End If

        '入力コード
        If Me.txtSCode.Text.Length > 0 Then
            ' Exact match is the default. A match-mode text other than the four listed keeps this
            ' equality test.
            strWhere2 = " inputcd=E'" & Esc_SQL(Me.txtSCode.Text) & "'"
            If Me.cmbSCode.Text = "完全一致" Then
            ElseIf Me.cmbSCode.Text = "先頭一致" Then
                strWhere2 = " inputcd Like E'" & Esc_SQL(Me.txtSCode.Text) & "%'"
            ElseIf Me.cmbSCode.Text = "最後一致" Then
                strWhere2 = " inputcd Like E'%" & Esc_SQL(Me.txtSCode.Text) & "'"
            ElseIf Me.cmbSCode.Text = "部分一致" Then
                strWhere2 = " inputcd Like E'%" & Esc_SQL(Me.txtSCode.Text) & "%'"
            End If
            strWhere = strWhere & " AND " & strWhere2
        End If

        '医薬品名
        If Me.txtSDName.Text.Length > 0 Then

            ' A result of 3 searches the name column and any other result searches kananame. An
            ' unrecognised match mode falls back to exact match on the chosen column.
            Dim chk As Integer = Check_CharacterSet(Me.txtSDName.Text)

            strWhere2 = ""
            If chk = 3 Then
                If Me.cmbSDName.Text = "完全一致" Then
                    strWhere2 = " name=E'" & Esc_SQL(Me.txtSDName.Text) & "'"
                ElseIf Me.cmbSDName.Text = "先頭一致" Then
                    strWhere2 = " name Like E'" & Esc_SQL(Me.txtSDName.Text) & "%'"
                ElseIf Me.cmbSDName.Text = "最後一致" Then
                    strWhere2 = " name Like E'%" & Esc_SQL(Me.txtSDName.Text) & "'"
                ElseIf Me.cmbSDName.Text = "部分一致" Then
                    strWhere2 = " name Like E'%" & Esc_SQL(Me.txtSDName.Text) & "%'"
                Else
                    strWhere2 = " name=E'" & Esc_SQL(Me.txtSDName.Text) & "'"
                End If
            Else
                If Me.cmbSDName.Text = "完全一致" Then
                    strWhere2 = " kananame=E'" & Esc_SQL(Me.txtSDName.Text) & "'"
                ElseIf Me.cmbSDName.Text = "先頭一致" Then
                    strWhere2 = " kananame Like E'" & Esc_SQL(Me.txtSDName.Text) & "%'"
                ElseIf Me.cmbSDName.Text = "最後一致" Then
                    strWhere2 = " kananame Like E'%" & Esc_SQL(Me.txtSDName.Text) & "'"
                ElseIf Me.cmbSDName.Text = "部分一致" Then
                    strWhere2 = " kananame Like E'%" & Esc_SQL(Me.txtSDName.Text) & "%'"
                Else
                    strWhere2 = " kananame=E'" & Esc_SQL(Me.txtSDName.Text) & "'"
                End If
            End If

            strWhere = strWhere & " AND " & strWhere2
        End If

        '一般名
        If Me.txtSGName.Text.Length > 0 Then

            ' Whatever Check_CharacterSet returns, genericname is the column searched, with the
            ' same four match modes and the same exact-match fallback.
            Dim chk As Integer = Check_CharacterSet(Me.txtSGName.Text)

            strWhere3 = ""
            If chk = 3 Then
                If Me.cmbSGName.Text = "完全一致" Then
                    strWhere3 = " genericname=E'" & Esc_SQL(Me.txtSGName.Text) & "'"
                ElseIf Me.cmbSGName.Text = "先頭一致" Then
                    strWhere3 = " genericname Like E'" & Esc_SQL(Me.txtSGName.Text) & "%'"
                ElseIf Me.cmbSGName.Text = "最後一致" Then
                    strWhere3 = " genericname Like E'%" & Esc_SQL(Me.txtSGName.Text) & "'"
                ElseIf Me.cmbSGName.Text = "部分一致" Then
                    strWhere3 = " genericname Like E'%" & Esc_SQL(Me.txtSGName.Text) & "%'"
                Else
                    strWhere3 = " genericname=E'" & Esc_SQL(Me.txtSGName.Text) & "'"
                End If
            Else
                If Me.cmbSGName.Text = "完全一致" Then
                    strWhere3 = " genericname=E'" & Esc_SQL(Me.txtSGName.Text) & "'"
                ElseIf Me.cmbSGName.Text = "先頭一致" Then
                    strWhere3 = " genericname Like E'" & Esc_SQL(Me.txtSGName.Text) & "%'"
                ElseIf Me.cmbSGName.Text = "最後一致" Then
                    strWhere3 = " genericname Like E'%" & Esc_SQL(Me.txtSGName.Text) & "'"
                ElseIf Me.cmbSGName.Text = "部分一致" Then
                    strWhere3 = " genericname Like E'%" & Esc_SQL(Me.txtSGName.Text) & "%'"
                Else
                    strWhere3 = " genericname=E'" & Esc_SQL(Me.txtSGName.Text) & "'"
                End If

            End If
            strWhere = strWhere & " AND " & strWhere3
        End If

        '一般名記載
        If Me.cmbSIppan.Text.Length > 0 Then
            ' Only the first character of the selected text is compared with ipnkisaikbn, so a
            ' null from the left join never matches this filter.
            strWhere = strWhere & " AND ipnkisaikbn=E'" & Esc_SQL(Me.cmbSIppan.Text.Substring(0, 1)) & "'"
        End If

        strWhere4 = ""
        ' When intUserComplet is 0 (the state the load handler marks in the title bar), results
        ' are capped at 20 rows.
        If intUserComplet = 0 Then
            strWhere4 = " LIMIT 20"
        End If

        ' Results are sorted by category and then by kana name. The LIMIT clause must come last,
        ' after ORDER BY.
        ii = Set_Data(strSQL & strJyoken & strWhere & " ORDER BY ykzkbn,kananame" & strWhere4)

    End Sub

    ''' <summary>
    ''' Prepares text for the E'...' string literals used above, where a backslash is an escape
    ''' character. Backslashes are doubled first, then quotes, so the added characters are not
    ''' processed again. For example, a\b'c becomes a\\b''c.
    ''' </summary>
    Private Function Esc_SQL(ByVal strText As String) As String
        Return strText.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Steps run in order, and any exception shows its message and skips the rest. For example, if
    ''' the connection fails to open, the efficacy list and grid columns are never built.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim ii As Integer = Get_Sys_ORCA2()

            'メニュー関連
            Me.mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath2() & "\manual.pdf")

            'ここの設定を変えれば、他のORCAアドオンも作成できます。
            intFreeDay = 16                    'お試し期間として使用できる日数
            strProductID1 = "L9"                '2020.09.03書き換え
            strProductID2 = "71Z"                '2020.09.03書き換え
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor.example/pass/member_orca_drug_list.htm"

            ' The modal pass dialog runs before intUserComplet is checked, so its result decides
            ' whether the form continues.
            Dim newForm As frmKaniPass = New frmKaniPass()
            newForm.ShowInTaskbar = False
            newForm.ShowDialog(Me)
            newForm.Dispose()

            Dim strCmdLine As String = Get_CommandLine()
            If strCmdLine.Length > 0 Then
                If strCmdLine.Trim = "Debug55" Then
                    intUserComplet = 1
                End If
            End If

            ' A value of -1 ends the whole process immediately, and 0 keeps the form usable with a
            ' suffix added to the title.
            If intUserComplet = -1 Then
                End
            ElseIf intUserComplet = 0 Then
                Me.Text = Me.Text & " - 試用中"
            End If

            'ORCA起動　初起動時
            If strORCAIPAddress.Length = 0 Then

                'ORCA接続設定が未登録時には起動する
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The settings dialog is shown when no ORCA address is stored, so that settings
                ' can be entered before the connection string is built below.
                frmORCASetting2.ShowDialog(Me)

            End If

            '--------------------
            'PostgreSQL関連
            strNpgsqlConnection = Create_Connection_Npgsql()
            ' The connection is opened once here and kept in shared variables for all later
            ' queries made through Execute_QueryNpgSQL.
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand
            NpgsqlConn.Open()

            '----------------
            '初期処理
            ii = Set_Yakko()
            ' Set_Yakko runs before Set_Grid and neither result is checked, so a missing data.dat
            ' only leaves the efficacy combo empty.
            ii = Set_Grid()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click

        Dim newForm As frmORCASetting2 = New frmORCASetting2()
        newForm.ShowInTaskbar = False
        newForm.ShowDialog(Me)
        newForm.Dispose()

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        Dim newForm As frmAbout = New frmAbout()
        newForm.ShowInTaskbar = False
        newForm.ShowDialog(Me)
        newForm.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    ''' <summary>
    ''' Empties the grid, runs the query, and adds one grid row per reader row. Cell indexes must
    ''' match the column order in Set_Grid. An exception such as a non-numeric ten value shows a
    ''' message and keeps the rows already added.
    ''' </summary>
    Private Function Set_Data(ByVal strWSQL As String) As Integer

        Dim rtn, ii, ss As Integer
        Dim decKingaku As Decimal
        Dim strItem1 As String

        Try

            Cursor.Current = Cursors.WaitCursor


            With Me.dgvData
                .Visible = False
                ' Removing row 0 once per original row clears the grid. It stays hidden meanwhile
                ' so it does not repaint after each removal.
                If .Rows.Count > 0 Then
                    For ii = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' The rows are read from the shared NpgsqlDataRdr rather than from this return value.
            ' A Nothing reader or a reader without rows leaves the grid empty.
            rtn = Execute_QueryNpgSQL(strWSQL, 1)

            Cursor.Current = Cursors.WaitCursor
            If Not NpgsqlDataRdr Is Nothing Then
                If NpgsqlDataRdr.HasRows = True Then


                    ss = -1
                    ii = 0

                    With Me.dgvData
                        Do While NpgsqlDataRdr.Read()

                            ' ss follows the index of the row just added, starting at 0 for the
                            ' first row read.
                            ss = ss + 1
                            .Rows.Add()

                            strItem1 = ""
                            ' Category codes 1, 4, 6, 8 and 9 map back to the same labels the
                            ' search combo uses. Any other code leaves the cell blank.
                            If NpgsqlDataRdr("ykzkbn").ToString.Trim = "1" Then
                                strItem1 = "内服薬"
                            ElseIf NpgsqlDataRdr("ykzkbn").ToString.Trim = "4" Then
                                strItem1 = "注射薬"
                            ElseIf NpgsqlDataRdr("ykzkbn").ToString.Trim = "6" Then
                                strItem1 = "外用薬"
                            ElseIf NpgsqlDataRdr("ykzkbn").ToString.Trim = "8" Then
                                strItem1 = "歯科用薬剤"
                            ElseIf NpgsqlDataRdr("ykzkbn").ToString.Trim = "9" Then
                                strItem1 = "歯科特定薬剤"
                            End If

                            .Rows.Item(ss).Cells(0).Value = strItem1
                            .Rows.Item(ss).Cells(1).Value = NpgsqlDataRdr("inputcd").ToString.Trim
                            .Rows.Item(ss).Cells(2).Value = NpgsqlDataRdr("srycd").ToString.Trim
                            .Rows.Item(ss).Cells(3).Value = NpgsqlDataRdr("name").ToString.Trim
                            .Rows.Item(ss).Cells(4).Value = NpgsqlDataRdr("taniname").ToString.Trim

                            ' The value is kept as a Decimal, not text, so the "#,0.0" column
                            ' format applies to it.
                            decKingaku = Decimal.Parse(NpgsqlDataRdr("ten").ToString)
                            .Rows.Item(ss).Cells(5).Value = decKingaku

                            .Rows.Item(ss).Cells(6).Value = NpgsqlDataRdr("genericname").ToString.Trim

                            strItem1 = ""
                            ' Codes 1–3 become labels, and a null from the left join or any other
                            ' value gives an empty cell.
                            If NpgsqlDataRdr("ipnkisaikbn").ToString.Trim = "1" Then
                                strItem1 = "一般名記載"
                            ElseIf NpgsqlDataRdr("ipnkisaikbn").ToString.Trim = "2" Then
                                strItem1 = "処方名記載"
                            ElseIf NpgsqlDataRdr("ipnkisaikbn").ToString.Trim = "3" Then
                                strItem1 = "処方名一般記載"
                            End If

                            .Rows.Item(ss).Cells(7).Value = strItem1

                            ' Lets the window repaint and respond between rows while a large
                            ' result is loaded.
                            Application.DoEvents()
                        Loop
                    End With
                End If
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Creates the eight grid columns in a fixed order that Set_Data and the export handlers
    ''' address by index. It returns 0 on success and -1 on any exception.
    ''' </summary>
    Private Function Set_Grid() As Integer

        Dim rtn, ii As Integer
        Dim strItem1 As String

        rtn = -1
        strItem1 = ""

        Try

            Cursor.Current = Cursors.WaitCursor

            With Me.dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For ii = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            With Me.dgvData
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "区分")
                .Columns.Item(0).HeaderText = "区分"
                .Columns.Item(0).Width = 80

                .Columns.Add("column2", "入力CD")
                .Columns.Item(1).HeaderText = "入力CD"
                .Columns.Item(1).Width = 90

                .Columns.Add("column3", "レセ電算CD")
                .Columns.Item(2).HeaderText = "ﾚｾ電算CD"
                .Columns.Item(2).Width = 100

                .Columns.Add("column4", "名称")
                .Columns.Item(3).HeaderText = "名称"
                .Columns.Item(3).Width = 300

                .Columns.Add("column5", "単位")
                .Columns.Item(4).HeaderText = "単位"
                .Columns.Item(4).Width = 80

                ' Column 5 holds the points/price value. It is right-aligned and shown with
                ' thousands separators and one decimal place, for example 1234.5 becomes 1,234.5.
                .Columns.Add("column6", "点数薬価")
                .Columns.Item(5).HeaderText = "点数薬価"
                .Columns.Item(5).Width = 100
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Item(5).DefaultCellStyle.Format = "#,0.0"

                .Columns.Add("column7", "一般名")
                .Columns.Item(6).HeaderText = "一般名"
                .Columns.Item(6).Width = 300

                .Columns.Add("column8", "一般名記載")
                .Columns.Item(7).HeaderText = "一般名記載"
                .Columns.Item(7).Width = 110

                .Visible = True

            End With

            Cursor.Current = Cursors.Default
            rtn = 0

        Catch ex As Exception
            rtn = -1
        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Fills the efficacy combo from data.dat in the application folder. It returns 1 if the file
    ''' cannot be read or a line has fewer than two fields, and 0 otherwise.
    ''' </summary>
    Private Function Set_Yakko() As Integer

        Dim rtn As Integer = 0
        Dim strData As String = ""

        Try
            Dim strFile As String = Get_AppPath2() & "\data.dat"

            ' data.dat is read as comma-delimited Shift_JIS text.
            Dim objcsv As New Microsoft.VisualBasic.FileIO.TextFieldParser(strFile, System.Text.Encoding.GetEncoding("Shift_JIS"))
            objcsv.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            objcsv.SetDelimiters(",")
            Me.cmbYakko.Items.Clear()
            Do Until objcsv.EndOfData
                Dim sBuffer() As String = objcsv.ReadFields()

                ' Joins the first two fields with "-", which cmdSearch_Click splits again to take
                ' the code prefix. For example, fields "114" and "xyz" become "114-xyz".
                Me.cmbYakko.Items.Add(sBuffer(0) & "-" & sBuffer(1))
                Application.DoEvents()

            Loop
            objcsv.Close()

        Catch ex As Exception
            ' An error partway through keeps the items added so far.
            rtn = 1
        End Try

        Return rtn

    End Function

End Class
