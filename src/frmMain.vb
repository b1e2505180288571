' A Windows form that looks up a patient on a remote system, copies the record into editable
' fields, and registers it again through an HTTP XML API. cmdSearch_Click fills the form from
' shared patient and insurance variables loaded by ORCA_Get_PatientData_Copy. cmdSend_Click runs
' Check_Data, fills a placeholder XML template from the fields, POSTs it and reads the result code
' back. frmMain_Load must run first: it handles the licence dialog, reads the settings and opens
' the shared Npgsql connection that the lookups use. Other dialogs exchange values with this form
' through shared module variables rather than return values.
Imports System.Net

Public Class frmMain

    '患者データ検索
    Private Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        Dim lngResult As Integer
        Dim strKanjyaKana As String = ""
        Dim strTmpArea() As String
        Dim strTmpCode As String = ""

        ' An empty search code does nothing; otherwise the given-name, kana, birthday and option
        ' fields are cleared first, so a new lookup never keeps the previous patient's values in
        ' fields it does not refill.
        If txtSCode1.Text.Length = 0 Then Exit Sub

        txtName2.Text = ""
        txtKana2.Text = ""
        txtBirthday.Text = ""
        optSex1.Checked = False
        optSex2.Checked = False
        optHon1.Checked = False
        optHon2.Checked = False


        '６桁か確認
        If txtSCode1.Text.Length = intORCAKanjyaKeta Then
            '桁数OK
            strTmpCode = txtSCode1.Text
        Else
            ' A code whose length differs from intORCAKanjyaKeta is passed to
            ' Create_OrcaKanjyaCode to get the stored form; a code of exactly that length is used
            ' unchanged.
            strTmpCode = Create_OrcaKanjyaCode(txtSCode1.Text)
        End If

        ' A return of 0 takes the branch that copies the fetched values into the form; any other
        ' value shows the not-registered message and leaves the cleared fields empty.
        lngResult = ORCA_Get_PatientData_Copy(strTmpCode)

        If lngResult = 0 Then
            '検索結果なし
            txtCode.Text = "*"

            If strORCAPatientKana.Length > 0 Then
                strTmpArea = strORCAPatientKana.Split("　"c)
                txtKana1.Text = strTmpArea(0)
            End If

            If strORCAPatientName.Length > 0 Then
                strTmpArea = strORCAPatientName.Split("　"c)
                txtName1.Text = strTmpArea(0)
            End If

            txtJob.Text = strORCAPatientJob
            txtMobilNum.Text = strORCAPatientMobile
            txtFAX.Text = strORCAPatientFax
            txtEMail.Text = strORCAPatientEmail
            txtSetaiName.Text = strORCAPatientSetainushi

            txtZip.Text = strORCAPatientHomeZip
            txtAddr1.Text = strORCAPatientHomeAdd
            txtAddr2.Text = strORCAPatientHomeAdd2
            txtTel.Text = strORCAPatientHomeTel
            txtRenrakuTel.Text = strORCAPatientHomeTel2

            ' Index 1 of each insurance and public-expense array is the only slot copied; the form
            ' has one insurance entry and fills one public-expense slot here.
            txtHokenNum.Text = strHokenNumber(1)
            txtKigo.Text = strHokenKigo(1)
            txtBango.Text = strHokenBango(1)
            txtHihoName.Text = strHokenHihoName(1)
            txtGetday.Text = strHokenGetDay(1)

            txtHokenStart.Text = strHokenYukoStart(1)
            txtHokenEnd.Text = strHokenYuko(1)

            txtKohiF1.Text = strKohi1FNumber(1)
            txtKohiJ1.Text = strKohi1JNumber(1)
            txtKohiStart1.Text = strKohiYukoStart(1)
            txtKohiEnd1.Text = strKohiYuko(1)

        Else
            'データがない
            MessageBox.Show("患者番号でデータが取得できません。", "未登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click
        '終了
        Me.Close()
    End Sub

    Private Sub cmdSend_Click(sender As System.Object, e As System.EventArgs) Handles cmdSend.Click
        '患者登録
        Dim lngResult As Integer
        Dim lngStr As Integer = 0
        Dim lngEnd As Integer = 0
        Dim str_API_XML = "" '戻り値XML
        Dim byteData() As Byte

        Dim req As HttpWebRequest    'リクエストオブジェクト
        Dim res As HttpWebResponse   'レスポンスオブジェクト

        Dim srAPI_XML As System.IO.StreamReader
        Dim XML_STR As String '入力用XML

        Dim strResultFile As String
        Dim stmData As System.IO.Stream

        Dim strWeb As String
        Dim strSendBaseFile As String
        Dim dtOrca As DateTime


        'データチェック
        lngResult = Check_Data()
        ' Check_Data returns 1 on the first failed check, after showing its own message, so
        ' nothing is sent.
        If lngResult = 1 Then Exit Sub

        strSendBaseFile = Get_AppPath2() & "\SendBase2.xml"
        ' The template is read as Shift_JIS, but the finished XML is encoded as UTF-8 before it is
        ' posted.
        srAPI_XML = New System.IO.StreamReader(strSendBaseFile, System.Text.Encoding.GetEncoding("shift_jis"))
        XML_STR = srAPI_XML.ReadToEnd
        srAPI_XML.Close()

        '追加患者情報
        XML_STR = XML_STR.Replace("患者番号", txtCode.Text)
        ' Family and given names are joined with a full-width space, the same separator the search
        ' splits on, so a searched name comes back in the same shape.
        XML_STR = XML_STR.Replace("患者氏名", txtName1.Text & "　" & txtName2.Text)
        XML_STR = XML_STR.Replace("患者カナ氏名", txtKana1.Text & "　" & txtKana2.Text)
        ' Check_Data has already required IsDate on this text, so Parse is expected to succeed;
        ' for example "1980/4/5" becomes "1980-04-05".
        dtOrca = DateTime.Parse(txtBirthday.Text)
        strWeb = dtOrca.ToString("yyyy-MM-dd")
        XML_STR = XML_STR.Replace("生年月日", strWeb)
        strWeb = "1"
        If optSex2.Checked = True Then
            strWeb = "2"
        End If
        ' The sex code is "1" unless the second option is checked, so the value sent is always "1"
        ' or "2"; Check_Data has made sure one option is set.
        XML_STR = XML_STR.Replace("性別", strWeb)
        XML_STR = XML_STR.Replace("世帯主名", txtSetaiName.Text)
        XML_STR = XML_STR.Replace("続柄", cmbZokugara.Text)
        XML_STR = XML_STR.Replace("職業", txtJob.Text)
        XML_STR = XML_STR.Replace("FAX番号", txtFAX.Text)
        XML_STR = XML_STR.Replace("携帯番号", txtMobilNum.Text)
        ' The longer placeholder must be replaced before "自宅電話番号", because that text is its
        ' prefix; the other order would leave a stray "２" after the home number.
        XML_STR = XML_STR.Replace("自宅電話番号２", txtRenrakuTel.Text)
        XML_STR = XML_STR.Replace("自宅電話番号", txtTel.Text)
        XML_STR = XML_STR.Replace("電子メールアドレス", txtEMail.Text)
        ' Hyphens are removed, so "123-4567" is sent as "1234567".
        XML_STR = XML_STR.Replace("自宅郵便番号", txtZip.Text.Replace("-", ""))
        XML_STR = XML_STR.Replace("自宅住所", txtAddr1.Text)
        XML_STR = XML_STR.Replace("自宅番地番号", txtAddr2.Text)
        '勤務先(未対応)
        XML_STR = XML_STR.Replace("勤務先名", "")
        ' Placeholders the form has no field for are replaced with empty text, so no literal
        ' placeholder word reaches the server.
        XML_STR = XML_STR.Replace("勤務先郵便番号", "")
        XML_STR = XML_STR.Replace("勤務先住所", "")
        XML_STR = XML_STR.Replace("勤務先番地番号", "")
        XML_STR = XML_STR.Replace("勤務先電話番号", "")
        XML_STR = XML_STR.Replace("禁忌１", "")
        XML_STR = XML_STR.Replace("禁忌１", "")
        XML_STR = XML_STR.Replace("感染症１", "")
        XML_STR = XML_STR.Replace("コメント１", "")
        XML_STR = XML_STR.Replace("アレルギー１", "")

        XML_STR = XML_STR.Replace("保険の種類", "")
        XML_STR = XML_STR.Replace("保険者番号", txtHokenNum.Text)
        XML_STR = XML_STR.Replace("保険の制度名称", "")
        XML_STR = XML_STR.Replace("保険の記号", txtKigo.Text)
        XML_STR = XML_STR.Replace("保険の番号", txtBango.Text)
        strWeb = "1"
        If optHon2.Checked = True Then
            strWeb = "2"
        End If
        XML_STR = XML_STR.Replace("本人家族", strWeb)
        XML_STR = XML_STR.Replace("継続区分", "")
        ' Insurance and public-expense dates go through Convert_ORCADate2ORCA_API, while
        ' Check_Data validated them through Convert_ORCADate.
        XML_STR = XML_STR.Replace("保険取得年月日", Convert_ORCADate2ORCA_API(txtGetday.Text))
        XML_STR = XML_STR.Replace("保険有効年月日", Convert_ORCADate2ORCA_API(txtHokenEnd.Text))
        XML_STR = XML_STR.Replace("保険有効開始年月日", Convert_ORCADate2ORCA_API(txtHokenStart.Text))
        '公費(未対応)
        XML_STR = XML_STR.Replace("公費の種類１", "")
        XML_STR = XML_STR.Replace("公費の制度名称１", "")
        XML_STR = XML_STR.Replace("公費負担者番号１", txtKohiF1.Text)
        XML_STR = XML_STR.Replace("公費受給者番号１", txtKohiJ1.Text)
        XML_STR = XML_STR.Replace("公費有効開始年月日１", Convert_ORCADate2ORCA_API(txtKohiStart1.Text))
        XML_STR = XML_STR.Replace("公費有効年月日１", Convert_ORCADate2ORCA_API(txtKohiEnd1.Text))

        '送信先URL
        strWeb = "http://" & strORCA_HOST & ":" & strORCA_PORT & "/orca12/patientmodv2?class=01"
        '送信するデータ
        byteData = System.Text.Encoding.UTF8.GetBytes(XML_STR)

        'HttpWebRequestの作成
        req = CType(System.Net.WebRequest.Create(strWeb), System.Net.HttpWebRequest)
        'メソッドにPOSTを指定
        req.Method = "POST"
        'ContentTypeを指定
        req.ContentType = strORCA_CONTENT_TYPE 'application/xml

        'POST送信するデータの長さをContent-Lengthヘッダに指定
        req.ContentLength = byteData.Length
        ' The request is built from shared connection settings (host, port, content type, user and
        ' password) that the settings dialogs maintain.
        req.Credentials = New System.Net.NetworkCredential(strORCA_USER, strORCA_PASSWD)

        ' res is reset to Nothing so that every failure path in the Try, whatever its kind, ends
        ' at the single "cannot register" check below.
        res = Nothing
        Try
            '送信するデータを書き込む
            stmData = req.GetRequestStream()
            stmData.Write(byteData, 0, byteData.Length)
            stmData.Close()

            'サーバーからの応答を受信する
            res = CType(req.GetResponse(), System.Net.HttpWebResponse)

        Catch ex As System.Net.WebException

            '例外が発生した時
            If ex.Status = System.Net.WebExceptionStatus.ProtocolError Then
                'HTTPプロトコルエラーかを確認
                '代わりのレスポンスデータを取得
                Dim errRes As System.Net.HttpWebResponse = _
                    CType(ex.Response, System.Net.HttpWebResponse)

                ' The error response is closed so its connection is released; its status is not
                ' shown to the user.
                errRes.Close()
            Else
                ' Non-protocol network failures are only written to the console; the user still
                ' sees the generic message because res stays Nothing. Exceptions other than
                ' WebException are not caught here.
                Console.WriteLine(ex.Message)
            End If
        End Try

        If (res Is Nothing) Then
            MessageBox.Show("登録できません", "患者登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        '応答データを受信するためのStreamを取得
        Dim resStream As System.IO.Stream = res.GetResponseStream()
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(resStream)
        Dim resMsg As String = sr.ReadToEnd()
        Dim intPnt As Integer

        'API_Result
        '応答 オプションがJSON(.json) の場合は　XMLの部分は json になります
        intPnt = resMsg.IndexOf("<Api_Result type=")
        ' The two-character result code is taken at a fixed offset of 26 from the start of the
        ' Api_Result tag, so this relies on the attribute text before the value always having the
        ' same length.
        strWeb = resMsg.Substring(intPnt + 26, 2)

        'ログファイル書き込み
        strResultFile = Get_AppPath2() & "\result.xml"
        ' The whole response overwrites result.xml each time, and Put_Result_Log reads that file
        ' afterwards, so the write must stay before the call.
        System.IO.File.WriteAllText(strResultFile, resMsg)

        '閉じる
        sr.Close()
        resStream.Close()
        res.Close()

        '結果ログ表示
        lngResult = Put_Result_Log(strResultFile, txtName1.Text & "　" & txtName2.Text)

        '結果判定
        Select Case strWeb
            Case "00"
                '正常終了
                MessageBox.Show("正常に登録しました。", "患者登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' intORCA_Send_Complete is the shared success flag: 1 only after a "00" result,
                ' and 0 after any other code.
                intORCA_Send_Complete = 1
            Case "H1"
                lngStr = resMsg.IndexOf("<Api_Result_Message type=")
                lngEnd = resMsg.IndexOf("</Api_Result_Message")
                ' For "H1" the server's message text is cut out between the opening
                ' Api_Result_Message tag (skipping 34 characters from its start) and its closing
                ' tag, then shown under the translated code.
                str_API_XML = resMsg.Substring(lngStr + 34, lngEnd - lngStr - 34)
                MessageBox.Show(Get_Error_Code_Kanjya(strWeb) & vbCrLf & str_API_XML, "患者登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                intORCA_Send_Complete = 0
            Case Else
                MessageBox.Show(Get_Error_Code_Kanjya(strWeb), "患者登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                intORCA_Send_Complete = 0
        End Select

    End Sub

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim lngResult As Integer

        '試用ライセンス
        intFreeDay = 15

        ' Product IDs, password mode and trial days are stored in shared variables before
        ' frmKaniPass opens, because the licence dialog reads them.
        strProductID1 = "F6U"                             'F5U/F6U=ORCA Patient Copy 　/KL0/KL1/KL2/KL3
        strProductID2 = "KL3"                             'F3U=ORCA連携オプション / KJ3= ORCA 振込処理

        intPassHoushiki = 1                              '0=純粋ランダム方式（標準）　1=カスタムランダム方式　2=固定方式

        strMemberHP = "http://www.vendor-site.example/pass/member_orca_patient_copy.htm"         'メンバー登録用ページ（省略可）

        Dim frmPass As New frmKaniPass
        frmPass.ShowInTaskbar = False
        frmPass.ShowDialog(Me)
        frmPass.Dispose()

        'デバッグモードか確認
        Dim strTmpCommand As String = Get_CommandLine()
        ' Debug mode is set only when the whole trimmed command line equals the token, so after
        ' the Replace the remainder is empty and no startup search runs.
        intDedbugMode = 0
        If strTmpCommand.Length > 0 AndAlso strTmpCommand.Trim = "Debug55" Then
            intUserComplet = 1
            intDedbugMode = 1
            strTmpCommand = strTmpCommand.Replace("Debug55", "").Trim
        End If
        strStartUpCommand = strTmpCommand

        ' Once the licence dialog has closed, -1 in intUserComplet ends the program at once, and 0
        ' marks the window title as a trial.
        If intUserComplet = -1 Then End

        If intUserComplet = 0 Then
            Me.Text = Me.Text & " - 試用中"
        End If

        mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath() & "\manual.pdf")

        ' Settings are loaded before the zip button state and the connection are set up, since
        ' both read the values these calls fill in.
        lngResult = Get_Sys_ORCA2()
        lngResult = Get_Sys_ORCAAPI()

        lngResult = Get_Sys_ZipService()

        cmdZipSearch.Enabled = (intZipWebService = 1)

        Try
            'ORCA接続
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On first start, with no host address set, the settings dialog opens before the
                ' connection string is built, so the string can include what the user enters.
                frmORCASetting2_2.ShowDialog(Me)
            End If
            ' The connection and command objects are shared fields that stay open for the life of
            ' the form and are used by the lookup routines.
            strNpgsqlConnection = Create_Connection_Npgsql2()
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand
            NpgsqlConn.Open()

        Catch ex As Exception
            '接続失敗
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try

        '起動時検索
        If strStartUpCommand.Length > 0 Then
            ' A code passed on the command line is searched as if the user had typed it and
            ' pressed the button.
            txtSCode1.Text = strStartUpCommand
            cmdSearch.PerformClick()
        End If

    End Sub

    Private Sub mnuFileEnd_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileEnd.Click
        '終了
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click

        Dim frmAbout As New frmAbout2
        frmAbout.ShowInTaskbar = False
        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpManual.Click
        'オンラインマニュアル
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Sub mnuToolLog_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolLog.Click
        'ログ表示
        Dim strFileName As String = ""
        Dim strFileFilter As String = "ログファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*"

        ' Get_FileName returns an empty string when no file is chosen, and in that case nothing is
        ' opened.
        strFileName = Get_FileName("", Get_AppPath2(), strFileFilter, "ログファイルの表示")
        If strFileName.Length > 0 Then
            System.Diagnostics.Process.Start(strFileName)
        End If

    End Sub

    Private Sub mnuToolORCA_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolORCA.Click
        'ORCA設定

        Dim frmSetting As New frmORCASetting2_2
        frmSetting.ShowInTaskbar = False
        frmSetting.ShowDialog(Me)
        frmSetting.Dispose()

    End Sub

    Private Sub mnuToolORCA_API_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolORCA_API.Click
        'ORCA_API設定

        Dim frmApi As New frmOptionORCA_API
        frmApi.ShowInTaskbar = False
        frmApi.ShowDialog(Me)
        frmApi.Dispose()

    End Sub

    Private Sub mnuToolZip_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolZip.Click
        '郵便番号設定
        Dim frmZipOption As New frmOptionZipService
        frmZipOption.ShowInTaskbar = False
        frmZipOption.ShowDialog(Me)
        frmZipOption.Dispose()

        ' The zip button is enabled again from the setting, which the options dialog may have
        ' changed.
        cmdZipSearch.Enabled = (intZipWebService = 1)
    End Sub

    Private Function Check_Data() As Integer

        '戻り値
        Check_Data = 1

        ' "*" (set by a successful search) is accepted in place of a numeric code; any other text
        ' must pass Is_Numeric.
        If txtCode.Text = "*" Then
            '自動採番はＯＫ
        ElseIf Is_Numeric(txtCode.Text) = False Then
            MessageBox.Show("患者番号の指定が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        ' A name passes if either part is non-blank, so a family name alone is enough; the kana
        ' check below follows the same rule.
        If txtName1.Text.Trim.Length <= 0 AndAlso txtName2.Text.Trim.Length <= 0 Then
            MessageBox.Show("氏名の指定が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If txtKana1.Text.Trim.Length <= 0 AndAlso txtKana2.Text.Trim.Length <= 0 Then
            MessageBox.Show("カナ氏名の指定が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If optSex1.Checked = False AndAlso optSex2.Checked = False Then
            MessageBox.Show("性別を指定して下さい。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If IsDate(txtBirthday.Text) = False Then
            MessageBox.Show("生年月日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If txtGetday.Text.Length > 0 Then
            ' Optional dates are checked only when filled, after Convert_ORCADate has turned them
            ' into a form IsDate can read.
            If IsDate(Convert_ORCADate(txtGetday.Text)) = False Then
                MessageBox.Show("資格取得日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If

        If txtHokenStart.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtHokenStart.Text)) = False Then
                MessageBox.Show("保険有効期間の開始日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If
        If txtHokenEnd.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtHokenEnd.Text)) = False Then
                MessageBox.Show("保険有効期間の終了日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If
        If txtKohiStart1.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtKohiStart1.Text)) = False Then
                MessageBox.Show("公費１有効期間の開始日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If
        If txtKohiEnd1.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtKohiEnd1.Text)) = False Then
                MessageBox.Show("公費１有効期間の終了日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If

        If txtKohiStart2.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtKohiStart2.Text)) = False Then
                MessageBox.Show("公費２有効期間の開始日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If
        If txtKohiEnd2.Text.Length > 0 Then
            If IsDate(Convert_ORCADate(txtKohiEnd2.Text)) = False Then
                MessageBox.Show("公費２有効期間の終了日が誤りです。", "チェックエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
        End If

        ' 0 is reached only after every check has passed.
        Check_Data = 0
    End Function

    '--------------------------------------------
    '郵便番号検索
    '--------------------------------------------
    Private Sub cmdZipSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdZipSearch.Click
        Dim strZIP As String
        '郵便番号検索

        If txtZip.Text.Length = 0 Then Exit Sub

        '検索設定
        strZIP = txtZip.Text
        ' The zip search dialog gets its input and its target text box through shared variables,
        ' and the returned string is cleared first so an earlier result is not reused.
        objZipWebServiceReturn = txtAddr1
        strZipWebServiceSearchZip = strZIP
        strZipWebServiceReturn = ""

        Dim frmZip As New frmZipService
        frmZip.ShowInTaskbar = False
        frmZip.ShowDialog(Me)
        frmZip.Dispose()

    End Sub

    '公費クリア
    Private Sub cmdClear_Click(sender As System.Object, e As System.EventArgs) Handles cmdClear.Click
        '公費クリア
        txtKohiF1.Text = ""
        ' Both public-expense slots are cleared, including the second one, which the send never
        ' reads.
        txtKohiF2.Text = ""
        txtKohiJ1.Text = ""
        txtKohiJ2.Text = ""
        txtKohiStart1.Text = ""
        txtKohiStart2.Text = ""
        txtKohiEnd1.Text = ""
        txtKohiEnd2.Text = ""
    End Sub

    Private Sub cmdSearchName_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearchName.Click
        '名前検索
        strNowORCAkanjyaCode = ""
        Dim frmSearch As New frmPatientSearchORCA
        frmSearch.ShowInTaskbar = False
        frmSearch.ShowDialog(Me)
        frmSearch.Dispose()

        If strNowORCAkanjyaCode.Length > 0 Then
            txtSCode1.Text = strNowORCAkanjyaCode
            cmdSearch.PerformClick()
        End If

    End Sub
End Class
