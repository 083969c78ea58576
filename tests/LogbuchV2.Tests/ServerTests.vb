Imports System.IO.Compression

' Jobs on the FTP server (pyftpdlib), behind the licence check: the test connects the stand-in itself.
Public Class ServerTests
    Inherits ProgramTest

    Sub New(server As FtpServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Prepares the server: get.dll holds the lock, "0" free and "1" taken in these tests, next to
    ''' a two-name log.dat and a Data.zip with both entries; the local logbook holds only "alt", so
    ''' a replaced one is easy to see.
    ''' </summary>
    Private Sub ServerLogbook(lock As String)
        File.WriteAllText(OnServer("get.dll"), lock)
        File.WriteAllLines(OnServer("log.dat"), {"Motor", "Pumpe"})
        Using zip As New Ionic.Zip.ZipFile
            zip.AddEntry("Data/Motor.dat", "vom Server")
            zip.AddEntry("Data/Pumpe.dat", "")
            zip.Save(OnServer("Data.zip"))
        End Using
        File.WriteAllLines(Local("log.dat"), {"alt"})
        File.WriteAllText(Local("Data/alt.dat"), "")
    End Sub

    ''' <summary>
    ''' The connected Ftp2 is handed to Form1 before the login click, because the click runs
    ''' Form1.Startsub at once; without it, the program's own connect meets the refused licence.
    ''' </summary>
    Private Sub LogIn(Optional connect As Boolean = True)
        Forms.Pass.Show()
        Forms.Pass.txtpass.Text = "geheim"
        If connect Then MyBase.Connect(Forms.Form1)
        Click(Forms.Pass.btnLogin)
    End Sub

    <Fact>
    Public Sub LoginTakesTheLockAndReplacesTheLogbookWithTheServers()
        ServerLogbook("0")
        ' With the lock free, login takes it and replaces the list, log.dat and Data.
        LogIn()
        Dim form = Forms.Form1
        Assert.Equal("1", File.ReadAllText(OnServer("get.dll")))
        Assert.Equal({"Motor", "Pumpe"}, File.ReadAllLines(Local("log.dat")))
        Assert.Equal({"Motor.dat", "Pumpe.dat"}, Directory.GetFiles(Local("Data")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Assert.Equal({"Motor", "Pumpe"}, form.listLogs.Items.Cast(Of String)())
        Assert.True(form.Visible)
        Assert.False(Forms.Pass.Visible)
    End Sub

    <Fact>
    Public Sub LoginWhileAnotherInstanceHoldsTheLockDownloadsNothing()
        ' A taken lock stops the download, so the local logbook stays as it was.
        ServerLogbook("1")
        LogIn()
        Assert.Equal("Es wird gerade von einer anderen Instanz auf den Server zugegriffen!", Forms.Form1.alert.Text)
        Assert.Equal({"alt"}, File.ReadAllLines(Local("log.dat")))
        Assert.Empty(Forms.Form1.listLogs.Items)
    End Sub

    <Fact>
    Public Sub LoginWithoutAUnlockedComponentNeverConnects()
        ServerLogbook("0")
        LogIn(connect:=False)
        Assert.Equal("0", File.ReadAllText(OnServer("get.dll")))
        Assert.Empty(Forms.Form1.listLogs.Items)
        Assert.Equal({"alt"}, File.ReadAllLines(Local("log.dat")))
        Assert.True(File.Exists(Local("Data/alt.dat")))
    End Sub

    <Fact>
    Public Sub SyncUploadsDataAndListOnceAndNothingWhenLocal()
        Dim form = Start()
        Connect(form)
        File.WriteAllText(Local("Data/Motor.dat"), "x")
        File.WriteAllLines(Local("log.dat"), {"Motor"})
        ' With lokal set, sync must upload nothing; the constructor emptied the server folder
        ' beforehand.
        Settings.lokal = True
        Click(form.btnSync)
        Assert.Empty(Directory.GetFiles(Server.Root))

        Settings.lokal = False
        Click(form.btnSync)
        Using zip = Ionic.Zip.ZipFile.Read(OnServer("Data.zip"))
            Assert.Equal({"Data/Motor.dat"}, zip.EntryFileNames)
        End Using
        Assert.Equal({"Motor"}, File.ReadAllLines(OnServer("log.dat")))
        Assert.Equal("Server Sync erfolgreich", form.alert.Text)
        ' Exactly one console line, dated today, reports the log.dat upload, so the list is
        ' uploaded only once.
        Assert.Single(form.Console.Text.Split({vbNewLine}, StringSplitOptions.None), Function(l) l.StartsWith(Date.Now.ToShortDateString()) AndAlso l.EndsWith("Upload von log.dat war erfolgreich"))
    End Sub

    <Fact>
    Public Sub ResetGivesTheLockBack()
        File.WriteAllText(OnServer("get.dll"), "1")
        Dim form = Start()
        Connect(form)
        Click(form.btnResetPersoncontrol)
        Assert.Equal("0", File.ReadAllText(OnServer("get.dll")))
    End Sub

    <Fact>
    Public Sub ManualDownloadUnpacksBesideTheProgramButNothingOutsideIt()
        ' The archive is written with System.IO.Compression so it can hold an entry named
        ' "../ausserhalb.dat"; extraction must overwrite Motor.dat with the empty entry and write
        ' nothing above the program folder.
        Using zip = ZipFile.Open(OnServer("Data.zip"), ZipArchiveMode.Create)
            zip.CreateEntry("Data/Motor.dat")
            zip.CreateEntry("../ausserhalb.dat")
        End Using
        File.WriteAllText(Local("Data/Motor.dat"), "alt")
        Dim form = Start()
        Connect(form)
        Click(form.btnmanuellDownload)
        Assert.Equal("", File.ReadAllText(Local("Data/Motor.dat")))
        Assert.False(File.Exists(Local("../ausserhalb.dat")))
        Assert.Equal("Download erfolgreich", form.alert.Text)
    End Sub

    <Fact>
    Public Sub CloseGivesBackTheLockThisInstanceHolds()
        ServerLogbook("0")
        LogIn()
        ' The form's handler is called directly, since clicking FlatClose1 itself would reach
        ' Environment.Exit and end the test run.
        Raise(Forms.Form1, "FlatClose1_Click", Forms.Form1.FlatClose1, EventArgs.Empty)
        Assert.Equal("0", File.ReadAllText(OnServer("get.dll")))

        ' Fresh default forms make the next login start from scratch.
        Forms.Form1 = Nothing
        Forms.Pass = Nothing
        ServerLogbook("1")
        LogIn()
        ' This instance never took the lock, so closing leaves "1".
        Raise(Forms.Form1, "FlatClose1_Click", Forms.Form1.FlatClose1, EventArgs.Empty)
        Assert.Equal("1", File.ReadAllText(OnServer("get.dll")))

        Forms.Form1 = Nothing
        Forms.Pass = Nothing
        ServerLogbook("0")
        LogIn()
        Dim form = Forms.Form1, pass = Forms.Pass
        ' Closing the window also gives the lock back and disposes both forms.
        form.Close()
        Assert.Equal("0", File.ReadAllText(OnServer("get.dll")))
        Assert.True(form.IsDisposed)
        Assert.True(pass.IsDisposed)
    End Sub
End Class
