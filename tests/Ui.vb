''' <summary>
''' Drives Form1 as a user would: starts it in a scratch working directory, lets its events run,
''' and answers the message boxes and file dialogs that its handlers show.
''' </summary>
Module Ui
    Public ReadOnly RunFolder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "bin", "Debug", "net48"))
    Public Const SaveKey As String = "HKEY_CURRENT_USER\Software\RalriLia\Pop Game Vals\Save"

    ''' <summary>A new empty directory holding copies of the named files of the run folder.</summary>
    Function WorkDir(ParamArray files As String()) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        For Each name As String In files
            File.Copy(Path.Combine(RunFolder, name), Path.Combine(dir, name))
        Next
        Return dir
    End Function

    ''' <summary>Starts the editor, as the program does, in a working directory with the named files.</summary>
    Function OpenEditor(ParamArray files As String()) As Form1
        Environment.CurrentDirectory = WorkDir(files)
        Dim form As New Form1()
        form.Show()
        Pump(300)
        Return form
    End Function

    Sub Pump(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(20)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Pump(100)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs the action and answers what it shows: each message box with OK, and each file dialog
    ''' by typing fileName and pressing Open or Save, or by Cancel when fileName is Nothing.
    ''' Returns the texts of the message boxes.
    ''' </summary>
    Function Answer(ByVal action As Action, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each shown As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If shown.GetType().Name = "MessageBoxForm" Then
                        texts.Add(shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown))
                        shown.DialogResult = DialogResult.OK
                    ElseIf shown.GetType().Name = "DialogForm" Then
                        Dim controls As List(Of Control) = shown.Controls.Cast(Of Control).ToList()
                        If fileName IsNot Nothing Then
                            controls.OfType(Of ComboBox).First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        End If
                        controls.OfType(Of Button).First(Function(b) If(fileName Is Nothing, b.Text = "Cancel", b.Text = "Save" OrElse b.Text = "Open")).PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        action()
        Pump(300)
        timer.Dispose()
        Return texts
    End Function

    ''' <summary>The registry as the editor reads and writes it, the key opened and closed at each call.</summary>
    ReadOnly Property Registry As Populous_Game_Values_Editor.My.KeyOpenedPerCallRegistry = Populous_Game_Values_Editor.My.MyProject.Computer.Registry

    Function Stored(ByVal name As String) As Object
        Return Registry.GetValue(SaveKey, name, Nothing)
    End Function

    ''' <summary>Selects the section node with the given name and then, if given, the item.</summary>
    Sub SelectItem(ByVal form As Form1, ByVal section As String, Optional ByVal item As String = Nothing)
        form.TreeView1.SelectedNode = form.TreeView1.Nodes.Find(section, True)(0)
        If item IsNot Nothing Then form.ListBox1.SelectedItem = item
        Pump(300)
    End Sub
End Module
