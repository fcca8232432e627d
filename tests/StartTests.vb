' The licence dialog, the ORCA connection settings, and the focus colours of frmMain
Public Class StartTests

    ''' <summary>
    ''' Sets the first-start date and presets intUserComplet to 5 so that an unset result shows.
    ''' Then runs the licence dialog modally on an STA thread, driven by answer, and returns the
    ''' value the dialog left.
    ''' </summary>
    Private Function Show_KaniPass(ByVal strFirstDay As String, ByVal answer As Action(Of frmKaniPass)) As Integer
        SaveSetting(APP_NAME, "KaniPass", "FirstDay", strFirstDay)
        intUserComplet = 5
        RunSTA(Sub() Answering(Sub() Call New frmKaniPass().ShowDialog(), Sub(f) answer(CType(f, frmKaniPass))))
        Return intUserComplet
    End Function

    <Fact>
    Public Sub FirstStartOffersTrialOf16Days()
        Dim strDays As String = ""
        Dim blnTrial As Boolean
        ' An empty first day makes the dialog record today and offer 16 days.
        Dim intResult As Integer = Show_KaniPass("", Sub(f)
            strDays = f.lblDays.Text
            blnTrial = f.cmdTrial.Enabled
            f.cmdTrial.PerformClick()
        End Sub)
        Assert.Equal(0, intResult)
        Assert.Contains(" 16 日", strDays)
        Assert.True(blnTrial)
        Assert.Equal(Date.Today.ToString("yyyyMMdd"), GetSetting(APP_NAME, "KaniPass", "FirstDay"))
    End Sub

    <Fact>
    Public Sub EmptyOrWrongPassIsRefused()
        Dim intAfterRefusal As Integer
        Dim intResult As Integer = Show_KaniPass(Date.Today.ToString("yyyyMMdd"), Sub(f)
            ' The dialog's own title is seen first. The empty entry and then the wrong one are
            ' each refused with the same message.
            f.cmdPass.PerformClick()
            f.txtPass.Text = "WRONG1234567"
            f.cmdPass.PerformClick()
            intAfterRefusal = intUserComplet
            f.cmdEnd.PerformClick()
        End Sub)
        Assert.Equal({"パスワード登録", "パスワードが違います。", "パスワードが違います。"}, Seen)
        ' A refusal leaves the -1 set on load, and no password is saved.
        Assert.Equal(-1, intAfterRefusal)
        Assert.Equal(-1, intResult)
        Assert.Equal("", GetSetting(APP_NAME, "KaniPass", "Pass"))
    End Sub

    <Fact>
    Public Sub ExpiredTrialIsNotOfferedAndQuitEnds()
        Dim strDays As String = ""
        Dim blnTrial As Boolean = True
        ' Seventeen days after the first start the count is clamped to 0, so the trial button is
        ' disabled and quitting returns -1.
        Dim intResult As Integer = Show_KaniPass(Date.Today.AddDays(-17).ToString("yyyyMMdd"), Sub(f)
            strDays = f.lblDays.Text
            blnTrial = f.cmdTrial.Enabled
            f.cmdEnd.PerformClick()
        End Sub)
        Assert.Contains(" 0 日", strDays)
        Assert.False(blnTrial)
        Assert.Equal(-1, intResult)
    End Sub

    <Fact>
    Public Sub FirstStartPromptsForSettingsThenConnects()
        Add_Samples()
        ' An empty address is expected to make the main form ask for settings before it connects.
        Save_Settings("")
        RunSTA(Sub()
            Dim strShown As String = Nothing
            ' The licence dialog is answered with Trial first. The settings form then shows an
            ' empty address with default port 5432, and filling in the address and pressing OK
            ' lets the connection proceed.
            Dim frm As frmMain = Open_Main(Nothing, Sub(f)
                Dim s As frmORCASetting2 = CType(f, frmORCASetting2)
                strShown = s.txtIPAddress.Text & "/" & s.txtPort.Text
                s.txtIPAddress.Text = "127.0.0.1"
                s.cmdOK.PerformClick()
            End Sub)
            ' Seen(0) is the licence dialog, and Seen(1) is the prompt for settings.
            Assert.Equal("ORCAの接続設定を行って下さい。", Seen(1))
            Assert.Equal("/5432", strShown)
            ' The caption is expected to mark the trial state.
            Assert.Equal("ORCA 院内薬品検索 リスト - 試用中", frm.Text)
            Assert.Equal("A1,B2,C3", Search(frm))
            Close_Main(frm)

            frm = Open_Main()
            ' With settings now saved, a second start shows only the licence dialog.
            Assert.Equal(1, Seen.Count)
            Assert.Equal("A1,B2,C3", Search(frm))
            Close_Main(frm)

            ' A wrong password is expected to surface the server's authentication error as a
            ' message.
            SaveSetting(APP_NAME, "ORCA", "Password", "bad")
            frm = Open_Main()
            Assert.Contains("password authentication failed", Seen(1))
            Close_Main(frm)
        End Sub)
        Assert.Equal("127.0.0.1", GetSetting(APP_NAME, "ORCA", "IPAddress"))
    End Sub

    <Fact>
    Public Sub SettingsMenuShowsSavesAndCancels()
        Save_Settings("127.0.0.1")
        RunSTA(Sub()
            Dim strShown As String = Nothing
            Dim frm As frmMain = Open_Main()
            ' OK saves port 5433 and reloads it into strORCAPort. Cancel in the second round
            ' discards port 1.
            Answering(Sub() frm.mnuToolORCA.PerformClick(), Sub(f)
                Dim s As frmORCASetting2 = CType(f, frmORCASetting2)
                strShown = s.txtIPAddress.Text & "/" & s.txtDatabase.Text & "/" & s.txtUser.Text
                s.txtPort.Text = "5433"
                s.cmdOK.PerformClick()
            End Sub)
            Answering(Sub() frm.mnuToolORCA.PerformClick(), Sub(f)
                CType(f, frmORCASetting2).txtPort.Text = "1"
                CType(f, frmORCASetting2).cmdCancel.PerformClick()
            End Sub)
            Close_Main(frm)
            Assert.Equal("127.0.0.1/orca/orca", strShown)
        End Sub)
        Assert.Equal("5433", GetSetting(APP_NAME, "ORCA", "Port"))
        Assert.Equal("5433", strORCAPort)
    End Sub

    <Fact>
    Public Sub FocusColourMovesWithTab()
        Save_Settings("127.0.0.1")
        RunSTA(Sub()
            Dim frm As frmMain = Open_Main()
            ' The first search field gets focus on opening and takes LemonChiffon. Tabbing moves
            ' that colour to the next field and restores white.
            Assert.Same(frm.cmbSSyubetu, frm.ActiveControl)
            Assert.Equal(Color.LemonChiffon, frm.cmbSSyubetu.BackColor)
            frm.SelectNextControl(frm.ActiveControl, True, True, True, True)
            Assert.Equal(Color.White, frm.cmbSSyubetu.BackColor)
            Assert.Equal(Color.LemonChiffon, frm.cmbYakko.BackColor)
            Close_Main(frm)
        End Sub)
    End Sub

End Class
