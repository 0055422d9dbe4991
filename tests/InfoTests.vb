''' <summary>
''' Opens the about box and the version history from the info menu, checks their titles and text,
''' and checks that their OK buttons close them.
''' </summary>
Public Class InfoTests
    <Fact>
    Public Sub InfoMenuShowsAboutBoxAndVersionHistory()
        RunProgram(Sub(f)
                       f.SimpleSystemCleanerPageToolStripMenuItem.PerformClick()
                       ' Single fails unless exactly one about box is open, so the menu click must
                       ' open one and only one.
                       Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
                       Assert.Equal("About SimpleSystemCleaner", about.Text)
                       Assert.Equal("SimpleSystemCleaner", about.LabelProductName.Text)
                       Assert.Equal("Version " & GetType(Form1).Assembly.GetName().Version.ToString(), about.LabelVersion.Text)
                       about.OKButton.PerformClick()
                       Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())

                       f.VersionHistoryToolStripMenuItem.PerformClick()
                       Dim history As Dialog1 = Application.OpenForms.OfType(Of Dialog1)().Single()
                       Assert.StartsWith("1.5.2.0", history.RichTextBox1.Text)
                       history.OK_Button.PerformClick()
                       Assert.Empty(Application.OpenForms.OfType(Of Dialog1)())
                   End Sub)
    End Sub
End Class
