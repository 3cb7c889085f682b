Imports System.Net
Imports System.IO
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient

''' <summary>
''' Starts the neighbouring ZenraNo.exe, but first checks whether a newer build is available and
''' swaps it in if so. main reads a download location from a MySQL table through GetExePath, whose
''' connection string is decrypted by HillScoresEncrypter. It then compares the server's
''' Last-Modified header, fetched through MyWebClient with its shorter timeout, against the local
''' file's write time. When the server copy is newer, it downloads to a .wexe file while Form1 is
''' shown modally, and OnDownloadComplete swaps the files, starts the program and exits. Otherwise
''' the program starts directly, with today's short date, encrypted, as its argument.
''' </summary>
Module Module1
    ''' <summary>
    ''' Encrypted connection string that GetExePath decrypts; main replaces it with the setting when
    ''' that setting is non-empty.
    ''' </summary>
    Public _MySQLCNN_donca As String = "s8e8L2iDXS6IvH8J6M54oaTKLTE8gDTUBGXTeQ7kvr1367WeOIV/mYKEXfIZc2s9aYHAdwWfzhFMNj+k/S7JHUWRSFnmGfUbVmUCgz9wJEUgJKrbR+jqmp5TyQxmFkm9GAIg98oVYRo="

    Sub main()
        If My.Settings.MySQLCNN_donca <> "" Then _MySQLCNN_donca = My.Settings.MySQLCNN_donca
        Try
            If File.Exists(My.Application.Info.DirectoryPath + "\ZenraNo.exe") Then
                Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath + "\ZenraNo.exe")
                Dim fvi As String = versionInfo.FileVersion
                Dim fInfo As New FileInfo(My.Application.Info.DirectoryPath + "\ZenraNo.exe")
                Dim dateCreated = fInfo.LastWriteTime
                Try
                    Dim UpdatePath As String = GetExePath()
                    If IsValidUri(UpdatePath) Then
                        Dim client As New MyWebClient
                        ' Opening and closing the stream is enough to fill ResponseHeaders; the
                        ' body is not read here.
                        client.OpenRead(UpdatePath).Close()
                        ' The header string is converted to Date implicitly, so a missing or
                        ' malformed header throws and lands in the Catch, which simply starts the
                        ' local program.
                        Dim lastModifiedServer As Date = client.ResponseHeaders(HttpResponseHeader.LastModified)
                        ' Example: local write time 10:00 and server Last-Modified 11:00 on the
                        ' same day takes the download path; equal times start the local file.
                        If lastModifiedServer > dateCreated Then

                            Dim frm As New Form1
                            Dim wc As New WebClient
                            AddHandler wc.DownloadFileCompleted, AddressOf OnDownloadComplete
                            ' The download runs asynchronously, and DownloadFileCompleted is
                            ' raised on failure and cancellation as well as success, so the
                            ' handler always decides what starts next.
                            wc.DownloadFileAsync(New Uri(UpdatePath), My.Application.Info.DirectoryPath + "\ZenraNo.wexe")

                            ' ShowDialog blocks here and keeps the process alive while the
                            ' download runs.
                            frm.ShowDialog()

                        Else
                            Process.Start(My.Application.Info.DirectoryPath + "\ZenraNo.exe", New HillScoresEncrypter().Encrypt(Now().ToShortDateString))
                            Application.Exit()
                        End If
                    Else
                        ' An empty or malformed path from GetExePath skips the update check and
                        ' starts the local program.
                        Process.Start(My.Application.Info.DirectoryPath + "\ZenraNo.exe", New HillScoresEncrypter().Encrypt(Now().ToShortDateString))
                    End If

                Catch ex As Exception
                    Process.Start(My.Application.Info.DirectoryPath + "\ZenraNo.exe", New HillScoresEncrypter().Encrypt(Now().ToShortDateString))
                End Try

            Else
                ' Without a local ZenraNo.exe, only a machine whose name contains this substring
                ' goes on to check a fixed build folder; every other machine just exits.
                If My.Computer.Name.ToLower().Contains("zmr") Then
                    Dim versionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.exe")
                    Dim fvi As String = versionInfo.FileVersion
                    Dim fInfo As New FileInfo("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.exe")
                    Dim dateCreated = fInfo.LastWriteTime
                    Dim client As New MyWebClient
                    client.OpenRead("http://updates.example/Oktan.dwn").Close()
                    Dim lastModifiedServer As Date = client.ResponseHeaders(HttpResponseHeader.LastModified)
                    If lastModifiedServer > dateCreated Then

                        Dim wc As New WebClient
                        AddHandler wc.DownloadFileCompleted, AddressOf OnDownloadComplete
                        wc.DownloadFileAsync(New Uri("http://updates.example/Oktan.dwn"), "D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.wexe")

                        Dim frm As New Form1
                        frm.ShowDialog()

                    Else
                        Process.Start("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.exe", New HillScoresEncrypter().Encrypt(Now().ToShortDateString))
                    End If
                End If
                Application.Exit()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for both download paths; it picks the folder by the same File.Exists test
    ''' main used, so the two tests must stay in step.
    ''' </summary>
    Private Sub OnDownloadComplete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

        ' The download went to the developer's folder only when no ZenraNo.exe stands beside Starter.
        If Not File.Exists(My.Application.Info.DirectoryPath + "\ZenraNo.exe") Then
            If e.Error Is Nothing AndAlso Not e.Cancelled Then
                ' The old executable is kept under a ticks-based name, so each update leaves a
                ' distinct backup instead of colliding with an earlier one.
                My.Computer.FileSystem.RenameFile("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.exe", "ZenraNo." + CStr(Now.Ticks))
                My.Computer.FileSystem.RenameFile("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.wexe", "ZenraNo.exe")
            End If
            ' This start passes no encrypted date argument, unlike the other starts.
            Process.Start("D:\Projekti\IntRaterCoNet\ZenraNo\bin\Debug\ZenraNo.exe")
        Else
            ' A failed or cancelled download keeps the working ZenraNo.exe and starts it.
            If e.Error Is Nothing AndAlso Not e.Cancelled Then
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath + "\ZenraNo.exe", "ZenraNo." + CStr(Now.Ticks))
                My.Computer.FileSystem.RenameFile(My.Application.Info.DirectoryPath + "\ZenraNo.wexe", "ZenraNo.exe")
            End If
            Process.Start(My.Application.Info.DirectoryPath + "\ZenraNo.exe", New HillScoresEncrypter().Encrypt(Now().ToShortDateString))
        End If


        ' Application.Exit closes open forms, which ends the ShowDialog waiting in main.
        Application.Exit()
    End Sub


    ''' <summary>
    ''' True for any string the Uri constructor accepts as an absolute URI; a relative or empty
    ''' string throws and gives False.
    ''' </summary>
    Function IsValidUri(ByVal suri As String) As Boolean
        Try
            Dim uriResult As Uri = New Uri(suri)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetExePath() As String
        Dim mPath As String = ""
        ' A failed decryption yields an empty string, so the connection fails by Open at the
        ' latest and the Catch leaves the path empty.
        Dim myconn As New MySqlConnection(New HillScoresEncrypter().Decrypt(_MySQLCNN_donca))
        Dim myset As New DataSet
        Try

            myconn.Open()
            If myconn.State = ConnectionState.Open Then

                Dim MyCommand As New MySqlCommand
                With MyCommand
                    .Connection = myconn
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT Vrednost from predefinisano where Naziv='ExePath'"
                End With

                Dim MyAdapter As New MySqlDataAdapter(MyCommand)
                ' The table name given to Fill is only a label; the result is read back by index
                ' as Tables(0).
                MyAdapter.Fill(myset, "StrucneSpreme")
                MyAdapter.Dispose()
                MyCommand.Dispose()
                myconn.Close()

            End If

            ' Takes the first column of the first row; with no rows ElementAtOrDefault gives
            ' Nothing, Item throws, and the empty default is returned.
            mPath = myset.Tables(0).AsEnumerable().ElementAtOrDefault(0).Item(0)

        Catch ex As Exception

        Finally
            ' Disposes the connection whether or not the query succeeded, since the Close above
            ' runs only on success.
            myconn.Dispose()
        End Try
        Return mPath
    End Function
End Module

''' <summary>
''' WebClient whose requests time out after 15 seconds, because Timeout is in milliseconds.
''' </summary>
Public Class MyWebClient
    Inherits System.Net.WebClient

    Protected Overrides Function GetWebRequest(ByVal uri As System.Uri) As System.Net.WebRequest
        Dim w As System.Net.WebRequest = MyBase.GetWebRequest(uri)
        w.Timeout = 15000
        Return w
    End Function
End Class

''' <summary>
''' DES wrapper with a fixed key and IV, so Encrypt and Decrypt invert each other across processes
''' and equal input always gives equal output.
''' </summary>
Public Class HillScoresEncrypter


    Private TheKey As Byte() = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}
    Private Vector As Byte() = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}


    Public Function Encrypt(ByVal message As String) As String
        Dim provider As New DESCryptoServiceProvider()
        Dim memoryStream As New MemoryStream()
        Dim cryptoStream As CryptoStream

        ' Empty input returns an empty string, as does a cryptographic failure, so callers cannot
        ' tell failure from empty input.
        If message = "" Then Return ""

        Dim Input() As Byte
        ' ASCII encoding turns non-ASCII characters into question marks, so such text does not
        ' round-trip.
        Input = Encoding.ASCII.GetBytes(message)
        Dim returndata() As Byte
        Try
            cryptoStream = New CryptoStream(memoryStream, provider.CreateEncryptor(TheKey, Vector), CryptoStreamMode.Write)
            cryptoStream.Write(Input, 0, Input.Length)
            ' FlushFinalBlock writes the padded last block, so it must come before the stream is
            ' read with ToArray.
            cryptoStream.FlushFinalBlock()
            returndata = memoryStream.ToArray()
            memoryStream.Close()
            cryptoStream.Close()
        Catch ex As CryptographicException
            Return ""
        End Try
        Return Convert.ToBase64String(returndata)
    End Function

    Public Function Decrypt(ByVal message As String) As String
        Dim provider As New DESCryptoServiceProvider()
        Dim memoryStream As New MemoryStream()
        Dim cryptoStream As CryptoStream
        Dim Input() As Byte

        If message = "" Then Return ""

        Try
            ' Input that is not valid Base64 returns an empty string instead of throwing.
            Input = Convert.FromBase64String(message)
        Catch ex As FormatException
            Return ""
        End Try

        Dim returndata() As Byte
        Try
            cryptoStream = New CryptoStream(memoryStream, provider.CreateDecryptor(TheKey, Vector), CryptoStreamMode.Write)
            cryptoStream.Write(Input, 0, Input.Length)
            ' Corrupted input or a wrong key usually fails the padding check here, and the Catch
            ' turns that into an empty result.
            cryptoStream.FlushFinalBlock()
            returndata = memoryStream.ToArray()
            memoryStream.Close()
            cryptoStream.Close()
        Catch ex As CryptographicException
            Return ""
        End Try
        Return Encoding.ASCII.GetString(returndata)
    End Function

End Class
