Imports System.Text.RegularExpressions
Imports System.Net.WebClient
Imports System.Environment
Imports System.IO
Imports Microsoft.Win32
Imports System.Text
Imports System.Math

Public Class Form1

    ''' <summary>
    ''' Every handler below touches designer-built controls, and those exist only after
    ''' InitializeComponent has run in this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the one change-log window opened from the menu, so MenuItem11_Click can bring an
    ''' existing window forward instead of opening another copy.
    ''' </summary>
    Private WithEvents logwindow As changelog
    ''' <summary>
    ''' Point thresholds for levels 1 to 50. They are declared without a type, so they are Object
    ''' and arithmetic on them is late-bound. Only setpointstable writes them and only pointsl reads
    ''' them.
    ''' </summary>
    Dim l1, l2, l3, l4, l5, l6, l7, l8, l9, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24, l25, l26, l27, l28, l29, l30, l31, l32, l33, l34, l35, l36, l37, l38, l39, l40, l41, l42, l43, l44, l45, l46, l47, l48, l49, l50
    ''' <summary>
    ''' Set from the raw file version text while the form is being built. Form1_Load then cuts it to
    ''' three dot parts, and the title, about box and update comparison all use that shorter form.
    ''' </summary>
    Dim curversion = Display()
    ''' <summary>
    ''' Rewrites the whole table on every call. pointsl calls it first, so no threshold is ever read
    ''' before it has been set.
    ''' </summary>
    Sub setpointstable()
#Region " Points that are needed for the next level up "
        ' Level 1 starts at 1 rather than 0. Steps are 100 points up to level 13 (1200), 200
        ' points up to level 17 (2000), then 250 points for each level up to 10250 at level 50.
        l1 = 1
        l2 = 100
        l3 = 200
        l4 = 300
        l5 = 400
        l6 = 500
        l7 = 600
        l8 = 700
        l9 = 800
        l10 = 900
        l11 = 1000
        l12 = 1100
        l13 = 1200
        l14 = 1400
        l15 = 1600
        l16 = 1800
        l17 = 2000
        l18 = 2250
        l19 = 2500
        l20 = 2750
        l21 = 3000
        l22 = 3250
        l23 = 3500
        l24 = 3750
        l25 = 4000
        l26 = 4250
        l27 = 4500
        l28 = 4750
        l29 = 5000
        l30 = 5250
        l31 = 5500
        l32 = 5750
        l33 = 6000
        l34 = 6250
        l35 = 6500
        l36 = 6750
        l37 = 7000
        l38 = 7250
        l39 = 7500
        l40 = 7750
        l41 = 8000
        l42 = 8250
        l43 = 8500
        l44 = 8750
        l45 = 9000
        l46 = 9250
        l47 = 9500
        l48 = 9750
        l49 = 10000
        l50 = 10250
#End Region
    End Sub
#Region " Variables and Key dlls "
    ''' <summary>
    ''' versionparts receives the dot-split version in Form1_Load. proxyoffcount goes up on each
    ''' uncheck of the proxy box and goes back to 0 when the box is checked.
    ''' </summary>
    Dim versionparts() As Object, proxyoffcount As Integer = 0
    ''' <summary>
    ''' Highest playlist level found in the last lookup. Button1_Click resets it to 0 at the start,
    ''' and its value selects the embedded rank image after parsing.
    ''' </summary>
    Public highestlevel As Integer
    ''' <summary>
    ''' The entry assembly and its simple name form the prefix of manifest resource names, such as
    ''' "&lt;name&gt;.37.PNG" for level 37.
    ''' </summary>
    Dim entry_assembly As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
    Dim my_namespace As String = entry_assembly.GetName().Name.ToString()
#End Region
#Region " Version Info "
    ''' <summary>
    ''' Joins the four numeric version fields of the executable into "major.minor.build.private".
    ''' Display instead returns the FileVersion text exactly as stored, and that text is what
    ''' curversion uses.
    ''' </summary>
    Public Function Version() As String
        Dim VersionInfo As FileVersionInfo = _
           FileVersionInfo.GetVersionInfo( _
             System.Reflection.Assembly.GetExecutingAssembly.Location)

        Return VersionInfo.FileMajorPart & "." & _
           VersionInfo.FileMinorPart & "." & _
           VersionInfo.FileBuildPart & "." & _
           VersionInfo.FilePrivatePart

    End Function
    ''' <summary>
    ''' Returns the version resource text unchanged. Form1_Load expects it to have at least three
    ''' dot-separated parts.
    ''' </summary>
    Public Function Display() As String
        Dim Version As FileVersionInfo = _
           FileVersionInfo.GetVersionInfo( _
             System.Reflection.Assembly.GetExecutingAssembly.Location)

        Return Version.FileVersion
    End Function
#End Region
#Region " Get Picture "
    ''' <summary>
    ''' Downloads an image from a file or web url and puts it in PictureBox1. TextBox1 shows the url
    ''' as passed in, even when clan mode (RadioButton2) swaps it for the fixed clan header icon.
    ''' Any failure, such as an unreachable url or data that is not an image, is swallowed and the
    ''' previous picture stays. The function returns Nothing.
    ''' </summary>
    Public Function GetPicture(ByVal url As String)
        Dim pic() As Byte
        Dim wc As New System.Net.WebClient
        Dim mstr As New System.IO.MemoryStream
        Try
            TextBox1.Text = url
            If RadioButton2.Checked = True Then
                url = "http://bungie.net/images/Themes/Halo2Stats/ClanHeaderIcon.jpg"
            End If
            pic = wc.DownloadData(url)
            ' The memory stream is left open because a GDI+ image created from a stream may keep
            ' reading from that stream while the image exists.
            mstr.Write(pic, 0, pic.Length)
            PictureBox1.Image = System.Drawing.Image.FromStream(mstr)
        Catch
        End Try


    End Function
#End Region
#Region " Get Web Page "
    ''' <summary>
    ''' Performs a blocking GET with a two-minute timeout and returns the whole body decoded as
    ''' UTF-8. On any exception it resets the window title to its plain form, shows the message and
    ''' returns Nothing. Every caller checks for Nothing and stops at once.
    ''' </summary>
    Public Function GetHTMLPage(ByVal URL As String, Optional ByVal UseProxy As Boolean = False, Optional ByVal ProxyAddress As String = "", Optional ByVal ProxyPort As Integer = 0, Optional ByVal UserName As String = "", Optional ByVal PassWord As String = "", Optional ByVal Domain As String = "", Optional ByVal dstat As String = "0") As String
        Dim sHTML As String

        Try
            'Declare and instantiate request object to page
            Dim loRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)

            ' Credentials are attached to the proxy object, not to the request, so they go only to
            ' the proxy. An empty Domain selects the two-argument NetworkCredential.
            If UseProxy = True Then
                Dim theProxy As New System.Net.WebProxy(ProxyAddress, ProxyPort)

                If Not Domain = "" Then
                    theProxy.Credentials = New System.Net.NetworkCredential(UserName, PassWord, Domain)
                Else
                    theProxy.Credentials = New System.Net.NetworkCredential(UserName, PassWord)
                End If

                loRequest.Proxy = theProxy
            End If

            'Set GET Protocol
            loRequest.Method = "GET"

            'Maximum time till aborted (ms)
            loRequest.Timeout = 120000

            'Get Web Response
            Dim loResponse As System.Net.WebResponse = loRequest.GetResponse()

            'Get Stream Object from Response
            Dim loSR As New System.IO.StreamReader(loResponse.GetResponseStream, System.Text.Encoding.UTF8)

            'Put Response in Object
            sHTML = loSR.ReadToEnd

            'Close Stream
            loSR.Close()


            'Return sHTML
            Return sHTML
        Catch ex As Exception
            'Error handling: say what failed; the caller stops
            Me.Text = "Halo 2 Stats Public Release - Version " & curversion
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Download failed")
            Return Nothing
        End Try
    End Function
#End Region
#Region " pbox-make "
    ''' <summary>
    ''' Shows one pair of bar panels for playlist row i (1 to 8) and sets the first panel's width
    ''' from the bar width parsed from the page. From row 4 on, the row-to-panel mapping is not in
    ''' numeric order (row 4 uses Panel8 and Panel7, row 6 uses Panel16 and Panel15), so any change
    ''' here must be matched in imagerid. A row outside 1 to 8 changes nothing.
    ''' </summary>
    Public Function imagemake(ByVal i As String, ByVal width1 As String, ByVal width2 As String)
        If i = 1 Then
            Panel1.Width = CInt(width1)
            Panel1.Visible = True
            Panel2.Visible = True
        End If
        If i = 2 Then
            Panel3.Width = CInt(width1)
            Panel3.Visible = True
            Panel4.Visible = True
        End If
        If i = 3 Then
            Panel5.Width = CInt(width1)
            Panel5.Visible = True
            Panel6.Visible = True
        End If
        If i = 4 Then
            Panel8.Width = CInt(width1)
            Panel8.Visible = True
            Panel7.Visible = True
        End If
        If i = 5 Then
            Panel10.Width = CInt(width1)
            Panel10.Visible = True
            Panel9.Visible = True
        End If
        If i = 6 Then
            Panel16.Width = CInt(width1)
            Panel16.Visible = True
            Panel15.Visible = True
        End If
        If i = 7 Then
            Panel14.Width = CInt(width1)
            Panel14.Visible = True
            Panel13.Visible = True
        End If
        If i = 8 Then
            Panel12.Width = CInt(width1)
            Panel12.Visible = True
            Panel11.Visible = True
        End If
    End Function
#End Region
#Region " pbox-rid "
    ''' <summary>
    ''' With ii = "all" it hides all sixteen panels. Otherwise it hides only the pair for row i,
    ''' using the same mapping as imagemake. Button1_Click passes 0 and "all" to clear every bar
    ''' before a lookup, and 0 matches no row.
    ''' </summary>
    Public Function imagerid(ByVal i As String, Optional ByVal ii As String = "0")
        If ii = "all" Then
            Panel1.Visible = False
            Panel2.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = False
            Panel6.Visible = False
            Panel7.Visible = False
            Panel8.Visible = False
            Panel9.Visible = False
            Panel10.Visible = False
            Panel11.Visible = False
            Panel12.Visible = False
            Panel13.Visible = False
            Panel14.Visible = False
            Panel15.Visible = False
            Panel16.Visible = False
        End If


        If i = 1 Then
            Panel1.Visible = False
            Panel2.Visible = False
        End If
        If i = 2 Then
            Panel3.Visible = False
            Panel4.Visible = False
        End If
        If i = 3 Then
            Panel5.Visible = False
            Panel6.Visible = False
        End If
        If i = 4 Then
            Panel8.Visible = False
            Panel7.Visible = False
        End If
        If i = 5 Then
            Panel10.Visible = False
            Panel9.Visible = False
        End If
        If i = 6 Then
            Panel16.Visible = False
            Panel15.Visible = False
        End If
        If i = 7 Then
            Panel14.Visible = False
            Panel13.Visible = False
        End If
        If i = 8 Then
            Panel12.Visible = False
            Panel11.Visible = False
        End If
    End Function
#End Region
#Region " Updates "
    ''' <summary>
    ''' Fetches a "version|date|url" reply and opens the url in a browser only when the version
    ''' parses and is greater than curversion. A missing or failed reply exits quietly after
    ''' GetHTMLPage's own message. check = 1 comes only from the menu, so only a manual check
    ''' reports that no update exists.
    ''' </summary>
    Public Function checkforupdate(Optional ByVal check = 0)
        ' IIf evaluates both branches, so a port box holding non-numeric text gives 0. Numeric
        ' text is converted to the Integer parameter.
        Dim reply As String = GetHTMLPage("http://h2stats.example/test/h2sparseupdates.php", chkuseproxy.Checked, txtProxyAddress.Text, IIf(IsNumeric(txtProxyPort.Text), txtProxyPort.Text, 0), txtUserName.Text, txtPassword.Text, txtDomain.Text)
        If reply Is Nothing Then Exit Function
        ' Line breaks and the escaped ampersand are removed before splitting, so the date and url
        ' fields arrive free of stray newlines and the url keeps its real "&" query separators.
        reply = reply.Trim()
        reply = reply.Replace(vbCrLf, "")
        reply = reply.Replace(vbCr, "")
        reply = reply.Replace(vbLf, "")
        reply = reply.Replace("&amp;", "&")
        Dim parts() As String = reply.Split("|")
        ReDim Preserve parts(2) 'version|date|url; a reply without them has none
        Dim newversion As String = parts(0), newsdate As String = parts(1), updateurl As String = parts(2)
        Dim newer As System.Version = Nothing
        ' The comparison uses System.Version, so it is numeric field by field: "1.10.0" counts as
        ' newer than "1.9.0", although it would sort lower as text.
        If System.Version.TryParse(newversion, newer) AndAlso newer > New System.Version(curversion) Then
            MsgBox("New Update!" & vbCrLf & "A new update is available as of " & newsdate & vbCrLf & "Click ok to continue!", , "Update Availible")
            ' The browser is driven through late-bound COM automation. After navigation, End
            ' terminates the process immediately, so no code after this point and no normal form
            ' shutdown runs.
            Dim IE As SHDocVw.InternetExplorer
            IE = CreateObject("InternetExplorer.Application", "")          'create the application object
            IE.Visible = True                                              'set the application object visibility
            IE.Navigate2(updateurl)                                        'pass the URL to Internet Explorer
            End
        Else
            ' TryParse leaves newer as Nothing when the version field does not parse. The "no
            ' updates" message therefore appears only for a well-formed reply that is not newer.
            If check = 1 AndAlso newer IsNot Nothing Then
                MsgBox("No updates curently available!", MsgBoxStyle.Information, "Update Check")
            End If
        End If
    End Function
#End Region
#Region " Level Crap "
    ''' <summary>
    ''' Rebuilds the table, then returns the threshold field for the given level. 51 maps to l50 so
    ''' that calcpoints can ask for level + 1 at level 50. Any other level outside 1 to 51 leaves
    ''' the result Nothing, which becomes 0 when callers assign it to an Integer.
    ''' </summary>
    Public Function pointsl(ByVal level As Integer)
        setpointstable()
        Select Case level
            Case 1
                pointsl = l1
            Case 2
                pointsl = l2
            Case 3
                pointsl = l3
            Case 4
                pointsl = l4
            Case 5
                pointsl = l5
            Case 6
                pointsl = l6
            Case 7
                pointsl = l7
            Case 8
                pointsl = l8
            Case 9
                pointsl = l9
            Case 10
                pointsl = l10
            Case 11
                pointsl = l11
            Case 12
                pointsl = l12
            Case 13
                pointsl = l13
            Case 14
                pointsl = l14
            Case 15
                pointsl = l15
            Case 16
                pointsl = l16
            Case 17
                pointsl = l17
            Case 18
                pointsl = l18
            Case 19
                pointsl = l19
            Case 20
                pointsl = l20
            Case 21
                pointsl = l21
            Case 22
                pointsl = l22
            Case 23
                pointsl = l23
            Case 24
                pointsl = l24
            Case 25
                pointsl = l25
            Case 26
                pointsl = l26
            Case 27
                pointsl = l27
            Case 28
                pointsl = l28
            Case 29
                pointsl = l29
            Case 30
                pointsl = l30
            Case 31
                pointsl = l31
            Case 32
                pointsl = l32
            Case 33
                pointsl = l33
            Case 34
                pointsl = l34
            Case 35
                pointsl = l35
            Case 36
                pointsl = l36
            Case 37
                pointsl = l37
            Case 38
                pointsl = l38
            Case 39
                pointsl = l39
            Case 40
                pointsl = l40
            Case 41
                pointsl = l41
            Case 42
                pointsl = l42
            Case 43
                pointsl = l43
            Case 44
                pointsl = l44
            Case 45
                pointsl = l45
            Case 46
                pointsl = l46
            Case 47
                pointsl = l47
            Case 48
                pointsl = l48
            Case 49
                pointsl = l49
            Case 50, 51 'level 50 is the top: no points beyond it
                pointsl = l50
        End Select
    End Function
#End Region
#Region " Points "
    ''' <summary>
    ''' Interpolates inside a level using the span between this level's threshold and the next. Type
    ''' 1 returns points already earned: ss + span * percent / 100. Any other type returns points
    ''' still needed: span - span * percent / 100. For level 13 at 50 percent: ss 1200, es 1400,
    ''' span 200, so type 1 gives 1300 and type 2 gives 100. At level 50 both thresholds are 10250,
    ''' so the span is 0.
    ''' </summary>
    Public Function calcpoints(ByVal type As Integer, ByVal level As Integer, ByVal percent As String)
        If type = 1 Then
            Dim ss As Integer = pointsl(level)
            Dim es As Integer = pointsl(level + 1)
            Dim chenge As Integer = es - ss
            ' "/" divides in floating point, and the Integer assignment rounds to nearest with
            ' halves going to even. With a span of 250 at 33 percent the step is 82.5, so 2000 +
            ' 82.5 is stored as 2082.
            Dim answer As Integer = (chenge / 100) * percent + ss
            Return answer
        Else
            Dim ss As Integer = pointsl(level)
            Dim es As Integer = pointsl(level + 1)
            Dim chenge As Integer = es - ss
            Dim answer As Integer = (chenge - ((chenge / 100) * percent))
            Return answer
        End If
    End Function
#End Region
#Region " Load "
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupEnabled()
        GetPicture("file://" & System.AppDomain.CurrentDomain.BaseDirectory & "images/start.gif")
        Me.Height = 410
        Me.Width = 680
        versionparts = curversion.split(".")
        curversion = versionparts(0) & "." & versionparts(1) & "." & versionparts(2)
        Me.Text = "Halo 2 Stats Public Release - Version " & curversion
        txtplayer.Focus()
    End Sub
#End Region
    ''' <summary>
    ''' Returns the text of capture group 1 from a case-insensitive match of patern against
    ''' newstring. When nothing matches, the unmatched group's text is an empty string. An invalid
    ''' pattern is caught, and the function then returns Nothing.
    ''' </summary>
    Public Function eregi(ByVal patern As String, ByVal newstring As String)
        Try
            Dim matches As Match
            Dim regex As Regex
            Dim matchresult As Group
            regex = New Regex(patern, RegexOptions.IgnoreCase)
            matches = regex.Match(newstring)
            matchresult = matches.Groups(1)
            newstring = matchresult.ToString
            Return newstring
        Catch
        End Try
    End Function
#Region " The main action "
    ''' <summary>
    ''' Runs one lookup in fixed order. It downloads the stats page and a separate emblem/clan
    ''' reply, then strips known markup by literal replacement until each playlist is one
    ''' colon-separated line. It then fills the list, bars, totals and rank image. If either
    ''' download returns Nothing, the handler stops early with progress left at 25.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        highestlevel = 0
        Label10.Visible = False
        pProgress.Value = 25
        imagerid(0, "all")
        ' Shared by the header row and every data row so the columns line up. Negative widths
        ' left-align; points (8) and points needed (15) are right-aligned.
        Dim format As String = "{0,-20}{1,-10}{2,-10}{3,-17}{4,-7}{5,8}{6, 15}"
        Me.Text = "Halo 2 Stats Public Release - Version " & curversion & " - Downloading..."
        Dim online As String
        ' RadioButton1 selects the player query; any other choice adds clan=true to the same
        ' request.
        If RadioButton1.Checked = True Then
            online = GetHTMLPage("http://h2stats.example/test/h2sparser.php?player=" & txtplayer.Text, chkuseproxy.Checked, txtProxyAddress.Text, IIf(IsNumeric(txtProxyPort.Text), txtProxyPort.Text, 0), txtUserName.Text, txtPassword.Text, txtDomain.Text)
        Else
            online = GetHTMLPage("http://h2stats.example/test/h2sparser.php?clan=true&player=" & txtplayer.Text, chkuseproxy.Checked, txtProxyAddress.Text, IIf(IsNumeric(txtProxyPort.Text), txtProxyPort.Text, 0), txtUserName.Text, txtPassword.Text, txtDomain.Text)
        End If
        If online Is Nothing Then Exit Sub

        ' A third request with dlp=1 returns the emblem image path and clan markup separated by a
        ' caret. It is split further below.
        Dim emblemandclan As String = GetHTMLPage("http://h2stats.example/test/h2sparser.php?dlp=1&player=" & txtplayer.Text, chkuseproxy.Checked, txtProxyAddress.Text, IIf(IsNumeric(txtProxyPort.Text), txtProxyPort.Text, 0), txtUserName.Text, txtPassword.Text, txtDomain.Text)
        If emblemandclan Is Nothing Then Exit Sub
        pProgress.BringToFront()
        pProgress.Value = 75

        Me.Text = "Halo 2 Stats Public Release - Version " & curversion & " - Parsing..."
        ' All original line breaks are removed, so the only breaks left later are the ones the
        ' replacements below insert to start each playlist.
        online = online.Trim()
        online = online.Replace(vbCrLf, "")
        online = online.Replace(vbCr, "")
        online = online.Replace(vbLf, "")
        ' The parser reply is the single word "Offline" when the stats site is down. That path
        ' skips parsing but still loads the rank image below.
        If online = "Offline" Then
            MsgBox("Sorry, but bungie.net is offline for maintenance.")
            pProgress.Value = 100
        Else

            ' Double quotes become single quotes first. Every later pattern is written with
            ' single-quoted attributes and matches only after this step.
            online = online.Replace("""", "'")
            ' Each replacement does one of three things to the markup: deletes it, turns it into a
            ' ":" field separator, or turns it into a line break that starts the next playlist.
            ' The loop below reads the resulting fields 0 to 5 as name, level, bar width, second
            ' width, games played and wins.
            online = online.Replace("<table cellpadding =' 0' cellspacing =' 0' border =' 0'>", ":")
            online = online.Replace("<div class='ExpBar' style='width:50'>", "")
            online = online.Replace("</div>", "")

            online = online.Replace("<tr>", "")
            online = online.Replace("</tr>", "")
            online = online.Replace("</div>", "")
            ' The spacer image's width attribute becomes a separator, so the width number that
            ' follows becomes a field of its own.
            online = online.Replace("<img src='/images/spacer.gif' border='0' width='", ":")
            online = online.Replace("<td>", "")
            online = online.Replace("</td>", "")
            online = online.Replace("<td bgcolor='#A3CDE2'>", "")
            online = online.Replace("<td align='center'>", ":")
            online = online.Replace("<span>", "")
            online = online.Replace("</span>", "")
            online = online.Replace("<table border='0' cellpadding='0' cellspacing='0'>", "")
            online = online.Replace("</table>", "")
            online = online.Replace("<td colspan='2'><img SRC='/images/spacer.gif' width='1' height='1' border='0' alt=''>", "")
            online = online.Replace("<a id='dlHopperRanks__ctl1_HopperLink' href='/Stats/TopPlayers.aspx?hop=1'>", "")
            ' Hopper links 2 to 8 each start a new line. Link 1 is deleted because it begins the
            ' first line.
            online = online.Replace("<a id='dlHopperRanks__ctl2_HopperLink' href='/Stats/TopPlayers.aspx?hop=2'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl3_HopperLink' href='/Stats/TopPlayers.aspx?hop=3'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl4_HopperLink' href='/Stats/TopPlayers.aspx?hop=4'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl5_HopperLink' href='/Stats/TopPlayers.aspx?hop=7'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl6_HopperLink' href='/Stats/TopPlayers.aspx?hop=9'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl7_HopperLink' href='/Stats/TopPlayers.aspx?hop=10'>", vbNewLine)
            online = online.Replace("<a id='dlHopperRanks__ctl8_HopperLink' href='/Stats/TopPlayers.aspx?hop=11'>", vbNewLine)
            ' The bar-text div becomes a separator, so the level text inside it becomes its own
            ' field.
            online = online.Replace("<div class='ExpBarText' style='left:20'>", ":")
            online = online.Replace("<td bgcolor='#a3cde2'>", "")
            online = online.Replace("<td colspan='2'>", "")
            online = online.Replace("<img src='/images/spacer.gif' alt='' border='0' height='1' width='1'>", "")
            online = online.Replace("<tbody>", "")
            online = online.Replace("</a>", "")
            online = online.Replace(vbTab, "")
            online = online.Replace("</tbody>", "")
            ' Each page-boilerplate removal matches only its exact literal text. Any change in the
            ' served markup leaves that text in place and shifts the fields the loop reads.
            online = online.Replace("<HTML><HEAD><title>Bungie.net : Player GamerTag Stats </title>", "")
            online = online.Replace("<link rel='stylesheet' type='text/css' href='/css/AllBrowsers.css'>", "")
            online = online.Replace("<script language='javascript' src='/javascript/cookies.js' type='text/javascript'>", "")
            online = online.Replace("</script>", "")
            online = online.Replace("<style>body{background: #A0B1C3;}</style>", "")
            online = online.Replace("<meta name='KEYWORDS' content='bungie, xbox, video, games, halo, 7, 7th, column, myth, marathon, cortana, oni, blam, halo 2, halo 2 stats, master chief, elite, brute, prophet, halo 2 movies, halo 2 weapons, halo 2 vehicles, bungie store, halo action figures, halo 2 action figures, halo 2 clothing, the 7th Column, Master Chief, Cortana, Halo 2 Clans, Spartan, Halo 2 Stats, Halo 2 Xbox Live, Xbox Live'>", "")
            online = online.Replace("<meta name='DESCRIPTION' content='Bungie.net is the Internet home for Bungie Studios, the developer of Halo, Myth, Oni, and Marathon, and the only place with official Bungie info straight from the developers.'>", "")
            online = online.Replace("<meta content='Microsoft Visual Studio .NET 7.1' name='GENERATOR'>", "")
            online = online.Replace("<meta content='C#' name='CODE_LANGUAGE'>", "")
            online = online.Replace("<meta content='JavaScript' name='vs_defaultClientScript'>", "")
            online = online.Replace("<meta content='http://schemas.microsoft.com/intellisense/ie5' name='vs_targetSchema'>", "")
            online = online.Replace("<body>", "")
            online = online.Replace("</body>", "")
            online = online.Replace("</HEAD>", "")

            online = online.Replace("<body MS_POSITIONING='FlowLayout'><div id='topFixed'><div id='topFixedRight'><div id='topLogo'>", "")
            online = online.Replace("<!--//User pages are 2 columns rather than 3 columns & some cases the page is 2 columns rather than 3 columns when viewed from within a group--><a href='/'><img src='/images/TopBungieLogo2.gif' width='110' height='44' alt='Bungie' border='0' hspace='6' vspace='0'><a href='/Help/page.aspx?section=Pages&subsection=Main&Page=2'><img src='/images/downlevel.gif' border='0' hspace='50' vspace='25' alt='This is a down graded display.'><!-- normal --><div id='topLogoMouse'><a href='/' class='topLogoMouse'><div id='TopWelcome' class='topFixed'>Welcome, You are not signed in.<br>Use the Sign In button to create an account or Sign In.<br>", "")
            online = online.Replace("<div id='TopPassport'><A HREF='http://login.passport.com/login.srf?lc=1033&id=42917&ru=http%3a%2f%2fwww.bungie.net%2fstats%2fplayerstats.aspx%3fplayer%3dstv123&tw=72000&kv=1&ct=1125479327&ems=1&ver=2.1.6000.1&tpf=9b6ab0663c5e627730850307d6e4bf4c'>", "")
            online = online.Replace("<IMG SRC='http://www.passportimages.com/1033/signin.gif' CLASS='PassportSignIn' BORDER='0' ALT='Sign in with your .NET Passport'/></A><div id='topHelp'><!-- normal --><a href='/Help/' class='topHelp' title='Looking for Site Help?'><div id='bottomNavTop'><div id='bottomNavBack'><!-- normal --><a href='/Games/' id='bottomNavGames1' class='bottomNavGames1'><span class='TextLink'>Games<span class='TextLink'> | <a href='/Stats/'id='bottomNavStats1' class='bottomNavStats1'><span class='TextLink'>Stats<span class='TextLink'> | <a href='/Community/' id='bottomNav7thColumn1' class='bottomNav7thColumn1'><span class='TextLink'>Community<span class='TextLink'> | <a href='/Inside/' id='bottomNavInside1' class='bottomNavInside1'><span class='TextLink'>Inside Bungie<span class='TextLink'>", "")


            online = online.Replace(" | <a href='http://www.bungiestore.com' class='bottomNavStore1' id='bottomNavStore1' target='_blank'><span class='TextLink'>Bungie Store<script language='javascript'>function ToggleOverLay(id){if(document.getElementById){if(document.getElementById(id + 'Wide').style.display != 'block'){document.getElementById(id + 'Link').style.background='red';document.getElementById(id + 'Wide').style.display = 'block';}else{document.getElementById(id + 'Link').style.background='transparent';document.getElementById(id + 'Wide').style.display = 'none';}}}<div id='mainStatic' class='mainStatic'><form name='Form1' method='post' action='/stats/playerstats.aspx?player=pelterio' id='Form1'>", "")
            online = online.Replace("<input type='hidden' name='__VIEWSTATE' value='dDwtMTM2MzMxOTYxO3Q8O2w8aTwyPjs+O2w8dDw7bDxpPDA+O2k8MT47PjtsPHQ8O2w8aTwwPjtpPDM+Oz47bDx0PHA8cDxsPFZpc2libGU7PjtsPG88dD47Pj47PjtsPGk8MT47PjtsPHQ8cDxwPGw8V2lkdGg7SGVpZ2h0O0ltYWdlVXJsO18hU0I7PjtsPDE8OTBweD47MTw5MHB4PjsvU3RhdHMvaGFsbzJlbWJsZW0uYXNoeD9zPTkwJjA9MCYxPTAmMj02JjM9NiZmPTQ3JmI9MjcmZmw9MTtpPDM4ND47Pj47Pjs7Pjs+Pjt0PHA8cDxsPFZpc2libGU7PjtsPG88dD47Pj47PjtsPGk8MD47PjtsPHQ8cDxwPGw8TmF2aWdhdGVVcmw7PjtsPC9zdGF0cy9oYWxvMnJzcy5hc2h4P2c9c3R2MTIzOz4+Oz47Oz47Pj47Pj47dDxAMDxwPHA8bDxEYXRhS2V5cztfIUl0ZW1Db3VudDs+O2w8bDw+O2k8OD47Pj47Pjs7Ozs7Ozs7PjtsPGk8MT47aTwyPjtpPDM+O2k8ND47aTw1PjtpPDY+O2k8Nz47aTw4Pjs+O2w8dDw7bDxpPDE+O2k8Nz47aTw5Pjs+O2w8dDxwPHA8bDxOYXZpZ2F0ZVVybDtUZXh0Oz47bDwvU3RhdHMvVG9wUGxheWVycy5hc3B4P2hvcD05O1RlYW0gUHJldmlldzs+Pjs+Ozs+O3Q8cDxsPFRleHQ7PjtsPDUxOz4+Ozs+O3Q8cDxsPFRleHQ7PjtsPDI0Oz4+Ozs+Oz4+O3Q8O2w8aTwxPjtpPDc+O2k8OT47PjtsPHQ8cDxwPGw8TmF2aWdhdGVVcmw7VGV4dDs+O2w8L1N0YXRzL1RvcFBsYXllcnMuYXNweD9ob3A9MTE7UnVtYmxlIFByZXZpZXc7Pj47Pjs7Pjt0PHA8bDxUZXh0Oz47bDwxMjs+Pjs7Pjt0PHA8bDxUZXh0Oz47bDwwOz4+Ozs+Oz4+O3Q8O2w8aTwxPjtpPDc+O2k8OT47PjtsPHQ8cDxwPGw8TmF2aWdhdGVVcmw7VGV4dDs+O2w8L1N0YXRzL1RvcFBsYXllcnMuYXNweD9ob3A9MTA7RG91YmxlIFRlYW07Pj47Pjs7Pjt0PHA8bDxUZXh0Oz47bDwzODs+Pjs7Pjt0PHA8bDxUZXh0Oz47bDwyNDs+Pjs7Pjs+Pjt0PDtsPGk8MT47aTw3PjtpPDk+Oz47bDx0PHA8cDxsPE5hdmlnYXRlVXJsO1RleHQ7PjtsPC9TdGF0cy9Ub3BQbGF5ZXJzLmFzcHg/aG9wPTc7VGVhbSBTbGF5ZXI7Pj47Pjs7Pjt0PHA8bDxUZXh0Oz47bDwzOTs+Pjs7Pjt0PHA8bDxUZXh0Oz47bDwyODs+Pjs7Pjs+Pjt0PDtsPGk8MT47aTw3PjtpPDk+Oz47bDx0PHA8cDxsPE5hdmlnYXRlVXJsO1RleHQ7PjtsPC9TdGF0cy9Ub3BQbGF5ZXJzLmFzcHg/aG9wPTQ7QmlnIFRlYW0gQmF0dGxlOz4+Oz47Oz47dDxwPGw8VGV4dDs+O2w8MzI7Pj47Oz47dDxwPGw8VGV4dDs+O2w8MTA7Pj47Oz47Pj47dDw7bDxpPDE+O2k8Nz47aTw5Pjs+O2w8dDxwPHA8bDxOYXZpZ2F0ZVVybDtUZXh0Oz47bDwvU3RhdHMvVG9wUGxheWVycy5hc3B4P2hvcD0zO0hlYWQgVG8gSGVhZDs+Pjs+Ozs+O3Q8cDxsPFRleHQ7PjtsPDE7Pj47Oz47dDxwPGw8VGV4dDs+O2w8MDs+Pjs7Pjs+Pjt0PDtsPGk8MT47aTw3PjtpPDk+Oz47bDx0PHA8cDxsPE5hdmlnYXRlVXJsO1RleHQ7PjtsPC9TdGF0cy9Ub3BQbGF5ZXJzLmFzcHg/aG9wPTI7VGVhbSBTa2lybWlzaDs+Pjs+Ozs+O3Q8cDxsPFRleHQ7PjtsPDM0Oz4+Ozs+O3Q8cDxsPFRleHQ7PjtsPDE0Oz4+Ozs+Oz4+O3Q8O2w8aTwxPjtpPDc+O2k8OT47PjtsPHQ8cDxwPGw8TmF2aWdhdGVVcmw7VGV4dDs+O2w8L1N0YXRzL1RvcFBsYXllcnMuYXNweD9ob3A9MTtSdW1ibGUgUGl0Oz4+Oz47Oz47dDxwPGw8VGV4dDs+O2w8MTE7Pj47Oz47dDxwPGw8VGV4dDs+O2w8Mzs+Pjs7Pjs+Pjs+Pjs+Pjs+Pjs+tzWXedfWWHllY4jYuJOY3gyH67I=' />", "")

            online = online.Replace("<table border='0' width='598' cellspacing='0' cellpadding='0' align='left'><tr valign='top'><td colspan='3'><div class='head'><img src='/images/spacer.gif' border='0' width='2' height='44'><br clear='all'><table border='0' width='598' cellpadding='0' cellspacing='0'><td valign='top'><img src='/images/spacer.gif' border='0' width='10' height='2'><div><img id='StatsHeadControl_EmblemCtrl_imgEmblem' src='/Stats/halo2emblem.ashx?s=90&amp;0=0&amp;1=0&amp;2=6&amp;3=6&amp;f=47&amp;b=27&amp;fl=1' alt='' border='0' height='90' width='90' /><img src='/images/spacer.gif' border='0' width='10' height='2'><td valign='top'><img src='/images/spacer.gif' border='0' width='360' height='10'><h4 class='Header'>", "")

            ' The "Wins" label is removed so the wins field holds only the number.
            online = online.Replace("Wins", "")
            online = online.Replace("</b>", "")
            online = online.Replace("<br clear='all'><div class='ContentBoxBottom'>", "")
            online = online.Replace("<table cellpadding = '0' cellspacing = '0' border = '0'>", "")
            ' The no-level spans are deleted so that rows without a level still split into their
            ' other fields.
            online = online.Replace("<span id='dlHopperRanks__ctl8_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl7_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl6_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl5_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl1_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl4_lblNoLevel'>", "")
            online = online.Replace("<span id='dlHopperRanks__ctl3_lblNoLevel'>", "")
            online = online.Replace("<td background='/images/Themes/Halo2Stats/LevelBar.gif'>", "")
            ' The second set of hopper links (25 and 26) gets the same treatment: the first is
            ' deleted and the next starts a new line.
            online = online.Replace("<a id='dlHopperRanks__ctl1_HopperLink' href='/Stats/TopPlayers.aspx?hop=25'>", "")
            online = online.Replace("<a id='dlHopperRanks__ctl2_HopperLink' href='/Stats/TopPlayers.aspx?hop=26'>", vbNewLine)
            online = online.Replace("<div class='ContentBoxBottom'>", "")
            online = online.Replace("' height='15'>", "")
            ' A 1x1 spacer image also ends a line.
            online = online.Replace("<img SRC='/images/spacer.gif' width='1' height='1' border='0' alt=''>", vbNewLine)


            Me.Text = "Halo 2 Stats Public Release - Version " & curversion & " - Printing..."
            ' Doubled separators left where markup was deleted between two ":" insertions are
            ' merged into one, so empty fields do not shift the columns.
            online = online.Replace("::", ":")
            ' The whole processed text is shown in Label1 before it is split.
            Label1.Text = online
            pProgress.Value = 80
            lstOutput.Items.Clear()
            lstOutput.Items.Add(String.Format(format, "Game Type", "Level", "Level %", "Games Played", "Games Won", "Points", "Points Needed"))
            emblemandclan = emblemandclan.Trim().Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace("&amp;", "&")

            ' Chr(94) is the caret. Part 0 is the emblem path and part 1 is the clan markup. A
            ' reply with no caret is padded with an empty clan part so that clan(1) always exists.
            Dim clan() As String = emblemandclan.Split(Chr(94))
            If clan.Length < 2 Then clan = {emblemandclan, ""}
            ' Splitting on ">" puts the clan name, ending in "</a", at index 1 and the last-active
            ' text at index 4. Word 2 of that text is split on "/" and its first two parts are
            ' swapped, so "a/b/c" becomes "b/a/c". Words 3 to 5 are then appended. Any missing
            ' index throws, and the Catch treats the player as not in a clan.
            Dim clanparts() As String = clan(1).Split(">")
            Dim cname As String
            Dim cactive As String
            Try
                cname = clanparts(1)
                cname = cname.Replace("</a", "")
                cactive = clanparts(4).Replace("&nbsp;", " ")
                Dim activeparts As String() = cactive.Split(" ")
                Dim dateparts As String() = activeparts(2).Split("/")
                cactive = "Last Active: " & dateparts(1) & "/" & dateparts(0) & "/" & dateparts(2) & " " & activeparts(3) & " " & activeparts(4) & " " & activeparts(5)
                Label7.Text = "Clan: " & cname
                Label8.Text = cactive
            Catch
                ' In the no-clan case the raw clan part is cleaned and shown as the last-active
                ' value.
                clan(1) = clan(1).Replace("""", "'")
                clan(1) = clan(1).Replace("&nbsp;", " ")
                clan(1) = clan(1).Replace("Last Active:", "")
                cactive = "Last Active: " & clan(1)
                Label8.Text = cactive
                Label7.Text = "Clan: " & txtplayer.Text & " is not in a clan"
            End Try
            ' The emblem path is relative to the stats site. In clan mode GetPicture replaces it
            ' with the clan icon.
            GetPicture("http://bungie.net/" & clan(0))


            Dim row As Integer = 0, games() As String
            ' vbNewLine is CR+LF, so splitting on CR alone leaves a leading LF on every line after
            ' the first. The LF removal from field 0 below deals with it.
            Dim lines() As String = online.Split(vbCr)
            Dim levelsum As Integer = 0, playlists As Integer = 0, averagelevel As Integer
            Dim totalgames As Integer, totalpoints As Integer, totalwins As Integer
            For t As Integer = 0 To lines.GetUpperBound(0)

                Dim line As String = lines(t)

                games = line.Split(":")
                games(0) = games(0).Replace(vbCrLf, "")
                games(0) = games(0).Replace(vbCr, "")
                games(0) = games(0).Replace(vbLf, "")
                ' Every "1" character is removed from the playlist name.
                games(0) = games(0).Replace("1", "")
                ' row is incremented before any field is read. A line that fails still uses up its
                ' panel row, so bar rows stay in step with line positions.
                Try
                    row = row + 1
                    ' Fields are strings and are added to Integers by late-bound conversion.
                    ' Missing fields or non-numeric text throw and go to the Catch below.
                    totalgames = totalgames + games(4)
                    totalwins = totalwins + games(5)
                    imagemake(row, games(2), games(3))
                    ' Doubling the bar width gives the percent passed to calcpoints. For example,
                    ' level 13 with width 25 gives 50 percent, which yields 1300 points and 100
                    ' still needed.
                    Dim points As Object = calcpoints(1, CInt(games(1)), CStr(games(2) * 2))
                    Dim pointsneeded As Object = calcpoints(2, CInt(games(1)), CStr(games(2) * 2))
                    totalpoints = totalpoints + points

                    ' The displayed widths are doubled only after calcpoints has run, because
                    ' calcpoints already doubled its own copies. Doubling here first would double
                    ' them twice.
                    games(2) = CStr(games(2) * 2)
                    games(3) = CStr(games(3) * 2)
                    ' Compares the level text with the Integer by late-bound numeric conversion,
                    ' so "9" is lower than 10.
                    If games(1) > highestlevel Then
                        highestlevel = CInt(games(1))
                    End If

                    lstOutput.Items.Add(String.Format(format, games(0), games(1), games(2), games(4), games(5), points, pointsneeded))
                    playlists = playlists + 1
                    levelsum = levelsum + games(1)

                Catch ex As Exception
                    ' An empty parsed page means the player was not found: a placeholder row and
                    ' image are shown, the labels are reset and the row's panels are hidden. A
                    ' line with an empty name is skipped silently. Any other failed line is listed
                    ' as having no games, and Label10 is shown.
                    If online = "" Then
                        lstOutput.Items.Add(String.Format(format, "Player Does Not Exist!", "", "", "", "", "", ""))
                        GetPicture("http://bungie.net/Forums/skins/default/avatars/septagonsuperanimated6.gif")

                        Label5.Text = "Game stats for:"
                        Label7.Text = "Clan:"
                        Label8.Text = "Last active:"
                        imagerid(row, 0)

                    ElseIf games(0) = "" Then
                    Else
                        lstOutput.Items.Add(String.Format(format, games(0), "No games played", " or bungie is updating!", "", "", "", ""))
                        Label10.Visible = True
                    End If
                End Try
            Next
            ' Losses are computed as total games minus total wins.
            Label2.Text = "Total Games:" + vbCrLf & totalgames
            Label3.Text = "Total Wins:" + vbCrLf & totalwins
            Label4.Text = "Total Loses:" + vbCrLf & (totalgames - totalwins)
            Label11.Text = "Total Points:" + vbCrLf & totalpoints
            Label5.Text = "Game Stats For: " & txtplayer.Text
            ' With at least one playlist the Double result is rounded into the Integer: (13 + 14 +
            ' 16) / 3 = 14.33 gives 14. With none, 0/0 is NaN, the conversion throws, and the
            ' Catch leaves the average at 0.
            Try
                averagelevel = (levelsum / playlists)
            Catch
            End Try
            ' Clan mode has no per-member clan data, so those labels are overwritten with N/A.
            If RadioButton2.Checked = True Then
                Label7.Text = "Clan: N/A"
                Label8.Text = "Last active: N/A"
            End If
            pProgress.Value = 100
            Label6.Text = "Average Level:" + vbCrLf & averagelevel
        End If
        ' Loads the embedded image named after the highest level found; highestlevel stays 0 on
        ' the offline path. If no resource has that exact name, GetManifestResourceStream returns
        ' Nothing and PictureBox2 keeps its image.
        Dim LoadedRes As IO.Stream = entry_assembly.GetManifestResourceStream(my_namespace & "." & highestlevel & ".PNG")
        If Not (LoadedRes Is Nothing) Then
            PictureBox2.Image = New Bitmap(LoadedRes)
            LoadedRes.Close()
        End If

        Me.Text = "Halo 2 Stats Public Release - Version " & curversion & " - Done!"
    End Sub
#End Region
#Region " Exit "
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ' End terminates the process at once, without normal form shutdown.
        If MsgBox("Do you want to quit?", MsgBoxStyle.YesNo, "Quit?") = MsgBoxResult.Yes Then
            End
        Else
            Exit Sub
        End If
    End Sub
#End Region
#Region " About Box "
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        MsgBox("Halo 2 Stats Downloader, Version " & curversion & vbCrLf & "http://www.h2stats.example" & vbCrLf & "Made by Alex Carter")
    End Sub
#End Region
#Region " Proxy functions "
    ''' <summary>
    ''' Address, user name, password, domain and port fields are all enabled or disabled together
    ''' with the proxy checkbox.
    ''' </summary>
    Private Sub SetupEnabled()
        txtProxyAddress.Enabled = chkuseproxy.Checked
        txtUserName.Enabled = txtProxyAddress.Enabled
        txtPassword.Enabled = txtProxyAddress.Enabled
        txtDomain.Enabled = txtProxyAddress.Enabled
        txtProxyPort.Enabled = txtProxyAddress.Enabled
    End Sub
    ''' <summary>
    ''' Checking the box grows the window to 528 to show the proxy fields, and unchecking it shrinks
    ''' the window back to 410. When it is checked with an empty address, the address and port are
    ''' filled from the current user's system proxy setting in the registry.
    ''' </summary>
    Private Sub chkuseproxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkuseproxy.CheckedChanged
        If chkuseproxy.Checked = False Then
            Me.Height = 410
            proxyoffcount = proxyoffcount + 1
        Else
            Me.Height = 528
            proxyoffcount = 0
        End If
        SetupEnabled()

        Dim key As String = ""
        Dim keys() As String
        Dim strProxy As String = ""
        ' Declared as Byte, so the loop below can index at most 256 proxy entries.
        Dim n As Byte
        Dim objKey As RegistryKey
        If chkuseproxy.Checked = True Then

            If txtProxyAddress.Text = "" Then
                key = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"


                objKey = Registry.CurrentUser.OpenSubKey(key, False)
                strProxy = objKey.GetValue("ProxyServer")
                objKey.Close()

                If Not strProxy = "" Then
                    ' The setting is either a single "host:port" or a list such as
                    ' "http=host:8080;ftp=other:21". A single entry is used as it is. For a list,
                    ' the http= entry supplies "host:8080".
                    keys = Split(strProxy, ";", , CompareMethod.Binary)
                    If UBound(keys) = 0 Then
                        strProxy = keys(0)
                        GoTo Form
                    End If
                    If UBound(keys) > 0 Then
                        For n = 0 To UBound(keys)
                            If UCase(Mid(keys(n), 1, 5)) = "HTTP=" Then
                                ' Mid starts at character 6, which drops the five characters of
                                ' "http=". If no entry has that prefix, strProxy keeps the whole
                                ' list text.
                                strProxy = Mid(keys(n), 6, Len(keys(n)))
                            End If
                        Next
                    End If

Form:

                    ' The chosen "host:port" is split at the colon into the address and port
                    ' boxes.
                    keys = Split(strProxy, ":", , CompareMethod.Binary)

                    txtProxyAddress.Text = keys(0)
                    txtProxyPort.Text = keys(1)

                End If
            End If

        End If
    End Sub
#End Region
#Region " Updates "
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Passing 1 makes checkforupdate also report when no newer version exists.
        checkforupdate(1)
    End Sub
#End Region
#Region " Change Log "
    ''' <summary>
    ''' A change-log window that has been closed is disposed, and calling Show on it throws; the Try
    ''' blocks swallow that. A disposed or never-created window is replaced by a new one, and a live
    ''' window is restored and brought to the front.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        If Not IsNothing(logwindow) Then
            Try
                logwindow.Show()
            Catch
            End Try
            If Not logwindow.IsDisposed Then
                Try
                    logwindow.Show()
                Catch
                End Try
                logwindow.WindowState = FormWindowState.Normal
                logwindow.BringToFront()
            Else
                logwindow = New changelog
                logwindow.Show()
            End If
        Else
            logwindow = New changelog
            logwindow.Show()

        End If
    End Sub
#End Region
#Region " Help "
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        MsgBox("Currently we do not have a help site" & vbCrLf & vbCrLf & "If you really need assisstance then you can email us at:" & vbCrLf & "support@h2stats.example" & vbCrLf & vbCrLf & "Or visit the website at:" & vbCrLf & "http://www.h2stats.example" & vbCrLf & vbCrLf & "All emails should be answered within 48 hours.", MsgBoxStyle.Information, "Heeeeeeelp!!!")
    End Sub
#End Region
#Region " Changelog on update "
    ''' <summary>
    ''' Shows the change log once per user, driven by a "firstrun" value under the application's own
    ''' registry subkey. If the subkey is missing, GetValue on Nothing throws and the Catch creates
    ''' the subkey with "1". "1" shows the log and stores "0". A missing value reads as "" and is
    ''' set to "1" for the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Declare Variables
        Dim regKey As RegistryKey
        Dim regVal As String
        Try 'Check if we have a subkey called Halo 2 Stats
            regKey = Registry.CurrentUser.OpenSubKey("Software\Halo 2 Stats", True)
            'Check the value of the subkey
            regVal = CStr(regKey.GetValue("firstrun"))
        Catch  'The subkey does not exist
            'Create the subkey
            Registry.CurrentUser.CreateSubKey("Software\Halo 2 Stats")
            regKey = Registry.CurrentUser.OpenSubKey("Software\Halo 2 Stats", True)
            'Set the value of the subkey
            regKey.SetValue("firstrun", "1")
            regVal = CStr(regKey.GetValue("firstrun"))
        End Try
        If regVal = "1" Then
            'Display the form for the first time
            Dim firstrunlog As New changelog()
            firstrunlog.Show()
            firstrunlog.Focus()
            'Set the value of the subkey to false
            regKey.SetValue("firstrun", "0")
        ElseIf regVal = "" Then
            regKey.SetValue("firstrun", "1")
            Timer1.Enabled = True
            Exit Sub 'show it on the next tick
        End If
        ' The timer is disabled so the first-run check does not repeat. The only path that keeps
        ' it running is the empty-value case above.
        Timer1.Enabled = False
    End Sub

#End Region
#Region " Close "
    ''' <summary>
    ''' Closing the main form ends the whole process, which also closes any open change-log window.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        End
    End Sub
#End Region
End Class
