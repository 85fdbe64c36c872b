''' <summary>
''' The jobs of the main window, driven through Form1 in a registry where NoRegistery is "1", so
''' each start skips the Default.conf import, but the first start's, which clears the key first.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' The editor most tests share. xUnit builds a new instance of this class for each test, so
    ''' each test opens its own form in its own scratch working directory.
    ''' </summary>
    Private ReadOnly form As Form1

    Public Sub New()
        ' Written through the per-call registry before the form opens, so it is already on disk at
        ' the start. With "1" here the start skips the Default.conf import, and the working
        ' directory holds no Default.conf.
        Registry.SetValue(SaveKey, "NoRegistery", "1")
        ' Selecting an item with no stored value shows a warning, so Blast has one.
        Registry.SetValue(SaveKey, "SpellsRangesBlast", "3072")
        ' Only teddy.exe and REG are copied from the run folder, so this start depends on the
        ' NoRegistery value written above.
        form = OpenEditor("teddy.exe", "REG")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the form is the only cleanup. The scratch directory, the registry values and
        ' Environment.CurrentDirectory stay as the test left them.
        form.Dispose()
    End Sub

    <Fact>
    Public Sub StartWithNoRegisteryOneNeedsNoDefaultConf()
        ' The working directory holds no Default.conf, so an import attempt would end the program.
        Assert.True(form.Visible)
        ' Nodes holds only the top-level nodes, and each of them must be expanded once the start
        ' has finished.
        Assert.True(form.TreeView1.Nodes.Cast(Of TreeNode).All(Function(node) node.IsExpanded))
    End Sub

    <Fact>
    Public Sub StartWithoutTeddyShowsErrorAndEnds()
        ' An empty directory, also given to the process as HOME, so the editor's registry under
        ' Mono is kept apart from the one the other tests share.
        Dim home As String = WorkDir()
        ' The editor runs as its own process under mono, because this start is expected to end the
        ' program.
        Dim program As New ProcessStartInfo("mono", """" & Path.Combine(RunFolder, "PopulousGameValuesEditor.exe") & """") With {
            .WorkingDirectory = home, .UseShellExecute = False}
        program.EnvironmentVariables("HOME") = home
        Using editor As Process = Process.Start(program)
            ' The message box carries the program's name as its title; Enter, sent to it, presses its OK.
            Dim user As Process = Process.Start("xdotool", "search --sync --name ^PopulousGameValuesEditor$ sleep 0.5 key --window %1 Return")
            ' xdotool waits with --sync until a window titled exactly with the program's name
            ' exists; 30 s bounds that wait.
            Assert.True(user.WaitForExit(30000))
            Assert.True(editor.WaitForExit(10000))
            Assert.Equal(0, editor.ExitCode)
        End Using
        ' No registry folder for the editor's key exists under this HOME, so the start wrote
        ' nothing before ending.
        Assert.False(Directory.Exists(Path.Combine(home, ".mono", "registry", "CurrentUser", "software", "ralrilia")))
    End Sub

    <Fact>
    Public Sub BrowseSectionFillsListAndLabels()
        ' A section alone fills the list with its six items and sets both labels, but the value
        ' box stays disabled until an item is chosen.
        SelectItem(form, "Grow_Rates")
        Assert.Equal(6, form.ListBox1.Items.Count)
        Assert.Equal("Root: Trees", form.Label4.Text)
        Assert.Equal("Section: Grow Rates", form.Label1.Text)
        Assert.False(form.MaskedTextBox1.Enabled)

        ' The Spells root node is no section: the list empties and both labels go back to "Nothing
        ' Selected...".
        SelectItem(form, "Node_Spells_Root")
        Assert.Empty(form.ListBox1.Items)
        Assert.Equal("Root: Nothing Selected...", form.Label4.Text)
        Assert.Equal("Section: Nothing Selected...", form.Label1.Text)
        Assert.False(form.MaskedTextBox1.Enabled)
    End Sub

    <Fact>
    Public Sub SelectItemShowsDefaultAndStoredValue()
        ' Differs from the constructor's 3072, so the box must show the stored value while Label3
        ' still shows the default.
        Registry.SetValue(SaveKey, "SpellsRangesBlast", "3100")
        SelectItem(form, "Ranges", "Blast")
        Assert.Equal("Default Value: 3072", form.Label3.Text)
        Assert.Equal("Object: Blast", form.Label2.Text)
        Assert.Equal("3100", form.MaskedTextBox1.Text)
        Assert.True(form.MaskedTextBox1.Enabled)
        Assert.True(form.MaskedTextBox1.Top >= form.Label5.Bottom)

        ' Charge Time > Bloodlust has no stored value in this registry.
        Dim texts As List(Of String) = Answer(Sub() SelectItem(form, "Charge_time", "Bloodlust"))
        ' Exactly one message box appears, the not-a-number warning, and the box is left empty.
        Assert.Equal("Warning: This is not a number, application will not process this until it is one.", Assert.Single(texts))
        Assert.Equal("", form.MaskedTextBox1.Text)
    End Sub

    <Fact>
    Public Sub EditValueStoresWholeNumbersOnly()
        SelectItem(form, "Ranges", "Blast")
        ' Setting Text runs the form's change handling, which stores a whole number at once.
        form.MaskedTextBox1.Text = "3500"
        Assert.Equal("3500", Stored("SpellsRangesBlast"))

        ' "35.5" is rejected: one warning, the box cleared, and 3500 kept in the registry.
        Dim texts As List(Of String) = Answer(Sub() form.MaskedTextBox1.Text = "35.5")
        Assert.StartsWith("Warning: This is not a number", Assert.Single(texts))
        Assert.Equal("", form.MaskedTextBox1.Text)
        Assert.Equal("3500", Stored("SpellsRangesBlast"))

        ' A new section takes no value, typed or default, before one of its items is chosen.
        SelectItem(form, "Mana_Requirements")
        Assert.False(form.MaskedTextBox1.Enabled)
        ' Value names are root, section and item run together, as "SpellsMana RequirmentsBlast".
        ' It is read before the click, so the check shows that Button2 left it as it was.
        Dim manaBlast As Object = Stored("SpellsMana RequirmentsBlast")
        form.Button2.PerformClick()
        Assert.Equal(manaBlast, Stored("SpellsMana RequirmentsBlast"))
    End Sub

    <Fact>
    Public Sub DefaultStoresTheShownDefault()
        ' Both items get a stored value, so neither selection shows a warning box outside Answer.
        Registry.SetValue(SaveKey, "BuildingsWood RequirmentTower", "1")
        Registry.SetValue(SaveKey, "BuildingsWood RequirmentPreacher Training", "1")
        SelectItem(form, "Wood_Requirment", "Tower")
        SelectItem(form, "Wood_Requirment", "Preacher Training")
        Assert.Equal("Default Value: 800", form.Label3.Text)

        ' Button2 copies the shown default, 800, into the box and from there into the registry.
        form.Button2.PerformClick()
        Assert.Equal("800", form.MaskedTextBox1.Text)
        Assert.Equal("800", Stored("BuildingsWood RequirmentPreacher Training"))

        ' Charge Time > Bloodlust has no default, so the button stores nothing there.
        Answer(Sub() SelectItem(form, "Charge_time", "Bloodlust"))
        ' Without a default the label reads "No Val". The click's boxes are answered, and no value
        ' is written, so Stored gives Nothing.
        Assert.Equal("Default Value: No Val", form.Label3.Text)
        Answer(Sub() form.Button2.PerformClick())
        Assert.Null(Stored("SpellsCharge TimeBloodlust"))
    End Sub

    <Fact>
    Public Sub ExportWritesConstantsFile()
        SelectItem(form, "Ranges", "Blast")
        form.MaskedTextBox1.Text = "3500"
        ' Written straight to the registry, not through the box, so the export must read stored
        ' values beyond the one edited. Tornado's range appears as WWIND in the file.
        Registry.SetValue(SaveKey, "SpellsRangesTornado", "4096")
        Registry.SetValue(SaveKey, "SpellsRangesSwamp", "6144")
        Dim target As String = Path.Combine(Environment.CurrentDirectory, "constants.dat")
        ' Another file in the working directory is left alone.
        Dim other As String = Path.Combine(Environment.CurrentDirectory, "constant.dat")
        ' constants.dat is typed into the save dialog. The similarly named file beside it must
        ' survive the save.
        File.WriteAllText(other, "")

        Answer(Sub() form.SaveToolStripMenuItem1.PerformClick(), target)
        Dim lines As String() = File.ReadAllLines(target)
        ' lines(1) is the file's second line, and the heading keeps its trailing spaces. Each
        ' entry is the name, " =  ", then the value.
        Assert.Equal("#   POP3 BALANCE FILE  ", lines(1))
        Assert.Contains("P3CONST_SP_W_RANGE_BLAST =  3500", lines)
        Assert.Contains("P3CONST_SP_W_RANGE_WWIND =  4096", lines)
        Assert.Contains("P3CONST_SP_W_RANGE_SWAMP =  6144", lines)
        Assert.True(File.Exists(other))
        Dim notEdited As Integer = Array.IndexOf(lines, "######### NOT EDITED (Be Careful) #########")
        Assert.True(notEdited > 0)
        ' Everything after the NOT EDITED marker must equal TextBox1's text line for line, joined
        ' with the platform's newline.
        Assert.Equal(form.TextBox1.Text, String.Join(Environment.NewLine, lines.Skip(notEdited + 1)))
    End Sub

    <Fact>
    Public Sub CancelledDialogsDoNothing()
        ' The file count before and after shows that cancelling each of the four dialogs writes
        ' nothing. Each call must also show no message box.
        Dim files As Integer = Directory.GetFiles(Environment.CurrentDirectory).Length
        Assert.Empty(Answer(Sub() form.SaveToolStripMenuItem1.PerformClick()))
        Assert.Empty(Answer(Sub() form.OpenToolStripMenuItem1.PerformClick()))
        Assert.Empty(Answer(Sub() form.EncryptConstantsToolStripMenuItem.PerformClick()))
        Assert.Empty(Answer(Sub() form.DecryptConstantsToolStripMenuItem.PerformClick()))
        Assert.Equal(files, Directory.GetFiles(Environment.CurrentDirectory).Length)
    End Sub

    <Fact>
    Public Sub SaveAsExportsTheKeyToExportConf()
        SelectItem(form, "Ranges", "Blast")
        form.MaskedTextBox1.Text = "3456"
        ' The save-as item runs REG EXPORT. The message comes at once, but the file can appear
        ' later, so WaitFor polls for up to 20 s.
        Dim texts As List(Of String) = Answer(Sub() form.ToolStripMenuItem1.PerformClick())
        Assert.StartsWith("Save Completed!", Assert.Single(texts))
        Dim export As String = Path.Combine(Environment.CurrentDirectory, "export.conf")
        Assert.True(WaitFor(Function() File.Exists(export) AndAlso File.ReadAllText(export).Contains("""SpellsRangesBlast""=""3456""")))
    End Sub

    <Fact>
    Public Sub OpenImportsTheChosenFile()
        SelectItem(form, "Ranges", "Blast")
        Assert.Equal("3072", form.MaskedTextBox1.Text)
        ' A file as reg.exe exports it: UTF-16 with a byte order mark.
        Dim saved As String = Path.Combine(Environment.CurrentDirectory, "saved.conf")
        ' Encoding.Unicode writes UTF-16 little endian with a byte order mark.
        File.WriteAllText(saved, "Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf &
            "[HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save]" & vbCrLf &
            """SpellsRangesBlast""=""4321""" & vbCrLf, Text.Encoding.Unicode)

        Dim texts As List(Of String) = Answer(Sub() form.OpenToolStripMenuItem1.PerformClick(), saved)
        Assert.Equal("Settings Loaded!", Assert.Single(texts))
        ' REG runs as a separate process, so the value is polled until it arrives.
        Assert.True(WaitFor(Function() "4321".Equals(Stored("SpellsRangesBlast"))))
        ' Leaving for another section and choosing Blast again makes the form read the value anew.
        SelectItem(form, "Grow_Rates")
        SelectItem(form, "Ranges", "Blast")
        Assert.Equal("4321", form.MaskedTextBox1.Text)
        ' Past the 3 s in which Mono would write a key it holds open back to disk.
        Pump(4000)
        ' Still 4321 here means the form held no key open whose in-memory copy could overwrite the
        ' import.
        Assert.Equal("4321", Stored("SpellsRangesBlast"))
    End Sub

    <Fact>
    Public Sub FirstStartImportsDefaultConf()
        ' Removing the whole Save key, NoRegistery included, makes the next start a first start.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\RalriLia\Pop Game Vals\Save")
        ' This start also gets Default.conf. Its import through REG must set NoRegistery to "1"
        ' and Blast to 3072.
        Using firstStart As Form1 = OpenEditor("teddy.exe", "REG", "Default.conf")
            Assert.True(WaitFor(Function() "1".Equals(Stored("NoRegistery"))))
            SelectItem(firstStart, "Ranges", "Blast")
            Assert.Equal("3072", firstStart.MaskedTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExpandAndCollapseTheTree()
        ' Both menu items act on every top-level node.
        form.CollpseToolStripMenuItem.PerformClick()
        Assert.True(form.TreeView1.Nodes.Cast(Of TreeNode).All(Function(node) Not node.IsExpanded))
        form.ExpandToolStripMenuItem.PerformClick()
        Assert.True(form.TreeView1.Nodes.Cast(Of TreeNode).All(Function(node) node.IsExpanded))
    End Sub

    <Fact>
    Public Sub AboutShowsCredits()
        Dim texts As List(Of String) = Answer(Sub() form.AboutToolStripMenuItem.PerformClick())
        Assert.StartsWith("Images From: " & vbCrLf & "Populous Webdesign kit", Assert.Single(texts))
    End Sub

    ''' <summary>
    ''' Writes a one-line plain-text constants.dat into the working directory, replacing any earlier
    ''' one, and returns its path.
    ''' </summary>
    Private Function Constants() As String
        Dim file As String = Path.Combine(Environment.CurrentDirectory, "constants.dat")
        IO.File.WriteAllText(file, "P3CONST_SP_W_RANGE_BLAST =  3072" & vbCrLf)
        Return file
    End Function

    <Fact>
    Public Sub EncryptConstantsRewritesTheFile()
        Dim file As String = Constants()
        ' The dialog gets that path. teddy.exe runs outside the form, so WaitFor polls until the
        ' plain text is gone.
        Dim texts As List(Of String) = Answer(Sub() form.EncryptConstantsToolStripMenuItem.PerformClick(), file)
        Assert.Equal("File Encrypted! (Close Console Window)", Assert.Single(texts))
        Assert.True(WaitFor(Function() Not IO.File.ReadAllText(file).Contains("P3CONST")))
    End Sub

    <Fact>
    Public Sub DecryptConstantsRestoresTheFile()
        Dim file As String = Constants()
        Dim original As Byte() = IO.File.ReadAllBytes(file)
        Answer(Sub() form.EncryptConstantsToolStripMenuItem.PerformClick(), file)
        ' Waiting until the bytes differ makes sure the decrypt below starts from encrypted
        ' content.
        Assert.True(WaitFor(Function() Not IO.File.ReadAllBytes(file).SequenceEqual(original)))

        Dim texts As List(Of String) = Answer(Sub() form.DecryptConstantsToolStripMenuItem.PerformClick(), file)
        Assert.Equal("File Decrypted! (Close Console Window)", Assert.Single(texts))
        Assert.True(WaitFor(Function() IO.File.ReadAllBytes(file).SequenceEqual(original)))
    End Sub
End Class
