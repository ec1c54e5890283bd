' Stand-in for the program's web service (h2sparser.php, h2sparseupdates.php) and for bungie.net's pictures.
' It is reached as an HTTP proxy on 127.0.0.1 and answers from data.txt beside it; the pictures are blank
' placeholders in the folder bungie.net beside it. Usage: Server.exe [PORT] [--offline] [--data FILE]
Module Server
    ' Control and hopper numbers of the rows that Form1 turns into lines.
    ReadOnly PlayerHoppers() As Integer = {1, 2, 3, 4, 7, 9, 10, 11}
    ReadOnly ClanHoppers() As Integer = {25, 26}
    Dim records As New List(Of String())
    Dim offline As Boolean

    Sub Main(ByVal args() As String)
        Dim port As Integer = 8077
        Dim dataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.txt")
        For i As Integer = 0 To args.Length - 1
            If args(i) = "--offline" Then
                offline = True
            ElseIf args(i) = "--data" Then
                i += 1
                dataFile = args(i)
            Else
                port = CInt(args(i))
            End If
        Next
        For Each line As String In File.ReadAllLines(dataFile)
            If line.Trim() <> "" AndAlso Not line.StartsWith("#") Then records.Add(line.Split("|"c))
        Next
        ' This machine's proxy setting, as Windows keeps it, points at the stand-in.
        Dim settings As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings")
        settings.SetValue("ProxyServer", "127.0.0.1:" & port)
        settings.Close()

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("Stand-in server listening on 127.0.0.1:" & port & If(offline, " (offline)", ""))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            context.Response.Close()
        Loop
    End Sub

    Sub Answer(ByVal context As HttpListenerContext)
        Dim request As HttpListenerRequest = context.Request
        Dim host As String = request.Url.Host
        Dim page As String = request.Url.AbsolutePath
        Dim query As Specialized.NameValueCollection = request.QueryString
        Console.WriteLine(request.HttpMethod & " " & request.Url.ToString())
        Dim body As Byte()
        If page.EndsWith("/h2sparseupdates.php") Then
            body = Encoding.UTF8.GetBytes(String.Join("|", Find("update").First().Skip(1).ToArray()))
        ElseIf page.EndsWith("/h2sparser.php") Then
            body = Encoding.UTF8.GetBytes(Parser(If(query("player"), ""), query("clan") = "true", query("dlp") = "1"))
        ElseIf host = "bungie.net" Then
            Dim picture As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bungie.net" & Uri.UnescapeDataString(page))
            If Not File.Exists(picture) Then
                context.Response.StatusCode = 404
                Return
            End If
            body = File.ReadAllBytes(picture)
        Else
            context.Response.StatusCode = 404
            Return
        End If
        context.Response.OutputStream.Write(body, 0, body.Length)
    End Sub

    ' What h2sparser.php answers: the stats page's rows, or for dlp=1 the emblem and the clan.
    Function Parser(ByVal name As String, ByVal clan As Boolean, ByVal dlp As Boolean) As String
        If offline Then Return "Offline"
        If dlp Then
            Dim player As String() = Find("player").FirstOrDefault(Function(r) r(1) = name)
            If player Is Nothing Then Return ""
            Dim active As String = "Last Active:&nbsp;" & player(4)
            If player(3) = "" Then Return player(2) & "^" & active
            Return player(2) & "^<a href='/Stats/ClanStats.aspx?clan=" & Uri.EscapeDataString(player(3)) & "'>" & player(3) & "</a><br><span>" & active
        End If
        Dim hoppers() As Integer = If(clan, ClanHoppers, PlayerHoppers)
        If Not Find(If(clan, "clan", "player")).Any(Function(r) r(1) = name) Then Return ""
        Dim page As New StringBuilder()
        Dim ctl As Integer = 0
        For Each playlist As String() In Find("playlist").Where(Function(r) r(1) = name).Take(hoppers.Length)
            ctl += 1
            page.Append("<tr><td><a id='dlHopperRanks__ctl" & ctl & "_HopperLink' href='/Stats/TopPlayers.aspx?hop=" & hoppers(ctl - 1) & "'>" & playlist(2) & "</a></td>")
            If playlist(3) = "" Then
                page.Append("<td align='center'><span id='dlHopperRanks__ctl" & ctl & "_lblNoLevel'>No games played</span></td></tr>" & vbCrLf)
            Else
                ' The level bar is 50 pixels wide: the part done, then the rest.
                Dim bar As Integer = CInt(playlist(4)) \ 2
                page.Append("<td align='center'>" & playlist(3) & "</td><td><div class='ExpBar' style='width:50'>" & _
                    "<img src='/images/spacer.gif' border='0' width='" & bar & "' height='15'>" & _
                    "<img src='/images/spacer.gif' border='0' width='" & (50 - bar) & "' height='15'></div></td>" & _
                    "<td align='center'>" & playlist(5) & "</td><td align='center'>" & playlist(6) & "</td></tr>" & vbCrLf)
            End If
        Next
        Return page.ToString()
    End Function

    Function Find(ByVal kind As String) As IEnumerable(Of String())
        Return records.Where(Function(r) r(0) = kind)
    End Function
End Module
