''' <summary>
''' The jobs of frmMain, started as the program starts it: its default instance, shown.
''' </summary>
Public Class MainTests
    Implements IDisposable
    ''' <summary>
    ''' Dir is the running program's folder, where the options file, the nosplash marker and the
    ''' ReadMe are looked up, so the tests create and delete files there.
    ''' </summary>
    ReadOnly Dir As String = My.MyProject.Application.Info.DirectoryPath
    ReadOnly Opt As String = Path.Combine(Dir, "options.conf")
    Dim f As MEX.frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts without options.conf (no
    ''' saved language), with the nosplash marker (so startup shows no splash), and with an empty
    ''' clipboard, which several tests rely on.
    ''' </summary>
    Sub New()
        File.Delete(Opt)
        File.WriteAllText(Path.Combine(Dir, "nosplash"), "")
        Clipboard.Clear()
        Start()
    End Sub

    ''' <summary>
    ''' The default instance property builds a new frmMain whenever the current one is Nothing or
    ''' disposed, so Start after Dispose or after closing gives a fresh form.
    ''' </summary>
    Sub Start()
        f = My.MyProject.Forms.frmMain
        f.Show()
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test, and some tests call it themselves to clear the default
    ''' instance before restarting with other files in place.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        My.MyProject.Forms.frmMain = Nothing
    End Sub

    ''' <summary>
    ''' Write stores its bytes as a MemoryStream; if the format is absent, GetData gives Nothing and
    ''' ToArray throws, failing the test.
    ''' </summary>
    Function Bytes(name As String) As Byte()
        Return CType(Clipboard.GetData(name), MemoryStream).ToArray
    End Function

    ''' <summary>
    ''' With options "1" and no nosplash marker, startup shows the splash and applies language index
    ''' 1, whose Read caption is "Read"; the DoEvents loop pumps messages so the splash can fade and
    ''' dispose within five seconds.
    ''' </summary>
    <Fact> Sub StartFadesTheSplashAndRestoresTheLanguage()
        Dispose()
        File.WriteAllText(Opt, "1")
        File.Delete(Path.Combine(Dir, "nosplash"))
        Start()
        Dim splash = My.MyProject.Forms.frmStart
        Assert.True(splash.Visible)
        Assert.EndsWith(f.Version(), f.Text)
        Assert.Equal("Read", f.cmd_read.Text)
        Dim sw = Stopwatch.StartNew()
        Do Until splash.IsDisposed OrElse sw.ElapsedMilliseconds > 5000
            Application.DoEvents()
        Loop
        Assert.True(splash.IsDisposed)
    End Sub

    ''' <summary>
    ''' A missing file, a non-number and the out-of-range "5" all leave the language box unselected
    ''' and the captions in German.
    ''' </summary>
    <Theory, InlineData(Nothing), InlineData("x"), InlineData("5")>
    Sub NoSplashAndOptionsMissingOrNoLanguageLeaveItUnchanged(opt As String)
        Dispose()
        If opt IsNot Nothing Then File.WriteAllText(Me.Opt, opt)
        Start()
        Assert.False(My.MyProject.Forms.frmStart.Visible)
        Assert.Equal(-1, f.com_lang.SelectedIndex)
        Assert.Equal("Lesen", f.cmd_read.Text)
    End Sub

    ''' <summary>
    ''' Maker 1 with type 4 selects the clipboard format "RPGVX MAP"; "1,2,3" is stored as the bytes
    ''' 1, 2, 3, and exactly one message box follows.
    ''' </summary>
    <Fact> Sub WritePutsTheBytesUnderTheMakersName()
        f.opt_maker_1.Checked = True
        f.opt_type_4.Checked = True
        f.txt.Text = "1,2,3"
        Dim said = Answer(Sub() f.cmd_write.PerformClick()).Single
        Assert.StartsWith("Der Befehl wurde", said)
        Assert.Contains("ACHTUNG", said)
        Assert.Equal(New Byte() {1, 2, 3}, Bytes("RPGVX MAP"))
    End Sub

    ''' <summary>
    ''' Both refusals show one message and put nothing on the clipboard, which the constructor had
    ''' cleared.
    ''' </summary>
    <Theory, InlineData("", "Es muss ein Code"), InlineData("1,x", "Der eingegebene Text ist kein")>
    Sub WriteRefusesAnEmptyBoxAndNonNumbers(text As String, message As String)
        f.txt.Text = text
        Assert.StartsWith(message, Answer(Sub() f.cmd_write.PerformClick()).Single)
        Assert.Null(Clipboard.GetDataObject)
    End Sub

    ''' <summary>
    ''' The maker and type are changed before reading, so the final assertion shows that Read took
    ''' maker 2 and type 5 back from the clipboard's format name.
    ''' </summary>
    <Fact> Sub ReadGivesBackWhatWriteWrote()
        f.opt_maker_2.Checked = True
        f.opt_type_5.Checked = True
        f.txt.Text = "1,2,3"
        Answer(Sub() f.cmd_write.PerformClick())
        f.opt_maker_0.Checked = True
        f.opt_type_1.Checked = True
        f.txt.Text = ""
        f.cmd_read.PerformClick()
        Assert.Equal("1,2,3", f.txt.Text)
        Assert.True(f.opt_maker_2.Checked AndAlso f.opt_type_5.Checked)
    End Sub

    ''' <summary>
    ''' A format name that matches no known pair lands on option 7, which Read enables, checks and
    ''' captions with that name, under maker 1.
    ''' </summary>
    <Fact> Sub ReadPutsAnUnknownNameOnTheOwnOption()
        Clipboard.SetData("RPGVX SKILL", New MemoryStream({9}))
        f.cmd_read.PerformClick()
        Assert.Equal("9", f.txt.Text)
        Assert.True(f.opt_maker_1.Checked AndAlso f.opt_type_7.Checked AndAlso f.opt_type_7.Enabled)
        Assert.Equal("RPGVX SKILL", f.opt_type_7.Text)
    End Sub

    ''' <summary>
    ''' The clipboard is empty because the constructor cleared it.
    ''' </summary>
    <Fact> Sub ReadOfAnEmptyClipboardSaysSo()
        Assert.StartsWith("Die Zwischenablage konnte", Answer(Sub() f.cmd_read.PerformClick()).Single)
    End Sub

    ''' <summary>
    ''' Answer accepts the save dialog first and then the confirmation box, so said.Last is the
    ''' confirmation; the proposed name is built from maker 1 and type 3.
    ''' </summary>
    <Fact> Sub SaveEventProposesMakerAndTypeAndWritesTheBox()
        f.opt_maker_1.Checked = True
        f.opt_type_3.Checked = True
        f.txt.Text = "4,5"
        Dim said = Answer(Sub() f.EventSpeichernToolStripMenuItem.PerformClick())
        Assert.EndsWith("VX_Common_Event_.txt", f.SaveFile.FileName)
        Assert.Equal("4,5", File.ReadAllText(f.SaveFile.FileName))
        Assert.Equal("Datei: """ & f.SaveFile.FileName & """ gespeichert", said.Last)
        ' Answered No, the save dialog is cancelled: only its title is recorded and no
        ' confirmation box appears.
        Assert.Single(Answer(Sub() f.EventSpeichernToolStripMenuItem.PerformClick(), ok:=False))
    End Sub

    ''' <summary>
    ''' The first save uses maker 1; loading that file checks maker 1 and type 1 again although
    ''' maker 0 and type 2 were checked before.
    ''' </summary>
    <Fact> Sub LoadEventRestoresMakerAndTypeFromTheSavedName()
        f.opt_maker_1.Checked = True
        f.txt.Text = "6,7"
        Answer(Sub() f.EventSpeichernToolStripMenuItem.PerformClick())
        f.opt_maker_0.Checked = True
        f.opt_type_2.Checked = True
        f.OpenFile.FileName = f.SaveFile.FileName
        Dim said = Answer(Sub() f.EventLadenToolStripMenuItem.PerformClick())
        Assert.Equal("Datei: """ & f.OpenFile.FileName & """ geladen", said.Last)
        Assert.True(f.opt_maker_1.Checked AndAlso f.opt_type_1.Checked)
        ' A file name that matches no maker and type still fills the box, and the option buttons
        ' keep their previous state.
        f.OpenFile.FileName = Path.Combine(Dir, "ZZ_Map.txt")
        File.WriteAllText(f.OpenFile.FileName, "8")
        Answer(Sub() f.EventLadenToolStripMenuItem.PerformClick())
        Assert.Equal("8", f.txt.Text)
        Assert.True(f.opt_maker_1.Checked AndAlso f.opt_type_1.Checked)
    End Sub

    ''' <summary>
    ''' A shell script named explorer.exe is put first on PATH, so the menu's process start runs it;
    ''' the script writes its first argument to a temporary file and then renames it, so the .arg
    ''' file appears only when complete.
    ''' </summary>
    <Fact> Sub ProgramFolderStartsExplorerWithIt()
        Dim bin = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "explorer-stand-in")).FullName
        Dim explorer = Path.Combine(bin, "explorer.exe")
        File.Delete(explorer & ".arg")
        File.WriteAllText(explorer, "#!/bin/sh" & vbLf & "echo ""$1"" > ""$0.tmp"" && mv ""$0.tmp"" ""$0.arg""" & vbLf)
        Process.Start("chmod", "+x " & explorer).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        f.ProgrammordnerToolStripMenuItem.PerformClick()
        Dim sw = Stopwatch.StartNew()
        Do Until File.Exists(explorer & ".arg") OrElse sw.ElapsedMilliseconds > 5000
        Loop
        ' echo adds a line feed after the folder path.
        Assert.Equal(Dir & vbLf, File.ReadAllText(explorer & ".arg"))
    End Sub

    ''' <summary>
    ''' The ReadMe is moved away only for this test, and Finally moves it back even when the
    ''' assertion fails, so later runs still find it.
    ''' </summary>
    <Fact> Sub ReadMeIsBesideTheProgramAndMissedWhenGone()
        Dim readme = Path.Combine(Dir, "ReadMe.txt")
        Assert.True(File.Exists(readme))
        File.Move(readme, readme & ".away")
        Try
            Assert.StartsWith("Die ReadMe konnte", Answer(Sub() f.ReadMeToolStripMenuItem.PerformClick()).Single)
        Finally
            File.Move(readme & ".away", readme)
        End Try
    End Sub

    ''' <summary>
    ''' Closing disposes the form; Start then gets a new default instance, so the tray menu's exit
    ''' can be tested on a live form.
    ''' </summary>
    <Fact> Sub ExitAndTrayExitCloseTheProgram()
        f.BeendenToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
        Start()
        f.con_end.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact> Sub CopyPutsTheTextOnTheClipboard()
        ' With an empty box, Copy shows no message box at all.
        Assert.Empty(Answer(Sub() f.KopierenToolStripMenuItem.PerformClick()))
        f.txt.Text = "1,2"
        Assert.StartsWith("Code wurde", Answer(Sub() f.KopierenToolStripMenuItem.PerformClick()).Single)
        Assert.Equal("1,2", Clipboard.GetText())
    End Sub

    <Fact> Sub PasteAndClearFillAndEmptyTheBox()
        Clipboard.SetText("7,8")
        f.EinfügenToolStripMenuItem.PerformClick()
        Assert.Equal("7,8", f.txt.Text)
        f.LöschenToolStripMenuItem.PerformClick()
        Assert.Equal("", f.txt.Text)
    End Sub

    ''' <summary>
    ''' Cancelling the font dialog leaves the box's colour unchanged; accepting applies both the
    ''' chosen font and the chosen colour.
    ''' </summary>
    <Fact> Sub FontFromTheDialogAppliesToTheBox()
        f.Fontchooser.Font = New Font(FontFamily.GenericSerif, 14)
        f.Fontchooser.Color = Color.Red
        Answer(Sub() f.SchriftToolStripMenuItem.PerformClick(), ok:=False)
        Assert.NotEqual(Color.Red, f.txt.ForeColor)
        Answer(Sub() f.SchriftToolStripMenuItem.PerformClick())
        Assert.Equal(Color.Red, f.txt.ForeColor)
        Assert.Equal(14, f.txt.Font.Size)
    End Sub

    <Fact> Sub SizeCountsCharactersAndParts()
        f.txt.Text = "1,2,3"
        ' "1,2,3" is 5 characters and splits at commas into 3 parts.
        Assert.Equal("Zeichen: 5" & vbNewLine & "Arraygröße: 3", Answer(Sub() f.LängeToolStripMenuItem.PerformClick()).Single)
    End Sub

    <Fact> Sub DataStringShowsTheClipboardsFormat()
        Clipboard.SetData("RPGXP MAP", New MemoryStream({1}))
        Assert.Equal("RPGXP MAP", Answer(Sub() f.ZwischenablageToolStripMenuItem.PerformClick()).Single)
    End Sub

    ''' <summary>
    ''' An empty name leaves option 7 disabled; "MY CODE" enables and checks it, and Write then
    ''' stores the byte 5 under that format.
    ''' </summary>
    <Fact> Sub OwnDataStringIsWhatWriteUses()
        Answer(Sub() f.EigenerDStringToolStripMenuItem.PerformClick(), "")
        Assert.False(f.opt_type_7.Enabled)
        Answer(Sub() f.EigenerDStringToolStripMenuItem.PerformClick(), "MY CODE")
        Assert.True(f.opt_type_7.Enabled AndAlso f.opt_type_7.Checked)
        f.txt.Text = "5"
        Answer(Sub() f.cmd_write.PerformClick())
        Assert.Equal(New Byte() {5}, Bytes("MY CODE"))
    End Sub

    <Fact> Sub ChrTurnsNumbersIntoCharacters()
        f.txt.Text = "72,105"
        ' Each number becomes one character: 72 gives H and 105 gives i.
        f.ChrToolStripMenuItem.PerformClick()
        Assert.Equal("Hi", f.txt.Text)
    End Sub

    ''' <summary>
    ''' A non-number leaves the box unchanged; 7000 copies of "72" give 20999 characters, enough for
    ''' the length prompt, and answering No keeps the numbers.
    ''' </summary>
    <Fact> Sub ChrRefusesNonNumbersAndAsksBeforeLongText()
        f.txt.Text = "72,x"
        Assert.StartsWith("Der Text muss", Answer(Sub() f.ChrToolStripMenuItem.PerformClick()).Single)
        Assert.Equal("72,x", f.txt.Text)
        Dim text = String.Join(",", Enumerable.Repeat("72", 7000))
        f.txt.Text = text
        Assert.StartsWith("Der Code ist ziemlich lang", Answer(Sub() f.ChrToolStripMenuItem.PerformClick(), ok:=False).Single)
        Assert.Equal(text, f.txt.Text)
    End Sub

    ''' <summary>
    ''' The About dialog is the only modal one opened; its load copies frmMain's title into the
    ''' label.
    ''' </summary>
    <Fact> Sub AboutOpensAndClosesTheInfoDialog()
        Assert.Equal({"MEX"}, Answer(Sub() f.ÜberToolStripMenuItem.PerformClick()))
        Assert.Equal(f.Text, My.MyProject.Forms.frmInfo.lbl_info.Text)
    End Sub

    ''' <summary>
    ''' Index 1 switches captions and messages to English and saves "1" to options.conf; index 0
    ''' brings back the German captions.
    ''' </summary>
    <Fact> Sub LanguageSwitchesCaptionsAndMessagesAndIsSaved()
        f.com_lang.SelectedIndex = 1
        Assert.Equal("Write", f.cmd_write.Text)
        Assert.Equal("Menu", f.MenüToolStripMenuItem.Text)
        Assert.Equal("1", File.ReadAllText(Opt))
        Assert.StartsWith("There must be text", Answer(Sub() f.cmd_write.PerformClick()).Single)
        f.com_lang.SelectedIndex = 0
        Assert.Equal("Schreiben", f.cmd_write.Text)
    End Sub

    <Fact> Sub AlwaysOnTopFollowsTheBox()
        f.chk_ontop.Checked = True
        Assert.True(f.TopMost)
        f.chk_ontop.Checked = False
        Assert.False(f.TopMost)
    End Sub

    ''' <summary>
    ''' The tray menu's Read fills the box and restores a minimized window; OnMouseDoubleClick is
    ''' protected, so reflection raises the tray icon's double-click without a real mouse.
    ''' </summary>
    <Fact> Sub TrayReadAndDoubleClickRestoreTheWindow()
        Clipboard.SetData("RPGXP MAP", New MemoryStream({3}))
        f.WindowState = FormWindowState.Minimized
        f.LesenToolStripMenuItem.PerformClick()
        Assert.Equal("3", f.txt.Text)
        Assert.Equal(FormWindowState.Normal, f.WindowState)
        f.WindowState = FormWindowState.Minimized
        GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Nicon, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        Assert.Equal(FormWindowState.Normal, f.WindowState)
    End Sub
End Class
