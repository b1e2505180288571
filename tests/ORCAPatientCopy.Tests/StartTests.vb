''' <summary>
''' Checks start-up and window-wide behaviour: the licence window and its trial count, the end of
''' the trial, the focus colour and typed kana, first-start connection settings, a failed connection
''' and both ways to end. Most tests build a ProgramRun inside the test process after
''' ProgramRun.Configure. The past-trial test instead writes the first-day setting itself and waits
''' until the settings files hold it. It then runs the program as a child process and clicks its
''' window through the Xdotool helper. That test deletes its KaniPass settings in Finally.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_RefusesAKey_ContinuesTrial_OpensTrialWindow()
        ProgramRun.Configure()
        ' With False the licence window comes first and has to be passed before the main window
        ' opens.
        Using run As New ProgramRun(False)
            Dim pass As frmKaniPass = run.WaitFor(Of frmKaniPass)()
            ' The pattern accepts either 14 or 15 days left.
            Assert.Matches("残り日数：1[45]日", pass.lblDays.Text)
            pass.Invoke(Sub() pass.txtKey.Text = "F6U-0000-0000")
            run.Click(pass.cmdKey)
            Assert.Equal("ライセンスキーが正しくありません。", run.Message())
            Assert.True(pass.Visible)
            ' intUserComplet stays -1 while the key is refused and the window stays open. Choosing
            ' the trial sets it to 0, and the main title then marks the trial.
            Assert.Equal(-1, intUserComplet)
            run.Click(pass.cmdTrial)
            Assert.Equal("ORCA 患者コピー登録 - 試用中", run.Ui(Function() run.Main.Text))
            Assert.Equal(0, intUserComplet)
        End Using
    End Sub

    ' The program ends with End, so it runs in a process of its own; xdotool closes the dialog.
    <Fact>
    Public Sub Start_PastTheTrial_TheProgramEnds()
        ' Sixteen days back puts the first day past the trial, since a fresh start shows 14 or 15
        ' days left. The date is saved in yyyy/MM/dd form and later searched for as text.
        Dim firstDay As String = DateTime.Today.AddDays(-16).ToString("yyyy/MM/dd")
        SaveSetting("KaniPass", "F6UKL3", "FirstDay", firstDay)
        ' Under Mono, SaveSetting ends in values.xml files below this folder. The loop polls every
        ' 200 ms until one of them contains the date, so the child process reads the new value.
        Dim registry As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "registry")
        Try
            Do Until IO.Directory.Exists(registry) AndAlso IO.Directory.GetFiles(registry, "values.xml", IO.SearchOption.AllDirectories).Any(Function(f) IO.File.ReadAllText(f).Contains(firstDay))
                Threading.Thread.Sleep(200)
            Loop
            ' UseShellExecute False starts mono directly, with the executable path taken relative
            ' to the working directory.
            Using program As Process = Process.Start(New ProcessStartInfo("mono", "ORCAPatientCopy.exe") With {.UseShellExecute = False})
                Dim window As String = Nothing
                ' Every 200 ms it lists the visible windows and asks each one for its name, until
                ' one is titled as the licence window.
                Do While window Is Nothing
                    Threading.Thread.Sleep(200)
                    window = Xdotool("search --onlyvisible --name .").Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(w) Xdotool("getwindowname " & w).Trim() = "ライセンス認証")
                Loop
                ' getwindowgeometry --shell prints KEY=value lines; the WIDTH= and HEIGHT=
                ' prefixes, 6 and 7 characters, are cut off before CInt.
                Dim size As String() = Xdotool("getwindowgeometry --shell " & window).Split(ChrW(10))
                Dim width As Integer = CInt(size.First(Function(l) l.StartsWith("WIDTH=")).Substring(6))
                Dim height As Integer = CInt(size.First(Function(l) l.StartsWith("HEIGHT=")).Substring(7))
                ' A fixed point in a 426 by 138 window is scaled to the real size with integer
                ' division. For example, an 852 by 276 window gives a click at 740, 216.
                Xdotool(String.Format("mousemove --window {0} {1} {2} click 1", window, width * 370 \ 426, height * 108 \ 138))
                Assert.True(program.WaitForExit(20000), "the program did not end")
            End Using
        Finally
            ' Removes the whole KaniPass key even when an assertion fails, so later starts see no
            ' past first day.
            DeleteSetting("KaniPass")
        End Try
    End Sub

    ''' <summary>
    ''' Reads all standard output before WaitForExit, so the tool cannot block on a full pipe.
    ''' Returns the output raw, one item per line.
    ''' </summary>
    Private Shared Function Xdotool(ByVal args As String) As String
        Using tool As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub Controls_FocusColourFollowsFocus_TypedKanaFillsFurigana()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            run.Ui(Sub() run.Main.txtCode.Focus())
            ' The main window switches between these two colours: LemonChiffon while a box has
            ' focus, White once focus leaves it.
            Assert.Equal(Drawing.Color.LemonChiffon, run.Ui(Function() run.Main.txtCode.BackColor))
            run.Ui(Sub() run.Main.txtName1.Focus())
            Assert.Equal(Drawing.Color.White, run.Ui(Function() run.Main.txtCode.BackColor))
            ' run.Type is used rather than setting Text, because the kana box fills from typed
            ' input. txtName2, set directly below, leaves its kana box empty.
            run.Type(run.Main.txtName1, "やまだ")
            Assert.Equal("やまだ", run.Ui(Function() run.Main.txtName1.Text))
            Assert.Equal("ヤマダ", run.Ui(Function() run.Main.txtKana1.Text))
            run.Ui(Sub() run.Main.txtName2.Text = "花子")
            Assert.Equal("", run.Ui(Function() run.Main.txtKana2.Text))
        End Using
    End Sub

    <Fact>
    Public Sub FirstStart_AsksForTheSettings_ThenConnects()
        ProgramRun.Configure()
        ' Removing the ORCA section makes this a first start, which asks for the connection
        ' settings before connecting.
        DeleteSetting(strAppName, "ORCA")
        Using run As New ProgramRun()
            Assert.Equal("ORCAの接続設定を行って下さい。", run.Message())
            Dim setting As frmORCASetting2_2 = run.WaitFor(Of frmORCASetting2_2)()
            setting.Invoke(Sub()
                               setting.txtIPAddress.Text = "127.0.0.1"
                               setting.txtPasswd.Text = "orca"
                           End Sub)
            run.Click(setting.cmdOK)
            ' NpgsqlConn is the shared connection, open after OK. The address is then read back
            ' from settings to show it was saved.
            Assert.Equal(Data.ConnectionState.Open, run.Ui(Function() NpgsqlConn.State))
            Assert.Equal("127.0.0.1", GetSetting(strAppName, "ORCA", "IPAddress"))
        End Using
    End Sub

    <Fact>
    Public Sub FailedConnection_ShowsItsMessage_WindowOpens_SearchFindsNothing()
        ProgramRun.Configure()
        ' A wrong password is stored after Configure, so connecting fails. The start-up code 12
        ' then gives the not-found message as the second message box.
        SaveSetting(strAppName, "ORCA", "Password", "wrong")
        Using run As New ProgramRun("12")
            Assert.Contains("password authentication failed", run.Message())
            Assert.Equal("患者番号でデータが取得できません。", run.Message())
            Assert.True(run.Ui(Function() run.Main.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub End_ButtonAndMenuCloseTheWindow()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            run.Click(run.Main.cmdEnd)
            Assert.True(run.Closed(Of frmMain)())
        End Using
        ' A fresh run is needed because the first click closed the main window.
        Using run As New ProgramRun()
            run.Click(run.Main.mnuFileEnd)
            Assert.True(run.Closed(Of frmMain)())
        End Using
    End Sub
End Class
