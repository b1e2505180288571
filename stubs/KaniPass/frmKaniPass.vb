' Stand-in for the maker's licence component (frmKaniPass), which can't be had here. It counts the
' trial from the first start (kept in the user's settings), shows the days left and lets the trial
' go on while days remain. It refuses every licence key: none exists here.
Module basKaniPass
    Public intFreeDay As Integer             '試用日数
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    Public intUserComplet As Integer = -1    '-1=終了 0=試用 1=認証済み
End Module

Public Class frmKaniPass

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strFirstDay As String
        Dim intRest As Integer

        intUserComplet = -1
        strFirstDay = GetSetting("KaniPass", strProductID1 & strProductID2, "FirstDay", "")
        If strFirstDay.Length = 0 Then
            '初回起動日を記録
            strFirstDay = DateTime.Today.ToString("yyyy/MM/dd")
            SaveSetting("KaniPass", strProductID1 & strProductID2, "FirstDay", strFirstDay)
        End If

        intRest = intFreeDay - CInt(DateDiff(DateInterval.Day, DateTime.Parse(strFirstDay), DateTime.Today))
        If intRest > 0 Then
            lblDays.Text = "試用期間の残り日数：" & intRest & "日"
        Else
            lblDays.Text = "試用期間が終了しました。"
            cmdTrial.Enabled = False
        End If
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey.Click
        MessageBox.Show("ライセンスキーが正しくありません。", "認証エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub
End Class
