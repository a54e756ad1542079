' The tests share the working directory and Mono's registry, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test a fresh working directory and shows Form1 there as the program does, on a
''' thread of its own, closing every message box it raises and keeping their texts.
''' </summary>
Public MustInherit Class FormDriver
    Implements IDisposable

    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly _workDir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName

    Protected Sub New()
        Environment.CurrentDirectory = _workDir
    End Sub

    Protected Shared Sub WriteIni(version As String)
        IO.File.WriteAllText("BIOSUpdate.ini", "[Title]" & vbCrLf & "Test Title" & vbCrLf & "[MessageOK]" & vbCrLf & "ok text" & vbCrLf &
                             "[MessageFAIL]" & vbCrLf & "fail text" & vbCrLf & "[MessageBox]" & vbCrLf & "box text" & vbCrLf &
                             If(version Is Nothing, "", "[Version]" & vbCrLf & version & vbCrLf))
    End Sub

    ''' <summary>Sets the installed BIOSVersion, or removes its key when version is Nothing.</summary>
    Protected Shared Sub SetBiosVersion(version As String)
        If Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") Is Nothing Then Throw New InvalidOperationException("MONO_REGISTRY_PATH must point at a folder of the tests' own")
        Const path As String = "Hardware\Description\System\Bios"
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(path, False)
        If version IsNot Nothing Then Microsoft.Win32.Registry.LocalMachine.CreateSubKey(path).SetValue("BIOSVersion", version)
    End Sub

    ''' <summary>Shows Form1, hands it to body, then closes it.</summary>
    Protected Sub RunForm1(body As Action(Of Global.BIOSUpdate.Form1))
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Using closer As New Timer With {.Interval = 100}
                    AddHandler closer.Tick,
                        Sub()
                            For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot Global.BIOSUpdate.Form1).ToList()
                                Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                box.Close()
                            Next
                        End Sub
                    closer.Start()
                    Try
                        Using form As New Global.BIOSUpdate.Form1
                            form.Show()
                            body(form)
                        End Using
                    Catch ex As Exception
                        failure = ex
                    End Try
                End Using
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(_workDir, True)
    End Sub
End Class
