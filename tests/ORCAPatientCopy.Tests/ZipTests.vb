''' <summary>
''' Tests the postcode lookup from the main window. The ZipSearch helper turns the zip service on in
''' settings, starts a run, fills postcode and address, and presses the zip search button. It then
''' hands the open run to the caller's Using. Each test waits for the zip dialog and checks whether
''' it closed by itself, which choices it offers and what reaches the address box. The last test
''' points the default web proxy at a local listener that sends one short reply, then stops it to
''' reach the failure path, and restores the proxy in Finally.
''' </summary>
Public Class ZipTests

    Private Shared Function ZipSearch(ByVal zip As String, ByVal address As String) As ProgramRun
        ProgramRun.Configure()
        ' Written after Configure and before the run is built, so start-up reads Use=1 and enables
        ' the zip search button.
        SaveSetting(strAppName, "ZipService", "Use", "1")
        Dim run As New ProgramRun()
        run.Ui(Sub()
                   run.Main.txtZip.Text = zip
                   run.Main.txtAddr1.Text = address
               End Sub)
        run.Click(run.Main.cmdZipSearch)
        ' The run is returned undisposed; each caller disposes it through Using.
        Return run
    End Function

    <Fact>
    Public Sub Zip_OneHit_FillsTheAddress_DialogClosesByItself()
        ' The postcode carries a hyphen here and none in the other tests. A single hit fills the
        ' empty address.
        Using run As ProgramRun = ZipSearch("100-0001", "")
            run.WaitFor(Of frmZipService)()
            ' Closed is asserted without any click, so a single hit has to close the dialog
            ' itself.
            Assert.True(run.Closed(Of frmZipService)())
            Assert.Equal("東京都千代田区千代田", run.Ui(Function() run.Main.txtAddr1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_TwoHits_NoChoiceIsRefused_TheChosenOneFills()
        Using run As ProgramRun = ZipSearch("2500000", "")
            Dim dialog As frmZipService = run.WaitFor(Of frmZipService)()
            Assert.Equal({"神奈川県小田原市東町", "神奈川県小田原市西町"}, run.Ui(Function() {dialog.optZip1.Text, dialog.optZip2.Text}))
            ' Unchecking the first option leaves nothing chosen, so the end button refuses with a
            ' message and the dialog stays open.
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
        ' An address already typed is kept even with a single hit, while the dialog still opens
        ' and closes.
        Using run As ProgramRun = ZipSearch("1000001", "大阪府")
            run.WaitFor(Of frmZipService)()
            Assert.True(run.Closed(Of frmZipService)())
            Assert.Equal("大阪府", run.Ui(Function() run.Main.txtAddr1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Zip_TenHits_AreOffered_NotTakenAsOne()
        ' Ten hits keep the dialog open with the choices offered and the address empty. Here the
        ' end button closes it without the refusal seen with two hits.
        Using run As ProgramRun = ZipSearch("0600000", "")
            Dim dialog As frmZipService = run.WaitFor(Of frmZipService)()
            Assert.False(run.Closed(Of frmZipService)())
            Assert.Equal({"北海道札幌市中央区北一条西", "北海道札幌市中央区北二条西", ""},
                         run.Ui(Function() {dialog.optZip1.Text, dialog.optZip2.Text, run.Main.txtAddr1.Text}))
            run.Click(dialog.cmdEnd)
            Assert.True(run.Closed(Of frmZipService)())
        End Using
    End Sub

    <Fact>
    Public Sub Zip_AShortAnswerOrNoService_LeavesTheAddressAlone()
        ' The zip service is a server of the test's own, reached through the proxy setting.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port, read back below from LocalEndpoint.
        listener.Start()
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Try
            ' The task answers a single connection. It reads request lines up to the blank line
            ' that ends the headers, writes the reply, and closes the client when the Using ends.
            Threading.Tasks.Task.Run(Sub()
                                         Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                                             Dim reader As New IO.StreamReader(client.GetStream())
                                             ' When the stream ends, ReadLine returns Nothing.
                                             ' Nothing compares equal to an empty string in Visual
                                             ' Basic, so that also ends the loop.
                                             Do While reader.ReadLine() <> ""
                                             Loop
                                             ' An answer of 11 fields, with no address in it.
                                             Dim reply As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf &
                                                 """zip"",""0000000"","""","""","""","""","""","""",""0"",""error"",""no address""" & vbLf)
                                             client.GetStream().Write(reply, 0, reply.Length)
                                         End Using
                                     End Sub)
            Using run As ProgramRun = ZipSearch("0000000", "")
                Dim dialog As frmZipService = run.WaitFor(Of frmZipService)()
                ' The short answer gives a dialog whose first option is empty instead of an
                ' address.
                Assert.Equal("", run.Ui(Function() dialog.optZip1.Text))
                run.Click(dialog.cmdEnd)
                Assert.True(run.Closed(Of frmZipService)())

                ' Nothing listens any more: the failure is shown and the dialog closes by itself.
                listener.Stop()
                ' With the listener stopped the request fails. The message starts with the fixed
                ' text, the dialog closes without a click, and the address stays empty.
                run.Click(run.Main.cmdZipSearch)
                Assert.StartsWith("郵便番号を検索できません。", run.Message())
                Assert.True(run.Closed(Of frmZipService)())
                Assert.Equal("", run.Ui(Function() run.Main.txtAddr1.Text))
            End Using
        Finally
            ' Restores the proxy even when an assertion fails. Stop runs again here for paths that
            ' failed before reaching the first Stop.
            Net.WebRequest.DefaultWebProxy = proxy
            listener.Stop()
        End Try
    End Sub
End Class
