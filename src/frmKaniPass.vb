''' <summary>
''' Licence gate run before the main window, which reports its outcome only through intUserComplet:
''' -1 quit, 0 trial, 1 registered. Load closes it at once when the saved password equals the one
''' derived from the product IDs. Otherwise load records the first start, shows the days left and
''' enables the trial button only while days remain. A correct entry is saved, so later starts skip
''' the dialog.
''' </summary>
Public Class frmKaniPass

    Private Sub frmKaniPass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '閉じただけの時は終了
        intUserComplet = -1

        '登録済みなら表示せずに閉じる
        Dim strPass As String = Get_Pass()
        ' An empty derived password never counts as registered, even if the stored value is also
        ' empty.
        If strPass.Length > 0 AndAlso GetSetting(APP_NAME, "KaniPass", "Pass", "") = strPass Then
            intUserComplet = 1
            Me.Close()
            Exit Sub
        End If

        '初回起動日を記録する
        Dim strFirstDay As String = GetSetting(APP_NAME, "KaniPass", "FirstDay", "")
        If strFirstDay.Length = 0 Then
            strFirstDay = Date.Today.ToString("yyyyMMdd")
            SaveSetting(APP_NAME, "KaniPass", "FirstDay", strFirstDay)
        End If

        ' Days left is intFreeDay minus whole days since the first start. With 16 free days and a
        ' first start 17 days ago this is -1, clamped to 0.
        Dim intDays As Integer = intFreeDay - (Date.Today - Date.ParseExact(strFirstDay, "yyyyMMdd", Nothing)).Days
        If intDays < 0 Then intDays = 0

        Me.lblDays.Text = "試用期間の残りは " & intDays & " 日です。"
        Me.lblMemberHP.Text = "パスワードは次のページで入手できます。" & vbCrLf & strMemberHP
        Me.cmdTrial.Enabled = intDays > 0

    End Sub

    Private Sub cmdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPass.Click

        Dim strPass As String = Get_Pass()
        ' Surrounding spaces in the entry are ignored; the comparison is case-sensitive.
        If strPass.Length = 0 OrElse Me.txtPass.Text.Trim <> strPass Then
            MessageBox.Show("パスワードが違います。", "パスワードエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SaveSetting(APP_NAME, "KaniPass", "Pass", strPass)
        intUserComplet = 1
        Me.Close()

    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    'intPassHoushikiの方式で製品IDからパスワードを導く
    Private Function Get_Pass() As String

        If intPassHoushiki = 1 Then
            Dim bytHash() As Byte = System.Security.Cryptography.SHA256.Create().ComputeHash( _
                                    System.Text.Encoding.ASCII.GetBytes(strProductID1 & strProductID2))
            ' Only the first 6 hash bytes are kept, written as hex without dashes, giving a
            ' 12-character password.
            Return BitConverter.ToString(bytHash, 0, 6).Replace("-", "")
        End If

        Return ""

    End Function

End Class
