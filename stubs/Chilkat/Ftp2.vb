' Stand-in for Chilkat.Ftp2, the commercial FTP component that no registry serves.
' Only the members Logbuch V2 calls; the transfers are real FTP (port 21), handed on to FluentFTP.
' The licence check stays in force: UnlockComponent always refuses. Failures return False
' (Nothing for text) and set LastErrorText; nothing throws.
Imports FluentFTP

Public Class Ftp2
    Private client As FtpClient

    Public Property LastErrorText As String = ""
    Public Property Hostname As String
    Public Property Username As String
    Public Property Password As String

    Public Function UnlockComponent(code As String) As Boolean
        LastErrorText = "UnlockComponent: the component is not unlocked (no valid licence)."
        Return False
    End Function

    Public Function Connect() As Boolean
        Return Run(Sub()
                       ' The port is fixed at 21 here, whereas Chilkat's Ftp2 takes it from its
                       ' Port property, which defaults to 21.
                       client = New FtpClient(Hostname, Username, Password, 21)
                       client.Connect()
                   End Sub, False)
    End Function

    Public Sub Disconnect()
        If client IsNot Nothing Then Run(AddressOf client.Disconnect, False)
    End Sub

    Public Function PutFile(localPath As String, remotePath As String) As Boolean
        Return Run(Sub() Check(client.UploadFile(localPath, remotePath, FtpRemoteExists.Overwrite)))
    End Function

    Public Function GetFile(remotePath As String, localPath As String) As Boolean
        Return Run(Sub() Check(client.DownloadFile(localPath, remotePath, FtpLocalExists.Overwrite)))
    End Function

    Public Function GetRemoteFileTextData(remotePath As String) As String
        Dim bytes As Byte() = Nothing
        If Run(Sub() If Not client.DownloadBytes(bytes, remotePath) Then Throw New Exception("Download failed: " & remotePath)) Then
            Return Text.Encoding.Default.GetString(bytes)
        End If
        Return Nothing
    End Function

    Public Function PutFileFromTextData(remotePath As String, textData As String, charset As String) As Boolean
        Return Run(Sub() Check(client.UploadBytes(Text.Encoding.GetEncoding(charset).GetBytes(textData), remotePath, FtpRemoteExists.Overwrite)))
    End Function

    Private Sub Check(status As FtpStatus)
        If status <> FtpStatus.Success Then Throw New Exception("Transfer failed: " & status.ToString())
    End Sub

    Private Function Run(action As Action, Optional needsConnection As Boolean = True) As Boolean
        Try
            If needsConnection AndAlso (client Is Nothing OrElse Not client.IsConnected) Then Throw New InvalidOperationException("Not connected to an FTP server.")
            action()
            LastErrorText = ""
            Return True
        Catch ex As Exception
            LastErrorText = ex.Message
            Return False
        End Try
    End Function
End Class
