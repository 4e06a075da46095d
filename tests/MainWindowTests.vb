''' <summary>
''' Checks the main window and the screens it opens, using only controls a user would reach. The
''' title, picture, four buttons and File menu are read straight after Show, while the About and
''' Stadiums screens are opened through their menu item or button inside WhileOpen, which inspects
''' each while it is open and then closes it. Exit is tested under Application.Run, with a timer
''' firing the click from inside that message loop.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Sub StartShowsTheMainWindow()
        Using main As New Form1
            main.Show()
            Assert.Equal("Euro 2004", main.Text)
            Assert.NotNull(main.PictureBox1.Image)
            Assert.Equal({"Groups", "Play-off", "Teams", "Stadiums"}, {main.btnGroups.Text, main.btnPlayOff.Text, main.btnTeams.Text, main.btnStadiums.Text})
            Dim file As MenuItem = main.Menu.MenuItems(0)
            Assert.Equal("File", file.Text)
            Assert.Equal({"About...", "-", "Exit"}, file.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Sub AboutOpensTheAboutDialog()
        Using main As New Form1
            main.Show()
            WhileOpen(Of frmAbout)(AddressOf main.MenuItem2.PerformClick,
                Sub(about)
                    Assert.Equal("Euro 2004 Statistics", about.Label1.Text)
                    Assert.Equal("Version 1.1", about.Label2.Text)
                    Assert.NotNull(about.PictureBox1.Image)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub ExitEndsTheProgram()
        ' Not in a Using block, because the test expects Exit to dispose the form itself.
        Dim main As New Form1
        Dim closedByExit As Boolean
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   main.MenuItem4.PerformClick()
                                   closedByExit = main.IsDisposed
                                   ' Ends the loop in any case, so that a failure does not hang.
                                   If Not closedByExit Then main.Close()
                               End Sub
        timer.Start()
        ' Blocks until the form closes, giving the timer a message loop to tick in.
        Application.Run(main)
        timer.Dispose()
        Assert.True(closedByExit)
    End Sub

    <Fact>
    Sub StadiumsListsTheTenStadiumsAndShowsTheSelectedOne()
        Using main As New Form1
            main.Show()
            WhileOpen(Of frmStadiums)(AddressOf main.btnStadiums.PerformClick,
                Sub(stadiums)
                    Assert.Equal(10, stadiums.ListBox1.Items.Count)
                    ' With no choice made yet, the details shown are Aveiro's.
                    Assert.Equal("Aveiro", stadiums.lbCity.Text)
                    Assert.Contains("15/06(17:00) Czech Republic vs. Latvia", stadiums.TextBox1.Text)
                    ' Selecting an index is enough to refresh the labels, the match list and the
                    ' picture, with no button pressed.
                    stadiums.ListBox1.SelectedIndex = 4
                    Assert.Equal("Luz", stadiums.ListBox1.Text)
                    Assert.Equal({"Lisbon", "FC Benfica", "65,000", "25.10.03"}, {stadiums.lbCity.Text, stadiums.lbOwner.Text, stadiums.lbCapacity.Text, stadiums.lbOpen.Text})
                    Assert.Contains("20/06(19:45) Spain vs. Portugal", stadiums.TextBox1.Text)
                    Assert.NotNull(stadiums.PictureBox2.Image)
                End Sub)
        End Using
    End Sub

End Class
