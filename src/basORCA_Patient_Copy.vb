''' <summary>
''' Holds the shared state and helper routines for copying one patient's record out of ORCA. The
''' Get_Sys_* loaders fill the public setting fields from stored application settings, and
''' Create_Connection_Npgsql2 builds its string from the ORCA fields, so Get_Sys_ORCA2 has to run
''' before it. ORCA_Get_PatientData_Copy runs three queries through the shared NpgsqlCmd and
''' NpgsqlConn, filling the patient fields and the insurance and public-expense arrays. The date
''' converters turn ORCA's yyyyMMdd values into slash or API form. Get_Error_Code_Kanjya turns API
''' result codes into messages, and Put_Result_Log files a copy of a result file under a folder
''' named for today's date.
''' </summary>
Module basORCA_Patient_Copy
    '設定の保存先（GetSetting/SaveSetting のアプリケーション名）
    Public Const strAppName As String = "ORCA_Patient_Copy"

    'ORCA接続設定（Get_Sys_ORCA2 が読み込む）
    Public strORCAIPAddress As String
    Public strORCAPort As String
    Public strORCADBName As String
    Public strORCAUser As String
    Public strORCAPasswd As String
    ''' <summary>
    ''' Width that Create_OrcaKanjyaCode pads patient numbers to. Get_Sys_ORCA2 sets it, defaulting
    ''' to 6.
    ''' </summary>
    Public intORCAKanjyaKeta As Integer

    'ORCA_API設定（Get_Sys_ORCAAPI が読み込む）
    Public strORCA_HOST As String
    Public strORCA_PORT As String
    Public strORCA_USER As String
    Public strORCA_PASSWD As String
    Public Const strORCA_CONTENT_TYPE As String = "application/xml"
    Public intORCA_Send_Complete As Integer

    '郵便番号Webサービス
    Public intZipWebService As Integer
    Public objZipWebServiceReturn As Windows.Forms.TextBox
    Public strZipWebServiceSearchZip As String = ""
    Public strZipWebServiceReturn As String = ""

    'ORCA接続
    Public strNpgsqlConnection As String = ""
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    ''' <summary>
    ''' A single command object is reused for every query in ORCA_Get_PatientData_Copy. Each use
    ''' overwrites its CommandText and parameters.
    ''' </summary>
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlConnOpen As Boolean

    '起動時
    Public strStartUpCommand As String = ""
    Public intDedbugMode As Integer
    Public strNowORCAkanjyaCode As String = ""

    'コピー元患者データ
    Public strORCAPatientName As String = ""
    Public strORCAPatientKana As String = ""
    Public strORCAPatientJob As String = ""
    Public strORCAPatientMobile As String = ""
    Public strORCAPatientFax As String = ""
    Public strORCAPatientEmail As String = ""
    Public strORCAPatientSetainushi As String = ""
    Public strORCAPatientHomeZip As String = ""
    Public strORCAPatientHomeAdd As String = ""
    Public strORCAPatientHomeAdd2 As String = ""
    Public strORCAPatientHomeTel As String = ""
    Public strORCAPatientHomeTel2 As String = ""

    '保険・公費（添字1が1件目）
    Public Const intMaxHoken As Integer = 10
    ''' <summary>
    ''' VB array declarations give the upper bound, so each array has indices 0 to 10. The loaders
    ''' clear all of them but fill only 1 to 10, one row per index, so index 0 stays empty.
    ''' </summary>
    Public strHokenNumber(intMaxHoken) As String
    Public strHokenKigo(intMaxHoken) As String
    Public strHokenBango(intMaxHoken) As String
    Public strHokenHihoName(intMaxHoken) As String
    Public strHokenGetDay(intMaxHoken) As String
    Public strHokenYukoStart(intMaxHoken) As String
    Public strHokenYuko(intMaxHoken) As String
    Public strKohi1FNumber(intMaxHoken) As String
    Public strKohi1JNumber(intMaxHoken) As String
    Public strKohiYukoStart(intMaxHoken) As String
    Public strKohiYuko(intMaxHoken) As String

    ''' <summary>
    ''' Copies the working result file into the reference-date log folder as strWName-Result.xml.
    ''' </summary>
    Public Function Put_Result_Log(ByVal strWFName As String, ByVal strWName As String) As Int32
        Dim strFDir As String = ""
        Dim strDir As String
        Dim iRet As Int32

        strDir = ""
        iRet = 0

        ' Any failure is caught, so logging never interrupts the caller.
        Try
            ' CreateForderName2Date ignores its argument and returns today's date as yyyyMMdd.
            ' Each day's results therefore land in their own folder under log.
            strFDir = CreateForderName2Date(1)             '基準日の取得
            strDir = Get_AppPath2() & "\log\" & strFDir    '基準日フォルダ名の取得しフォルダ名とする


            'フォルダチェック
            If System.IO.Directory.Exists(strDir) = False Then
                ' CreateDirectory also creates the log folder if missing.
                System.IO.Directory.CreateDirectory(strDir & "\")
            End If

            'ファイルコピー
            iRet = File_Copy(strWFName, strDir & "\" & strWName & "-Result.xml")

        Catch  ex As Exception
        End Try

        ' Returns File_Copy's code (0 copied, 1 failed) and stays 0 when nothing was attempted.
        Put_Result_Log = iRet
    End Function

    ''' <summary>
    ''' ORCA接続設定の読込。intORCAKanjyaKeta は患者番号の桁数。
    ''' </summary>
    Public Function Get_Sys_ORCA2() As Integer
        strORCAIPAddress = GetSetting(strAppName, "ORCA", "IPAddress", "")
        strORCAPort = GetSetting(strAppName, "ORCA", "Port", "5432")
        strORCADBName = GetSetting(strAppName, "ORCA", "DBName", "orca")
        strORCAUser = GetSetting(strAppName, "ORCA", "User", "orca")
        strORCAPasswd = GetSetting(strAppName, "ORCA", "Password", "")
        ' CInt throws if the stored KanjyaKeta value is not numeric. An empty IPAddress default is
        ' kept as is.
        intORCAKanjyaKeta = CInt(GetSetting(strAppName, "ORCA", "KanjyaKeta", "6"))
        Get_Sys_ORCA2 = 0
    End Function

    'ORCA_API設定の読込
    Public Function Get_Sys_ORCAAPI() As Integer
        strORCA_HOST = GetSetting(strAppName, "ORCA_API", "Host", "")
        strORCA_PORT = GetSetting(strAppName, "ORCA_API", "Port", "8000")
        strORCA_USER = GetSetting(strAppName, "ORCA_API", "User", "")
        strORCA_PASSWD = GetSetting(strAppName, "ORCA_API", "Password", "")
        Get_Sys_ORCAAPI = 0
    End Function

    '郵便番号辞書設定の読込（1=Webサービスを使う）
    Public Function Get_Sys_ZipService() As Integer
        ' Only the value 1 means the Web service is used. CInt throws on a non-numeric stored
        ' value.
        intZipWebService = CInt(GetSetting(strAppName, "ZipService", "Use", "0"))
        Get_Sys_ZipService = 0
    End Function

    'ORCA(PostgreSQL)の接続文字列
    Public Function Create_Connection_Npgsql2() As String
        ' Plain concatenation of the fields loaded by Get_Sys_ORCA2. With the defaults this gives
        ' "Port=5432;Database=orca;User Id=orca;" between the server and password parts.
        Create_Connection_Npgsql2 = "Server=" & strORCAIPAddress & ";Port=" & strORCAPort & ";Database=" & strORCADBName & _
            ";User Id=" & strORCAUser & ";Password=" & strORCAPasswd & ";"
    End Function

    'プログラムのフォルダ
    Public Function Get_AppPath() As String
        Get_AppPath = My.Application.Info.DirectoryPath
    End Function

    Public Function Get_AppPath2() As String
        ' Simply delegates to Get_AppPath, so both return the executable's folder.
        Get_AppPath2 = Get_AppPath()
    End Function

    '起動時の引数（なければ""）
    Public Function Get_CommandLine() As String
        ' Arguments are rejoined with single spaces, and an empty argument list yields "". Quoting
        ' from the original command line is not kept.
        Get_CommandLine = String.Join(" ", My.Application.CommandLineArgs)
    End Function

    'ファイルを開くダイアログ（キャンセル時は""）
    Public Function Get_FileName(ByVal strDefName As String, ByVal strDir As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Get_FileName = ""
        ' Using disposes the dialog. The result stays "" unless the user presses OK.
        Using dlgOpen As New OpenFileDialog
            dlgOpen.FileName = strDefName
            dlgOpen.InitialDirectory = strDir
            dlgOpen.Filter = strFilter
            dlgOpen.Title = strTitle
            If dlgOpen.ShowDialog() = DialogResult.OK Then
                Get_FileName = dlgOpen.FileName
            End If
        End Using
    End Function

    'ファイルコピー（上書き）　0=正常
    Public Function File_Copy(ByVal strFrom As String, ByVal strTo As String) As Int32
        Try
            ' True overwrites an existing target. Any exception, such as a missing source or bad
            ' path, becomes return code 1.
            System.IO.File.Copy(strFrom, strTo, True)
            File_Copy = 0
        Catch ex As Exception
            File_Copy = 1
        End Try
    End Function

    '基準日フォルダ名（1=今日 yyyyMMdd）
    Public Function CreateForderName2Date(ByVal intKubun As Integer) As String
        ' Always today's date whatever intKubun is, with a format like yyyyMMdd.
        CreateForderName2Date = DateTime.Today.ToString("yyyyMMdd")
    End Function

    '患者番号を桁数までゼロ埋め
    Public Function Create_OrcaKanjyaCode(ByVal strCode As String) As String
        ' PadLeft only lengthens: "123" with width 6 gives "000123", while a code already 6 or
        ' more characters long comes back unchanged.
        Create_OrcaKanjyaCode = strCode.PadLeft(intORCAKanjyaKeta, "0"c)
    End Function

    '数字のみ（1桁以上）か
    Public Function Is_Numeric(ByVal strText As String) As Boolean
        ' The empty string gives False because + needs at least one digit. [0-9] matches only
        ' ASCII digits, so full-width digits fail.
        Is_Numeric = System.Text.RegularExpressions.Regex.IsMatch(strText, "^[0-9]+$")
    End Function

    ''' <summary>
    ''' ORCAの日付(20100501)を2010/05/01に。99999999(期限なし)は9999/12/31、それ以外はそのまま。
    ''' </summary>
    Public Function Convert_ORCADate(ByVal strDate As String) As String
        Convert_ORCADate = strDate
        ' The no-limit value must be tested first. Otherwise the generic branch would turn it into
        ' "9999/99/99". Inputs that are not 8 digits, such as "" or "2010", are returned
        ' unchanged.
        If strDate = "99999999" Then
            Convert_ORCADate = "9999/12/31"
        ElseIf strDate.Length = 8 AndAlso Is_Numeric(strDate) Then
            Convert_ORCADate = strDate.Substring(0, 4) & "/" & strDate.Substring(4, 2) & "/" & strDate.Substring(6, 2)
        End If
    End Function

    'API送信用の日付 yyyy-MM-dd（空は空）
    Public Function Convert_ORCADate2ORCA_API(ByVal strDate As String) As String
        Convert_ORCADate2ORCA_API = ""
        If strDate.Length > 0 Then
            ' "20100501" becomes "2010/05/01" and then "2010-05-01", while "99999999" gives
            ' "9999-12-31". An 8-digit value that is not a real date, or any other non-empty text,
            ' makes DateTime.Parse throw.
            Convert_ORCADate2ORCA_API = DateTime.Parse(Convert_ORCADate(strDate)).ToString("yyyy-MM-dd")
        End If
    End Function

    ''' <summary>
    ''' 患者番号でコピー元の患者・保険・公費を読み込む。0=取得、-1=該当なし、-2=読込エラー。
    ''' </summary>
    Public Function ORCA_Get_PatientData_Copy(ByVal strCode As String) As Integer
        Dim lngPtid As Long
        Dim intNo As Integer

        ' All outputs are cleared first, so a -1 result never leaves an earlier patient's data
        ' behind. On -2, whatever was read before the error stays filled.
        strORCAPatientName = "" : strORCAPatientKana = "" : strORCAPatientJob = ""
        strORCAPatientMobile = "" : strORCAPatientFax = "" : strORCAPatientEmail = ""
        strORCAPatientSetainushi = "" : strORCAPatientHomeZip = "" : strORCAPatientHomeAdd = ""
        strORCAPatientHomeAdd2 = "" : strORCAPatientHomeTel = "" : strORCAPatientHomeTel2 = ""
        For intNo = 0 To intMaxHoken
            strHokenNumber(intNo) = "" : strHokenKigo(intNo) = "" : strHokenBango(intNo) = ""
            strHokenHihoName(intNo) = "" : strHokenGetDay(intNo) = "" : strHokenYukoStart(intNo) = ""
            strHokenYuko(intNo) = ""
            strKohi1FNumber(intNo) = "" : strKohi1JNumber(intNo) = "" : strKohiYukoStart(intNo) = ""
            strKohiYuko(intNo) = ""
        Next

        Try
            ' Needs NpgsqlCmd set and NpgsqlConn open beforehand. If either is missing, the
            ' exception is caught and -2 is returned.
            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.Parameters.Clear()
            ' The code is matched exactly as given, so any zero padding (see
            ' Create_OrcaKanjyaCode) must already be applied.
            NpgsqlCmd.Parameters.AddWithValue("ptnum", strCode)
            ' The hospital number is fixed at 1. tbl_ptnum maps the patient number to the internal
            ' ptid, and the join pulls the details from tbl_ptinf.
            NpgsqlCmd.CommandText = "SELECT i.ptid, i.name, i.kananame, i.job, i.keitai_tel, i.fax, i.email, i.setainusi," & _
                " i.home_post, i.home_adrs, i.home_banti, i.home_tel1, i.home_tel2" & _
                " FROM tbl_ptnum n INNER JOIN tbl_ptinf i ON i.hospnum = n.hospnum AND i.ptid = n.ptid" & _
                " WHERE n.hospnum = 1 AND n.ptnum = @ptnum"
            Using rdr As Npgsql.NpgsqlDataReader = NpgsqlCmd.ExecuteReader()
                ' Only the first matching row is used. Returning here still disposes the reader
                ' through Using.
                If rdr.Read() = False Then Return -1
                ' The internal id is kept for the insurance and public-expense queries below.
                lngPtid = CLng(rdr("ptid"))
                strORCAPatientName = rdr("name").ToString()
                strORCAPatientKana = rdr("kananame").ToString()
                strORCAPatientJob = rdr("job").ToString()
                strORCAPatientMobile = rdr("keitai_tel").ToString()
                strORCAPatientFax = rdr("fax").ToString()
                strORCAPatientEmail = rdr("email").ToString()
                strORCAPatientSetainushi = rdr("setainusi").ToString()
                strORCAPatientHomeZip = rdr("home_post").ToString()
                strORCAPatientHomeAdd = rdr("home_adrs").ToString()
                strORCAPatientHomeAdd2 = rdr("home_banti").ToString()
                strORCAPatientHomeTel = rdr("home_tel1").ToString()
                strORCAPatientHomeTel2 = rdr("home_tel2").ToString()
            End Using

            '保険
            NpgsqlCmd.Parameters.Clear()
            ' Clearing removes @ptnum. The @ptid added here is left in place and also serves the
            ' public-expense query, which does not clear parameters.
            NpgsqlCmd.Parameters.AddWithValue("ptid", lngPtid)
            NpgsqlCmd.CommandText = "SELECT hknjanum, kigo, num, hihknjaname, skkgetymd, tekstymd, tekedymd FROM tbl_pthkninf" & _
                " WHERE hospnum = 1 AND ptid = @ptid ORDER BY hknid"
            intNo = 0
            Using rdr As Npgsql.NpgsqlDataReader = NpgsqlCmd.ExecuteReader()
                ' The count is checked before Read, so at most intMaxHoken rows are read. With 12
                ' insurance rows, rows 1 to 10 fill indices 1 to 10 and the rest are never read.
                While intNo < intMaxHoken AndAlso rdr.Read()
                    intNo += 1
                    strHokenNumber(intNo) = rdr("hknjanum").ToString()
                    strHokenKigo(intNo) = rdr("kigo").ToString()
                    strHokenBango(intNo) = rdr("num").ToString()
                    strHokenHihoName(intNo) = rdr("hihknjaname").ToString()
                    strHokenGetDay(intNo) = rdr("skkgetymd").ToString()
                    strHokenYukoStart(intNo) = rdr("tekstymd").ToString()
                    strHokenYuko(intNo) = rdr("tekedymd").ToString()
                End While
            End Using

            '公費
            NpgsqlCmd.CommandText = "SELECT ftnjanum, jkysnum, tekstymd, tekedymd FROM tbl_ptkohinf" & _
                " WHERE hospnum = 1 AND ptid = @ptid ORDER BY kohid"
            ' Only the text changes; @ptid from the insurance query is still bound. Rows are
            ' ordered by kohid and capped at ten, the same way as the insurance rows.
            intNo = 0
            Using rdr As Npgsql.NpgsqlDataReader = NpgsqlCmd.ExecuteReader()
                While intNo < intMaxHoken AndAlso rdr.Read()
                    intNo += 1
                    strKohi1FNumber(intNo) = rdr("ftnjanum").ToString()
                    strKohi1JNumber(intNo) = rdr("jkysnum").ToString()
                    strKohiYukoStart(intNo) = rdr("tekstymd").ToString()
                    strKohiYuko(intNo) = rdr("tekedymd").ToString()
                End While
            End Using
        Catch ex As Exception
            ' Any failure in the three queries or in converting ptid ends here, skipping the
            ' success result below.
            Return -2
        End Try

        ' Reached only after all three readers have finished.
        ORCA_Get_PatientData_Copy = 0
    End Function

    ''' <summary>
    ''' 患者登録(class=01)のApi_Resultのメッセージ。一覧にないコードはコードを示す。
    ''' </summary>
    Public Function Get_Error_Code_Kanjya(ByVal strCode As String) As String
        ' Matches exact two-character codes, so "1" does not match "01". Unlisted codes give the
        ' code itself, e.g. "X9" gives "エラーコード：X9".
        Select Case strCode
            Case "01" : Return "患者番号未設定"
            Case "02" : Return "患者氏名未設定"
            Case "03" : Return "患者カナ氏名未設定"
            Case "04" : Return "生年月日未設定"
            Case "05" : Return "性別未設定"
            Case "10" : Return "該当患者番号なし"
            Case "11" : Return "患者番号の自動採番はできません"
            Case "12" : Return "患者番号構成誤り"
            Case "13" : Return "患者番号登録済み"
            Case "14" : Return "漢字氏名は全角で入力して下さい"
            Case "15" : Return "カナ氏名は全角で入力して下さい"
            Case "16" : Return "性別は１：男２：女で入力して下さい"
            Case "17" : Return "生年月日暦日エラー"
            Case "18" : Return "患者番号採番エラー"
            Case "20" : Return "郵便番号エラー"
            Case "21" : Return "勤務先郵便番号エラー"
            Case "22" : Return "自宅電話番号エラー"
            Case "23" : Return "連絡先電話番号エラー"
            Case "24" : Return "勤務先電話番号エラー"
            Case "25" : Return "携帯電話番号エラー"
            Case "26" : Return "FAX番号エラー"
            Case "27" : Return "電子メールアドレスエラー"
            Case "28" : Return "職業エラー"
            Case "29" : Return "禁忌全角エラー"
            Case "30" : Return "アレルギー全角エラー"
            Case "31" : Return "感染症全角エラー"
            Case "32" : Return "記号全角エラー"
            Case "33" : Return "番号全角エラー"
            Case "39" : Return "労災・自賠責保険は登録できません"
            Case "40" : Return "患者番号採番ができません"
            Case "41" : Return "システム管理更新エラー"
            Case "42" : Return "患者番号登録エラー"
            Case "43" : Return "患者番号登録済みエラー"
            Case "44" : Return "患者情報登録エラー"
            Case "89" : Return "職員情報が取得できません"
            Case "90" : Return "他端末使用中"
            Case "91" : Return "処理区分未設定"
            Case "97" : Return "送信内容に誤りがあります"
            Case "98" : Return "送信内容の読込ができませんでした"
            Case "99" : Return "ユーザID未登録"
            Case "H1" : Return "保険・公費にエラーがあります"
            Case "P1" : Return "患者の基本情報にエラーがあります"
            Case "P2" : Return "保険番号マスタと期間が重複しています"
            Case Else : Return "エラーコード：" & strCode
        End Select
    End Function

End Module
