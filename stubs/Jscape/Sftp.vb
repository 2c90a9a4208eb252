' Stand-in for the Jscape SFTP library, which is not to be had: only the members that
' Szinkronizálás calls, doing the work through SSH.NET on port 22.
Imports Renci.SshNet

Namespace Jscape.Ssh
    Public Class SshParameters
        Public ReadOnly Host As String, User As String, Password As String

        Public Sub New(ByVal host As String, ByVal user As String, ByVal password As String)
            Me.Host = host
            Me.User = user
            Me.Password = password
        End Sub
    End Class
End Namespace

Namespace Jscape.Sftp
    Public Class Sftp
        Private ReadOnly client As SftpClient

        ' Kept because the callers set it; nothing checks it.
        Public Property LicenseKey As String

        Public Sub New(ByVal params As Jscape.Ssh.SshParameters)
            client = New SftpClient(params.Host, 22, params.User, params.Password)
        End Sub

        Public Sub Connect()
            client.Connect()
        End Sub

        Public Sub Disconnect()
            client.Disconnect()
        End Sub

        Public Sub Upload(ByVal localFile As String, ByVal remoteFile As String)
            Using stream As IO.Stream = IO.File.OpenRead(localFile)
                client.UploadFile(stream, remoteFile, True)
            End Using
        End Sub

        Public Sub Download(ByVal localFile As String, ByVal remoteFile As String)
            Using stream As IO.Stream = IO.File.Create(localFile)
                client.DownloadFile(remoteFile, stream)
            End Using
        End Sub

        Public Sub MakeDir(ByVal remoteDir As String)
            client.CreateDirectory(remoteDir)
        End Sub

        Public Sub DeleteFile(ByVal remoteFile As String)
            client.DeleteFile(remoteFile)
        End Sub
    End Class
End Namespace
