' The rules and branches that downloads rest on.
Public Class RuleTests
    Implements IDisposable

    ' The stand-in server that README and .ci/run start with --offline.
    Const OfflinePort As Integer = 8078

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so CloseAll clears the
    ''' windows one test leaves before the next test starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub PointsTableAndCalcpointsForBothTypes()
        Dim main As New Form1
        Assert.Equal({1, 100, 1200, 1400, 2000, 2250, 10000, 10250}, {1, 2, 13, 14, 17, 18, 49, 50}.Select(Function(l) CInt(main.pointsl(l))))
        ' Type 1 gives the points held and type 2 the points still needed. They add up to where
        ' the next level starts: 1140 + 60 = 1200 for level 13, and at level 1 with "0" percent, 1
        ' + 99 = 100 for level 2.
        Assert.Equal(1140, main.calcpoints(1, 12, "40"))
        Assert.Equal(60, main.calcpoints(2, 12, "40"))
        Assert.Equal(1, main.calcpoints(1, 1, "0"))
        Assert.Equal(99, main.calcpoints(2, 1, "0"))
        ' Level 50 is the top: no level above it, so its points are where it starts and none are needed.
        Assert.Equal({10250, 0}, {main.calcpoints(1, 50, "40"), main.calcpoints(2, 50, "40")})
    End Sub

    <Fact>
    Public Sub PlayerInNoClanKeepsLastActiveAsGiven()
        Dim main As Form1 = ShowMain()
        Download(main, "Lone Wolf")
        Assert.Equal("Clan: Lone Wolf is not in a clan", main.Label7.Text)
        ' The date text passes through unchanged, with two spaces after the colon, where a clan
        ' member's line in UsageTests has one.
        Assert.Equal("Last Active:  11/5/2006 7:02:44 AM PST", main.Label8.Text)
        Assert.False(main.Label10.Visible)
    End Sub

    <Fact>
    Public Sub UnknownGamertagSaysPlayerDoesNotExistAndResetsLabels()
        Dim main As Form1 = ShowMain()
        ' A known player is downloaded first, so the asserts that follow show the unknown name
        ' undoing what that download set.
        Download(main, "Spartan Joe")
        Download(main, "Nobody")
        ' Only the header and a one-row notice remain, so the earlier player's rows are cleared,
        ' not appended to.
        Assert.Equal({String.Format(Format, "Game Type", "Level", "Level %", "Games Played", "Games Won", "Points", "Points Needed"),
                      String.Format(Format, "Player Does Not Exist!", "", "", "", "", "", "")},
                     main.lstOutput.Items.Cast(Of String)())
        ' The picture goes back to a GIF, the format the window shows before any download.
        Assert.Equal(Drawing.Imaging.ImageFormat.Gif.Guid, main.PictureBox1.Image.RawFormat.Guid)
        Assert.Equal("Clan:", main.Label7.Text)
        Assert.Equal("Last active:", main.Label8.Text)
        Assert.Equal("Total Games:" & vbCrLf & "0", main.Label2.Text)
        Assert.False(main.Panel1.Visible OrElse main.Label10.Visible)
    End Sub

    <Fact>
    Public Sub OfflineServerGivesMaintenanceMessage()
        Dim main As Form1 = ShowMain()
        Dim defaultProxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", OfflinePort)
        Try
            Assert.Equal("Sorry, but bungie.net is offline for maintenance.", MessageOf(Sub() Download(main, "Spartan Joe")))
        Finally
            ' Restoring the proxy in Finally keeps the changed default proxy out of later tests
            ' when the assert throws.
            WebRequest.DefaultWebProxy = defaultProxy
        End Try
        ' The progress bar still ends full when the download stops at the maintenance message.
        Assert.Equal(100, main.pProgress.Value)
    End Sub
End Class
