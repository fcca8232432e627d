' Search, CSV export, report, and the menus of frmMain
Public Class JobTests

    Private Sub With_Main(ByVal body As Action(Of frmMain))
        Add_Samples()
        Save_Settings("127.0.0.1")
        RunSTA(Sub()
            Dim frm As frmMain = Open_Main()
            body(frm)
            Close_Main(frm)
        End Sub)
    End Sub

    <Fact>
    Public Sub EachFieldNarrowsTheSearch()
        With_Main(Sub(frm)
            ' X9's validity ended in 2000, so only the three current drugs are expected.
            Assert.Equal("A1,B2,C3", Search(frm))
            Assert.Equal({"内服薬", "A1", "A1", "アスピリン錠", "錠", "5.7", "アスピリン", "一般名記載"}, _
                         frm.dgvData.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)))
            ' B2's 1234.5 is expected to be displayed with a thousands separator.
            Assert.Equal("1,234.5", frm.dgvData.Rows(1).Cells(5).FormattedValue)
            Assert.Equal("処方名記載", frm.dgvData.Rows(1).Cells(7).Value)
            Assert.Equal("処方名一般記載", frm.dgvData.Rows(2).Cells(7).Value)

            ' Each block sets one search field, checks the narrowed result, then clears the field
            ' so the next block starts from the full list.
            frm.cmbSSyubetu.Text = "注射薬"
            Assert.Equal("B2", Search(frm))
            frm.cmbSSyubetu.Text = ""

            ' B2 is the only sample whose yakka code starts with 33.
            Assert.Equal("11-中枢神経系用薬", frm.cmbYakko.Items(0))
            frm.cmbYakko.Text = "33-血液・体液用薬"
            Assert.Equal("B2", Search(frm))
            frm.cmbYakko.Text = ""

            ' Each case gives the code text, the match mode and the expected codes. A bare B under
            ' exact match finds nothing, giving an empty string.
            For Each strCase As String() In {({"B2", "完全一致", "B2"}), ({"B", "完全一致", ""}), ({"A", "先頭一致", "A1"}), _
                                             ({"3", "最後一致", "C3"}), ({"2", "部分一致", "B2"})}
                frm.txtSCode.Text = strCase(0)
                frm.cmbSCode.Text = strCase(1)
                Assert.Equal(strCase(2), Search(frm))
            Next
            frm.txtSCode.Text = ""

            frm.cmbSDName.Text = "先頭一致"
            ' Kana is searched in half-width katakana, and only B2's ｾｲﾘｼｮｸｴﾝ starts with ｾｲ. The
            ' partial match on 錠 then finds only A1's name.
            frm.txtSDName.Text = "ｾｲ"
            Assert.Equal("B2", Search(frm))
            frm.cmbSDName.Text = "部分一致"
            frm.txtSDName.Text = "錠"
            Assert.Equal("A1", Search(frm))
            frm.txtSDName.Text = ""

            frm.cmbSGName.Text = "最後一致"
            ' Only C3's generic name 白色ワセリン ends with ワセリン.
            frm.txtSGName.Text = "ワセリン"
            Assert.Equal("C3", Search(frm))
            frm.txtSGName.Text = ""

            ' Item 1 is expected to narrow the list to B2, the only sample added with a last
            ' Add_Drug value of 2.
            frm.cmbSIppan.Text = CStr(frm.cmbSIppan.Items(1))
            Assert.Equal("B2", Search(frm))
        End Sub)
    End Sub

    <Fact>
    Public Sub TrialGivesAtMost20RowsAndTyped種別IsRefused()
        With_Main(Sub(frm)
            ' 21 extra valid drugs bring the total to 24, so the trial's 20-row limit must cut the
            ' result.
            For ii As Integer = 1 To 21
                Add_Drug("Z" & ii, 1, "錠" & ii, "ｼﾞｮｳ" & ii, 1D, (200000 + ii) & "ZZ1001", "", "1")
            Next
            Search(frm)
            Assert.Equal(20, frm.dgvData.Rows.Count)

            ' A 種別 typed rather than picked from the list is expected to be refused with a
            ' message.
            frm.cmbSSyubetu.Text = "麻薬"
            Answering(Sub() frm.cmdSearch.PerformClick())
            Assert.Equal({"入力しないで、選択して下さい。"}, Seen)
        End Sub)
    End Sub

    <Fact>
    Public Sub CsvHoldsTitlesAndEveryRow()
        With_Main(Sub(frm)
            ' Exporting before any search is refused with a message, and no file dialog opens.
            Answering(Sub() frm.cmdOut.PerformClick())
            Assert.Equal({"検索実行後にCSV出力を実行して下さい。"}, Seen)

            Search(frm)
            ' Cancelling the file dialog is expected to add a message asking for a file name.
            Answering(Sub() frm.cmdOut.PerformClick(), Sub(f) Press(f, "Cancel"))
            Assert.Equal("ファイル名を指定して下さい。", Seen(1))

            Dim strOffered As String = Nothing
            ' The offered name is read from the dialog's combo box, then Save accepts it.
            Answering(Sub() frm.cmdOut.PerformClick(), Sub(f)
                strOffered = f.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text
                Press(f, "Save")
            End Sub)
            Assert.Matches("^ORCA薬剤リスト-\d{8}-\d{6}\.csv$", strOffered)
            Dim strFile As String = IO.Path.Combine(Get_AppPath2(), strOffered)
            Assert.Equal(strFile & "で出力しました。", Seen(1))
            ' C3's comma and quotes are escaped by Quote_CSV, and prices come out with two
            ' decimals.
            Assert.Equal({"区分,入力CD,ﾚｾ電算CD,名称,単位,点数薬価,一般名,一般名記載", _
                          "内服薬,A1,A1,アスピリン錠,錠,5.70,アスピリン,一般名記載", _
                          "注射薬,B2,B2,生理食塩液,錠,1234.50,塩化ナトリウム,処方名記載", _
                          "外用薬,C3,C3,""軟膏,""""基剤"""""",錠,10.00,白色ワセリン,処方名一般記載"}, _
                         IO.File.ReadAllLines(strFile, Text.Encoding.GetEncoding("Shift_JIS")))

            ' A file of the same name triggers a confirmation. Answering No must leave the old
            ' content as it was.
            IO.File.WriteAllText(strFile, "OLD")
            Answering(Sub() frm.cmdOut.PerformClick(), Sub(f)
                f.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = strOffered
                Press(f, "Save")
            End Sub, Sub(f) Press(f, "No"))
            Assert.Equal("同一名のファイルがあります。削除後に実施しますか？", Seen.Last())
            Assert.Equal("OLD", IO.File.ReadAllText(strFile))
            IO.File.Delete(strFile)

            ' A path in a missing folder makes DGV2CSV return nonzero rather than throw.
            Assert.NotEqual(0, DGV2CSV(frm.dgvData, "/nonexistent/x.csv"))
        End Sub)
    End Sub

    <Fact>
    Public Sub ReportHoldsEveryRowUnderTheTitles()
        ' The report control writes beside the template with a .txt extension. This file is
        ' deleted first so that an old copy cannot pass.
        Dim strFile As String = IO.Path.Combine(Get_AppPath2(), "ORCA薬剤リスト.txt")
        IO.File.Delete(strFile)
        With_Main(Sub(frm)
            Answering(Sub() frm.cmdPrint.PerformClick())
            Assert.Equal({"検索を行って実行して下さい。"}, Seen)

            Search(frm)
            frm.cmdPrint.PerformClick()
        End Sub)
        ' A single page holds the titles and all three rows, with cells joined by " | " in column
        ' order.
        Assert.Equal({"=== ORCA薬剤リスト 1 ===", _
                      "区分 | 入力CD | ﾚｾ電算CD | 名称 | 単位 | 点数薬価 | 一般名 | 一般名記載", _
                      "内服薬 | A1 | A1 | アスピリン錠 | 錠 | 5.70 | アスピリン | 一般名記載", _
                      "注射薬 | B2 | B2 | 生理食塩液 | 錠 | 1234.50 | 塩化ナトリウム | 処方名記載", _
                      "外用薬 | C3 | C3 | 軟膏,""基剤"" | 錠 | 10.00 | 白色ワセリン | 処方名一般記載"}, IO.File.ReadAllLines(strFile))
    End Sub

    <Fact>
    Public Sub ReportBreaksPagesAt41Rows()
        ' A private temporary folder keeps this output apart from other files.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(strDir)
        Dim dgv As New DataGridView With {.AllowUserToAddRows = False}
        dgv.Columns.Add("c", "番号")
        For ii As Integer = 1 To 83
            dgv.Rows.Add(CStr(ii))
        Next
        Dim objXls As New VBReport.XlsReportCtrl.XlsReportCtrl
        Assert.Equal(0, DGV2EXCEL(objXls, dgv, IO.Path.Combine(strDir, "r.xls"), "S", 41))
        Dim strLines() As String = IO.File.ReadAllLines(IO.Path.Combine(strDir, "r.txt"))
        Assert.Equal({0, 43, 86}, Enumerable.Range(0, strLines.Length).Where(Function(ii) strLines(ii).StartsWith("===")))
        Assert.Equal({"41", "=== S 2 ===", "番号", "42"}, strLines.Skip(42).Take(4))
        ' The last page holds only the titles and row 83.
        Assert.Equal({"番号", "83"}, strLines.Skip(87))
        ' The same control is reused here, and a missing folder makes DGV2EXCEL return nonzero.
        Assert.NotEqual(0, DGV2EXCEL(objXls, dgv, "/nonexistent/r.xls", "S", 41))
    End Sub

    <Fact>
    Public Sub AboutManualAndExit()
        ' An empty manual.pdf in the program folder is expected to enable the manual menu; after
        ' it is deleted below, the menu is disabled.
        IO.File.WriteAllText(IO.Path.Combine(Get_AppPath2(), "manual.pdf"), "")
        With_Main(Sub(frm)
            Assert.True(frm.mnuHelpManual.Enabled)
            Dim strShown As String = Nothing
            Answering(Sub() frm.mnuHelpAbout.PerformClick(), Sub(f)
                Dim a As frmAbout = CType(f, frmAbout)
                strShown = a.lblTitle.Text & "/" & a.lblVersion.Text & "/" & a.lblCopyright.Text
                a.cmdOK.PerformClick()
            End Sub)
            Assert.Equal("ORCA 院内薬品検索 リスト/バージョン 1.0.0.0/Copyright © 2020", strShown)
            Assert.Equal("A1,B2,C3", Search(frm))
            ' Both the exit button and the File menu's exit item must dispose the main form.
            frm.cmdEnd.PerformClick()
            Assert.True(frm.IsDisposed)
        End Sub)
        IO.File.Delete(IO.Path.Combine(Get_AppPath2(), "manual.pdf"))
        With_Main(Sub(frm)
            Assert.False(frm.mnuHelpManual.Enabled)
            frm.mnuFileEnd.PerformClick()
            Assert.True(frm.IsDisposed)
        End Sub)
    End Sub

End Class
