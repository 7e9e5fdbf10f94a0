''' <summary>
''' Starts a FastCGI Mono server and nginx, fetches Default.aspx over HTTP, and checks that it links
''' the orange theme's stylesheet and that the stylesheet itself is served.
''' </summary>
Public Class ThemeTest
    <Fact>
    Public Sub PageLinksServedStyleSheet()
        Dim root = IO.Path.GetFullPath("../../../../")
        Dim fastCgi = Process.Start("fastcgi-mono-server4", "--applications=/AF_Production_2010:" & root & "src --socket=tcp:127.0.0.1:9000")
        Dim nginx = Process.Start("nginx", "-c " & root & "nginx.conf")
        Dim web As New Net.WebClient(), site = "http://127.0.0.1:8080/AF_Production_2010/", page = ""
        Try
            ' The servers start asynchronously, so this retries once a second, up to 60 times; if
            ' every attempt fails, page stays empty and the next assertion fails.
            For i = 1 To 60
                Try
                    page = web.DownloadString(site & "Default.aspx")
                    Exit For
                Catch
                    Threading.Thread.Sleep(1000)
                End Try
            Next
            Assert.Contains("<link href=""App_Themes/OrangeTheme/Orange.css""", page)
            Assert.Contains("orange", web.DownloadString(site & "App_Themes/OrangeTheme/Orange.css"))
        Finally
            ' Runs even when an assertion throws, so neither server process outlives the test.
            If Not fastCgi.HasExited Then fastCgi.Kill()
            If Not nginx.HasExited Then nginx.Kill()
        End Try
    End Sub
End Class
