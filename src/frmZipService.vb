Imports System.IO
Imports System.Text
Imports System.Net

Public Class frmZipService

    Dim intWWCount As Integer
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        If optZip1.Checked Then
        ElseIf optZip2.Checked Then
        ElseIf optZip3.Checked Then
        Else
            MsgBox("選択して下さい。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "未選択エラー")
            Exit Sub
        End If

        ' Closing is left to the timer so it runs after this handler returns.
        Timer1.Start()
    End Sub

    Private Sub frmZipService_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If intWWCount = 1 Then
            Timer1.Start()
        End If
    End Sub


    Private Sub frmZipService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shift JISで受ける場合は"Shift_JIS"を指定。
        Dim enc As Encoding
        ' ページのソースと文字コードを結果貯めるstring型変数
        Dim strContents As String

        Me.Icon = frmMain.Icon
        ' Cleared first so a short response leaves no earlier result behind.
        strZipWebServiceReturn = ""

        Dim sr As System.IO.StreamReader

        Dim stream As Stream
        Dim thisReturn As String()

        Dim tmpZip As String
        tmpZip = strZipWebServiceSearchZip
        ' Hyphens are dropped, so 123-4567 is sent as 1234567.
        If strZipWebServiceSearchZip.IndexOf("-") >= 0 Then
            tmpZip = strZipWebServiceSearchZip.Replace("-", "")
        End If

        'timerインターバルの設定
        Timer1.Interval = 100

        Dim objHttpRequest As HttpWebRequest
        Dim objHttpResponse As HttpWebResponse = Nothing
        objHttpRequest = CType(WebRequest.Create("http://zip.cgis.biz/csv/zip.php?zn=" + tmpZip), HttpWebRequest)
        Try
            ' レスポンス取得
            objHttpResponse = CType(objHttpRequest.GetResponse(), HttpWebResponse)

            ' Shift JISで受ける場合は"Shift_JIS"を指定。
            enc = System.Text.Encoding.GetEncoding("euc-jp")
            ' レスポンスストリーム
            stream = objHttpResponse.GetResponseStream()
            ' ストリームリーダー
            sr = New StreamReader(stream, enc)
            ' レスポンスの読込
            strContents = sr.ReadToEnd()
        Catch ex As Exception
            ' A failed lookup is shown, and Timer1 closes the form with the address left as it is.
            MsgBox("郵便番号を検索できません。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "郵便番号検索エラー")
            Timer1.Start()
            Exit Sub
        Finally
            ' レスポンスのクローズ
            If objHttpResponse IsNot Nothing Then objHttpResponse.Close()
        End Try

        thisReturn = strContents.Split(","c)
        ' With 14 or fewer fields (no whole first address), both options stay blank and intWWCount stays 0.
        If thisReturn.Length > 14 Then


            ' Field 8 without its quotes is the number of hits. A value of 1 fills only optZip1,
            ' and Activated then closes the form without waiting for a click.
            intWWCount = Integer.Parse(thisReturn(8).Replace("""", ""))

            If intWWCount = 1 Then
                ' Fields 13 and 14 are joined with their quotes removed, so "X" and "Y" become XY.
                strZipWebServiceReturn = thisReturn(13).Replace("""", "") + thisReturn(14).Replace("""", "")
                optZip1.Text = strZipWebServiceReturn
                optZip1.Checked = True
            Else
                strZipWebServiceReturn = thisReturn(13).Replace("""", "") + thisReturn(14).Replace("""", "")
                optZip1.Text = strZipWebServiceReturn
                ' The second address (fields 20 and 21) is read only when the answer holds it.
                If thisReturn.Length > 21 Then optZip2.Text = thisReturn(20).Replace("""", "") + thisReturn(21).Replace("""", "")
            End If
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so each start closes the form only once.
        Timer1.Stop()
        ' An existing value in the target field is never overwritten, but the form still closes.
        If Len(objZipWebServiceReturn.Text) = 0 Then
            If optZip1.Checked Then
                objZipWebServiceReturn.Text = optZip1.Text
            ElseIf optZip2.Checked Then
                objZipWebServiceReturn.Text = optZip2.Text
            ElseIf optZip3.Checked Then
                objZipWebServiceReturn.Text = optZip3.Text
            Else
                objZipWebServiceReturn.Text = ""

            End If
        End If

        Me.Close()
    End Sub
End Class
