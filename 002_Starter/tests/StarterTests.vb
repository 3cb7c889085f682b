Imports System.IO
Imports System.Net
Imports System.Threading

''' <summary>
''' Starter.exe run as a user runs it, beside ZenraNo.exe in a folder of its own,
''' with the update address in predefinisano pointing at a local HTTP server.
''' </summary>
Public Class StarterTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temp folder named with a fresh GUID, so runs never share
    ''' executables, backups or config with each other.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "starter-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly listener As New HttpListener
    ''' <summary>
    ''' These fields set what the update server returns. Each test sets them before calling
    ''' RunStarter, and the server threads read them on every request.
    ''' </summary>
    Private served As Byte()
    Private servedDate As Date
    Private failDownload As Boolean
    ''' <summary>
    ''' Request threads come from the pool, so this count is raised with Interlocked.
    ''' </summary>
    Private requests As Integer

    ''' <summary>
    ''' The ExePath row is written last because it needs the port chosen after the database reset
    ''' and file copies.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(TestDb.Bin)
            ' Only DLLs and the two executables are copied. The config is written separately below
            ' with a rewritten value.
            If f.EndsWith(".dll") OrElse f.EndsWith("Starter.exe") OrElse f.EndsWith("ZenraNo.exe") Then File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        ' Starter's own setting, encrypted with its own encrypter, points it at the test database.
        Dim config As String = File.ReadAllText(Path.Combine(TestDb.Bin, "Starter.exe.config"))
        ' The text inside the first <value> element is swapped for the encrypted test connection
        ' string.
        File.WriteAllText(Path.Combine(dir, "Starter.exe.config"),
            config.Replace(Text.RegularExpressions.Regex.Match(config, "<value>(.*)</value>").Groups(1).Value, New Starter.HillScoresEncrypter().Encrypt(TestDb.Cnn)))
        ' Next excludes its upper bound, so the port lies in 20000 to 39999.
        Dim port As Integer = New Random().Next(20000, 40000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        ' A background thread keeps the blocking GetContext loop from holding the test process
        ' open.
        Dim server As New Thread(AddressOf Serve) With {.IsBackground = True}
        server.Start()
        TestDb.Exec("UPDATE predefinisano SET Vrednost=@url WHERE Naziv='ExePath'", "@url", "http://127.0.0.1:" & port & "/ZenraNo.exe")
    End Sub

    Private Sub Serve()
        Try
            Do
                Dim ctx As HttpListenerContext = listener.GetContext()
                ' Each request on its own thread; with failDownload, every request after the first fails.
                ThreadPool.QueueUserWorkItem(Sub()
                                                 ' AndAlso short-circuits, so the counter only moves
                                                 ' while failDownload is set.
                                                 If failDownload AndAlso Interlocked.Increment(requests) > 1 Then ctx.Response.StatusCode = 500 : ctx.Response.Close() : Return
                                                 ' Tests pick servedDate older or newer than the
                                                 ' local ZenraNo.exe to choose whether an update
                                                 ' should happen. It is sent in the UTC "R" format
                                                 ' HTTP uses for Last-Modified.
                                                 ctx.Response.Headers(HttpResponseHeader.LastModified) = servedDate.ToUniversalTime().ToString("R")
                                                 ctx.Response.OutputStream.Write(served, 0, served.Length)
                                                 ctx.Response.Close()
                                             End Sub)
            Loop
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Runs Starter.exe and returns the command line of the ZenraNo.exe it started.</summary>
    Private Function RunStarter() As String
        ' Starter runs under mono from the test folder, so it finds its rewritten config and
        ' ZenraNo.exe beside it.
        Dim p As Process = Process.Start(New ProcessStartInfo("mono", "Starter.exe") With {.WorkingDirectory = dir, .UseShellExecute = False})
        Assert.True(p.WaitForExit(60000))
        ' Polls for about 10 seconds (100 rounds of 100 ms) for a process whose command line
        ' mentions both this folder and ZenraNo.exe.
        For i As Integer = 1 To 100
            For Each proc As String In Directory.GetDirectories("/proc")
                Try
                    ' /proc/<pid>/cmdline separates arguments with NUL characters. Replacing them
                    ' yields one space-joined string that the tests check with EndsWith.
                    Dim cmd As String = File.ReadAllText(proc & "/cmdline").Replace(ChrW(0), " ").Trim()
                    If cmd.Contains(dir) AndAlso cmd.Contains("ZenraNo.exe") Then
                        ' The process is killed so it does not outlive the test while Dispose
                        ' deletes its folder.
                        Process.GetProcessById(CInt(Path.GetFileName(proc))).Kill()
                        Return cmd
                    End If
                Catch ex As Exception
                End Try
            Next
            Thread.Sleep(100)
        Next
        ' The empty string makes the EndsWith assertions fail when no ZenraNo.exe was found.
        Return ""
    End Function

    Private ReadOnly Property DateArgument As String
        Get
            ' Today's short date, encrypted with Starter's own encrypter, is the argument
            ' ZenraNo.exe is expected to receive.
            Return New Starter.HillScoresEncrypter().Encrypt(Now().ToShortDateString)
        End Get
    End Property

    <Fact>
    Public Sub LaunchStartsZenraNoWithTheEncryptedDateWhenTheServerCopyIsNotNewer()
        Dim exe As String = Path.Combine(dir, "ZenraNo.exe")
        served = File.ReadAllBytes(exe).Concat(New Byte() {1, 2, 3}).ToArray()
        ' The served copy differs by three bytes but is dated a day before the local file. Nothing
        ' may change, and no ZenraNo.wexe may remain.
        servedDate = File.GetLastWriteTime(exe).AddDays(-1)
        Dim before As Byte() = File.ReadAllBytes(exe)

        Assert.EndsWith("ZenraNo.exe " & DateArgument, RunStarter())
        Assert.Equal(before, File.ReadAllBytes(exe))
        Assert.False(File.Exists(Path.Combine(dir, "ZenraNo.wexe")))
    End Sub

    <Fact>
    Public Sub UpdateSwapsInTheNewerServerCopyAndStartsIt()
        Dim exe As String = Path.Combine(dir, "ZenraNo.exe")
        Dim before As Byte() = File.ReadAllBytes(exe)
        served = before.Concat(New Byte() {1, 2, 3}).ToArray()
        ' Dated tomorrow, the served copy counts as newer.
        servedDate = Now.AddDays(1)

        Assert.EndsWith("ZenraNo.exe " & DateArgument, RunStarter())
        Assert.Equal(served, File.ReadAllBytes(exe))
        ' The regex anchors digits at the end of the name, so ZenraNo.exe and ZenraNo.wexe are
        ' excluded and only the numbered backup counts.
        Dim kept As String() = Directory.GetFiles(dir, "ZenraNo.*").Where(Function(f) Text.RegularExpressions.Regex.IsMatch(f, "ZenraNo\.\d+$")).ToArray()
        Assert.Single(kept)
        Assert.Equal(before, File.ReadAllBytes(kept(0)))
    End Sub

    <Fact>
    Public Sub AFailedDownloadKeepsAndStartsTheWorkingZenraNo()
        Dim exe As String = Path.Combine(dir, "ZenraNo.exe")
        Dim before As Byte() = File.ReadAllBytes(exe)
        served = before.Concat(New Byte() {1, 2, 3}).ToArray()
        servedDate = Now.AddDays(1)
        ' Every download request after the first answers 500. The old bytes must survive and still
        ' be started.
        failDownload = True

        Assert.EndsWith("ZenraNo.exe " & DateArgument, RunStarter())
        Assert.Equal(before, File.ReadAllBytes(exe))
    End Sub

    <Fact>
    Public Sub WithoutAnUpdateAddressOrServerItStillStartsZenraNo()
        TestDb.Exec("DELETE FROM predefinisano WHERE Naziv='ExePath'")
        Assert.EndsWith("ZenraNo.exe " & DateArgument, RunStarter())

        ' Port 1 on the loopback address is not the test listener's port, so this address leads
        ' nowhere useful.
        TestDb.Exec("INSERT INTO predefinisano VALUES ('ExePath', 'http://127.0.0.1:1/ZenraNo.exe')")
        Assert.EndsWith("ZenraNo.exe " & DateArgument, RunStarter())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the listener stops Serve. The recursive delete removes copied files and backups.
        listener.Close()
        Directory.Delete(dir, True)
    End Sub
End Class
