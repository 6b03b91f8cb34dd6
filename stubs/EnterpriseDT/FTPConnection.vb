' Stand-in for the EnterpriseDT FTP component (a replacement, not the real product): the members
' that TA01 sets and calls, handing the FTP work on to FluentFTP. Each call goes through FluentFTP's
' asynchronous methods: its synchronous reads close the wait handle of a socket read that Mono may
' still be completing, which ends the process.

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
            Run(Function() _client.ConnectAsync())
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return _client IsNot Nothing AndAlso _client.IsConnected
            End Get
        End Property

        Public Property ServerDirectory As String
            Get
                Return Run(Function() _client.GetWorkingDirectoryAsync())
            End Get
            Set(ByVal value As String)
                Run(Function() _client.SetWorkingDirectoryAsync(value))
            End Set
        End Property

        Public Sub UploadFile(ByVal localPath As String, ByVal remoteFile As String)
            If Run(Function() _client.UploadFileAsync(localPath, remoteFile)) <> FtpStatus.Success Then
                Throw New FtpException("Upload failed: " & remoteFile)
            End If
        End Sub

        Public Sub Close()
            Run(Function() _client.DisconnectAsync())
        End Sub

        ''' <summary>Runs the work on the thread pool, away from the form's thread, and waits for it.</summary>
        Private Shared Sub Run(ByVal work As Func(Of Task))
            Task.Run(work).GetAwaiter().GetResult()
        End Sub

        Private Shared Function Run(Of T)(ByVal work As Func(Of Task(Of T))) As T
            Return Task.Run(work).GetAwaiter().GetResult()
        End Function
    End Class

End Namespace
