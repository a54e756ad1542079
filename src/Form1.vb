Public Class Form1
    Dim strInfo As String

    ''' <summary>
    ''' Runs once when the form loads. It takes built-in defaults for the title and messages and
    ''' overrides them from the INI file. It reduces both the target and the installed version to
    ''' the single character before the first dot, and enables Button1 only when those characters
    ''' match. The hidden Label5 and Label6 hold the two characters for that comparison.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Detect operating system
        '
        If Environment.Is64BitOperatingSystem = True Then
            Label2.Text = "64-bit OS"                       ' read logical info according to OS
        Else
            Label2.Text = "32-bit OS"
        End If

        Dim idx As Integer

        ' Each default survives when its INI section is absent, so the form always has text to
        ' show.
        Dim strGetTitle As String = "Pelvitia BIOS Update Tool"
        Dim strMsgOK As String = "Major Version OK."
        Dim strMsgFAIL As String = "Major Version mismatch!"
        Dim strMsgBox As String = "No BIOS Update allowed because Major Version does not match."

        Dim strReadCurrentVersion As String

        ' This default contains no dot, so a missing [Version] section yields no target major and
        ' the comparison below fails.
        Dim strVersion As String = "No [Version] section found in INI-file!"
        Dim strMajorVersion As String
        Dim strRegKeyPath As String

        '
        ' Read updater settings from ini-file
        '
        If My.Computer.FileSystem.FileExists("BIOSUpdate.ini") Then
            Dim strBuffer As String = My.Computer.FileSystem.ReadAllText("BIOSUpdate.ini")  ' Read ini-file
            idx = strBuffer.IndexOf("[Title]")                       ' Find [Title] section
            If idx >= 0 Then
                ' 9 is the seven characters of "[Title]" plus the two of vbCrLf, so the value must
                ' sit on the line right after the header. The other sections follow the same rule
                ' with 13, 15, 14 and 11.
                idx = idx + 9                                        ' Get length of header
                strGetTitle = strBuffer.Substring(idx)               ' Cut out first part
                idx = strGetTitle.IndexOf(vbCrLf)                    ' Find vbCrLf
                ' Keeps only the first line by removing everything from the first vbCrLf onward.
                ' When no vbCrLf follows, because the value is on the last line, the whole rest of
                ' the file is kept.
                If idx >= 0 Then
                    strGetTitle = strGetTitle.Remove(idx)  ' Remove blank after sentence
                End If
                Me.Text = strGetTitle                                ' display title
            End If

            idx = strBuffer.IndexOf("[MessageOK]")                   ' Find [MessageOK] section
            If idx >= 0 Then
                idx = idx + 13                                       ' Get length of header
                strMsgOK = strBuffer.Substring(idx)                  ' Cut out first part
                idx = strMsgOK.IndexOf(vbCrLf)                       ' Find vbCrLf
                If idx >= 0 Then
                    strMsgOK = strMsgOK.Remove(idx)  ' Remove blank after sentence
                End If
            End If

            idx = strBuffer.IndexOf("[MessageFAIL]")                 ' Find [MessageFAIL] section
            If idx >= 0 Then
                idx = idx + 15                                       ' Get length of header
                strMsgFAIL = strBuffer.Substring(idx)                ' Cut out first part
                idx = strMsgFAIL.IndexOf(vbCrLf)                     ' Find vbCrLf
                If idx >= 0 Then
                    strMsgFAIL = strMsgFAIL.Remove(idx)  ' Remove blank after sentence
                End If
            End If

            idx = strBuffer.IndexOf("[MessageBox]")                  ' Find [MessageBox] section
            If idx >= 0 Then
                idx = idx + 14                                       ' Get length of header
                strMsgBox = strBuffer.Substring(idx)                 ' Cut out first part
                idx = strMsgBox.IndexOf(vbCrLf)                      ' Find vbCrLf
                If idx >= 0 Then
                    strMsgBox = strMsgBox.Remove(idx)  ' Remove blank after sentence
                End If
            End If

            idx = strBuffer.IndexOf("[Version]")                     ' Find [Version] section
            If idx >= 0 Then
                idx = idx + 11                                       ' Get length of header
                strVersion = strBuffer.Substring(idx)                ' Cut out first part
                idx = strVersion.IndexOf(vbCrLf)                     ' Find vbCrLf
                If idx >= 0 Then
                    strVersion = strVersion.Remove(idx)  ' Remove blank after sentence
                End If
            Else
                ' Overwrites any [MessageFAIL] text read above, which is why that section is
                ' parsed first. The mismatch status then asks for the missing section.
                strMsgFAIL = "Please describe [Version] section."
            End If

            Label4.Text = strVersion                                    ' display version

            ' Takes the one character just before the first dot as the major version. For example,
            ' "R2.10" has its dot at 2, so idx becomes 1, Substring gives "2.10", and Remove keeps
            ' "2". Only one character is kept, so "12.3" also yields "2".
            idx = strVersion.IndexOf(".")                      ' find decimal point
            ' When there is no dot, or the dot is at position 0, Label6 stays empty, and an empty
            ' value never equals the one-character installed major.
            If idx > 0 Then
                idx = idx - 1
                strMajorVersion = strVersion.Substring(idx)
                strMajorVersion = strMajorVersion.Remove(1)   ' Remove blank rest of sentence
                Label6.Text = strMajorVersion                   ' display minimum Major version
            End If
        Else
            ' Without the INI file Label6 stays empty, so the mismatch branch runs and shows the
            ' message set on the next line.
            MsgBox("INI-file 'BIOSUpdate.ini' missing!", MsgBoxStyle.Critical)   ' No INI-file found
            strMsgFAIL = "Please provide file 'BIOSUpdate.ini'."
        End If

        ' Detect current BIOS Version from Registry
        '
        strRegKeyPath = "Hardware\Description\System\Bios"
        ' A missing key or value leaves Nothing to dereference, and any such failure in this block
        ' lands in the Catch.
        Try
            Dim objRead As Microsoft.Win32.RegistryKey      ' read  logical info from Registry
            objRead = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strRegKeyPath, False)
            strReadCurrentVersion = objRead.GetValue("BIOSVersion").ToString
            objRead.Close()
            Label3.Text = strReadCurrentVersion

            ' Uses the same single-character extraction as for the INI version. If the registry
            ' value has no dot past position 0, Label5 stays empty and the check below fails.
            idx = strReadCurrentVersion.IndexOf(".")      ' find decimal point
            If idx > 0 Then
                idx = idx - 1
                strMajorVersion = strReadCurrentVersion.Substring(idx)
                strMajorVersion = strMajorVersion.Remove(1)   ' Remove blank rest of sentence
                Label5.Text = strMajorVersion
            End If
            ' Compares the two hidden labels as strings. For example, installed "1.20" against
            ' target "2.10" gives "1" versus "2", so Button1 is disabled and the [MessageBox]
            ' text is shown. An empty installed major never matches.
            If Label5.Text = "" Or Label5.Text <> Label6.Text Then      ' Major Version check current vs. new
                Label7.Text = strMsgFAIL
                Label7.ForeColor = Color.DarkRed
                Button1.Enabled = False
                MsgBox(strMsgBox, MsgBoxStyle.Information)
            Else
                Label7.Text = strMsgOK
                Label7.ForeColor = Color.DarkGreen
                Button1.Enabled = True
            End If

        Catch                                           ' Article KB991995
            ' Reports the failed lookup and leaves Label5 empty and Button1 in its designer state.
            MsgBox("Unable to retrieve currently installed BIOS Version", MsgBoxStyle.Information)
            Label7.Text = "Assuming Windows XP"
            Exit Sub
        End Try

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Chooses the batch file by operating-system bitness at click time and refreshes Label2 to
    ''' match. Checking for the file first in the current directory turns a missing script into a
    ''' message rather than an exception from Process.Start.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If Environment.Is64BitOperatingSystem = False Then  ' if 32-bit OS, run batch file for x32 flash tool
            Label2.Text = "32-bit OS"                       ' read logical info according to OS
            If My.Computer.FileSystem.FileExists("batch32.bat") Then
                ' Process.Start with a file name uses shell execution, so the .bat runs through
                ' its file association and this method returns without waiting for it.
                Process.Start("batch32.bat")
            Else
                MsgBox("Batch-file 'batch32.bat' missing!", MsgBoxStyle.Critical)   ' No batch file found
            End If
        Else
            Label2.Text = "64-bit OS"
            If My.Computer.FileSystem.FileExists("batch64.bat") Then    ' if 64-bit OS, run batch file for x64 flash tool
                Process.Start("batch64.bat")
            Else
                MsgBox("Batch-file 'batch64.bat' missing!", MsgBoxStyle.Critical)   ' No batch file found
            End If
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closes all forms and ends the message loop.
        Application.Exit()                                  ' Exit Application
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup

    End Sub
End Class
