''' <summary>
''' Drives the main window's patient-code search and checks what lands in its boxes. Each test calls
''' ProgramRun.Configure, opens a fresh ProgramRun, sets a code and presses search, then reads the
''' boxes back through run.Ui as arrays compared position by position. The shared Search helper does
''' both steps in one Ui call. The unknown-number test instead clicks through run.Click, so it can
''' read the message box with run.Message. Other tests cover a code given at start-up and the name
''' search dialog, whose chosen row feeds back into the main window's search.
''' </summary>
Public Class SearchTests

    ''' <summary>
    ''' Sets the code and presses the button inside one run.Ui delegate, so both steps happen
    ''' together. The tests call it once per search, including once with an empty code.
    ''' </summary>
    Private Shared Sub Search(ByVal run As ProgramRun, ByVal code As String)
        run.Ui(Sub()
                   run.Main.txtSCode1.Text = code
                   run.Main.cmdSearch.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Search_ShortNumber_FillsTheFamilyPart()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            ' Only two digits are typed, yet the assertions below expect a full record, so the
            ' short form must find the patient; the next test searches the six-digit form.
            Search(run, "12")
            Dim main As frmMain = run.Main
            ' Fifteen boxes are compared in order: code, names, kana, household head, job, phones,
            ' mail, zip and address. The empty entries are boxes expected to be blank, not skipped
            ' boxes.
            Assert.Equal({"*", "山田", "", "ヤマダ", "", "山田　太郎", "会社員", "090-1111-2222", "03-1111-4444", "taro@example.jp",
                          "1000001", "東京都千代田区千代田", "１－１", "03-1111-2222", "03-1111-3333"},
                         run.Ui(Function() {main.txtCode.Text, main.txtName1.Text, main.txtName2.Text, main.txtKana1.Text, main.txtKana2.Text,
                                            main.txtSetaiName.Text, main.txtJob.Text, main.txtMobilNum.Text, main.txtFAX.Text, main.txtEMail.Text,
                                            main.txtZip.Text, main.txtAddr1.Text, main.txtAddr2.Text, main.txtTel.Text, main.txtRenrakuTel.Text}))
            ' Insurance boxes and the first set of public-expense boxes, eleven values matched one
            ' for one with the boxes read back.
            Assert.Equal({"06130010", "１２３", "４５６", "山田　太郎", "19900401", "20100501", "99999999", "51136018", "1234567", "20200401", "20270331"},
                         run.Ui(Function() {main.txtHokenNum.Text, main.txtKigo.Text, main.txtBango.Text, main.txtHihoName.Text, main.txtGetday.Text,
                                            main.txtHokenStart.Text, main.txtHokenEnd.Text, main.txtKohiF1.Text, main.txtKohiJ1.Text,
                                            main.txtKohiStart1.Text, main.txtKohiEnd1.Text}))
        End Using
    End Sub

    <Fact>
    Public Sub Search_AfterAnother_LeavesNothingOfTheFirst()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            ' The first search fills every box, so the second search has to clear what the second
            ' patient lacks. Without that, the FAX, insurance and public-expense boxes expected
            ' empty would still hold the first patient's values.
            Search(run, "000012")
            Search(run, "000020")
            Dim main As frmMain = run.Main
            Assert.Equal({"佐藤", "サトウ", "", "", "", "", "", ""},
                         run.Ui(Function() {main.txtName1.Text, main.txtKana1.Text, main.txtFAX.Text, main.txtHokenNum.Text, main.txtHokenEnd.Text,
                                            main.txtKohiF1.Text, main.txtKohiJ1.Text, main.txtKohiEnd1.Text}))
        End Using
    End Sub

    <Fact>
    Public Sub Search_UnknownNumberShowsMessage_EmptyDoesNothing()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            run.Ui(Sub() run.Main.txtSCode1.Text = "999")
            ' The click goes through run.Click rather than the Search helper, and the next line
            ' reads the message the unknown code raises.
            run.Click(run.Main.cmdSearch)
            Assert.Equal("患者番号でデータが取得できません。", run.Message())
            ' A value is put into a box before the empty search, so the test can see that nothing
            ' was cleared or refilled.
            run.Ui(Sub() run.Main.txtName2.Text = "次郎")
            Search(run, "")
            Assert.Equal("次郎", run.Ui(Function() run.Main.txtName2.Text))
        End Using
    End Sub

    <Fact>
    Public Sub StartupArgument_SearchesAtTheEndOfLoad()
        ProgramRun.Configure()
        ' The constructor argument is a code given at start-up. With no click, the search box
        ' holds it as given, 13 and not padded, and the patient's boxes are filled once loading
        ' ends.
        Using run As New ProgramRun("13")
            Assert.Equal({"13", "山田", "山田　太郎"}, run.Ui(Function() {run.Main.txtSCode1.Text, run.Main.txtName1.Text, run.Main.txtSetaiName.Text}))
        End Using
    End Sub

    <Fact>
    Public Sub NameSearch_ByPartOfTheKana_ChoosesAndSearches()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            run.Click(run.Main.cmdSearchName)
            ' The dialog is its own form, so its controls are changed through dialog.Invoke.
            Dim dialog As frmPatientSearchORCA = run.WaitFor(Of frmPatientSearchORCA)()
            dialog.Invoke(Sub()
                              dialog.txtSearch.Text = "ハナ"
                              dialog.cmdSearch.PerformClick()
                          End Sub)
            ' Only one patient matches the partial kana, and its number is listed with six digits.
            Assert.Equal({"000013"}, run.Ui(Function() dialog.lstPatient.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()))
            dialog.Invoke(Sub() dialog.lstPatient.Items(0).Selected = True)
            run.Click(dialog.cmdOK)
            Assert.True(run.Closed(Of frmPatientSearchORCA)())
            ' After OK, the chosen six-digit number is in the search box, and the filled name and
            ' code boxes show the record was looked up.
            Assert.Equal({"000013", "山田", "*"}, run.Ui(Function() {run.Main.txtSCode1.Text, run.Main.txtName1.Text, run.Main.txtCode.Text}))
        End Using
    End Sub
End Class
