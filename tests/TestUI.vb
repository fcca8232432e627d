' Helpers: WinForms on an STA thread, modal dialogs answered as a user would, frmMain started as the program starts it.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestUI

    Public Const CONN As String = "Host=127.0.0.1;Username=orca;Password=orca;Database=orca"
    Public Seen As List(Of String)      'the message or title of each dialog that the last Answering saw

    Public ReadOnly Trial As Action(Of Form) = Sub(f) CType(f, frmKaniPass).cmdTrial.PerformClick()

    Public Sub RunSTA(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
            Try
                body()
            Catch ex As Exception
                err = ex
            End Try
        End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ' Runs act, answering each modal dialog it opens, in turn, with answers (Nothing or none left: closes it).
    Public Sub Answering(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim handled As New HashSet(Of Form)
        Dim tmr As New Timer With {.Interval = 50}
        Seen = New List(Of String)
        AddHandler tmr.Tick, Sub()
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Modal AndAlso f.Visible AndAlso handled.Add(f) Then
                    Dim fi = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Seen.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                    Dim answer = If(queue.Count > 0, queue.Dequeue(), Nothing)
                    f.BeginInvoke(New MethodInvoker(Sub() If answer Is Nothing Then f.Close() Else answer(f)))
                End If
            Next
        End Sub
        tmr.Start()
        Try
            act()
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ' Presses a button of a dialog that the program does not own (the file dialog)
    Public Sub Press(ByVal f As Form, ByVal strText As String)
        f.Controls.OfType(Of Button).First(Function(b) b.Text = strText).PerformClick()
    End Sub

    ' Saves the stand-in database's settings (at strAddress) and a first start of today
    Public Sub Save_Settings(ByVal strAddress As String)
        SaveSetting(APP_NAME, "ORCA", "IPAddress", strAddress)
        SaveSetting(APP_NAME, "ORCA", "Port", "5432")
        SaveSetting(APP_NAME, "ORCA", "Database", "orca")
        SaveSetting(APP_NAME, "ORCA", "User", "orca")
        SaveSetting(APP_NAME, "ORCA", "Password", "orca")
        SaveSetting(APP_NAME, "KaniPass", "FirstDay", Date.Today.ToString("yyyyMMdd"))
    End Sub

    ' Shows frmMain as the program starts it, going on with the trial; answers then follow
    Public Function Open_Main(ByVal ParamArray answers() As Action(Of Form)) As frmMain
        Dim frm As New frmMain
        Answering(Sub() frm.Show(), {Trial}.Concat(answers).ToArray())
        Return frm
    End Function

    Public Sub Close_Main(ByVal frm As frmMain)
        frm.Close()
        NpgsqlConn.Close()
    End Sub

    ' Searches and returns the 入力CD of each row, or the messages shown instead
    Public Function Search(ByVal frm As frmMain) As String
        Answering(Sub() frm.cmdSearch.PerformClick())
        If Seen.Count > 0 Then Return String.Join(",", Seen)
        Return String.Join(",", frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
    End Function

    Public Sub Clear_Drugs()
        Using objConn As New Npgsql.NpgsqlConnection(CONN)
            objConn.Open()
            Using objCmd As New Npgsql.NpgsqlCommand("TRUNCATE tbl_inputcd, tbl_tensu, tbl_genericname, tbl_tensuplus", objConn)
                objCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' One drug, its 入力CD also its srycd, valid from 2000 to strEnd
    Public Sub Add_Drug(ByVal strCd As String, ByVal intKbn As Integer, ByVal strName As String, ByVal strKana As String, ByVal decTen As Decimal, _
            ByVal strYakka As String, ByVal strGeneric As String, ByVal strIpn As String, Optional ByVal strEnd As String = "99999999")
        Using objConn As New Npgsql.NpgsqlConnection(CONN)
            objConn.Open()
            Using objCmd As New Npgsql.NpgsqlCommand("INSERT INTO tbl_tensu VALUES (@cd,'20000101',@ed,@nm,@kn,'錠',@ten,@kbn,@yk);" & _
                    "INSERT INTO tbl_inputcd VALUES (@cd,@cd);" & _
                    "INSERT INTO tbl_genericname VALUES (substr(@yk,1,9),@gn);" & _
                    "INSERT INTO tbl_tensuplus VALUES (@cd,'20000101',@ed,@ipn)", objConn)
                With objCmd.Parameters
                    .AddWithValue("cd", strCd) : .AddWithValue("ed", strEnd) : .AddWithValue("nm", strName)
                    .AddWithValue("kn", strKana) : .AddWithValue("ten", decTen) : .AddWithValue("kbn", intKbn)
                    .AddWithValue("yk", strYakka) : .AddWithValue("gn", strGeneric) : .AddWithValue("ipn", strIpn)
                End With
                objCmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' 内服薬 A1, 注射薬 B2, 外用薬 C3, and X9 that is no longer valid
    Public Sub Add_Samples()
        Clear_Drugs()
        Add_Drug("A1", 1, "アスピリン錠", "ｱｽﾋﾟﾘﾝ", 5.7D, "114300XX1001", "アスピリン", "1")
        Add_Drug("B2", 4, "生理食塩液", "ｾｲﾘｼｮｸｴﾝ", 1234.5D, "331100XX1002", "塩化ナトリウム", "2")
        Add_Drug("C3", 6, "軟膏,""基剤""", "ﾅﾝｺｳ", 10D, "264900XX1003", "白色ワセリン", "3")
        Add_Drug("X9", 1, "旧錠", "ｷｭｳ", 1D, "119900XX1009", "旧", "1", "20001231")
    End Sub

End Module
