''' <summary>
''' Checks how Form1 compares the installed BIOS version in the registry with the INI's [Version].
''' The results are Label7's text and color, whether Button1 is enabled, and which message box texts
''' appear.
''' </summary>
Public Class VersionCheckTests
    Inherits FormDriver

    <Fact>
    Public Sub MatchingMajorsShowOkAndEnableUpdate()
        WriteIni("R2.10")
        ' R2.00 and R2.10 share the major R2 before the dot, so they match although the minors
        ' differ.
        SetBiosVersion("R2.00")
        RunForm1(Sub(form)
                     Assert.Equal("Test Title", form.Text)
                     Assert.Equal("R2.00", form.Label3.Text)
                     Assert.Equal("R2.10", form.Label4.Text)
                     Assert.Equal("ok text", form.Label7.Text)
                     Assert.Equal(Drawing.Color.DarkGreen, form.Label7.ForeColor)
                     Assert.True(form.Button1.Enabled)
                 End Sub)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>A mismatch, and an INI without [Version] or an installed version without a dot, which leave no major to match.</summary>
    <Theory>
    <InlineData("R2.10", "R1.20", "fail text")>
    <InlineData(Nothing, "R1.20", "Please describe [Version] section.")>
    <InlineData("R2.10", "R210", "fail text")>
    Public Sub MismatchShowsItsStatusDisablesUpdateAndShowsTheMessageBoxText(iniVersion As String, installedVersion As String, status As String)
        ' With Nothing, the [Version] section is left out, so Label7 asks for it rather than
        ' showing the fail text.
        WriteIni(iniVersion)
        ' R210 has no dot, so no major can be read, and it fails although the INI says R2.10.
        SetBiosVersion(installedVersion)
        RunForm1(Sub(form)
                     Assert.Equal(status, form.Label7.Text)
                     Assert.Equal(Drawing.Color.DarkRed, form.Label7.ForeColor)
                     Assert.False(form.Button1.Enabled)
                 End Sub)
        Assert.Equal({"box text"}, Messages)
    End Sub

    <Fact>
    Public Sub MissingIniIsReportedAndBlocksUpdate()
        ' Without WriteIni the directory has no BIOSUpdate.ini, and two boxes follow: the missing
        ' file, then the major mismatch.
        SetBiosVersion("R2.00")
        RunForm1(Sub(form)
                     Assert.Equal("Please provide file 'BIOSUpdate.ini'.", form.Label7.Text)
                     Assert.False(form.Button1.Enabled)
                 End Sub)
        Assert.Equal({"INI-file 'BIOSUpdate.ini' missing!", "No BIOS Update allowed because Major Version does not match."}, Messages)
    End Sub

    <Fact>
    Public Sub MissingBiosKeyAssumesWindowsXp()
        WriteIni("R2.10")
        ' Nothing deletes the Bios key, so no installed version can be read.
        SetBiosVersion(Nothing)
        RunForm1(Sub(form) Assert.Equal("Assuming Windows XP", form.Label7.Text))
        Assert.Equal({"Unable to retrieve currently installed BIOS Version"}, Messages)
    End Sub
End Class
