''' <summary>
''' Checks that on start the help text is shown and temp.log holds one apostrophe line whose rest
''' reads as a date of this year, and that the stand button turns green while the GARVEVEL_STAND
''' folder exists and brown once it is deleted.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ShowsHelpTextAndStampsTheLog()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     Assert.Contains("GARVEVEL SMALL THRUST STAND - HELP", form.RichTextBox1.Text)
                     Dim log As String() = File.ReadAllLines("temp.log")
                     Assert.Single(log)
                     Assert.StartsWith("'", log(0))
                     Assert.Equal(Now.Year, CDate(log(0).Substring(1)).Year)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub StandLamp_GreenWhenPluggedBrownWhenUnplugged()
        OnUi(Sub()
                 Using form = OpenForm(True)
                     Assert.True(WaitFor(Function() form.Button_GLCD_THRUST_STAND.BackColor = Color.Green))
                     Directory.Delete(Environment.GetEnvironmentVariable("GARVEVEL_STAND"), True)
                     Assert.True(WaitFor(Function() form.Button_GLCD_THRUST_STAND.BackColor = Color.Brown))
                 End Using
             End Sub)
    End Sub

End Class
