''' <summary>
''' Covers the main window's tools and menus: clearing public-expense boxes, the API and zip-service
''' option dialogs, the log viewer, and the help menu. The settings tests save through dialogs,
''' dispose the run and start a new one, to see the saved values read at start-up. The log test
''' reaches into the file dialog's non-public fields by reflection to enter a file name and press
''' open. It then watches a marker file written by the chosen script. The manual test deletes its
''' file in Finally.
''' </summary>
Public Class ToolTests

    <Fact>
    Public Sub ClearPublicExpense_EmptiesTheEightBoxes()
        ProgramRun.Configure()
        Using run As New ProgramRun("12")
            Dim main As frmMain = run.Main
            ' The F, J, start and end boxes of both public-expense sets.
            Dim boxes As TextBox() = {main.txtKohiF1, main.txtKohiJ1, main.txtKohiStart1, main.txtKohiEnd1, main.txtKohiF2, main.txtKohiJ2, main.txtKohiStart2, main.txtKohiEnd2}
            ' A value is put into the second set so the clear can be seen emptying it too.
            run.Ui(Sub() main.txtKohiF2.Text = "12345678")
            run.Ui(Sub() main.cmdClear.PerformClick())
            Assert.All(run.Ui(Function() boxes.Select(Function(b) b.Text).ToArray()), Sub(t) Assert.Equal("", t))
            ' The insurance number filled by the start-up search stays, so the clear reaches only
            ' the public-expense boxes.
            Assert.Equal("06130010", run.Ui(Function() main.txtHokenNum.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_ApiAndZipDialogsSave_AndTheNextStartReadsThem()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            ' In the configured settings the zip search button is disabled until the zip-service
            ' option is checked.
            Assert.False(run.Ui(Function() run.Main.cmdZipSearch.Enabled))
            run.Click(run.Main.mnuToolORCA_API)
            Dim api As frmOptionORCA_API = run.WaitFor(Of frmOptionORCA_API)()
            Assert.Equal("8000", run.Ui(Function() api.txtPort.Text))
            api.Invoke(Sub() api.txtPort.Text = "8001")
            run.Click(api.cmdOK)
            run.Click(run.Main.mnuToolZip)
            Dim zip As frmOptionZipService = run.WaitFor(Of frmOptionZipService)()
            zip.Invoke(Sub() zip.chkZipWebService.Checked = True)
            run.Click(zip.cmdOK)
            Assert.True(run.Closed(Of frmOptionZipService)())
            Assert.True(run.Ui(Function() run.Main.cmdZipSearch.Enabled))
        End Using
        ' The shared field is cleared by hand, so 8001 in the second run can only come from the
        ' saved setting.
        strORCA_PORT = ""
        Using run As New ProgramRun()
            Assert.Equal("8001", run.Ui(Function() strORCA_PORT))
            Assert.True(run.Ui(Function() run.Main.cmdZipSearch.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub LogView_OpensAtTheProgramsFolder_AndHandsTheChosenFileOn()
        ProgramRun.Configure()
        Dim marker As String = IO.Path.GetTempFileName()
        ' The chosen file is a shell script that writes to the temp marker, so the marker filling
        ' up shows the viewer handed the file on.
        Dim chosen As String = IO.Path.Combine(Get_AppPath(), "show-log.sh")
        IO.File.WriteAllText(chosen, "#!/bin/sh" & vbLf & "echo opened > " & marker & vbLf)
        ' WaitForExit makes sure the script is executable before the run starts.
        Process.Start("chmod", "+x " & chosen).WaitForExit()
        Using run As New ProgramRun()
            run.Click(run.Main.mnuToolLog)
            ' Mono's open-file dialog: its form, and the FileDialog that owns it.
            Dim dialog As Form = run.WaitFor(Function(f) f.GetType().Name = "DialogForm")
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            ' DialogForm keeps its FileDialog in a non-public field named owner. Its
            ' fileNameComboBox and openSaveButton fields are reached the same way below.
            Dim owner As FileDialog = CType(dialog.GetType().GetField("owner", flags).GetValue(dialog), FileDialog)
            Assert.Equal(Get_AppPath(), owner.InitialDirectory)
            dialog.Invoke(Sub()
                              CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), ComboBox).Text = chosen
                              CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(owner), Button).PerformClick()
                          End Sub)
            ' Polls the marker up to 100 times, 100 ms apart, about ten seconds, before asserting
            ' its text.
            For i As Integer = 1 To 100
                If IO.File.ReadAllText(marker).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("opened", IO.File.ReadAllText(marker).Trim())
        End Using
    End Sub

    <Fact>
    Public Sub Help_ManualFollowsTheFile_AboutShowsNameAndVersion()
        ProgramRun.Configure()
        Dim manual As String = IO.Path.Combine(Get_AppPath(), "manual.pdf")
        ' Without manual.pdf the manual menu is disabled. The second run, after writing an empty
        ' file, shows the menu follows whether the file exists, not what it contains.
        IO.File.Delete(manual)
        Using run As New ProgramRun()
            Assert.False(run.Ui(Function() run.Main.mnuHelpManual.Enabled))
            run.Click(run.Main.mnuHelpAbout)
            Dim about As frmAbout2 = run.WaitFor(Of frmAbout2)()
            Assert.Equal({"ORCA 患者コピー登録", "バージョン 1.0.0.0"}, run.Ui(Function() {about.lblTitle.Text, about.lblVersion.Text}))
            run.Click(about.cmdOK)
            Assert.True(run.Closed(Of frmAbout2)())
        End Using
        IO.File.WriteAllText(manual, "")
        Try
            Using run As New ProgramRun()
                Assert.True(run.Ui(Function() run.Main.mnuHelpManual.Enabled))
            End Using
        Finally
            IO.File.Delete(manual)
        End Try
    End Sub
End Class
