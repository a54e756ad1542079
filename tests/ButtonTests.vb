''' <summary>
''' Checks Form1's two buttons with installed version R2.00 and INI version R2.10. These have
''' matching majors, so Button1 starts enabled. Button1 runs batch64.bat or reports that it is
''' missing, and Button2 closes the form.
''' </summary>
Public Class ButtonTests
    Inherits FormDriver

    Public Sub New()
        WriteIni("R2.10")
        SetBiosVersion("R2.00")
    End Sub

    <Fact>
    Public Sub UpdateStartsTheBatchFile()
        ' Each test's work directory starts empty, so the batch file is copied in from the test
        ' build's output folder.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "batch64.bat"), "batch64.bat")
        RunForm1(Sub(form) form.Button1.PerformClick())
        Dim log = ""
        ' The log may appear only after the click returns, so it is polled up to 100 times at 100
        ' ms apart, about ten seconds, until it holds text.
        For attempt = 1 To 100
            If IO.File.Exists("flash.log") Then log = IO.File.ReadAllText("flash.log")
            If log <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains("64-bit flash tool called", log)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub UpdateWithoutTheBatchFileSaysItIsMissing()
        RunForm1(Sub(form) form.Button1.PerformClick())
        Assert.Equal({"Batch-file 'batch64.bat' missing!"}, Messages)
        Assert.False(IO.File.Exists("flash.log"))
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgramsForms()
        RunForm1(Sub(form)
                     form.Button2.PerformClick()
                     Assert.True(form.IsDisposed)
                 End Sub)
    End Sub
End Class
