''' <summary>
''' Imports that other processes (REG) write into the registry. Mono keeps a registry key in
''' memory once a process has opened it, so each of these tests runs in a process of its own
''' with a new HOME (tests/run.sh), and the test opens the key only after the imports are done.
''' </summary>
Public Class FreshRegistryTests
    Private ReadOnly values As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono", "registry", "CurrentUser", "software", "ralrilia", "pop game vals", "save", "values.xml")

    ''' <summary>Waits until REG has written the key to disk and the text holds what is expected.</summary>
    Private Sub WaitForImport(ByVal expected As String)
        Assert.True(WaitFor(Function() File.Exists(values) AndAlso File.ReadAllText(values).Contains(expected)))
        Pump(500)
    End Sub

    <Fact>
    Public Sub FirstStartImportsDefaultConf()
        Using form As Form1 = OpenEditor("teddy.exe", "REG", "Default.conf")
            WaitForImport("NoRegistery")
            SelectItem(form, "Ranges", "Blast")
            Assert.Equal("3072", form.MaskedTextBox1.Text)
            Assert.Equal("1", Stored("NoRegistery"))
        End Using
    End Sub

    <Fact>
    Public Sub OpenImportsTheChosenFile()
        Using form As Form1 = OpenEditor("teddy.exe", "REG", "Default.conf")
            WaitForImport("NoRegistery")
            ' A file as reg.exe exports it: UTF-16 with a byte order mark.
            Dim saved As String = Path.Combine(Environment.CurrentDirectory, "saved.conf")
            File.WriteAllText(saved, "Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf &
                "[HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save]" & vbCrLf &
                """SpellsRangesBlast""=""4321""" & vbCrLf, Text.Encoding.Unicode)

            Dim texts As List(Of String) = Answer(Sub() form.OpenToolStripMenuItem1.PerformClick(), saved)
            Assert.Equal("Settings Loaded!", Assert.Single(texts))
            WaitForImport(">4321<")
            SelectItem(form, "Ranges", "Blast")
            Assert.Equal("4321", form.MaskedTextBox1.Text)
        End Using
    End Sub
End Class
