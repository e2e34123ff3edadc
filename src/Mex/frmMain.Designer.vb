Namespace MEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmd_read = New System.Windows.Forms.Button()
        Me.cmd_write = New System.Windows.Forms.Button()
        Me.frame_maker = New System.Windows.Forms.GroupBox()
        Me.opt_maker_2 = New System.Windows.Forms.RadioButton()
        Me.opt_maker_1 = New System.Windows.Forms.RadioButton()
        Me.opt_maker_0 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MenüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProgrammordnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SchriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LängeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZwischenablageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EigenerDStringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.chk_ontop = New System.Windows.Forms.CheckBox()
        Me.frame_type = New System.Windows.Forms.GroupBox()
        Me.opt_type_7 = New System.Windows.Forms.RadioButton()
        Me.opt_type_6 = New System.Windows.Forms.RadioButton()
        Me.opt_type_5 = New System.Windows.Forms.RadioButton()
        Me.opt_type_4 = New System.Windows.Forms.RadioButton()
        Me.opt_type_3 = New System.Windows.Forms.RadioButton()
        Me.opt_type_2 = New System.Windows.Forms.RadioButton()
        Me.opt_type_1 = New System.Windows.Forms.RadioButton()
        Me.frame_option = New System.Windows.Forms.GroupBox()
        Me.com_lang = New System.Windows.Forms.ComboBox()
        Me.Fontchooser = New System.Windows.Forms.FontDialog()
        Me.Nicon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Context = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.con_end = New System.Windows.Forms.ToolStripMenuItem()
        Me.txt = New System.Windows.Forms.RichTextBox()
        Me.frame_maker.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.frame_type.SuspendLayout()
        Me.frame_option.SuspendLayout()
        Me.Context.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_read
        '
        Me.cmd_read.Location = New System.Drawing.Point(12, 35)
        Me.cmd_read.Name = "cmd_read"
        Me.cmd_read.Size = New System.Drawing.Size(138, 30)
        Me.cmd_read.TabIndex = 0
        Me.cmd_read.Text = "Lesen"
        Me.cmd_read.UseVisualStyleBackColor = True
        '
        'cmd_write
        '
        Me.cmd_write.Location = New System.Drawing.Point(162, 35)
        Me.cmd_write.Name = "cmd_write"
        Me.cmd_write.Size = New System.Drawing.Size(138, 30)
        Me.cmd_write.TabIndex = 2
        Me.cmd_write.Text = "Schreiben"
        Me.cmd_write.UseVisualStyleBackColor = True
        '
        'frame_maker
        '
        Me.frame_maker.Controls.Add(Me.opt_maker_2)
        Me.frame_maker.Controls.Add(Me.opt_maker_1)
        Me.frame_maker.Controls.Add(Me.opt_maker_0)
        Me.frame_maker.Location = New System.Drawing.Point(12, 71)
        Me.frame_maker.Name = "frame_maker"
        Me.frame_maker.Size = New System.Drawing.Size(138, 96)
        Me.frame_maker.TabIndex = 4
        Me.frame_maker.TabStop = False
        Me.frame_maker.Text = "Maker:"
        '
        'opt_maker_2
        '
        Me.opt_maker_2.AutoSize = True
        Me.opt_maker_2.Location = New System.Drawing.Point(6, 19)
        Me.opt_maker_2.Name = "opt_maker_2"
        Me.opt_maker_2.Size = New System.Drawing.Size(119, 17)
        Me.opt_maker_2.TabIndex = 6
        Me.opt_maker_2.Tag = "2"
        Me.opt_maker_2.Text = "RPG Maker 2k/2k3"
        Me.opt_maker_2.UseVisualStyleBackColor = True
        '
        'opt_maker_1
        '
        Me.opt_maker_1.AutoSize = True
        Me.opt_maker_1.Location = New System.Drawing.Point(6, 65)
        Me.opt_maker_1.Name = "opt_maker_1"
        Me.opt_maker_1.Size = New System.Drawing.Size(98, 17)
        Me.opt_maker_1.TabIndex = 5
        Me.opt_maker_1.Tag = "1"
        Me.opt_maker_1.Text = "RPG Maker VX"
        Me.opt_maker_1.UseVisualStyleBackColor = True
        '
        'opt_maker_0
        '
        Me.opt_maker_0.AutoSize = True
        Me.opt_maker_0.Checked = True
        Me.opt_maker_0.Location = New System.Drawing.Point(6, 42)
        Me.opt_maker_0.Name = "opt_maker_0"
        Me.opt_maker_0.Size = New System.Drawing.Size(98, 17)
        Me.opt_maker_0.TabIndex = 4
        Me.opt_maker_0.TabStop = True
        Me.opt_maker_0.Tag = "0"
        Me.opt_maker_0.Text = "RPG Maker XP"
        Me.opt_maker_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.opt_maker_0.UseVisualStyleBackColor = True
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenüToolStripMenuItem, Me.TextToolStripMenuItem, Me.DebugToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(720, 24)
        Me.MenuStrip.TabIndex = 6
        Me.MenuStrip.Text = "Menu"
        '
        'MenüToolStripMenuItem
        '
        Me.MenüToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EventSpeichernToolStripMenuItem, Me.EventLadenToolStripMenuItem, Me.ToolStripMenuItem1, Me.ProgrammordnerToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.MenüToolStripMenuItem.Name = "MenüToolStripMenuItem"
        Me.MenüToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.MenüToolStripMenuItem.Text = "Menü"
        '
        'EventSpeichernToolStripMenuItem
        '
        Me.EventSpeichernToolStripMenuItem.Name = "EventSpeichernToolStripMenuItem"
        Me.EventSpeichernToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EventSpeichernToolStripMenuItem.Text = "Event speichern"
        '
        'EventLadenToolStripMenuItem
        '
        Me.EventLadenToolStripMenuItem.Name = "EventLadenToolStripMenuItem"
        Me.EventLadenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EventLadenToolStripMenuItem.Text = "Event laden"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(162, 6)
        '
        'ProgrammordnerToolStripMenuItem
        '
        Me.ProgrammordnerToolStripMenuItem.Name = "ProgrammordnerToolStripMenuItem"
        Me.ProgrammordnerToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ProgrammordnerToolStripMenuItem.Text = "Programmordner"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'TextToolStripMenuItem
        '
        Me.TextToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem, Me.EinfügenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ToolStripMenuItem2, Me.SchriftToolStripMenuItem, Me.LängeToolStripMenuItem})
        Me.TextToolStripMenuItem.Name = "TextToolStripMenuItem"
        Me.TextToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.TextToolStripMenuItem.Text = "Text"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'EinfügenToolStripMenuItem
        '
        Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
        Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EinfügenToolStripMenuItem.Text = "Einfügen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'SchriftToolStripMenuItem
        '
        Me.SchriftToolStripMenuItem.Name = "SchriftToolStripMenuItem"
        Me.SchriftToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SchriftToolStripMenuItem.Text = "Schrift"
        '
        'LängeToolStripMenuItem
        '
        Me.LängeToolStripMenuItem.Name = "LängeToolStripMenuItem"
        Me.LängeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LängeToolStripMenuItem.Text = "Größe"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZwischenablageToolStripMenuItem, Me.EigenerDStringToolStripMenuItem, Me.ChrToolStripMenuItem})
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.DebugToolStripMenuItem.Text = "Spezial"
        '
        'ZwischenablageToolStripMenuItem
        '
        Me.ZwischenablageToolStripMenuItem.Name = "ZwischenablageToolStripMenuItem"
        Me.ZwischenablageToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ZwischenablageToolStripMenuItem.Text = "DataString"
        '
        'EigenerDStringToolStripMenuItem
        '
        Me.EigenerDStringToolStripMenuItem.Name = "EigenerDStringToolStripMenuItem"
        Me.EigenerDStringToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.EigenerDStringToolStripMenuItem.Text = "Eigener DataString"
        '
        'ChrToolStripMenuItem
        '
        Me.ChrToolStripMenuItem.Name = "ChrToolStripMenuItem"
        Me.ChrToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ChrToolStripMenuItem.Text = "Chr"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadMeToolStripMenuItem, Me.ÜberToolStripMenuItem})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'ReadMeToolStripMenuItem
        '
        Me.ReadMeToolStripMenuItem.Name = "ReadMeToolStripMenuItem"
        Me.ReadMeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ReadMeToolStripMenuItem.Text = "ReadMe"
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        Me.ÜberToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ÜberToolStripMenuItem.Text = "Über MEX"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien|*.*"
        '
        'OpenFile
        '
        Me.OpenFile.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien|*.*"
        '
        'chk_ontop
        '
        Me.chk_ontop.AutoSize = True
        Me.chk_ontop.Location = New System.Drawing.Point(6, 19)
        Me.chk_ontop.Name = "chk_ontop"
        Me.chk_ontop.Size = New System.Drawing.Size(98, 17)
        Me.chk_ontop.TabIndex = 7
        Me.chk_ontop.Text = "Always On Top"
        Me.chk_ontop.UseVisualStyleBackColor = True
        '
        'frame_type
        '
        Me.frame_type.Controls.Add(Me.opt_type_7)
        Me.frame_type.Controls.Add(Me.opt_type_6)
        Me.frame_type.Controls.Add(Me.opt_type_5)
        Me.frame_type.Controls.Add(Me.opt_type_4)
        Me.frame_type.Controls.Add(Me.opt_type_3)
        Me.frame_type.Controls.Add(Me.opt_type_2)
        Me.frame_type.Controls.Add(Me.opt_type_1)
        Me.frame_type.Location = New System.Drawing.Point(156, 71)
        Me.frame_type.Name = "frame_type"
        Me.frame_type.Size = New System.Drawing.Size(147, 198)
        Me.frame_type.TabIndex = 8
        Me.frame_type.TabStop = False
        Me.frame_type.Text = "Codetyp:"
        '
        'opt_type_7
        '
        Me.opt_type_7.AutoSize = True
        Me.opt_type_7.Enabled = False
        Me.opt_type_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_type_7.Location = New System.Drawing.Point(6, 175)
        Me.opt_type_7.Name = "opt_type_7"
        Me.opt_type_7.Size = New System.Drawing.Size(30, 17)
        Me.opt_type_7.TabIndex = 12
        Me.opt_type_7.Tag = "6"
        Me.opt_type_7.Text = "/"
        Me.opt_type_7.UseVisualStyleBackColor = True
        '
        'opt_type_6
        '
        Me.opt_type_6.AutoSize = True
        Me.opt_type_6.Location = New System.Drawing.Point(6, 135)
        Me.opt_type_6.Name = "opt_type_6"
        Me.opt_type_6.Size = New System.Drawing.Size(56, 17)
        Me.opt_type_6.TabIndex = 11
        Me.opt_type_6.Tag = "5"
        Me.opt_type_6.Text = "Tileset"
        Me.opt_type_6.UseVisualStyleBackColor = True
        '
        'opt_type_5
        '
        Me.opt_type_5.AutoSize = True
        Me.opt_type_5.Location = New System.Drawing.Point(6, 112)
        Me.opt_type_5.Name = "opt_type_5"
        Me.opt_type_5.Size = New System.Drawing.Size(101, 17)
        Me.opt_type_5.TabIndex = 10
        Me.opt_type_5.Tag = "4"
        Me.opt_type_5.Text = "Battle Animation"
        Me.opt_type_5.UseVisualStyleBackColor = True
        '
        'opt_type_4
        '
        Me.opt_type_4.AutoSize = True
        Me.opt_type_4.Location = New System.Drawing.Point(6, 89)
        Me.opt_type_4.Name = "opt_type_4"
        Me.opt_type_4.Size = New System.Drawing.Size(46, 17)
        Me.opt_type_4.TabIndex = 9
        Me.opt_type_4.Tag = "3"
        Me.opt_type_4.Text = "Map"
        Me.opt_type_4.UseVisualStyleBackColor = True
        '
        'opt_type_3
        '
        Me.opt_type_3.AutoSize = True
        Me.opt_type_3.Location = New System.Drawing.Point(6, 65)
        Me.opt_type_3.Name = "opt_type_3"
        Me.opt_type_3.Size = New System.Drawing.Size(97, 17)
        Me.opt_type_3.TabIndex = 8
        Me.opt_type_3.Tag = "2"
        Me.opt_type_3.Text = "Common Event"
        Me.opt_type_3.UseVisualStyleBackColor = True
        '
        'opt_type_2
        '
        Me.opt_type_2.AutoSize = True
        Me.opt_type_2.Location = New System.Drawing.Point(6, 42)
        Me.opt_type_2.Name = "opt_type_2"
        Me.opt_type_2.Size = New System.Drawing.Size(53, 17)
        Me.opt_type_2.TabIndex = 7
        Me.opt_type_2.Tag = "1"
        Me.opt_type_2.Text = "Event"
        Me.opt_type_2.UseVisualStyleBackColor = True
        '
        'opt_type_1
        '
        Me.opt_type_1.AutoSize = True
        Me.opt_type_1.Checked = True
        Me.opt_type_1.Location = New System.Drawing.Point(6, 19)
        Me.opt_type_1.Name = "opt_type_1"
        Me.opt_type_1.Size = New System.Drawing.Size(103, 17)
        Me.opt_type_1.TabIndex = 6
        Me.opt_type_1.TabStop = True
        Me.opt_type_1.Tag = "0"
        Me.opt_type_1.Text = "Event Command"
        Me.opt_type_1.UseVisualStyleBackColor = True
        '
        'frame_option
        '
        Me.frame_option.Controls.Add(Me.com_lang)
        Me.frame_option.Controls.Add(Me.chk_ontop)
        Me.frame_option.Location = New System.Drawing.Point(12, 194)
        Me.frame_option.Name = "frame_option"
        Me.frame_option.Size = New System.Drawing.Size(137, 75)
        Me.frame_option.TabIndex = 9
        Me.frame_option.TabStop = False
        Me.frame_option.Text = "Optionen:"
        '
        'com_lang
        '
        Me.com_lang.FormattingEnabled = True
        Me.com_lang.Items.AddRange(New Object() {"Deutsch / German", "Englisch / English"})
        Me.com_lang.Location = New System.Drawing.Point(5, 42)
        Me.com_lang.Name = "com_lang"
        Me.com_lang.Size = New System.Drawing.Size(126, 21)
        Me.com_lang.TabIndex = 8
        Me.com_lang.Text = "Sprache / Language"
        '
        'Fontchooser
        '
        Me.Fontchooser.AllowScriptChange = False
        Me.Fontchooser.ShowColor = True
        '
        'Nicon
        '
        Me.Nicon.ContextMenuStrip = Me.Context
        Me.Nicon.Icon = CType(resources.GetObject("Nicon.Icon"), System.Drawing.Icon)
        Me.Nicon.Text = "MEX - Maker Exchange"
        Me.Nicon.Visible = True
        '
        'Context
        '
        Me.Context.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LesenToolStripMenuItem, Me.ToolStripSeparator1, Me.con_end})
        Me.Context.Name = "Context"
        Me.Context.Size = New System.Drawing.Size(128, 54)
        '
        'LesenToolStripMenuItem
        '
        Me.LesenToolStripMenuItem.Name = "LesenToolStripMenuItem"
        Me.LesenToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.LesenToolStripMenuItem.Text = "Lesen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(124, 6)
        '
        'con_end
        '
        Me.con_end.Name = "con_end"
        Me.con_end.Size = New System.Drawing.Size(127, 22)
        Me.con_end.Text = "Beenden"
        '
        'txt
        '
        Me.txt.EnableAutoDragDrop = True
        Me.txt.Location = New System.Drawing.Point(309, 35)
        Me.txt.Name = "txt"
        Me.txt.Size = New System.Drawing.Size(399, 234)
        Me.txt.TabIndex = 11
        Me.txt.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 283)
        Me.Controls.Add(Me.txt)
        Me.Controls.Add(Me.frame_maker)
        Me.Controls.Add(Me.cmd_write)
        Me.Controls.Add(Me.frame_option)
        Me.Controls.Add(Me.frame_type)
        Me.Controls.Add(Me.cmd_read)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maker Exchange  [ MEX ] by Rentaren  "
        Me.frame_maker.ResumeLayout(False)
        Me.frame_maker.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.frame_type.ResumeLayout(False)
        Me.frame_type.PerformLayout()
        Me.frame_option.ResumeLayout(False)
        Me.frame_option.PerformLayout()
        Me.Context.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_read As System.Windows.Forms.Button
    Friend WithEvents cmd_write As System.Windows.Forms.Button
    Friend WithEvents frame_maker As System.Windows.Forms.GroupBox
    Friend WithEvents opt_maker_0 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_maker_1 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MenüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EventLadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chk_ontop As System.Windows.Forms.CheckBox
    Friend WithEvents frame_type As System.Windows.Forms.GroupBox
    Friend WithEvents frame_option As System.Windows.Forms.GroupBox
    Friend WithEvents opt_type_2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_type_1 As System.Windows.Forms.RadioButton
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opt_type_3 As System.Windows.Forms.RadioButton
    Friend WithEvents ZwischenablageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EigenerDStringToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opt_type_6 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_type_5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_type_4 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LängeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammordnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents com_lang As System.Windows.Forms.ComboBox
    Friend WithEvents opt_type_7 As System.Windows.Forms.RadioButton
    Friend WithEvents ReadMeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchriftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fontchooser As System.Windows.Forms.FontDialog
    Friend WithEvents opt_maker_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Nicon As System.Windows.Forms.NotifyIcon
    Friend WithEvents Context As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents con_end As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
