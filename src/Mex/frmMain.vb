' Converts RPG Maker clipboard data to a comma-separated list of byte values and back, so copied
' events, maps and similar objects can be edited as text, saved to files and pasted again. Reading
' takes the name of the first clipboard format, picks the maker and code type radio buttons from
' it through automatik, and lists the stream's bytes in the text box. Writing turns each number
' into one byte and puts the stream on the clipboard under the name dstring builds from
' option_maker and option_type, which the radio button handlers keep current. The language choice
' selects a column of the lang table and is stored in options.conf.
Imports System.IO
Imports System.Text

Namespace MEX
Public Class frmMain
    Dim RMXPStrings() As String = {"RPGXP EVENT_COMMAND", "RPGXP EVENT", "RPGXP COMMON_EVENT", "RPGXP MAP", "RPGXP ANIMATION", "RPGXP TILESET"}
    Dim RMVXStrings() As String = {"RPGVX EVENT_COMMAND", "RPGVX EVENT", "RPGVX COMMON_EVENT", "RPGVX MAP", "RPGVX ANIMATION", "RPGVX TILESET"}
    Dim RM2K3Strings() As String = {"Format566", "Format563", "Format584", "Format568", "Format582", "Format583"}
    ''' <summary>
    ''' Indexed first by maker, in the order of Makers and Maker_Pre, then by code type in the order
    ''' of Commands; for example ClipStrings(1)(3) is "RPGVX MAP".
    ''' </summary>
    Dim ClipStrings() As Array = {RMXPStrings, RMVXStrings, RM2K3Strings}
    Dim Commands() As String = {"Event Command", "Event", "Common Event", "Map", "Battle Animation", "Tileset"}
    Dim Makers() As String = {"RPG Maker XP", "RPG Maker VX", "RPG Maker 2000/2003"}
    Dim Maker_Pre() As String = {"XP", "VX", "2k"}
    Dim option_type As Integer = 0
    Dim option_maker As Integer = 0
    ''' <summary>
    ''' Column of lang used for every message: 0 for German, 1 for English, as set by com_lang.
    ''' </summary>
    Dim l As Integer = 0                    ' language-flag
    ''' <summary>
    ''' Each row is one message with the German text in column 0 and the English text in column 1;
    ''' messages are read as lang(row, l).
    ''' </summary>
    Dim lang(,) As String = {{"Es ist kein", "There's no"}, {"in der Zwischenablage", "in the clipboard"}, {"Es muss ein Code in die Textbox eingegeben werden", "There must be text in the box"}, {"Der Befehl wurde in die Zwischenablage kopiert", "The command is copied into the clipboard"}, {"ACHTUNG: Der Code wird nicht auf seine Richtigkeit überprüft. Daher kann ein falscher Code zum Absturz des Makers führen. Speichere dein Projekt deshalb bevor du versuchst den Code einzufügen!", "ATTENTION: The code is not controlled. A wrong code can crash your maker. Save your project before trying to paste!"}, {"Der eingegebene Text ist kein Makercode", "This text is no makercode"}, {"Datei:", "File:"}, {"gespeichert", "saved"}, {"geladen", "loaded"}, {"Code wurde in die Zwischenablage kopiert", "Code copied into the clipboard"}, {"Der Code ist ziemlich lang. Trotzdem durchführen?", "The code is very long. Sure you want to do that operation?"}, {"Der Text muss ein Zahlenarray sein", "The text must be an Integer-Array"}, {"Zeichen: ", "Characters: "}, {"Arraygröße: ", "Arraysize: "}, {"Der Code ist fehlerhaft", "This code can't be converted"}, {"Die ReadMe konnte nicht gefunden werden", "Can't find the ReadMe file"}, {"Die Zwischenablage konnte nicht ausgelesen werden", "Can't read the Clipboard"}}     ' Language-Array
    Dim i As Integer
    Dim file_readme As String = My.Application.Info.DirectoryPath + "\ReadMe.txt"
    Dim file_opt As String = My.Application.Info.DirectoryPath + "\options.conf"
    ''' <summary>
    ''' Only the existence of this file matters; when it is present the start form is not shown on
    ''' load.
    ''' </summary>
    Dim file_splash As String = My.Application.Info.DirectoryPath + "\nosplash"
#Region "Main"

    Private Sub cmd_read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_read.Click
        read()
    End Sub

    Public Sub read()
        On Error GoTo nocode
        Dim makertype As Integer = -1
        Dim da As New MemoryStream
        Dim datastring As String = GetDataString()
        ' Later tests override earlier ones, so a name holding both "RPGXP" and "Format" counts as
        ' 2000/2003; a name matching none leaves -1, which makes automatik treat it as a custom
        ' format.
        If datastring.IndexOf("RPGXP") > -1 Then makertype = 0
        If datastring.IndexOf("RPGVX") > -1 Then makertype = 1
        If datastring.IndexOf("Format") > -1 Then makertype = 2
        automatik(makertype, datastring)

        ' Data that is missing, not a MemoryStream, or empty makes one of these steps throw, and
        ' that ends in the lang(16) message with the text box unchanged.
        da = Clipboard.GetData(datastring)
        Dim ba() As Byte = da.ToArray
        txt.Text = array_to_s(ba)
        Exit Sub
nocode:
        MsgBox(lang(16, l), MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Checks the maker radio button for 0 to 2 and looks the exact format name up in that maker's
    ''' table. A name not in the table enables and checks the seventh type button and shows the name
    ''' on it, so dstring reuses that name when writing; the maker choice stays set either way.
    ''' </summary>
    Public Sub automatik(ByVal makertype As Integer, ByVal datastring As String)
        Dim i As Integer
        If IntBetween(makertype, 0, 2) Then set_maker(makertype)
        Select Case makertype
            Case -1
                i = -1
            Case 0
                i = Array.IndexOf(RMXPStrings, datastring)
            Case 1
                i = Array.IndexOf(RMVXStrings, datastring)
            Case 2
                i = Array.IndexOf(RM2K3Strings, datastring)
        End Select
        If i = -1 Then
            opt_type_7.Enabled = True
            opt_type_7.Checked = True
            opt_type_7.Text = datastring
        Else
            set_type(i)
        End If
    End Sub

    ''' <summary>
    ''' Inclusive at both ends: IntBetween(2, 0, 2) is True.
    ''' </summary>
    Function IntBetween(ByVal number As Integer, ByVal min As Integer, ByVal max As Integer) As Boolean
        Return (number >= min And number <= max)
    End Function

    Public Function Version()
        Return "1.1 [050508]"
    End Function

    ''' <summary>
    ''' Gives the clipboard format name used when writing: the custom button's text when option_type
    ''' is 6, otherwise the entry for the chosen maker and type, so option_maker 2 with option_type
    ''' 0 gives "Format566".
    ''' </summary>
    Function dstring()
        If option_type = 6 Then
            Return opt_type_7.Text
        Else
            Return ClipStrings(option_maker).GetValue(option_type)
        End If
    End Function

    ''' <summary>
    ''' Joins the values with commas and drops the trailing one, so bytes 1, 200, 3 give "1,200,3".
    ''' An empty array leaves s empty, and Remove then throws, which the callers' On Error handlers
    ''' turn into their messages.
    ''' </summary>
    Function array_to_s(ar As Array) As String
        Dim s As String = ""
        For Each i As Integer In ar
            s += i & ","
        Next
        Return s.Remove(s.Length - 1, 1)
    End Function

    Private Sub cmd_write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_write.Click
        On Error GoTo nocode
        If txt.Text = "" Then
            MsgBox(lang(2, l), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim mems As New MemoryStream
        Dim bytesList As New List(Of Byte())
        Dim bytesLength As Long = 0

        Dim bytesPosition As Integer = 0

        Dim myDataString As String = dstring()
        Dim myStrings() As String = txt.Text.Split(",")
        ' VB array bounds are upper bounds, so this holds one slot more than there are numbers;
        ' the last slot stays Nothing and becomes 0 in the loop below.
        Dim myData(myStrings.Length) As Object
        For k As Integer = 0 To myStrings.Length - 1
            ' CInt throws on a part that is not a number, including an empty part from a doubled
            ' or trailing comma; that leads to the lang(5) message before the clipboard is
            ' touched.
            myData(k) = CInt(myStrings(k))
        Next

        For Each obj As Integer In myData
            ' GetBytes gives four bytes; on a little-endian machine the first is the lowest, so
            ' keeping one byte stores the value modulo 256, e.g. 300 becomes 44 and -1 becomes
            ' 255.
            Dim objBytes() As Byte = BitConverter.GetBytes(obj)

            'Remove last three useless bytes
            Array.Resize(objBytes, objBytes.Length - 3)

            bytesList.Add(objBytes)

        Next

        For Each byteObj() As Byte In bytesList
            bytesLength += byteObj.Length
        Next

        ' Again one element more than bytesLength, because the bound is an upper bound.
        Dim finalBytes(bytesLength) As Byte

        For Each byteObj() As Byte In bytesList
            byteObj.CopyTo(finalBytes, bytesPosition)
            bytesPosition += byteObj.Length
        Next

        ' Trace for "1,2,3": four one-byte entries including the extra 0, bytesLength 4,
        ' finalBytes of five, and writing all but the last two gives exactly the bytes 1, 2, 3.
        mems.Write(finalBytes, 0, finalBytes.Length - 2)
        Clipboard.Clear()
        ' Clear runs first so the clipboard offers only this format; the stream is stored under
        ' the name from dstring.
        Clipboard.SetData(myDataString, mems)
        MsgBox(lang(3, l) + vbNewLine + vbNewLine + lang(4, l), MsgBoxStyle.Information)
        Exit Sub
nocode:
        MsgBox(lang(5, l), MsgBoxStyle.Exclamation)
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region
#Region "Menu"
#Region "Menü"

    Private Sub EventSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventSpeichernToolStripMenuItem.Click
        ' Proposes a name like "XP_Event_Command_" that the load handler can parse back; for the
        ' custom type the dialog keeps its previous name.
        If option_type <> 6 Then SaveFile.FileName = Maker_Pre(option_maker) & "_" & Commands(option_type).Replace(" ", "_") & "_"
        SaveFile.InitialDirectory = My.Application.Info.DirectoryPath
        If SaveFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        System.IO.File.WriteAllText(SaveFile.FileName, txt.Text)
        MsgBox(lang(6, l) & " """ & SaveFile.FileName & """ " & lang(7, l), MsgBoxStyle.Information)
    End Sub

    Private Sub EventLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EventLadenToolStripMenuItem.Click
        OpenFile.InitialDirectory = My.Application.Info.DirectoryPath
        If OpenFile.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        txt.Text = System.IO.File.ReadAllText(OpenFile.FileName)
        ' The last part of the path is the bare file name. Under Mono the file dialogs give "/" paths.
        Dim ar() As String = OpenFile.FileName.Split("\"c, "/"c)
        ' The first underscore part is looked up in Maker_Pre. The type follows it with its spaces as
        ' underscores and one underscore after it, as the save handler proposes. "Event Command"
        ' comes before "Event" in Commands, so the first fitting type is the longest. A miss gives
        ' -1, which set_maker and set_type ignore.
        Dim pre() As String = ar(ar.Length - 1).Split("_")
        ' A name without an underscore leaves both selections as they were.
        If pre.Length > 1 Then
            set_maker(Array.IndexOf(Maker_Pre, pre(0)))
            set_type(Array.FindIndex(Commands, Function(c) ar(ar.Length - 1).StartsWith(pre(0) & "_" & c.Replace(" ", "_") & "_")))
        End If
        MsgBox(lang(6, l) & " """ & OpenFile.FileName & """ " & lang(8, l), MsgBoxStyle.Information)

    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        txt.Text = ""
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        ' Copies the numbers as plain text, unlike the Write button, which stores bytes under the
        ' maker format.
        If txt.Text = "" Then Exit Sub
        Clipboard.Clear()
        Clipboard.SetText(txt.Text)
        MsgBox(lang(9, l), MsgBoxStyle.Information)
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        txt.Text = Clipboard.GetText()
    End Sub

    Private Sub chk_ontop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ontop.CheckedChanged
        Me.TopMost = chk_ontop.Checked
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start form appears unless the nosplash file exists; the version text is appended to
        ' the title before the saved language is applied.
        If Not File.Exists(file_splash) Then frmStart.Show()
        Me.Text += Version()
        load_option()
    End Sub

    ''' <summary>
    ''' Shared by all seven type buttons; each button's Tag holds its index, converted implicitly to
    ''' Integer, and only the newly checked button updates option_type, since unchecking also raises
    ''' CheckedChanged.
    ''' </summary>
    Private Sub opt_type(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_type_1.CheckedChanged, opt_type_2.CheckedChanged, opt_type_3.CheckedChanged, opt_type_4.CheckedChanged, opt_type_5.CheckedChanged, opt_type_6.CheckedChanged, opt_type_7.CheckedChanged
        Dim rb As RadioButton = TryCast(sender, RadioButton)
        If rb.Name = "" Then Exit Sub
        If rb.Checked = True Then option_type = rb.Tag
    End Sub

    ''' <summary>
    ''' Same pattern as opt_type for the three maker buttons, whose Tags hold the index into Makers
    ''' and ClipStrings.
    ''' </summary>
    Private Sub opt_maker(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_maker_0.CheckedChanged, opt_maker_1.CheckedChanged, opt_maker_2.CheckedChanged
        Dim rb As RadioButton = TryCast(sender, RadioButton)
        If rb.Name = "" Then Exit Sub
        If rb.Checked = True Then option_maker = rb.Tag
    End Sub


#End Region
#Region "Spezial"
    Function GetDataString()
        On Error Resume Next
        ' Takes the first name from GetFormats(False), which leaves out formats the data could
        ' only be converted to; with an empty clipboard or on any error the function returns
        ' Nothing.
        Return Clipboard.GetDataObject.GetFormats(False)(0)
    End Function

    Private Sub ZwischenablageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZwischenablageToolStripMenuItem.Click
        MsgBox(GetDataString(), MsgBoxStyle.Information)
    End Sub
#End Region
#Region "Text"

    Private Sub ChrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChrToolStripMenuItem.Click
        On Error GoTo nocode
        ' Every number is appended to the text one at a time, so inputs above 20000 characters ask
        ' for confirmation first.
        If Len(txt.Text) > 20000 Then
            If MsgBox(lang(10, l), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        End If
        ' For example "72,105" becomes "Hi".
        Dim stB1() As String = txt.Text.Split(",")
        Dim chr As Integer
        Dim s As String = ""
        For Each chr In stB1
            ' A part that is not a number throws, which leads to the lang(11) message and leaves the
            ' box as it was.
            s += ChrW(chr)
        Next
        txt.Text = s
        Exit Sub
nocode:
        MsgBox(lang(11, l), MsgBoxStyle.Exclamation)
    End Sub

    Private Sub LängeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LängeToolStripMenuItem.Click
        On Error Resume Next
        Dim ss() As String = txt.Text.Split(",")
        ' Split always gives at least one part, so an empty box shows an array size of 1.
        MsgBox(lang(12, l) & Len(txt.Text) & vbNewLine & lang(13, l) & ss.Length, MsgBoxStyle.Information)
    End Sub

    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberToolStripMenuItem.Click
        frmInfo.ShowDialog()
    End Sub

    Private Sub ProgrammordnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammordnerToolStripMenuItem.Click
        System.Diagnostics.Process.Start("explorer.exe", My.Application.Info.DirectoryPath)
    End Sub

    Private Sub com_lang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_lang.SelectedIndexChanged
        ' Index 0 means German and any other index English, matching the lang columns.
        l = com_lang.SelectedIndex
        If l = 0 Then
            frame_option.Text = "Optionen:"
            frame_type.Text = "Codetyp:"
            MenüToolStripMenuItem.Text = "Menü"
            DebugToolStripMenuItem.Text = "Spezial"
            EventSpeichernToolStripMenuItem.Text = "Event speichern"
            EventLadenToolStripMenuItem.Text = "Event laden"
            ProgrammordnerToolStripMenuItem.Text = "Programmordner"
            BeendenToolStripMenuItem.Text = "Beenden"
            KopierenToolStripMenuItem.Text = "Kopieren"
            EinfügenToolStripMenuItem.Text = "Einfügen"
            LöschenToolStripMenuItem.Text = "Löschen"
            SchriftToolStripMenuItem.Text = "Schrift"
            LängeToolStripMenuItem.Text = "Größe"
            EigenerDStringToolStripMenuItem.Text = "Eigener DataString"
            ÜberToolStripMenuItem.Text = "Über MEX"

            cmd_read.Text = "Lesen"
            cmd_write.Text = "Schreiben"

            LesenToolStripMenuItem.Text = "Lesen"
            con_end.Text = "Beenden"

        Else
            frame_option.Text = "Options:"
            frame_type.Text = "Codetype:"
            MenüToolStripMenuItem.Text = "Menu"
            DebugToolStripMenuItem.Text = "Special"
            EventSpeichernToolStripMenuItem.Text = "Save event"
            EventLadenToolStripMenuItem.Text = "Load event"
            ProgrammordnerToolStripMenuItem.Text = "Programfolder"
            BeendenToolStripMenuItem.Text = "End"
            KopierenToolStripMenuItem.Text = "Copy"
            EinfügenToolStripMenuItem.Text = "Paste"
            LöschenToolStripMenuItem.Text = "Clear"
            SchriftToolStripMenuItem.Text = "Font"
            LängeToolStripMenuItem.Text = "Size"
            EigenerDStringToolStripMenuItem.Text = "Own DataString"
            ÜberToolStripMenuItem.Text = "About MEX"

            cmd_read.Text = "Read"
            cmd_write.Text = "Write"

            LesenToolStripMenuItem.Text = "Read"
            con_end.Text = "End"

        End If
        ' Also runs when load_option sets the index, so loading rewrites options.conf with the
        ' same value.
        save_option()
    End Sub

    Private Sub EigenerDStringToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EigenerDStringToolStripMenuItem.Click
        ' The current clipboard format is offered as default; Cancel returns "", which changes
        ' nothing.
        Dim ds As String = InputBox("DataString:", EigenerDStringToolStripMenuItem.Text, GetDataString())
        If ds = "" Then Exit Sub
        opt_type_7.Enabled = True
        opt_type_7.Checked = True
        opt_type_7.Text = ds
    End Sub

    Private Sub ReadMeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadMeToolStripMenuItem.Click
        If File.Exists(file_readme) Then
            System.Diagnostics.Process.Start(file_readme)
        Else
            MsgBox(lang(15, l), MsgBoxStyle.Critical)
        End If
    End Sub


    ''' <summary>
    ''' Checking a button raises opt_maker, which updates option_maker; an index outside 0 to 2,
    ''' such as -1 from a failed lookup, changes nothing.
    ''' </summary>
    Private Sub set_maker(ByVal index As Integer)
        Select Case index
            Case 0
                opt_maker_0.Checked = True
            Case 1
                opt_maker_1.Checked = True
            Case 2
                opt_maker_2.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Index 0 maps to opt_type_1, so button names run one above the index; anything outside 0 to 5
    ''' is ignored and leaves option_type as it was.
    ''' </summary>
    Private Sub set_type(ByVal index As Integer)
        Select Case index
            Case 0
                opt_type_1.Checked = True
            Case 1
                opt_type_2.Checked = True
            Case 2
                opt_type_3.Checked = True
            Case 3
                opt_type_4.Checked = True
            Case 4
                opt_type_5.Checked = True
            Case 5
                opt_type_6.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Turns each character into its Asc code and lists them with commas; an empty box makes
    ''' array_to_s throw, which shows the lang(14) message.
    ''' </summary>
    Private Sub AscToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo nocode
        Dim ascs As New List(Of Integer)
        Dim asc As String
        For Each asc In txt.Text.ToCharArray()
            ascs.Add(Microsoft.VisualBasic.Asc(asc))
        Next
        txt.Text = array_to_s(ascs.ToArray)
        Exit Sub
nocode:
        MsgBox(lang(14, l), MsgBoxStyle.Exclamation)
    End Sub
    Private Sub SchriftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchriftToolStripMenuItem.Click
        If Fontchooser.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        txt.ForeColor = Fontchooser.Color
        txt.Font = Fontchooser.Font
    End Sub
#End Region
#End Region
#Region "Context"

    Private Sub con_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles con_end.Click
        Me.Close()
    End Sub

    Private Sub LesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LesenToolStripMenuItem.Click
        ' Reads the clipboard first, then brings the window back to its normal size.
        read()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Nicon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Nicon.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub
#End Region
#Region "Options"
    ''' <summary>
    ''' Only the first character of options.conf counts; it is converted to Integer implicitly, so a
    ''' non-digit or an empty file throws and jumps to start, keeping the default language. Values
    ''' other than 0 and 1 are ignored.
    ''' </summary>
    Sub load_option()
        On Error GoTo start
        If Not File.Exists(file_opt) Then Exit Sub
        Dim opt As String = File.ReadAllText(file_opt)
        Dim opt_lang As Integer = opt.Chars(0).ToString
        If IntBetween(opt_lang, 0, 1) Then com_lang.SelectedIndex = opt_lang
        Exit Sub
start:

    End Sub

    Sub save_option()
        ' Stores the language index as text, e.g. "1" for English, which load_option reads back
        ' from the first character.
        File.WriteAllText(file_opt, com_lang.SelectedIndex)
    End Sub
#End Region
End Class
End Namespace
