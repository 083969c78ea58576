Imports System.Diagnostics
Imports System.Net.Sockets
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The real FTP server (pyftpdlib on 127.0.0.1:21) for the FTP jobs: started once, stopped at the end.
Public Class FtpServer
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "logbuch-ftp-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process

    Public Sub New()
        Directory.CreateDirectory(Root)
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 21 -w -d """ & Root & """ -u logbuch -P geheim") With {.UseShellExecute = False, .RedirectStandardError = True})
        server.BeginErrorReadLine()
        For i = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", 21)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        Directory.Delete(Root, True)
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of FtpServer)
End Class

' Each test runs the program's own forms in its folder (Application.StartupPath), one test at a time,
' and leaves the folder as it found it.
<Collection("Program")>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly Dir As String = Application.StartupPath
    Protected ReadOnly Server As FtpServer
    Friend ReadOnly Settings As Logbuch_V2.My.MySettings = Logbuch_V2.My.MySettings.Default
    Friend ReadOnly Forms As Logbuch_V2.My.MyProject.MyForms = Logbuch_V2.My.MyProject.Forms
    Private ReadOnly before As String()

    Sub New(server As FtpServer)
        Me.Server = server
        For Each f In Directory.GetFiles(server.Root)
            File.Delete(f)
        Next
        Environment.CurrentDirectory = Dir
        before = Directory.GetFileSystemEntries(Dir)
        Directory.CreateDirectory(Path.Combine(Dir, "Data"))
        Settings.autosave = True
        Settings.personcontrol = True
        Settings.lokal = False
        Settings.Server = "127.0.0.1"
        Settings.User = "logbuch"
    End Sub

    ' Form1 as the program shows it.
    Protected Function Start() As Logbuch_V2.Form1
        Forms.Form1.Show()
        Return Forms.Form1
    End Function

    ' The licence check refuses the program's own connect: the test connects the stand-in and hands it over.
    Protected Sub Connect(form As Logbuch_V2.Form1)
        Dim ftp As New Chilkat.Ftp2 With {.Hostname = Settings.Server, .Username = Settings.User, .Password = "geheim"}
        Assert.True(ftp.Connect(), ftp.LastErrorText)
        GetType(Logbuch_V2.Form1).GetField("ftp", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, ftp)
    End Sub

    Protected Function OnServer(name As String) As String
        Return Path.Combine(Server.Root, name)
    End Function

    Protected Function Local(name As String) As String
        Return Path.Combine(Dir, name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.Pass = Nothing
        Forms.Updatelog = Nothing
        For Each entry In Directory.GetFileSystemEntries(Dir).Except(before)
            If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
        Next
    End Sub
End Class

Public Module UserActions
    ' Raises an event the way a user's action does, through the control's own protected On... method or a form's handler.
    Public Sub Raise(target As Object, method As String, ParamArray args As Object())
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    Public Sub Click(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub
End Module
