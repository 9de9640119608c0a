''' <summary>
''' The main window as the program starts it: its title, the help file, the About box and the exit
''' question.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowOpensWithItsTitleAndEmptyDetails()
        UI.Run(Sub()
                   Window.Show()
                   Assert.Equal("RC32 Utility", Window.Text)
                   Assert.Equal("...", Window.lblIP.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBoxWithTheWebLink()
        UI.Run(Sub()
                   Dim link As String = Nothing
                   Dim seen = Answering(Sub() Window.tsmiAbout.PerformClick(),
                                        Sub(f)
                                            link = CType(f, frmAbout).llbWeb.Links(0).LinkData.ToString
                                            f.Close()
                                        End Sub)
                   Assert.Equal({"About RC32 Utility: "}, seen)
                   Assert.Equal("www.mkr.example", link)
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewHelpLooksForTheHelpFileBesideTheProgram()
        Assert.True(IO.File.Exists(IO.Path.Combine(frmMain.GetAppPath(), "Help", "RC32 Utility.pdf")))
        UI.Run(Sub()
                   ' Mono here has no desktop to hand a PDF to, so the program says it can't open it.
                   Dim seen = Answering(Sub() Window.tsmiViewHelp.PerformClick())
                   Assert.Equal({"RC32 Utility - Error: Can't open Help File."}, seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndNoKeepsTheWindow()
        UI.Run(Sub()
                   Window.Show()
                   Dim seen = Answering(Sub() Window.tsmiExit.PerformClick(), Press("No"))
                   Assert.Equal({"Close Program - RC32 Utility: Do you want to exit?"}, seen)
                   Assert.True(Window.Visible)
               End Sub)
    End Sub
End Class
