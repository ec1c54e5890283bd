Imports System.Text
Imports System.Threading
Imports SHDocVw
Imports System.Security.Permissions
Imports System.Security.Policy
Imports System.Net
Imports System.IO

''' <summary>
''' A splash form whose load starts Timer1, and the first tick fetches a version|date|url reply. It
''' then either opens the update page and ends the program, or hides itself and shows Form1.
''' </summary>
Public Class spash
    Dim curversion As Object = Display()
    ''' <summary>
    ''' Only the value 6 counts: it routes the request through a proxy and ticks chkuseproxy on
    ''' Form1.
    ''' </summary>
    Dim useproxy2 As Object
    ''' <summary>
    ''' Becomes 1 once Form1 has been shown, so any later call to checkforupdate does nothing.
    ''' </summary>
    Dim done As Integer = 0

    <STAThread()> _
    Shared Sub Main()
        Application.Run(New Halo2Stats.spash)
    End Sub
    Public Function Display() As String
        Dim fvi As FileVersionInfo
        fvi = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Return fvi.FileVersion
    End Function
    Function checkforupdate(Optional ByVal check As Object = 0)
        If done = 0 Then
            Dim data, version As String
            data = GetHTMLPage("http://updates.example/test/h2sparseupdates.php")
            data = data.Trim()
            data = data.Replace(vbCrLf, "")
            data = data.Replace(vbCr, "")
            data = data.Replace(vbLf, "")
            data = data.Replace("&amp;", "&")
            Dim newsdate, updateurl As String
            Dim parts() As String = data.Split("|")
            ' This also drops any fields after the third, so "1.3|d|u|x" keeps only "1.3", "d" and
            ' "u".
            ReDim Preserve parts(2) 'version|date|url; a reply without them has none
            version = parts(0)
            newsdate = parts(1)
            updateurl = parts(2)
            Dim newer As System.Version = Nothing
            If System.Version.TryParse(version, newer) AndAlso newer > New System.Version(curversion) Then
                MsgBox("New Update!" & vbCrLf & "A new update is available as of " & newsdate & vbCrLf & "Click ok to continue!", , "Update Availible")
                ' Opens the update URL in Internet Explorer through COM, then End stops the whole
                ' program.
                Dim Win As InternetExplorer = CreateObject("InternetExplorer.Application")
                Win.Visible = True
                Win.Navigate2(updateurl)
                End
            Else
                ' Only a caller that passes 1 sees this message; the timer passes 0.
                If check = 1 Then
                    MsgBox("No updates curently available!", MsgBoxStyle.Information, "Update Check")
                End If
                done = 1
                Timer1.Enabled = False 'stop the timer
                Dim f As New Form1
                f.Show()
                Me.Hide()
                If useproxy2 = 6 Then
                    f.chkuseproxy.Checked = True
                End If
                'check if use proxy was enabled
            End If
        End If
    End Function
    ''' <summary>
    ''' Sends a GET with a two-minute timeout and reads the body as UTF-8. Any exception shows a
    ''' message and ends the program, so callers never receive an error result.
    ''' </summary>
    Function GetHTMLPage(ByVal URL As String, _
    Optional ByVal UseProxy As Boolean = False, _
    Optional ByVal ProxyAddress As String = "", _
    Optional ByVal ProxyPort As Int32 = 0, _
    Optional ByVal UserName As String = "", _
    Optional ByVal PassWord As String = "", _
    Optional ByVal Domain As String = "", _
    Optional ByVal dstat As String = "0") As String
        ' Keeps Timer1 from ticking again while the blocking request runs.
        Timer1.Enabled = False
        Try
            Dim Req As WebRequest = WebRequest.Create(URL)
            Dim Res As WebResponse
            Dim SR As StreamReader
            Dim TextLine As String = ""
            If useproxy2 = 6 Then

                Dim webProxy As New WebProxy(ProxyAddress, ProxyPort)
                ' The credential includes a domain only when one is given.
                If Domain <> "" Then
                    webProxy.Credentials = New NetworkCredential(UserName, PassWord, Domain)
                Else
                    webProxy.Credentials = New NetworkCredential(UserName, PassWord)
                End If
                Req.Proxy = webProxy
            End If
            Req.Method = "GET"
            Req.Timeout = 120000
            Res = Req.GetResponse
            SR = New StreamReader(Res.GetResponseStream, System.Text.Encoding.UTF8)
            TextLine = SR.ReadToEnd
            SR.Close()
            Return TextLine
        Catch ex As Exception
            MsgBox("Not connected to internet!")
            End
        End Try
    End Function
  
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        checkforupdate(0)
        Timer1.Enabled = False
    End Sub

    Private Sub spash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The update check waits for the first tick after the form loads, instead of running
        ' during Load itself.
        Timer1.Enabled = True
    End Sub
   
End Class
