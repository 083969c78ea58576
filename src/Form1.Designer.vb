<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Autosave = New System.Windows.Forms.Timer(Me.components)
        Me.FormSkin1 = New Logbuch_V2.FormSkin()
        Me.Tabcontrol1 = New Logbuch_V2.FlatTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FlatGroupBox4 = New Logbuch_V2.FlatGroupBox()
        Me.FlatLabel2 = New Logbuch_V2.FlatLabel()
        Me.txtInhalt = New Logbuch_V2.FlatTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlatGroupBox1 = New Logbuch_V2.FlatGroupBox()
        Me.btnSend = New Logbuch_V2.FlatButton()
        Me.btnSave = New Logbuch_V2.FlatButton()
        Me.btnDel = New Logbuch_V2.FlatButton()
        Me.btnSync = New Logbuch_V2.FlatButton()
        Me.txtEntry = New Logbuch_V2.FlatTextBox()
        Me.btnAdd = New Logbuch_V2.FlatButton()
        Me.Defektcheck = New Logbuch_V2.FlatCheckBox()
        Me.wichtigcheck = New Logbuch_V2.FlatCheckBox()
        Me.listLogs = New System.Windows.Forms.ListBox()
        Me.alert = New Logbuch_V2.FlatAlertBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlatGroupBox7 = New Logbuch_V2.FlatGroupBox()
        Me.FlatLabel3 = New Logbuch_V2.FlatLabel()
        Me.fontSizeNumeric = New Logbuch_V2.FlatNumeric()
        Me.FlatGroupBox5 = New Logbuch_V2.FlatGroupBox()
        Me.btnmanuellDownload = New Logbuch_V2.FlatButton()
        Me.btnAutorepair = New Logbuch_V2.FlatButton()
        Me.btnResetPersoncontrol = New Logbuch_V2.FlatButton()
        Me.FlatGroupBox6 = New Logbuch_V2.FlatGroupBox()
        Me.btnSaveftpdata = New Logbuch_V2.FlatButton()
        Me.servertxt = New Logbuch_V2.FlatTextBox()
        Me.usertxt = New Logbuch_V2.FlatTextBox()
        Me.FlatGroupBox3 = New Logbuch_V2.FlatGroupBox()
        Me.FlatLabel62 = New Logbuch_V2.FlatLabel()
        Me.toggleAutosave = New Logbuch_V2.FlatToggle()
        Me.FlatGroupBox2 = New Logbuch_V2.FlatGroupBox()
        Me.FlatLabel1 = New Logbuch_V2.FlatLabel()
        Me.toggleOnePersonControl = New Logbuch_V2.FlatToggle()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Console = New Logbuch_V2.FlatTextBox()
        Me.consoleadd = New Logbuch_V2.FlatTextBox()
        Me.Consolesend = New Logbuch_V2.FlatButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.abouttxt = New System.Windows.Forms.RichTextBox()
        Me.FlatLabel5 = New Logbuch_V2.FlatLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.FlatMax1 = New Logbuch_V2.FlatMax()
        Me.getinfo = New Logbuch_V2.FlatTextBox()
        Me.FlatMini1 = New Logbuch_V2.FlatMini()
        Me.FlatClose1 = New Logbuch_V2.FlatClose()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FormSkin1.SuspendLayout()
        Me.Tabcontrol1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FlatGroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FlatGroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FlatGroupBox7.SuspendLayout()
        Me.FlatGroupBox5.SuspendLayout()
        Me.FlatGroupBox6.SuspendLayout()
        Me.FlatGroupBox3.SuspendLayout()
        Me.FlatGroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Autosave
        '
        Me.Autosave.Interval = 1000
        '
        'FormSkin1
        '
        Me.FormSkin1.BackColor = System.Drawing.Color.White
        Me.FormSkin1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FormSkin1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.FormSkin1.Controls.Add(Me.Tabcontrol1)
        Me.FormSkin1.Controls.Add(Me.Panel5)
        Me.FormSkin1.Controls.Add(Me.Panel3)
        Me.FormSkin1.Controls.Add(Me.FlatMax1)
        Me.FormSkin1.Controls.Add(Me.getinfo)
        Me.FormSkin1.Controls.Add(Me.FlatMini1)
        Me.FormSkin1.Controls.Add(Me.FlatClose1)
        Me.FormSkin1.Controls.Add(Me.Panel2)
        Me.FormSkin1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormSkin1.FlatColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FormSkin1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormSkin1.HeaderColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FormSkin1.HeaderMaximize = False
        Me.FormSkin1.Location = New System.Drawing.Point(0, 0)
        Me.FormSkin1.Name = "FormSkin1"
        Me.FormSkin1.Size = New System.Drawing.Size(900, 600)
        Me.FormSkin1.TabIndex = 0
        Me.FormSkin1.Text = "Logbuch 2"
        '
        'Tabcontrol1
        '
        Me.Tabcontrol1.ActiveColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.Tabcontrol1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tabcontrol1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Tabcontrol1.Controls.Add(Me.TabPage1)
        Me.Tabcontrol1.Controls.Add(Me.TabPage2)
        Me.Tabcontrol1.Controls.Add(Me.TabPage4)
        Me.Tabcontrol1.Controls.Add(Me.TabPage3)
        Me.Tabcontrol1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Tabcontrol1.ItemSize = New System.Drawing.Size(120, 40)
        Me.Tabcontrol1.Location = New System.Drawing.Point(2, 46)
        Me.Tabcontrol1.Name = "Tabcontrol1"
        Me.Tabcontrol1.SelectedIndex = 0
        Me.Tabcontrol1.Size = New System.Drawing.Size(896, 552)
        Me.Tabcontrol1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tabcontrol1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.FlatGroupBox4)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.listLogs)
        Me.TabPage1.Controls.Add(Me.alert)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(888, 504)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Einträge"
        '
        'FlatGroupBox4
        '
        Me.FlatGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox4.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox4.Controls.Add(Me.FlatLabel2)
        Me.FlatGroupBox4.Controls.Add(Me.txtInhalt)
        Me.FlatGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatGroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox4.Location = New System.Drawing.Point(291, 156)
        Me.FlatGroupBox4.Name = "FlatGroupBox4"
        Me.FlatGroupBox4.ShowText = True
        Me.FlatGroupBox4.Size = New System.Drawing.Size(594, 303)
        Me.FlatGroupBox4.TabIndex = 5
        Me.FlatGroupBox4.Text = "Text:"
        '
        'FlatLabel2
        '
        Me.FlatLabel2.AutoSize = True
        Me.FlatLabel2.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel2.ForeColor = System.Drawing.Color.White
        Me.FlatLabel2.Location = New System.Drawing.Point(524, 20)
        Me.FlatLabel2.Name = "FlatLabel2"
        Me.FlatLabel2.Size = New System.Drawing.Size(66, 13)
        Me.FlatLabel2.TabIndex = 1
        Me.FlatLabel2.Text = "Autosave: 5"
        '
        'txtInhalt
        '
        Me.txtInhalt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInhalt.BackColor = System.Drawing.Color.Transparent
        Me.txtInhalt.Location = New System.Drawing.Point(17, 36)
        Me.txtInhalt.MaxLength = 32767
        Me.txtInhalt.Multiline = True
        Me.txtInhalt.Name = "txtInhalt"
        Me.txtInhalt.ReadOnly = False
        Me.txtInhalt.Size = New System.Drawing.Size(573, 259)
        Me.txtInhalt.TabIndex = 0
        Me.txtInhalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtInhalt.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtInhalt.UseSystemPasswordChar = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FlatGroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(291, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(594, 153)
        Me.Panel1.TabIndex = 1
        '
        'FlatGroupBox1
        '
        Me.FlatGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox1.Controls.Add(Me.btnSend)
        Me.FlatGroupBox1.Controls.Add(Me.btnSave)
        Me.FlatGroupBox1.Controls.Add(Me.btnDel)
        Me.FlatGroupBox1.Controls.Add(Me.btnSync)
        Me.FlatGroupBox1.Controls.Add(Me.txtEntry)
        Me.FlatGroupBox1.Controls.Add(Me.btnAdd)
        Me.FlatGroupBox1.Controls.Add(Me.Defektcheck)
        Me.FlatGroupBox1.Controls.Add(Me.wichtigcheck)
        Me.FlatGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.FlatGroupBox1.Name = "FlatGroupBox1"
        Me.FlatGroupBox1.ShowText = True
        Me.FlatGroupBox1.Size = New System.Drawing.Size(594, 153)
        Me.FlatGroupBox1.TabIndex = 3
        Me.FlatGroupBox1.Text = "Einträge"
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.Color.Transparent
        Me.btnSend.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.Location = New System.Drawing.Point(457, 107)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Rounded = False
        Me.btnSend.Size = New System.Drawing.Size(114, 32)
        Me.btnSend.TabIndex = 7
        Me.btnSend.Text = "Als E-Mail senden"
        Me.btnSend.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSave.Location = New System.Drawing.Point(347, 107)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Rounded = False
        Me.btnSave.Size = New System.Drawing.Size(104, 32)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Speichern"
        Me.btnSave.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.Transparent
        Me.btnDel.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnDel.Location = New System.Drawing.Point(127, 107)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Rounded = False
        Me.btnDel.Size = New System.Drawing.Size(104, 32)
        Me.btnDel.TabIndex = 5
        Me.btnDel.Text = "Löschen"
        Me.btnDel.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'btnSync
        '
        Me.btnSync.BackColor = System.Drawing.Color.Transparent
        Me.btnSync.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnSync.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSync.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSync.Location = New System.Drawing.Point(237, 107)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Rounded = False
        Me.btnSync.Size = New System.Drawing.Size(104, 32)
        Me.btnSync.TabIndex = 4
        Me.btnSync.Text = "Sync"
        Me.btnSync.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'txtEntry
        '
        Me.txtEntry.BackColor = System.Drawing.Color.Transparent
        Me.txtEntry.Location = New System.Drawing.Point(17, 44)
        Me.txtEntry.MaxLength = 32767
        Me.txtEntry.Multiline = False
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.ReadOnly = False
        Me.txtEntry.Size = New System.Drawing.Size(554, 29)
        Me.txtEntry.TabIndex = 0
        Me.txtEntry.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtEntry.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEntry.UseSystemPasswordChar = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnAdd.Location = New System.Drawing.Point(17, 107)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Rounded = False
        Me.btnAdd.Size = New System.Drawing.Size(104, 32)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Hinzufügen"
        Me.btnAdd.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'Defektcheck
        '
        Me.Defektcheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.Defektcheck.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Defektcheck.BorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.Defektcheck.Checked = False
        Me.Defektcheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Defektcheck.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Defektcheck.Location = New System.Drawing.Point(91, 79)
        Me.Defektcheck.Name = "Defektcheck"
        Me.Defektcheck.Options = Logbuch_V2.FlatCheckBox._Options.Style1
        Me.Defektcheck.Size = New System.Drawing.Size(66, 22)
        Me.Defektcheck.TabIndex = 2
        Me.Defektcheck.Text = "Defekt"
        '
        'wichtigcheck
        '
        Me.wichtigcheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.wichtigcheck.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.wichtigcheck.BorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.wichtigcheck.Checked = False
        Me.wichtigcheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wichtigcheck.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.wichtigcheck.Location = New System.Drawing.Point(17, 79)
        Me.wichtigcheck.Name = "wichtigcheck"
        Me.wichtigcheck.Options = Logbuch_V2.FlatCheckBox._Options.Style1
        Me.wichtigcheck.Size = New System.Drawing.Size(68, 22)
        Me.wichtigcheck.TabIndex = 1
        Me.wichtigcheck.Text = "Wichtig"
        '
        'listLogs
        '
        Me.listLogs.BackColor = System.Drawing.Color.Gray
        Me.listLogs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listLogs.Dock = System.Windows.Forms.DockStyle.Left
        Me.listLogs.FormattingEnabled = True
        Me.listLogs.ItemHeight = 17
        Me.listLogs.Location = New System.Drawing.Point(3, 3)
        Me.listLogs.Name = "listLogs"
        Me.listLogs.Size = New System.Drawing.Size(288, 456)
        Me.listLogs.TabIndex = 4
        '
        'alert
        '
        Me.alert.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.alert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.alert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.alert.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.alert.kind = Logbuch_V2.FlatAlertBox._Kind.Success
        Me.alert.Location = New System.Drawing.Point(3, 459)
        Me.alert.Name = "alert"
        Me.alert.Size = New System.Drawing.Size(882, 42)
        Me.alert.TabIndex = 3
        Me.alert.Text = "FlatAlertBox1"
        Me.alert.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.FlatGroupBox7)
        Me.TabPage2.Controls.Add(Me.FlatGroupBox5)
        Me.TabPage2.Controls.Add(Me.FlatGroupBox6)
        Me.TabPage2.Controls.Add(Me.FlatGroupBox3)
        Me.TabPage2.Controls.Add(Me.FlatGroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(888, 504)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Einstellungen"
        '
        'FlatGroupBox7
        '
        Me.FlatGroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox7.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox7.Controls.Add(Me.FlatLabel3)
        Me.FlatGroupBox7.Controls.Add(Me.fontSizeNumeric)
        Me.FlatGroupBox7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox7.Location = New System.Drawing.Point(439, 6)
        Me.FlatGroupBox7.Name = "FlatGroupBox7"
        Me.FlatGroupBox7.ShowText = True
        Me.FlatGroupBox7.Size = New System.Drawing.Size(147, 123)
        Me.FlatGroupBox7.TabIndex = 12
        Me.FlatGroupBox7.Text = "Texteinstellungen"
        '
        'FlatLabel3
        '
        Me.FlatLabel3.AutoSize = True
        Me.FlatLabel3.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.FlatLabel3.ForeColor = System.Drawing.Color.White
        Me.FlatLabel3.Location = New System.Drawing.Point(18, 49)
        Me.FlatLabel3.Name = "FlatLabel3"
        Me.FlatLabel3.Size = New System.Drawing.Size(70, 13)
        Me.FlatLabel3.TabIndex = 1
        Me.FlatLabel3.Text = "Schriftgröße"
        '
        'fontSizeNumeric
        '
        Me.fontSizeNumeric.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.fontSizeNumeric.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.fontSizeNumeric.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.fontSizeNumeric.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.fontSizeNumeric.ForeColor = System.Drawing.Color.White
        Me.fontSizeNumeric.Location = New System.Drawing.Point(21, 65)
        Me.fontSizeNumeric.Maximum = CType(128, Long)
        Me.fontSizeNumeric.Minimum = CType(4, Long)
        Me.fontSizeNumeric.Name = "fontSizeNumeric"
        Me.fontSizeNumeric.Size = New System.Drawing.Size(78, 30)
        Me.fontSizeNumeric.TabIndex = 0
        Me.fontSizeNumeric.Text = "10"
        Me.fontSizeNumeric.Value = CType(10, Long)
        '
        'FlatGroupBox5
        '
        Me.FlatGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox5.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox5.Controls.Add(Me.btnmanuellDownload)
        Me.FlatGroupBox5.Controls.Add(Me.btnAutorepair)
        Me.FlatGroupBox5.Controls.Add(Me.btnResetPersoncontrol)
        Me.FlatGroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox5.Location = New System.Drawing.Point(8, 310)
        Me.FlatGroupBox5.Name = "FlatGroupBox5"
        Me.FlatGroupBox5.ShowText = True
        Me.FlatGroupBox5.Size = New System.Drawing.Size(442, 168)
        Me.FlatGroupBox5.TabIndex = 10
        Me.FlatGroupBox5.Text = "Fehlerbehebung"
        '
        'btnmanuellDownload
        '
        Me.btnmanuellDownload.BackColor = System.Drawing.Color.Transparent
        Me.btnmanuellDownload.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnmanuellDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnmanuellDownload.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnmanuellDownload.Location = New System.Drawing.Point(17, 122)
        Me.btnmanuellDownload.Name = "btnmanuellDownload"
        Me.btnmanuellDownload.Rounded = False
        Me.btnmanuellDownload.Size = New System.Drawing.Size(378, 32)
        Me.btnmanuellDownload.TabIndex = 7
        Me.btnmanuellDownload.Text = "Manueller Download von Dateien"
        Me.btnmanuellDownload.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'btnAutorepair
        '
        Me.btnAutorepair.BackColor = System.Drawing.Color.Transparent
        Me.btnAutorepair.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnAutorepair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutorepair.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnAutorepair.Location = New System.Drawing.Point(17, 84)
        Me.btnAutorepair.Name = "btnAutorepair"
        Me.btnAutorepair.Rounded = False
        Me.btnAutorepair.Size = New System.Drawing.Size(378, 32)
        Me.btnAutorepair.TabIndex = 6
        Me.btnAutorepair.Text = "Automatische Fehlerbehebung"
        Me.btnAutorepair.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'btnResetPersoncontrol
        '
        Me.btnResetPersoncontrol.BackColor = System.Drawing.Color.Transparent
        Me.btnResetPersoncontrol.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnResetPersoncontrol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetPersoncontrol.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnResetPersoncontrol.Location = New System.Drawing.Point(17, 46)
        Me.btnResetPersoncontrol.Name = "btnResetPersoncontrol"
        Me.btnResetPersoncontrol.Rounded = False
        Me.btnResetPersoncontrol.Size = New System.Drawing.Size(378, 32)
        Me.btnResetPersoncontrol.TabIndex = 5
        Me.btnResetPersoncontrol.Text = "Personenkontrolle zurücksetzen"
        Me.btnResetPersoncontrol.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatGroupBox6
        '
        Me.FlatGroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox6.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox6.Controls.Add(Me.btnSaveftpdata)
        Me.FlatGroupBox6.Controls.Add(Me.servertxt)
        Me.FlatGroupBox6.Controls.Add(Me.usertxt)
        Me.FlatGroupBox6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox6.Location = New System.Drawing.Point(8, 135)
        Me.FlatGroupBox6.Name = "FlatGroupBox6"
        Me.FlatGroupBox6.ShowText = True
        Me.FlatGroupBox6.Size = New System.Drawing.Size(442, 169)
        Me.FlatGroupBox6.TabIndex = 11
        Me.FlatGroupBox6.Text = "FTP-Einstellungen"
        '
        'btnSaveftpdata
        '
        Me.btnSaveftpdata.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveftpdata.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.btnSaveftpdata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveftpdata.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSaveftpdata.Location = New System.Drawing.Point(17, 124)
        Me.btnSaveftpdata.Name = "btnSaveftpdata"
        Me.btnSaveftpdata.Rounded = False
        Me.btnSaveftpdata.Size = New System.Drawing.Size(378, 32)
        Me.btnSaveftpdata.TabIndex = 10
        Me.btnSaveftpdata.Text = "Speichern"
        Me.btnSaveftpdata.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'servertxt
        '
        Me.servertxt.BackColor = System.Drawing.Color.Transparent
        Me.servertxt.Location = New System.Drawing.Point(17, 54)
        Me.servertxt.MaxLength = 32767
        Me.servertxt.Multiline = False
        Me.servertxt.Name = "servertxt"
        Me.servertxt.ReadOnly = False
        Me.servertxt.Size = New System.Drawing.Size(378, 29)
        Me.servertxt.TabIndex = 7
        Me.servertxt.Text = "FTP-Server"
        Me.servertxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.servertxt.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.servertxt.UseSystemPasswordChar = False
        '
        'usertxt
        '
        Me.usertxt.BackColor = System.Drawing.Color.Transparent
        Me.usertxt.Location = New System.Drawing.Point(17, 89)
        Me.usertxt.MaxLength = 32767
        Me.usertxt.Multiline = False
        Me.usertxt.Name = "usertxt"
        Me.usertxt.ReadOnly = False
        Me.usertxt.Size = New System.Drawing.Size(378, 29)
        Me.usertxt.TabIndex = 8
        Me.usertxt.Text = "FTP-Benutzer"
        Me.usertxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.usertxt.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.usertxt.UseSystemPasswordChar = False
        '
        'FlatGroupBox3
        '
        Me.FlatGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox3.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox3.Controls.Add(Me.FlatLabel62)
        Me.FlatGroupBox3.Controls.Add(Me.toggleAutosave)
        Me.FlatGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.FlatGroupBox3.Name = "FlatGroupBox3"
        Me.FlatGroupBox3.ShowText = True
        Me.FlatGroupBox3.Size = New System.Drawing.Size(222, 123)
        Me.FlatGroupBox3.TabIndex = 4
        Me.FlatGroupBox3.Text = "Speichern"
        '
        'FlatLabel62
        '
        Me.FlatLabel62.AutoSize = True
        Me.FlatLabel62.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel62.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatLabel62.ForeColor = System.Drawing.Color.White
        Me.FlatLabel62.Location = New System.Drawing.Point(18, 51)
        Me.FlatLabel62.Name = "FlatLabel62"
        Me.FlatLabel62.Size = New System.Drawing.Size(176, 20)
        Me.FlatLabel62.TabIndex = 1
        Me.FlatLabel62.Text = "Automatisches speichern:"
        '
        'toggleAutosave
        '
        Me.toggleAutosave.BackColor = System.Drawing.Color.Transparent
        Me.toggleAutosave.Checked = False
        Me.toggleAutosave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.toggleAutosave.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.toggleAutosave.Location = New System.Drawing.Point(22, 74)
        Me.toggleAutosave.Name = "toggleAutosave"
        Me.toggleAutosave.Options = Logbuch_V2.FlatToggle._Options.Style3
        Me.toggleAutosave.Size = New System.Drawing.Size(76, 33)
        Me.toggleAutosave.TabIndex = 0
        Me.toggleAutosave.Text = "FlatToggle1"
        '
        'FlatGroupBox2
        '
        Me.FlatGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.FlatGroupBox2.BaseColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.FlatGroupBox2.Controls.Add(Me.FlatLabel1)
        Me.FlatGroupBox2.Controls.Add(Me.toggleOnePersonControl)
        Me.FlatGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FlatGroupBox2.Location = New System.Drawing.Point(254, 6)
        Me.FlatGroupBox2.Name = "FlatGroupBox2"
        Me.FlatGroupBox2.ShowText = True
        Me.FlatGroupBox2.Size = New System.Drawing.Size(149, 123)
        Me.FlatGroupBox2.TabIndex = 0
        Me.FlatGroupBox2.Text = "Programm"
        '
        'FlatLabel1
        '
        Me.FlatLabel1.AutoSize = True
        Me.FlatLabel1.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatLabel1.ForeColor = System.Drawing.Color.White
        Me.FlatLabel1.Location = New System.Drawing.Point(18, 51)
        Me.FlatLabel1.Name = "FlatLabel1"
        Me.FlatLabel1.Size = New System.Drawing.Size(128, 20)
        Me.FlatLabel1.TabIndex = 1
        Me.FlatLabel1.Text = "1 Person kontrolle"
        '
        'toggleOnePersonControl
        '
        Me.toggleOnePersonControl.BackColor = System.Drawing.Color.Transparent
        Me.toggleOnePersonControl.Checked = False
        Me.toggleOnePersonControl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.toggleOnePersonControl.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.toggleOnePersonControl.Location = New System.Drawing.Point(22, 74)
        Me.toggleOnePersonControl.Name = "toggleOnePersonControl"
        Me.toggleOnePersonControl.Options = Logbuch_V2.FlatToggle._Options.Style3
        Me.toggleOnePersonControl.Size = New System.Drawing.Size(76, 33)
        Me.toggleOnePersonControl.TabIndex = 0
        Me.toggleOnePersonControl.Text = "FlatToggle4"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Console)
        Me.TabPage4.Controls.Add(Me.consoleadd)
        Me.TabPage4.Controls.Add(Me.Consolesend)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(888, 504)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Entwicklerkonsole"
        '
        'Console
        '
        Me.Console.BackColor = System.Drawing.Color.Transparent
        Me.Console.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Console.Location = New System.Drawing.Point(0, 0)
        Me.Console.MaxLength = 32767
        Me.Console.Multiline = True
        Me.Console.Name = "Console"
        Me.Console.ReadOnly = True
        Me.Console.Size = New System.Drawing.Size(888, 443)
        Me.Console.TabIndex = 5
        Me.Console.Text = "Informationen:"
        Me.Console.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Console.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Console.UseSystemPasswordChar = False
        '
        'consoleadd
        '
        Me.consoleadd.BackColor = System.Drawing.Color.Transparent
        Me.consoleadd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.consoleadd.Location = New System.Drawing.Point(0, 443)
        Me.consoleadd.MaxLength = 32767
        Me.consoleadd.Multiline = False
        Me.consoleadd.Name = "consoleadd"
        Me.consoleadd.ReadOnly = False
        Me.consoleadd.Size = New System.Drawing.Size(888, 29)
        Me.consoleadd.TabIndex = 3
        Me.consoleadd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.consoleadd.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.consoleadd.UseSystemPasswordChar = False
        '
        'Consolesend
        '
        Me.Consolesend.BackColor = System.Drawing.Color.Transparent
        Me.Consolesend.BaseColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.Consolesend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Consolesend.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Consolesend.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Consolesend.Location = New System.Drawing.Point(0, 472)
        Me.Consolesend.Name = "Consolesend"
        Me.Consolesend.Rounded = False
        Me.Consolesend.Size = New System.Drawing.Size(888, 32)
        Me.Consolesend.TabIndex = 4
        Me.Consolesend.Text = "Ok"
        Me.Consolesend.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(73, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.LinkLabel1)
        Me.TabPage3.Controls.Add(Me.abouttxt)
        Me.TabPage3.Controls.Add(Me.FlatLabel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(888, 504)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Über"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.LinkLabel1.Location = New System.Drawing.Point(24, 454)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(131, 19)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Updatelog anzeigen"
        '
        'abouttxt
        '
        Me.abouttxt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.abouttxt.Location = New System.Drawing.Point(13, 39)
        Me.abouttxt.Name = "abouttxt"
        Me.abouttxt.ReadOnly = True
        Me.abouttxt.Size = New System.Drawing.Size(856, 443)
        Me.abouttxt.TabIndex = 1
        Me.abouttxt.Text = resources.GetString("abouttxt.Text")
        '
        'FlatLabel5
        '
        Me.FlatLabel5.AutoSize = True
        Me.FlatLabel5.BackColor = System.Drawing.Color.Transparent
        Me.FlatLabel5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlatLabel5.ForeColor = System.Drawing.Color.White
        Me.FlatLabel5.Location = New System.Drawing.Point(8, 11)
        Me.FlatLabel5.Name = "FlatLabel5"
        Me.FlatLabel5.Size = New System.Drawing.Size(131, 25)
        Me.FlatLabel5.TabIndex = 0
        Me.FlatLabel5.Text = "Über Logbuch"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(2, 598)
        Me.Panel5.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel6.Location = New System.Drawing.Point(895, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(5, 595)
        Me.Panel6.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(898, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(2, 598)
        Me.Panel3.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(895, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(5, 595)
        Me.Panel4.TabIndex = 6
        '
        'FlatMax1
        '
        Me.FlatMax1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlatMax1.BackColor = System.Drawing.Color.Black
        Me.FlatMax1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatMax1.Font = New System.Drawing.Font("Marlett", 12.0!)
        Me.FlatMax1.Location = New System.Drawing.Point(846, 12)
        Me.FlatMax1.Name = "FlatMax1"
        Me.FlatMax1.Size = New System.Drawing.Size(18, 18)
        Me.FlatMax1.TabIndex = 3
        Me.FlatMax1.Text = "FlatMax1"
        Me.FlatMax1.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'getinfo
        '
        Me.getinfo.BackColor = System.Drawing.Color.Transparent
        Me.getinfo.Location = New System.Drawing.Point(539, 13)
        Me.getinfo.MaxLength = 32767
        Me.getinfo.Multiline = False
        Me.getinfo.Name = "getinfo"
        Me.getinfo.ReadOnly = False
        Me.getinfo.Size = New System.Drawing.Size(136, 29)
        Me.getinfo.TabIndex = 1
        Me.getinfo.Text = "1"
        Me.getinfo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.getinfo.TextColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.getinfo.UseSystemPasswordChar = False
        Me.getinfo.Visible = False
        '
        'FlatMini1
        '
        Me.FlatMini1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlatMini1.BackColor = System.Drawing.Color.White
        Me.FlatMini1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.FlatMini1.Font = New System.Drawing.Font("Marlett", 12.0!)
        Me.FlatMini1.Location = New System.Drawing.Point(822, 12)
        Me.FlatMini1.Name = "FlatMini1"
        Me.FlatMini1.Size = New System.Drawing.Size(18, 18)
        Me.FlatMini1.TabIndex = 1
        Me.FlatMini1.Text = "FlatMini1"
        Me.FlatMini1.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'FlatClose1
        '
        Me.FlatClose1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlatClose1.BackColor = System.Drawing.Color.White
        Me.FlatClose1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.FlatClose1.Font = New System.Drawing.Font("Marlett", 10.0!)
        Me.FlatClose1.Location = New System.Drawing.Point(870, 12)
        Me.FlatClose1.Name = "FlatClose1"
        Me.FlatClose1.Size = New System.Drawing.Size(18, 18)
        Me.FlatClose1.TabIndex = 0
        Me.FlatClose1.Text = "FlatClose1"
        Me.FlatClose1.TextColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 598)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(900, 2)
        Me.Panel2.TabIndex = 4
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.FormSkin1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.FormSkin1.ResumeLayout(False)
        Me.Tabcontrol1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.FlatGroupBox4.ResumeLayout(False)
        Me.FlatGroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.FlatGroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.FlatGroupBox7.ResumeLayout(False)
        Me.FlatGroupBox7.PerformLayout()
        Me.FlatGroupBox5.ResumeLayout(False)
        Me.FlatGroupBox6.ResumeLayout(False)
        Me.FlatGroupBox3.ResumeLayout(False)
        Me.FlatGroupBox3.PerformLayout()
        Me.FlatGroupBox2.ResumeLayout(False)
        Me.FlatGroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FormSkin1 As Logbuch_V2.FormSkin
    Friend WithEvents Tabcontrol1 As Logbuch_V2.FlatTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents FlatMini1 As Logbuch_V2.FlatMini
    Friend WithEvents FlatClose1 As Logbuch_V2.FlatClose
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlatGroupBox1 As Logbuch_V2.FlatGroupBox
    Friend WithEvents btnAdd As Logbuch_V2.FlatButton
    Friend WithEvents txtEntry As Logbuch_V2.FlatTextBox
    Friend WithEvents Defektcheck As Logbuch_V2.FlatCheckBox
    Friend WithEvents wichtigcheck As Logbuch_V2.FlatCheckBox
    Friend WithEvents alert As Logbuch_V2.FlatAlertBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents listLogs As System.Windows.Forms.ListBox
    Friend WithEvents FlatGroupBox2 As Logbuch_V2.FlatGroupBox
    Friend WithEvents FlatLabel1 As Logbuch_V2.FlatLabel
    Friend WithEvents toggleAutosave As Logbuch_V2.FlatToggle
    Friend WithEvents btnDel As Logbuch_V2.FlatButton
    Friend WithEvents btnSave As Logbuch_V2.FlatButton
    Friend WithEvents FlatLabel5 As Logbuch_V2.FlatLabel
    Friend WithEvents abouttxt As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents consoleadd As Logbuch_V2.FlatTextBox
    Friend WithEvents Consolesend As Logbuch_V2.FlatButton
    Friend WithEvents FlatGroupBox4 As Logbuch_V2.FlatGroupBox
    Friend WithEvents txtInhalt As Logbuch_V2.FlatTextBox
    Friend WithEvents Console As Logbuch_V2.FlatTextBox
    Friend WithEvents FlatGroupBox3 As Logbuch_V2.FlatGroupBox
    Friend WithEvents FlatLabel62 As Logbuch_V2.FlatLabel
    Friend WithEvents getinfo As Logbuch_V2.FlatTextBox
    Friend WithEvents btnResetPersoncontrol As Logbuch_V2.FlatButton
    Friend WithEvents btnAutorepair As Logbuch_V2.FlatButton
    Friend WithEvents FlatGroupBox6 As Logbuch_V2.FlatGroupBox
    Friend WithEvents btnSaveftpdata As Logbuch_V2.FlatButton
    Friend WithEvents servertxt As Logbuch_V2.FlatTextBox
    Friend WithEvents usertxt As Logbuch_V2.FlatTextBox
    Friend WithEvents FlatGroupBox5 As Logbuch_V2.FlatGroupBox
    Friend WithEvents btnSync As Logbuch_V2.FlatButton
    Friend WithEvents toggleOnePersonControl As Logbuch_V2.FlatToggle
    Friend WithEvents btnmanuellDownload As Logbuch_V2.FlatButton
    Friend WithEvents FlatMax1 As Logbuch_V2.FlatMax
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSend As Logbuch_V2.FlatButton
    Friend WithEvents Autosave As System.Windows.Forms.Timer
    Friend WithEvents FlatLabel2 As Logbuch_V2.FlatLabel
    Friend WithEvents FlatGroupBox7 As Logbuch_V2.FlatGroupBox
    Friend WithEvents FlatLabel3 As Logbuch_V2.FlatLabel
    Friend WithEvents fontSizeNumeric As Logbuch_V2.FlatNumeric
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
