''' <summary>
''' Builds the main form through the application class's own OnCreateMainForm, which a nested
''' subclass makes callable. It then checks that the form has its 67×50 logo image and a
''' 16-pixel-wide icon.
''' </summary>
Public Class StartTests

    ''' <summary>Calls the program's own OnCreateMainForm, as its start does.</summary>
    Private Class Program
        Inherits Global.BIOSUpdate.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub TheStartMakesForm1WithItsLogoAndIcon()
        Using form = DirectCast(New Program().CreateMainForm(), Global.BIOSUpdate.Form1)
            Assert.Equal(New Drawing.Size(67, 50), form.PictureBox1.Image.Size)
            Assert.Equal(16, form.Icon.Width)
        End Using
    End Sub
End Class
