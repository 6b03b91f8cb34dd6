' Stand-in for the EnterpriseDT FTP component (a replacement, not the real product): the members
' that TA01 sets and calls, handing the FTP work on to FluentFTP.
Imports FluentFTP

Namespace EnterpriseDT.Net.Ftp

    Public Class FTPConnection
        Inherits Component

        Private _client As FtpClient

        Public Property ServerAddress As String
        Public Property UserName As String
        Public Property Password As String
        Public Property EventsEnabled As Boolean
        Public Property ParentControl As Control
        Public Property TransferNotifyInterval As Long
        Public Property UseGuiThreadIfAvailable As Boolean

        Public Sub Connect()
            _client = New FtpClient(ServerAddress, UserName, Password)
            _client.Connect()
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return _client IsNot Nothing AndAlso _client.IsConnected
            End Get
        End Property

        Public Property ServerDirectory As String
            Get
                Return _client.GetWorkingDirectory()
            End Get
            Set(ByVal value As String)
                _client.SetWorkingDirectory(value)
            End Set
        End Property

        Public Sub UploadFile(ByVal localPath As String, ByVal remoteFile As String)
            If _client.UploadFile(localPath, remoteFile) <> FtpStatus.Success Then
                Throw New FtpException("Upload failed: " & remoteFile)
            End If
        End Sub

        Public Sub Close()
            _client.Disconnect()
        End Sub
    End Class

End Namespace
