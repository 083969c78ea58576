' Jobs on the entries and settings, without the server: add, open, save, autosave, delete, settings, font size, about.
Public Class EntryTests
    Inherits ProgramTest

    Sub New(server As FtpServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Writes the entry's file under Data, lists the name and selects it; the tests rely on
    ''' selection loading the file into txtInhalt and making it the target of save and delete.
    ''' </summary>
    Private Function WithEntry(form As Logbuch_V2.Form1, name As String, text As String) As String
        File.WriteAllText(Local("Data/" & name & ".dat"), text)
        form.listLogs.Items.Add(name)
        form.listLogs.SelectedItem = name
        Return Local("Data/" & name & ".dat")
    End Function

    <Fact>
    Public Sub LoadMirrorsTheSettingsIntoTheSwitches()
        ' These are set before Start, so the switches must show the stored settings; personcontrol
        ' is still True from the ProgramTest constructor.
        Settings.autosave = False
        Dim form = Start()
        Assert.False(form.toggleAutosave.Checked)
        Assert.True(form.toggleOnePersonControl.Checked)
        Assert.False(Settings.autosave)
        Assert.True(Settings.personcontrol)
        ' Dropping the default instance makes the next Start build and load a fresh Form1.
        Forms.Form1 = Nothing
        Settings.autosave = True
        Settings.personcontrol = False
        form = Start()
        Assert.True(form.toggleAutosave.Checked)
        Assert.False(form.toggleOnePersonControl.Checked)
        Assert.True(Settings.autosave)
    End Sub

    <Fact>
    Public Sub AddWritesTheEntryWithItsPrefixAndSavesTheList()
        Dim form = Start()
        ' Entry names end in a space and today's date, converted to text in the current culture.
        Dim day = " " & Date.Now.Date
        ' Each tuple is (wichtig, defekt, expected prefix): neither gives no prefix, one alone
        ' gives "WICHTIG " or "defekt ", and both give "WD "; so the second pass should write
        ' "Data/WICHTIG Pumpe <date>.dat" holding "Text WICHTIG ".
        For Each c In {(False, False, ""), (True, False, "WICHTIG "), (False, True, "defekt "), (True, True, "WD ")}
            form.wichtigcheck.Checked = c.Item1
            form.Defektcheck.Checked = c.Item2
            form.txtEntry.Text = "Pumpe"
            form.txtInhalt.Text = "Text " & c.Item3
            Click(form.btnAdd)
            Assert.Equal("Text " & c.Item3, File.ReadAllText(Local("Data/" & c.Item3 & "Pumpe" & day & ".dat")))
        Next
        Dim names = {"Pumpe" & day, "WICHTIG Pumpe" & day, "defekt Pumpe" & day, "WD Pumpe" & day}
        Assert.Equal(names, form.listLogs.Items.Cast(Of String)())
        ' The list and log.dat both hold the four names in the order they were added.
        Assert.Equal(names, File.ReadAllLines(Local("log.dat")))
        Assert.False(form.alert.Visible)

        ' Without the Data folder the write fails, and the form is expected to show the alert
        ' instead of throwing.
        Directory.Delete(Local("Data"), True)
        Click(form.btnAdd)
        Assert.True(form.alert.Visible)
        Assert.Equal("Datei konnte nicht geschrieben werden!", form.alert.Text)
    End Sub

    <Fact>
    Public Sub OpenShowsTheEntryOrAnAlert()
        Dim form = Start()
        WithEntry(form, "Motor 01.02.2026", "Öl gewechselt")
        Assert.Equal("Öl gewechselt", form.txtInhalt.Text)
        ' The title is a fixed prefix followed by the selected entry's name.
        Assert.Equal("Logbuch Elbeto  |  Motor 01.02.2026", form.Text)
        Assert.False(form.alert.Visible)

        form.listLogs.Items.Add("fehlt")
        form.listLogs.SelectedItem = "fehlt"
        Assert.True(form.alert.Visible)
        Assert.Equal("Log konnte nicht gelesen werden", form.alert.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditorIntoTheSelectedEntry()
        Dim form = Start()
        Dim file = WithEntry(form, "Motor", "alt")
        form.txtInhalt.Text = "neu"
        Click(form.btnSave)
        Assert.Equal("neu", IO.File.ReadAllText(file))
        Assert.False(form.alert.Visible)

        Directory.Delete(Local("Data"), True)
        Click(form.btnSave)
        Assert.True(form.alert.Visible)
        Assert.Equal("Konnte Datei nicht speichern (FlatButton4_click)", form.alert.Text)
    End Sub

    <Fact>
    Public Sub AutosaveCountsDownSavesAtZeroAndFollowsItsSwitch()
        Dim form = Start()
        Dim file = WithEntry(form, "Motor", "alt")
        Assert.True(form.Autosave.Enabled)
        ' Text set on the inner TextBox counts as typing and restarts the countdown at 5; three
        ' ticks bring the label to 2, and typing again resets it to 5.
        form.txtInhalt.Controls(0).Text = "neu"
        For i = 1 To 3
            Raise(form.Autosave, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal("Autosave: 2", form.FlatLabel2.Text)
        form.txtInhalt.Controls(0).Text = "neuer"
        Assert.Equal("Autosave: 5", form.FlatLabel2.Text)
        For i = 1 To 5
            Raise(form.Autosave, "OnTick", EventArgs.Empty)
        Next
        ' Five ticks only run the count down; the file keeps "alt" until the sixth tick after
        ' typing saves it.
        Assert.Equal("alt", IO.File.ReadAllText(file))
        Raise(form.Autosave, "OnTick", EventArgs.Empty)
        Assert.Equal("neuer", IO.File.ReadAllText(file))
        Assert.Equal("Speichern erfolgreich", form.FlatLabel2.Text)

        ' One click turns the setting and the timer off together; a second click turns both back
        ' on.
        Click(form.toggleAutosave)
        Assert.False(Settings.autosave)
        Assert.False(form.Autosave.Enabled)
        Click(form.toggleAutosave)
        Assert.True(Settings.autosave)
        Assert.True(form.Autosave.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedEntryFromTheList()
        Dim form = Start()
        WithEntry(form, "bleibt", "")
        WithEntry(form, "weg", "")
        ' log.dat is written by hand so that the test sees delete rewrite it without the removed
        ' name, "weg", which WithEntry selected last.
        File.WriteAllLines(Local("log.dat"), {"bleibt", "weg"})
        Click(form.btnDel)
        Assert.Equal({"bleibt"}, form.listLogs.Items.Cast(Of String)())
        Assert.Equal({"bleibt"}, File.ReadAllLines(Local("log.dat")))

        form.listLogs.ClearSelected()
        Click(form.btnDel)
        Assert.True(form.alert.Visible)
        Assert.Equal("Item oder Datei konnte nicht entfernt werden!", form.alert.Text)
    End Sub

    <Fact>
    Public Sub FtpSettingsAreKept()
        Dim form = Start()
        form.servertxt.Text = "ftp.example.test"
        form.usertxt.Text = "elbeto"
        Click(form.btnSaveftpdata)
        ' Reload reads the stored settings back, so these checks see what the button saved rather
        ' than what is held in memory.
        Settings.Reload()
        Assert.Equal("ftp.example.test", Settings.Server)
        Assert.Equal("elbeto", Settings.User)
    End Sub

    <Fact>
    Public Sub FontSizeStepsWithinItsBoundsAndIsKept()
        Dim form = Start()
        Dim numeric = form.fontSizeNumeric
        numeric.Value = 10
        ' A press is a mouse down at x, which steps the value, followed by a Click, on which the
        ' form saves it; x = Width - 5 lies in the "+" zone and Width - 30 in the "-" zone.
        Dim press = Sub(x As Integer)
                        Raise(numeric, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 5, 0))
                        Click(numeric)
                    End Sub
        press(numeric.Width - 5)
        Assert.Equal(11, numeric.Value)
        Settings.Reload()
        Assert.Equal(11, Settings.fontSize)
        Assert.Equal(11.0F, form.txtInhalt.Font.Size)
        ' A fast second press arrives as a mouse down with two clicks, which steps 11 to 12, and
        ' then as DoubleClick instead of Click; FlatNumeric passes that on as a click, so 12 is
        ' saved too.
        Raise(numeric, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 2, numeric.Width - 5, 5, 0))
        Raise(numeric, "OnDoubleClick", EventArgs.Empty)
        Settings.Reload()
        Assert.Equal(numeric.Value, Settings.fontSize)

        numeric.Value = numeric.Maximum
        press(numeric.Width - 5)
        Assert.Equal(numeric.Maximum, numeric.Value)
        numeric.Value = numeric.Minimum
        press(numeric.Width - 30)
        Assert.Equal(numeric.Minimum, numeric.Value)
    End Sub

    <Fact>
    Public Sub OnePersonSwitchFlipsAndSavesTheSetting()
        Dim form = Start()
        Click(form.toggleOnePersonControl)
        Settings.Reload()
        Assert.False(Settings.personcontrol)
        Click(form.toggleOnePersonControl)
        Settings.Reload()
        Assert.True(Settings.personcontrol)
    End Sub

    <Fact>
    Public Sub AutomaticRepairPacksErrorAndCreatesData()
        Dim form = Start()
        ' Data is gone and Error holds one file; repair should recreate Data and pack Error's
        ' files into Data.zip under the folder name Data.
        Directory.Delete(Local("Data"), True)
        Directory.CreateDirectory(Local("Error"))
        File.WriteAllText(Local("Error/kaputt.dat"), "x")
        Click(form.btnAutorepair)
        Assert.True(Directory.Exists(Local("Data")))
        Using zip = Ionic.Zip.ZipFile.Read(Local("Data.zip"))
            Assert.Equal({"Data/kaputt.dat"}, zip.EntryFileNames)
        End Using
        Assert.Equal("Automatische Fehlerbehebung: Bitte das Programm neu starten!", form.alert.Text)
    End Sub

    <Fact>
    Public Sub UpdatelogLinkOpensTheUpdateLog()
        Dim form = Start()
        ' The event is raised through the protected OnLinkClicked with the label's first link, as
        ' a real click would raise it.
        Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
        Assert.True(Forms.Updatelog.Visible)
    End Sub
End Class
