' What a user does with the program, one test each, except what ends the process; against the stand-in server
' (http_proxy points at it, as the README's start command does).
Public Class UsageTests
    Implements IDisposable

    ''' <summary>
    ''' Disposing after each test closes every window that the test opened, so no test sees
    ''' another's forms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub StartWithNoNewerVersionOpensMainWindowAndHidesSplash()
        SetFirstRun("0")
        Dim splash As New spash
        splash.Show()
        Assert.True(PumpUntil(Function() OpenForms(Of Form1)().Any(Function(f) f.Visible)))
        Assert.False(splash.Visible)
    End Sub

    <Fact>
    Public Sub MainWindowShowsVersionStartPictureAndChangeLogOnFirstRunOnly()
        ' Passing False means no exception if the key is absent, so this is a first run whether or
        ' not an earlier test wrote the key.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Halo 2 Stats", False)
        Dim first As New Form1
        first.Show()
        Assert.True(PumpUntil(Function() OpenForms(Of changelog)().Count = 1))
        Assert.Equal("Halo 2 Stats Public Release - Version 1.0.0", first.Text)
        Assert.Equal(Drawing.Imaging.ImageFormat.Gif.Guid, first.PictureBox1.Image.RawFormat.Guid)
        ' The first run writes firstrun back as "0", so the second Form1 below counts as a later
        ' run.
        Assert.Equal("0", Registry.CurrentUser.OpenSubKey("Software\Halo 2 Stats").GetValue("firstrun"))

        Dim later As New Form1
        later.Show()
        PumpUntil(Function() False, 1)
        ' One change log still: the later window opened none of its own.
        Assert.Equal(1, OpenForms(Of changelog)().Count)
    End Sub

    <Fact>
    Public Sub PlayerStatsShowPlaylistsTotalsClanAndLevelBars()
        Dim main As Form1 = ShowMain()
        Download(main, "Spartan Joe")
        ' The Team Slayer row spreads its notice over the Level and Level % columns and leaves the
        ' rest blank.
        Assert.Equal({String.Format(Format, "Game Type", "Level", "Level %", "Games Played", "Games Won", "Points", "Points Needed"),
                      String.Format(Format, "Rumble Pit", "12", "40", "120", "45", "1140", "60"),
                      String.Format(Format, "Team Skirmish", "20", "80", "300", "170", "2950", "50"),
                      String.Format(Format, "Team Slayer", "No games played", " or bungie is updating!", "", "", "", ""),
                      String.Format(Format, "Team Snipers", "7", "10", "35", "12", "610", "90")},
                     main.lstOutput.Items.Cast(Of String)())
        Assert.True(main.Label10.Visible)
        ' The totals add only the played rows: games 120 + 300 + 35 = 455, wins 45 + 170 + 12 =
        ' 227, and losses 455 − 227 = 228.
        Assert.Equal("Total Games:" & vbCrLf & "455", main.Label2.Text)
        Assert.Equal("Total Wins:" & vbCrLf & "227", main.Label3.Text)
        Assert.Equal("Total Loses:" & vbCrLf & "228", main.Label4.Text)
        ' Points are 1140 + 2950 + 610 = 4700, and the average level is (12 + 20 + 7) / 3 = 13, so
        ' the unplayed row is left out of both.
        Assert.Equal("Total Points:" & vbCrLf & "4700", main.Label11.Text)
        Assert.Equal("Average Level:" & vbCrLf & "13", main.Label6.Text)
        Assert.Equal("Game Stats For: Spartan Joe", main.Label5.Text)
        Assert.Equal("Clan: Équipe Rouge", main.Label7.Text)
        Assert.Equal("Last Active: 24/3/2006 8:15:20 PM PST", main.Label8.Text)
        Assert.Equal(Drawing.Imaging.ImageFormat.Png.Guid, main.PictureBox1.Image.RawFormat.Guid)
        ' Each bar is half its Level %: 40 gives 20, 80 gives 40 and 10 gives 5, matching a
        ' 50-pixel-wide bar.
        Assert.Equal({20, 40, 5}, {main.Panel1.Width, main.Panel3.Width, main.Panel8.Width})
        Assert.True(main.Panel1.Visible AndAlso main.Panel3.Visible AndAlso main.Panel8.Visible)
        ' Each bar is drawn in front of its background: a lower child index is nearer the front.
        Assert.Equal({True, True, True}, {main.Controls.GetChildIndex(main.Panel1) < main.Controls.GetChildIndex(main.Panel2),
                                          main.Controls.GetChildIndex(main.Panel3) < main.Controls.GetChildIndex(main.Panel4),
                                          main.Controls.GetChildIndex(main.Panel8) < main.Controls.GetChildIndex(main.Panel7)})
        ' Panel5 stays hidden while the three bars for played rows show.
        Assert.False(main.Panel5.Visible)
        ' highestlevel holds the largest level among the rows, 20 from Team Skirmish.
        Assert.Equal(20, main.highestlevel)
    End Sub

    <Fact>
    Public Sub ClanStatsShowClanPlaylistsAndHeaderPicture()
        Dim main As Form1 = ShowMain()
        Download(main, "Équipe Rouge", clan:=True)
        ' Skip(1) drops the header row. Games total 80 + 150 = 230.
        Assert.Equal({String.Format(Format, "Clan Skirmish", "9", "60", "80", "42", "860", "40"),
                      String.Format(Format, "Clan Slayer", "14", "20", "150", "90", "1440", "160")},
                     main.lstOutput.Items.Cast(Of String)().Skip(1))
        Assert.Equal("Total Games:" & vbCrLf & "230", main.Label2.Text)
        ' For a clan, the clan and last-active labels read N/A, and the picture is a JPEG.
        Assert.Equal("Clan: N/A", main.Label7.Text)
        Assert.Equal("Last active: N/A", main.Label8.Text)
        Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, main.PictureBox1.Image.RawFormat.Guid)
    End Sub

    <Fact>
    Public Sub UseProxyFillsFieldsFromSettingAndDownloadsThroughIt()
        Dim setting As String = CStr(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings").GetValue("ProxyServer"))
        Dim main As Form1 = ShowMain()
        main.chkuseproxy.Checked = True
        ' Ticking the box grows the window to 528 to show the proxy fields, and unticking it
        ' shrinks the window back to 410.
        Assert.Equal(528, main.Height)
        Assert.True(main.txtProxyAddress.Enabled AndAlso main.txtProxyPort.Enabled AndAlso main.txtDomain.Enabled)
        Assert.Equal(setting, main.txtProxyAddress.Text & ":" & main.txtProxyPort.Text)

        ' Nothing else reaches the server now: the default proxy goes nowhere.
        Dim defaultProxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", 9)
        Try
            ' This download can only succeed through the proxy named in the form's fields.
            Download(main, "Lone Wolf")
        Finally
            WebRequest.DefaultWebProxy = defaultProxy
        End Try
        Assert.Equal(String.Format(Format, "Rumble Pit", "3", "50", "10", "2", "250", "50"), main.lstOutput.Items(1))

        ' A proxy that does not answer: the download fails with a message, and the program and its rows stay.
        main.txtProxyPort.Text = "9"
        ' Port 9 does not answer, so the download raises an error box. MessageOf closes the box
        ' and returns its text.
        Assert.NotEmpty(MessageOf(Sub() Download(main, "Spartan Joe")))
        ' The row from the previous download stays, so a failed download leaves the list as it
        ' was.
        Assert.Equal(String.Format(Format, "Rumble Pit", "3", "50", "10", "2", "250", "50"), main.lstOutput.Items(1))
        ' The unchanged title shows that the same main window is still open after the error.
        Assert.Equal("Halo 2 Stats Public Release - Version 1.0.0", main.Text)

        main.chkuseproxy.Checked = False
        Assert.Equal(410, main.Height)
        Assert.False(main.txtProxyAddress.Enabled OrElse main.txtProxyPort.Enabled)
    End Sub

    <Fact>
    Public Sub CheckForUpdateSaysNoneWhenNoNewerVersion()
        Dim main As Form1 = ShowMain()
        Assert.Equal("No updates curently available!", MessageOf(Sub() main.MenuItem4.PerformClick()))
    End Sub

    <Fact>
    Public Sub HelpAndAboutShowTheirMessages()
        Dim main As Form1 = ShowMain()
        ' StartsWith checks only the opening words, so the rest of each text can change without
        ' breaking this test.
        Assert.StartsWith("Currently we do not have a help site", MessageOf(Sub() main.MenuItem8.PerformClick()))
        Assert.StartsWith("Halo 2 Stats Downloader, Version 1.0.0" & vbCrLf, MessageOf(Sub() main.MenuItem9.PerformClick()))
    End Sub

    <Fact>
    Public Sub ChangeLogOpensOnceBringsItBackAndOpensAnewAfterClose()
        Dim main As Form1 = ShowMain()
        main.MenuItem11.PerformClick()
        Dim log As changelog = OpenForms(Of changelog)().Single()
        ' Minimizing first shows that the second click restores the existing window instead of
        ' opening another.
        log.WindowState = FormWindowState.Minimized
        main.MenuItem11.PerformClick()
        Assert.Same(log, OpenForms(Of changelog)().Single())
        Assert.Equal(FormWindowState.Normal, log.WindowState)

        ' Once closed, the old instance is not reused, and the next click opens a new one.
        log.Close()
        main.MenuItem11.PerformClick()
        Assert.NotSame(log, OpenForms(Of changelog)().Single())
    End Sub
End Class
