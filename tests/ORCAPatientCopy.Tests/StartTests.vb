Public Class StartTests

    <Fact>
    Public Sub Start_ShowsTrialTitleAndTheFormsControls()
        ProgramRun.Configure()
        Using run As New ProgramRun()
            Assert.Equal("ORCA 患者コピー登録 - 試用中", run.Ui(Function() run.Main.Text))
            Assert.True(run.Ui(Function() run.Main.txtName1.Visible AndAlso run.Main.cmbZokugara.Visible))
        End Using
    End Sub
End Class
