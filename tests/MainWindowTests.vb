Public Class MainWindowTests

    <Fact>
    Sub FirstStartCreatesTheSharedUserAndTheNextStartReadsItBack()
        Dim window As frm_main = StartProgram()
        Assert.Equal("utilisateur : shared user", window.LinkLabelUserName.Text)
        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
        Assert.StartsWith(" Calculateur Alsaren, version : ", window.Text)
        Assert.Contains("<firstName>shared user</firstName>", File.ReadAllText(UsersFile))

        window = StartProgram(firstRun:=False)
        Assert.Equal("utilisateur : shared user", window.LinkLabelUserName.Text)
        Assert.Equal({"new workSpace"}, window.ListBoxUserWorkspace.Items.Cast(Of String)())
    End Sub

End Class
