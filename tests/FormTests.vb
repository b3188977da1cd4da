<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs with parallel test runs turned off for the whole assembly, so no other test's windows
''' appear in Application.OpenForms.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub MainWindowOpensWithItsIconAndAboutOpensAndCloses()
        Using main As New frmMain
            main.Show()
            Assert.Equal("Windows Live Messenger Emoticons Backup", main.Text)
            Assert.Equal(1, main.Icon.Width)
            main.cmdAbout.PerformClick()
            ' Single fails unless exactly one About window is open, and reaching it shows the
            ' About window was opened without blocking.
            Dim about As frmAbout = Application.OpenForms.OfType(Of frmAbout).Single()
            Assert.True(about.Visible)
            about.cmdOK.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
        End Using
    End Sub

End Class
