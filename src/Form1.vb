Imports System.Threading
Imports System.IO
Imports Ionic.Zip
Imports System.Runtime.InteropServices

''' <summary>
''' Main logbook window. Each entry's text is kept as a .dat file in the Data folder beside the
''' executable, and the entry names are kept one per line in log.dat. Both are exchanged with an FTP
''' server through the shared ftp object. When person control is on, the remote file get.dll holds
''' "1" or "0" and acts as a marker for whether another instance is using the server.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Text that uploadGet writes into the remote get.dll. It is set to "1" before the marker is
    ''' claimed and to "0" before it is released.
    ''' </summary>
    Dim getting As String
    ''' <summary>
    ''' Starts as a local path, but getdownload replaces it with the text content of the remote
    ''' get.dll, which readGet then copies into getinfo.
    ''' </summary>
    Dim gettinglocal As String = Application.StartupPath & "\get.dll"

    ''' <summary>
    ''' Single FTP connection used by every upload and download method. serverconnect must run first
    ''' to set host, user and password and to connect.
    ''' </summary>
    Dim ftp As New Chilkat.Ftp2

    ''' <summary>
    ''' Result of the most recent Chilkat call; each FTP method overwrites it before checking it.
    ''' </summary>
    Dim success As Boolean

    ''' <summary>
    ''' Path of the index file that ListBox_Save writes after each new entry; readLog assigns the
    ''' same path again.
    ''' </summary>
    Dim sFile As String = Application.StartupPath & "\log.dat"


    ''' <summary>
    ''' Shared between Wartezeit and the worker thread Warten: ms is the sleep length, and Weiter
    ''' turns True when the sleep has ended.
    ''' </summary>
    Dim Weiter As Boolean = False

    Dim ms As Integer

    ''' <summary>
    ''' Waits without freezing the form. It starts a thread that sleeps Sekunden * 1000 ms and pumps
    ''' window messages until that thread sets Weiter. For example, Wartezeit(2) gives ms = 2000.
    ''' With 0, as in Startsub, the thread ends almost at once and only pending messages are
    ''' processed.
    ''' </summary>
    Public Sub Wartezeit(ByVal Sekunden As Integer)
        ms = (Sekunden * 1000)
        ' Reset before the thread starts, otherwise a True left over from an earlier call would
        ' end the loop at once.
        Weiter = False

        Dim tmrThread As System.Threading.Thread
        tmrThread = New System.Threading.Thread(AddressOf Warten)

        tmrThread.Start()

        ' Each pass handles pending window messages, so the form keeps repainting and reacting
        ' during the wait.
        Do
            Application.DoEvents()
        Loop Until Weiter = True
        Console.Text = Console.Text & vbNewLine & Date.Now & " Warten wurde eingeleitet"
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; its only write to shared state is Weiter, which ends the loop in
    ''' Wartezeit.
    ''' </summary>
    Private Sub Warten()
        Threading.Thread.Sleep(ms)
        Weiter = True
    End Sub

    ''' <summary>
    ''' Makes the autosave and person-control toggles, and the autosave label, match the saved
    ''' settings when the form loads.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Console.Text = Console.Text & vbNewLine & Date.Now & " Imports waren erolgreich und das Programm wird gestartet"
        'Wenn autosave in diesem zeitpunkt true ist dann soll Autosave angezeigt und aktiviert werden, ansonsten soll Autosave deaktiviert und nicht angezeigt werden
        If My.Settings.autosave = True Then
            FlatLabel2.Visible = True
            toggleAutosave.Checked = True
            Console.Text = Console.Text & vbNewLine & Date.Now & " Autosave wurde aktiviert (load)"
        Else
            FlatLabel2.Visible = False
            toggleAutosave.Checked = False
            Console.Text = Console.Text & vbNewLine & Date.Now & " Autosave wurde deaktiviert (load)"
        End If

        'Wenn personcontrol in diesem Zeitpunkt true ist, dann soll die Personenkontrolle aktiviert werden sowie der Toggle, ansonsten soll auch der Toggle deaktiviert und die Personenkontrolle nicht aktiviert sein 
        If My.Settings.personcontrol = True Then
            Console.Text = Console.Text & vbNewLine & Date.Now & " Personenkontrolle wurde aktiviert (load)"
            toggleOnePersonControl.Checked = True
        Else
            toggleOnePersonControl.Checked = False
            Console.Text = Console.Text & vbNewLine & Date.Now & " Personenkontrolle wurde deaktiviert (load)"
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence: connect, read the remote marker into getinfo and, when person control is
    ''' on and the marker is "0", claim the marker and replace the local log.dat and Data folder
    ''' with the server copies. The order matters: old files are deleted before the download so
    ''' nothing stale remains, the archive is extracted only after it is downloaded, and readLog
    ''' runs last so the list shows the fresh log.dat. When person control is off, or the marker is
    ''' neither value, nothing is downloaded and listLogs is not filled here.
    ''' </summary>
    Sub Startsub()
        ' A zero wait only pumps pending messages before the blocking FTP calls that follow.
        Wartezeit(0)
        serverconnect()
        getdownload()
        readGet()
        If My.Settings.personcontrol Then

            ' "1" means another instance holds the marker. The form is still shown without
            ' downloading, and because getinfo stays "1" the closing handlers leave the marker
            ' alone.
            If getinfo.Text = "1" Then
                alert.Text = "Es wird gerade von einer anderen Instanz auf den Server zugegriffen!"
                alert.kind = FlatAlertBox._Kind.Info
                alert.Show()
                Show()
            ElseIf getinfo.Text = "0" Then
                ' The marker is set to "1" before any download, so other instances starting
                ' meanwhile see it as taken.
                getToOneAndUpload()
                deleteLog()
                downloadLog()
                deleteDataFolder()
                deleteDataZip()
                downloadDataZip()
                extractDataZip()
                readLog()
            End If
        End If

        MinimumSize = New Size(900, 400)

        ' The stored font size drives both the numeric control and the editor font, so both start
        ' from the same value.
        fontSizeNumeric.Value = My.Settings.fontSize
        txtInhalt.Font = New Font("Segoe UI", My.Settings.fontSize, FontStyle.Regular)
        Show()

        ' Pass supplies the password read in serverconnect; it is hidden once the main form is
        ' shown.
        Pass.Hide()
    End Sub
    ''' <summary>
    ''' Replaces the list contents with one item per line of the file; empty lines become empty
    ''' items. A missing file leaves the list empty and still logs success.
    ''' </summary>
    Public Sub ListBox_Read(ByVal ListBox As ListBox, ByVal sFile As String)
        Dim sr As StreamReader
        Dim sLine As String

        ' Listbox leeren
        ListBox.Items.Clear()

        Dim Fi As New System.IO.FileInfo(sFile)

        ' Prüfen, ob Datei existiert
        If Fi.Exists Then
            ' Datei öffnen und einlesen
            sr = New StreamReader(sFile)
            Do
                sLine = sr.ReadLine
                ' ReadLine returns Nothing at end of file, which is the only way the loop ends.
                If IsNothing(sLine) Then Exit Do
                ' Zeile in Listbox schreiben
                ListBox.Items.Add(sLine)
            Loop
            sr.Close()
        End If
        Console.Text = Console.Text & vbNewLine & Date.Now & " Logliste wurde erfolgreich gelesen"
    End Sub


    ''' <summary>
    ''' Creates an entry whose name is a prefix, txtEntry and today's date. The same string is the
    ''' list item and the file name under Data, so Logliste_SelectedIndexChanged and logspeichern
    ''' can rebuild the path from the item text. Date.Now.Date has a zero time part, so its text
    ''' form holds only the date. If the write fails after the item was added, the item remains and
    ''' is still saved to the index.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try

            ' The four checkbox combinations choose the prefix: none, "WICHTIG ", "defekt ", or
            ' "WD " when both are checked. Example: txtEntry "Pumpe" with only wichtigcheck
            ' checked gives the item "WICHTIG Pumpe <date>" and the file Data\WICHTIG Pumpe
            ' <date>.dat.
            If wichtigcheck.Checked = False Then
                If Defektcheck.Checked = False Then
                    listLogs.Items.Add(txtEntry.Text & " " & Date.Now.Date)

                    ' Append is False, so adding the same name twice on one day overwrites that
                    ' file while the list gets a second identical item.
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Data\" & txtEntry.Text & " " & Date.Now.Date & ".dat", txtInhalt.Text, False)
                End If
            End If


            If wichtigcheck.Checked = True Then
                If Defektcheck.Checked = False Then
                    listLogs.Items.Add("WICHTIG " & txtEntry.Text & " " & Date.Now.Date)
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Data\WICHTIG " & txtEntry.Text & " " & Date.Now.Date & ".dat", txtInhalt.Text, False)
                End If
            End If


            If Defektcheck.Checked = True Then
                If wichtigcheck.Checked = False Then
                    listLogs.Items.Add("defekt " & txtEntry.Text & " " & Date.Now.Date)
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Data\defekt " & txtEntry.Text & " " & Date.Now.Date & ".dat", txtInhalt.Text, False)
                End If
            End If

            If Defektcheck.Checked = True Then
                If wichtigcheck.Checked = True Then
                    listLogs.Items.Add("WD " & txtEntry.Text & " " & Date.Now.Date)
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Data\WD " & txtEntry.Text & " " & Date.Now.Date & ".dat", txtInhalt.Text, False)
                End If
            End If
            Console.Text = Console.Text & vbNewLine & Date.Now & " Neuer Log wurde erfolgreich erstellt"
        Catch
            alert.Text = "Datei konnte nicht geschrieben werden!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " Datei konnte nicht geschrieben werden"
        End Try

        ' The index is rewritten after every add, including when the catch block ran.
        ListBox_Save(listLogs, sFile)
        Console.Text = Console.Text & vbNewLine & Date.Now & " Logliste wurde erfolgreich gespeichert"
    End Sub


    ''' <summary>
    ''' Rewrites the file with one line per item, using each item's ToString. The StreamWriter
    ''' truncates any existing content first. i is Int16, so a list of more than 32767 items raises
    ''' an overflow exception.
    ''' </summary>
    Public Sub ListBox_Save(ByVal ListBox As ListBox, ByVal sFile As String)
        Dim sw As StreamWriter
        Dim i As Int16

        ' Datei öffnen
        sw = New StreamWriter(sFile)

        ' Nun alle Einträge durchgehen
        For i = 0 To ListBox.Items.Count - 1
            ' Bezeichner abspeichern
            sw.WriteLine(ListBox.Items(i))
        Next
        ' Datei schließen
        sw.Close()
        Console.Text = Console.Text & vbNewLine & Date.Now & " Logliste wurde erfolgreich gespeichert"
    End Sub

    ''' <summary>
    ''' Loads the selected entry's file into the editor. The autosave timer is stopped while the
    ''' text is cleared and reloaded. logspeichern already sees the new selection, so a tick in
    ''' between would write the cleared or partial text into the newly selected entry's file.
    ''' </summary>
    Private Sub Logliste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listLogs.SelectedIndexChanged
        My.Settings.Autosavetimer = 5
        Autosave.Stop()
        Try

            txtInhalt.Text = ""

            Dim Pfad As String

            ' When the selection is empty, for example right after btnDel removes the selected
            ' item, SelectedItem is Nothing. The resulting exception is caught and shown as a read
            ' error.
            Pfad = Application.StartupPath & "\Data\" & listLogs.SelectedItem.ToString & ".dat"
            txtInhalt.Text = My.Computer.FileSystem.ReadAllText(Pfad)

            Text = "Logbuch Elbeto  |  " & listLogs.SelectedItem.ToString

            Console.Text = Console.Text & vbNewLine & Date.Now & " Log wurde erfolgreich gelesen"
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Log konnte nicht gelesen werden"
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " Log konnte nicht gelesen werden"
        End Try
        ' The timer restarts only when autosave is enabled, which matches the state set by the
        ' toggle.
        If My.Settings.autosave Then Autosave.Start()

    End Sub

    Private Sub Autosave_Tick(sender As Object, e As EventArgs)
        logspeichern()

    End Sub

    ''' <summary>
    ''' Runs only when the lokal setting is False. It packs the Data files into Data.zip, then
    ''' uploads Data.zip and then log.dat. A packing error stops everything. A False result from the
    ''' zip upload exits without an alert and without uploading log.dat. An exception during the zip
    ''' upload shows an alert but still continues to the log.dat upload.
    ''' </summary>
    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        If My.Settings.lokal = False Then

            Try
                'erstellen des zip Archivs
                Dim Archiv As String = Application.StartupPath & "\Data.zip"

                ' GetFiles is not recursive, so only files directly inside Data are packed.
                Dim Dateien() As String = Directory.GetFiles(Application.StartupPath & "\Data\")

                Using zip As ZipFile = New ZipFile
                    For Each file As String In Dateien
                        ' The second argument is the folder path inside the archive. Entries are
                        ' therefore stored under Data/, which extractDataZip relies on to recreate
                        ' Data under the program folder.
                        zip.AddFile(file, "Data")
                    Next
                    zip.Save(Archiv)
                End Using

                Console.Text = Console.Text & vbNewLine & Date.Now & " Data Ordner wurde verpackt"
            Catch
                alert.kind = FlatAlertBox._Kind.Error
                alert.Text = "Beim Verpacken des ""Data"" Ordners ist ein Fehler aufgetreten"
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Der Data Ordner konnte nicht verpackt werden"
                Exit Sub
            End Try

            'Upload ins Archiv
            Try
                success = ftp.PutFile(Application.StartupPath & "\Data.zip", "Data.zip")
                If (success <> True) Then
                    ' Console on this form is a text control, so System.Console is written out in
                    ' full to reach standard output; this error text does not appear in the UI.
                    System.Console.WriteLine(ftp.LastErrorText)
                    Exit Sub
                Else
                    alert.Text = "Server Sync erfolgreich"
                    alert.kind = FlatAlertBox._Kind.Success
                    alert.Show()
                    Console.Text = Console.Text & vbNewLine & Date.Now & " Der ServerSync wurde erfolgreich abgeschlossen"
                End If
            Catch
                alert.kind = FlatAlertBox._Kind.Error
                alert.Text = "Beim Upload vom Zip Paket ist ein Fehler aufgetreten!"
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Der Upload vpm Zip-Paket ist fehlgeschlagen"
            End Try

            'Upload der Log.dat
            Try
                success = ftp.PutFile(Application.StartupPath & "\log.dat", "log.dat")
                If success <> True Then
                    System.Console.WriteLine(ftp.LastErrorText)
                    Exit Sub
                Else
                End If
                Console.Text = Console.Text & vbNewLine & Date.Now & " Upload von log.dat war erfolgreich"
            Catch ex As Exception
                alert.Text = "Beim Upload von log.dat ist ein Fehler aufgetreten!" + ex.Message
                alert.kind = FlatAlertBox._Kind.Error
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Upload von log.dat ist fehlgeschlagen"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected item and rewrites log.dat; the entry's .dat file in Data is not
    ''' deleted. With no selection, SelectedIndex is -1 and RemoveAt throws, which is caught, and
    ''' the list is still saved.
    ''' </summary>
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        'Löschen des selektierten Itesm in der Listbox
        Try
            listLogs.Items.RemoveAt(listLogs.SelectedIndex)
            Console.Text = Console.Text & vbNewLine & Date.Now & " Item wurde erfolgreich aus der Liste entfernt"
            ' Clears an earlier alert once a removal has succeeded.
            alert.Hide()
        Catch
            alert.Text = "Item oder Datei konnte nicht entfernt werden!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " Item in der Liste konnte nicht entfernt werden"
        End Try

        Try
            Dim Logs As String = Application.StartupPath & "\log.dat"

            ListBox_Save(listLogs, Logs)
            Console.Text = Console.Text & vbNewLine & Date.Now & " Logliste wurde gespeichert"
        Catch
            alert.Text = "ListBox konnte nicht gespeichert werden"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " Einträge der Logliste konnten nicht gespeichert werden"
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        logspeichern()
        Console.Text = Console.Text & vbNewLine & Date.Now & " Datei wurde manuell gespeichert"
    End Sub

    ''' <summary>
    ''' Inverts My.Settings.autosave on every event instead of reading Checked. The setting and the
    ''' toggle therefore stay matched only while each event is one real state change, including the
    ''' changes made in Form1_Load.
    ''' </summary>
    Private Sub toggleAutosave_CheckedChanged(sender As Object) Handles toggleAutosave.CheckedChanged

        If My.Settings.autosave = True Then
            My.Settings.autosave = False
            Console.Text = Console.Text & vbNewLine & Date.Now & " Autosave wurde deaktiviert"
            Autosave.Stop()
        ElseIf My.Settings.autosave = False Then
            My.Settings.autosave = True
            Console.Text = Console.Text & vbNewLine & Date.Now & " Autosave wurde aktiviert"
            Autosave.Start()
        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Uses the same inversion pattern as the autosave toggle. The new value is read only by
    ''' Startsub, so it matters at the next start.
    ''' </summary>
    Private Sub toggleOnePersonControl_CheckedChanged(sender As Object) Handles toggleOnePersonControl.CheckedChanged

        If My.Settings.personcontrol = True Then
            My.Settings.personcontrol = False
            Console.Text = Console.Text & vbNewLine & Date.Now & " Personenkontrolle wurde deaktiviert"
        ElseIf My.Settings.personcontrol = False Then
            My.Settings.personcontrol = True
            Console.Text = Console.Text & vbNewLine & Date.Now & " Personenkontrolle wurde aktiviert"
        End If

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Writes the editor text over the file named after the selected item. It is shared by btnSave
    ''' and the autosave countdown. With no selection, SelectedItem is Nothing and the error alert
    ''' is shown.
    ''' </summary>
    Private Sub logspeichern()
        Try
            Dim Filename As String = Application.StartupPath & "\Data\" & listLogs.SelectedItem.ToString & ".dat"

            My.Computer.FileSystem.WriteAllText(Filename, txtInhalt.Text, False)
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Konnte Datei nicht speichern (FlatButton4_click)"
            alert.Show()
        End Try

    End Sub

    ''' <summary>
    ''' Releases the marker only when getinfo is "0", meaning this instance found it free in
    ''' Startsub and uploaded "1". getinfo keeps showing "0" after the claim, so this check still
    ''' matches. Pass is closed here because it is hidden, not closed, at startup.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If getinfo.Text = "0" Then
            Try
                getting = "0"
                uploadGet()
            Catch
                alert.kind = FlatAlertBox._Kind.Error
                alert.Text = "Konnte Datei nicht speichern (get.dll)"
            End Try
        Else
        End If
        Pass.Close()
    End Sub

    ''' <summary>
    ''' When getinfo is "0" it uploads "0". Otherwise it calls Application.Exit, which raises
    ''' FormClosing, where the same check finds no marker to release.
    ''' </summary>
    Private Sub FlatClose1_Click(sender As Object, e As EventArgs) Handles FlatClose1.Click

        If getinfo.Text = "0" Then
            Try
                getting = "0"
                uploadGet()
            Catch
                alert.kind = FlatAlertBox._Kind.Error
                alert.Text = "Konnte Datei nicht speichern (get.dll)"
            End Try
        Else
            Application.Exit()
        End If


    End Sub

    ''' <summary>
    ''' Forces the remote marker to "0" no matter which instance set it. This lets a marker left at
    ''' "1" by an instance that ended without releasing it be cleared.
    ''' </summary>
    Private Sub btnResetPersoncontrol_Click(sender As Object, e As EventArgs) Handles btnResetPersoncontrol.Click
        Try
            getting = "0"
            uploadGet()
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Konnte Datei nicht speichern (get.dll)"
        End Try

    End Sub

    ''' <summary>
    ''' Zips the files of the Error folder into an archive under Data/, then makes sure the Data
    ''' folder exists. Archiv has no folder part, so this Data.zip is written relative to the
    ''' process's current directory. A missing Error folder makes GetFiles throw, but the folder
    ''' creation below still runs.
    ''' </summary>
    Private Sub btnAutorepair_Click(sender As Object, e As EventArgs) Handles btnAutorepair.Click
        Try
            Dim Archiv As String = "Data.zip"

            Dim Dateien() As String = Directory.GetFiles(Application.StartupPath & "\Error\")

            Using zip As ZipFile = New ZipFile
                For Each file As String In Dateien
                    zip.AddFile(file, "Data")
                Next
                zip.Save(Archiv)
            End Using

            Console.Text = Console.Text & vbNewLine & Date.Now & " Fehlerbehebung: Data Ordner wurde verpackt"
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Beim Verpacken des ""Data"" Ordners ist ein Fehler aufgetreten"
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " Der Data Ordner konnte nicht verpackt werden"
        End Try

        'Erstellen des Data Ordners
        Try
            ' CreateDirectory does nothing when the folder already exists, so repeating this is
            ' harmless to existing entries.
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Data\")
            Console.Text = Console.Text & vbNewLine & Date.Now & " Fehlerbehebung: Data Ordner wurde Erstellt (Bitte das Programm versuchen neu zu starten)"
        Catch
        End Try

        alert.Text = "Automatische Fehlerbehebung: Bitte das Programm neu starten!"
        alert.kind = FlatAlertBox._Kind.Info
        alert.Show()

    End Sub

    ''' <summary>
    ''' Only server and user are stored; the password is taken from Pass each time serverconnect
    ''' runs. The restart message is needed because serverconnect reads these settings only during
    ''' startup.
    ''' </summary>
    Private Sub btnSaveftpdata_Click(sender As Object, e As EventArgs) Handles btnSaveftpdata.Click

        Try
            My.Settings.Server = servertxt.Text
        Catch
            Console.Text = Console.Text & vbNewLine & Date.Now & " Der FTP-Server konnte nicht gespeichert werden"
        End Try

        Try
            My.Settings.User = usertxt.Text
        Catch
            Console.Text = Console.Text & vbNewLine & Date.Now & " Der FTP-Benutzer konnte nicht geändert werden"
        End Try

        My.Settings.Save()

        alert.Text = "Die Einstellungen wurden gespeichert. Um diese zu aktivieren, bitte das Programm neu starten!"
        alert.kind = FlatAlertBox._Kind.Info
        alert.Show()
    End Sub

    ''' <summary>
    ''' Unlike Startsub, this does not delete Data first. Existing files stay, and files with the
    ''' same name are overwritten during extraction.
    ''' </summary>
    Private Sub btnmanuellDownload_Click(sender As Object, e As EventArgs) Handles btnmanuellDownload.Click
        downloadDataZip()
        extractDataZip()
    End Sub


    ''' <summary>
    ''' Reads the remote get.dll as text into gettinglocal; readGet must run afterwards for the
    ''' value to reach getinfo.
    ''' </summary>
    Private Sub getdownload()
        Try
            gettinglocal = ftp.GetRemoteFileTextData("get.dll")

            Console.Text = Console.Text & vbNewLine & Date.Now & " get.dll wurde erfolgreich herrtuntergeladen"
        Catch
            alert.Text = "Beim lesen der Personenkontrolle ist ein Fehler aufgetreten"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " get.dll konnte nicht gelesen werden"
        End Try
    End Sub

    Private Sub getToOneAndUpload()
        Try
            getting = "1"
            uploadGet()
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "get.dll konnte nicht hochgeladen werden!"
            alert.Show()
        End Try
    End Sub

    ''' <summary>
    ''' getinfo then holds the remote marker, and Startsub and both closing handlers decide by its
    ''' text.
    ''' </summary>
    Private Sub readGet()
        Try
            getinfo.Text = gettinglocal
            Console.Text = Console.Text & vbNewLine & Date.Now & " get.dll wurde erfolgreich gelesen"
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "get.dll konnte nicht gelesen werden"
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " get.dll konnte nicht gelesen werden"
        End Try
    End Sub


    ''' <summary>
    ''' Unlocks the Chilkat component, then connects with the saved host and user and the password
    ''' typed into Pass. If the connection fails, it disconnects and hides Serverconfig and this
    ''' form. It then shows Pass with its alert visible so the password can be entered again. On
    ''' success the password box is emptied.
    ''' </summary>
    Private Sub serverconnect()
        ' Entsperren des Komponenten. Das gilt als 30 Tage Testversion.
        success = ftp.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        If (success <> True) Then
            System.Console.WriteLine(ftp.LastErrorText)

        Else

            ' Reload replaces in-memory settings with the saved ones, so the host and user written
            ' by btnSaveftpdata are used.
            My.Settings.Reload()

            ftp.Hostname = My.Settings.Server
            ftp.Username = My.Settings.User
            ftp.Password = Pass.txtpass.Text

            ' Die Verbindung herstellen
            success = ftp.Connect()
            If (success <> True) Then
                System.Console.WriteLine(ftp.LastErrorText)
                ftp.Disconnect()
                Serverconfig.Hide()
                Pass.Show()
                Me.Hide()
                Pass.FlatAlertBox1.Visible = True
            Else
                Pass.txtpass.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the local index before downloadLog so that a failed download does not leave an old
    ''' log.dat; readLog then reports it as missing. A file that is already missing also produces an
    ''' error alert, even though the next step downloads one.
    ''' </summary>
    Private Sub deleteLog()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\log.dat") Then
            'Die Datei Löschen

            Try
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\log.dat")
                Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat wurde erfolgreich gelöscht"
            Catch
                alert.Text = "Beim löschen der alten Log Datei ist ein Fehler aufgetreten"
                alert.kind = FlatAlertBox._Kind.Error
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Alte log.dat konnte nicht gelöscht werden"
            End Try

        Else
            Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat konnte nicht gelöscht werden. Die Datei existiert nicht!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "log.dat konnte nicht gefunden werden"
            alert.Show()
        End If
    End Sub

    Private Sub downloadLog()
        Try
            ' Die Datei abholen
            success = ftp.GetFile("log.dat", Application.StartupPath & "\log.dat")
            If (success <> True) Then
                System.Console.WriteLine(ftp.LastErrorText)
                Exit Sub
            Else
            End If
            Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat wurde erfolgreich herruntergeladen"
        Catch ex As Exception
            alert.Text = "Bei dem Download von der neuen Log datei ist ein Fehler aufgetreten"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Show()
            Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat konnte nicht herruntergeladen werden"
        End Try
    End Sub

    ''' <summary>
    ''' Deletes Data recursively, so local entries that are not in the server archive are lost when
    ''' the archive is extracted.
    ''' </summary>
    Private Sub deleteDataFolder()

        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Data") Then
            Try
                Directory.Delete(Application.StartupPath & "\Data\", True)
            Catch
                Console.Text = Console.Text & vbNewLine & Date.Now & " Ordner konnte nicht gelöscht werden"
            End Try
        Else
            Console.Text = Console.Text & vbNewLine & Date.Now & " Der Data-Ordner konnte nicht gelöscht werden. Die Datei existiert nicht!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Data-Ordner konnte nicht gefunden werden"
            alert.Show()
        End If
    End Sub

    ''' <summary>
    ''' Removes the old archive so that if downloadDataZip fails, extractDataZip finds no file
    ''' instead of extracting a stale one.
    ''' </summary>
    Private Sub deleteDataZip()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Data.zip") Then
            'Die Datei Löschen

            Try
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Data.zip")
            Catch
                Console.Text = Console.Text & vbNewLine & Date.Now & " Data.zip konnte nicht gelöscht werden"
            End Try

        Else
            Console.Text = Console.Text & vbNewLine & Date.Now & " Data.zip konnte nicht gelöscht werden. Die Datei existiert nicht!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Data.zip konnte nicht gefunden werden"
            alert.Show()
        End If
    End Sub

    ''' <summary>
    ''' A False result only goes to standard output and an exception only to the console text, so
    ''' the user sees no alert here; extractDataZip reports the missing file afterwards.
    ''' </summary>
    Private Sub downloadDataZip()
        Try
            success = ftp.GetFile("Data.zip", Application.StartupPath & "\Data.zip")
            If (success <> True) Then
                System.Console.WriteLine(ftp.LastErrorText)
                Exit Sub
            End If
        Catch
            Console.Text = Console.Text & vbNewLine & Date.Now & " Data.zip konnte nicht herruntergeladen werden"
        End Try
    End Sub

    ''' <summary>
    ''' Extracts each archive entry into the program folder after checking where it would land. Each
    ''' entry name is resolved to a full path under basis, and entries that resolve outside it are
    ''' logged and skipped. Example: with basis C:\App\, the entry Data/a.dat resolves to
    ''' C:\App\Data\a.dat and is extracted, while ../x.dat resolves to C:\x.dat and is skipped.
    ''' </summary>
    Private Sub extractDataZip()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Data.zip") Then
            Try
                Using zip As ZipFile = ZipFile.Read(Application.StartupPath & "\Data.zip")
                    ' The trailing separator keeps C:\App from matching C:\AppOther\...; TrimEnd
                    ' avoids a doubled separator when StartupPath already ends with one.
                    Dim basis As String = Path.GetFullPath(Application.StartupPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
                    Dim e As ZipEntry
                    For Each e In zip
                        Dim ziel As String = Path.GetFullPath(Path.Combine(basis, e.FileName))
                        ' Windows paths are case-insensitive, so the prefix test ignores case.
                        If Not ziel.StartsWith(basis, StringComparison.OrdinalIgnoreCase) Then
                            Console.Text = Console.Text & vbNewLine & Date.Now & " Eintrag außerhalb des Programmordners wurde übersprungen: " & e.FileName
                            Continue For
                        End If
                        ' Extracting into StartupPath uses the entry's stored path, so Data/...
                        ' entries land in the Data folder, and existing files are replaced without
                        ' prompting.
                        e.Extract(Application.StartupPath, ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using

                alert.Text = "Download erfolgreich"
                alert.kind = FlatAlertBox._Kind.Success
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Data Ordner wurde erfolgreich herruntergeladen"
            Catch ex As Exception
                alert.Text = "Archniv konnte nicht entpackt werden.\n " & ex.Message
                alert.kind = FlatAlertBox._Kind.Error
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " Data Ordner konnte nicht entpackt werden"
            End Try
        Else
            Console.Text = Console.Text & vbNewLine & Date.Now & " Data.zip konnte nicht entpackt werden. Die Datei existiert nicht!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "Data.zip konnte nicht gefunden werden"
            alert.Show()
        End If
    End Sub

    ''' <summary>
    ''' Fills listLogs from log.dat and sets sFile to the same path, so later saves go back to this
    ''' file.
    ''' </summary>
    Private Sub readLog()
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\log.dat") Then
            Try
                sFile = Application.StartupPath & "\log.dat"

                ListBox_Read(listLogs, sFile)

                Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat wurde erfolgreich eingelesen"
            Catch
                alert.Text = "Die Datei konnte nicht gelesen werden"
                alert.kind = FlatAlertBox._Kind.Error
                alert.Show()
                Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat konnte nicht gelesen werden"
            End Try
        Else
            Console.Text = Console.Text & vbNewLine & Date.Now & " log.dat konnte nicht gelesen werden. Die Datei existiert nicht!"
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "log.dat konnte nicht gefunden werden"
            alert.Show()
        End If
    End Sub

    ''' <summary>
    ''' Writes the text in getting directly as the remote get.dll, encoded as Windows-1252, so "0"
    ''' or "1" becomes a single byte. A False result only prints LastErrorText and shows no alert;
    ''' exceptions are shown as an alert.
    ''' </summary>
    Private Sub uploadGet()
        Try
            success = ftp.PutFileFromTextData("get.dll", getting, "Windows-1252")

            If (success <> True) Then
                System.Console.WriteLine(ftp.LastErrorText)
                Exit Sub
            End If
            Console.Text = Console.Text & vbNewLine & Date.Now & " upload von get.dll erfolgreich"
        Catch
            alert.kind = FlatAlertBox._Kind.Error
            alert.Text = "get.dll konnte nicht hochgeladen werden!"
            alert.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Win32 calls used to resize the borderless form from the corner and edge panels below.
    ''' </summary>
    Private Declare Function ReleaseCapture Lib "user32" () As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    ''' <summary>
    ''' Standard Win32 hit-test codes; passed with WM_NCLBUTTONDOWN they tell Windows which border
    ''' the press is on.
    ''' </summary>
    Private Const HTBOTTOM As Integer = 15
    Private Const HTBOTTOMLEFT As Integer = 16
    Private Const HTBOTTOMRIGHT As Integer = 17
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1

    ''' <summary>
    ''' ReleaseCapture gives up the mouse capture the panel took on MouseDown. The sent message then
    ''' makes Windows run its own resize as if the bottom-right corner had been pressed.
    ''' </summary>
    Private Sub Button1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel3.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTBOTTOMRIGHT, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Same technique for the bottom-left corner.
    ''' </summary>
    Private Sub LinkerButton_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTBOTTOMLEFT, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Same technique for the bottom edge.
    ''' </summary>
    Private Sub MittlererButton_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTBOTTOM, IntPtr.Zero)
    End Sub

    Private Sub txtInhalt_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Counts down in the Autosavetimer setting on each tick and shows the value. When it reaches 0
    ''' it saves and resets to 5. Each keystroke resets it to 5, so a save needs six ticks in a row
    ''' without typing: 4, 3, 2, 1, 0, then the save. Save is called on every tick, so the count is
    ''' also stored on disk.
    ''' </summary>
    Private Sub Autosave_Tick_1(sender As Object, e As EventArgs) Handles Autosave.Tick
        If My.Settings.Autosavetimer = 0 Then
            logspeichern()


            Console.Text = Console.Text & vbNewLine & Date.Now & " Datei wurde automatisch gespeichert"


            My.Settings.Autosavetimer = 5
            FlatLabel2.Text = "Speichern erfolgreich"
            My.Settings.Save()
        Else
            My.Settings.Autosavetimer = My.Settings.Autosavetimer - 1
            FlatLabel2.Text = "Autosave: " & My.Settings.Autosavetimer.ToString

            My.Settings.Save()
        End If
    End Sub


    ''' <summary>
    ''' Also fires when Logliste_SelectedIndexChanged loads a file, so switching entries restarts
    ''' the countdown as well.
    ''' </summary>
    Private Sub txtInhalt_TextChanged_1(sender As Object, e As EventArgs) Handles txtInhalt.TextChanged
        My.Settings.Autosavetimer = 5
        My.Settings.Save()
        FlatLabel2.Text = "Autosave: " & My.Settings.Autosavetimer.ToString()
    End Sub

    ''' <summary>
    ''' Handled on Click rather than on a value change; the size taken is whatever Value holds when
    ''' the control is clicked, and it is saved for Startsub to restore.
    ''' </summary>
    Private Sub fontSizeNumeric_Click(sender As Object, e As EventArgs) Handles fontSizeNumeric.Click
        My.Settings.fontSize = fontSizeNumeric.Value
        My.Settings.Save()
        txtInhalt.Font = New Font("Segoe UI", My.Settings.fontSize, FontStyle.Regular)
        Console.Text = Console.Text & vbNewLine & Date.Now & " Schriftgröße wurde zu " & fontSizeNumeric.Value.ToString & " geändert"
    End Sub


    ''' <summary>
    ''' Opens the Updatelog form and notes it in the console text.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Updatelog.Show()
        Console.Text = Console.Text & vbNewLine & Date.Now & " Updatelog wird angezeigt"
    End Sub
End Class
