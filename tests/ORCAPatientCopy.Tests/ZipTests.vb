Public Class ZipTests

    Private Shared Function ZipSearch(ByVal zip As String, ByVal address As String) As ProgramRun
        ProgramRun.Configure()
        SaveSetting(strAppName, "ZipService", "Use", "1")
        Dim run As New ProgramRun()
        run.Ui(Sub()
                   run.Main.txtZip.Text = zip
                   run.Main.txtAddr1.Text = address
               End Sub)
        run.Click(run.Main.cmdZipSearch)
        Return run
    End Function

    <Fact>
    Public Sub Zip_OneHit_FillsTheAddress_DialogClosesByItself()
        Using run As ProgramRun = ZipSearch("100-0001", "")
            run.WaitFor(Of frmZipService)()
            Assert.True(run.Closed(Of frmZipService)())
            Assert.Equal("東京都千代田区千代田", run.Ui(Function() run.Main.txtAddr1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_TwoHits_NoChoiceIsRefused_TheChosenOneFills()
        Using run As ProgramRun = ZipSearch("2500000", "")
            Dim dialog As frmZipService = run.WaitFor(Of frmZipService)()
            Assert.Equal({"神奈川県小田原市東町", "神奈川県小田原市西町"}, run.Ui(Function() {dialog.optZip1.Text, dialog.optZip2.Text}))
            dialog.Invoke(Sub() dialog.optZip1.Checked = False)
            run.Click(dialog.cmdEnd)
            Assert.Equal("選択して下さい。", run.Message())
            dialog.Invoke(Sub() dialog.optZip2.Checked = True)
            run.Click(dialog.cmdEnd)
            Assert.True(run.Closed(Of frmZipService)())
            Assert.Equal("神奈川県小田原市西町", run.Ui(Function() run.Main.txtAddr1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_AnAddressAlreadyThere_IsNotOverwritten()
        Using run As ProgramRun = ZipSearch("1000001", "大阪府")
            run.WaitFor(Of frmZipService)()
            Assert.True(run.Closed(Of frmZipService)())
            Assert.Equal("大阪府", run.Ui(Function() run.Main.txtAddr1.Text))
        End Using
    End Sub
End Class
