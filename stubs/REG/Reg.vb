''' <summary>
''' Stand-in for Windows' reg.exe (REG), with only the two commands the editor runs:
'''   REG IMPORT "file"          writes each "name"="value" string of the file under its key
'''   REG EXPORT "key" file      writes the key's string values to the file in the same form
''' Values go to the registry that Microsoft.Win32.Registry and My.Computer.Registry read (under
''' Mono, HKEY_CURRENT_USER is kept in $HOME/.mono/registry). Files are read in UTF-16 with a byte
''' order mark, as reg.exe writes them, or as plain text; EXPORT writes UTF-16 like reg.exe.
''' </summary>
Module Reg
    Function Main(ByVal args As String()) As Integer
        Try
            If args.Length = 2 AndAlso args(0).ToUpperInvariant() = "IMPORT" Then
                Import(args(1))
            ElseIf args.Length = 3 AndAlso args(0).ToUpperInvariant() = "EXPORT" Then
                Export(args(1), args(2))
            Else
                Throw New ArgumentException("Invalid syntax. Type REG IMPORT file or REG EXPORT key file.")
            End If
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("ERROR: " & ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>Splits "HKCU\path" or "HKEY_CURRENT_USER\path" into the path under the hive.</summary>
    Function SubKeyPath(ByVal keyName As String) As String
        Dim cut As Integer = keyName.IndexOf("\"c)
        Dim hive As String = If(cut < 0, keyName, keyName.Substring(0, cut)).ToUpperInvariant()
        If hive <> "HKCU" AndAlso hive <> "HKEY_CURRENT_USER" Then
            Throw New ArgumentException("Invalid key name: " & keyName)
        End If
        Return If(cut < 0, "", keyName.Substring(cut + 1))
    End Function

    Sub Import(ByVal file As String)
        ' Detects a UTF-16 or UTF-8 byte order mark and reads plain text otherwise.
        Dim lines As String() = IO.File.ReadAllLines(file)
        Dim key As Microsoft.Win32.RegistryKey = Nothing
        For Each raw As String In lines
            Dim line As String = raw.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                Close(key)
                key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SubKeyPath(line.Substring(1, line.Length - 2)))
            ElseIf line.StartsWith("""") AndAlso key IsNot Nothing Then
                Dim pos As Integer = 0
                Dim name As String = ReadQuoted(line, pos)
                If pos < line.Length - 1 AndAlso line(pos) = "="c AndAlso line(pos + 1) = """"c Then
                    pos += 1
                    key.SetValue(name, ReadQuoted(line, pos))
                End If
            End If
        Next
        Close(key)
    End Sub

    ''' <summary>Writes the key's values to disk now; Mono otherwise saves them a few seconds later.</summary>
    Sub Close(ByVal key As Microsoft.Win32.RegistryKey)
        If key IsNot Nothing Then
            key.Flush()
            key.Close()
        End If
    End Sub

    ''' <summary>Reads the quoted string that starts at pos, undoing the \\ and \" escapes, and
    ''' leaves pos just past its closing quote.</summary>
    Function ReadQuoted(ByVal line As String, ByRef pos As Integer) As String
        Dim text As New System.Text.StringBuilder()
        pos += 1
        Do While pos < line.Length AndAlso line(pos) <> """"c
            If line(pos) = "\"c AndAlso pos + 1 < line.Length Then pos += 1
            text.Append(line(pos))
            pos += 1
        Loop
        pos += 1
        Return text.ToString()
    End Function

    Function Escape(ByVal text As String) As String
        Return text.Replace("\", "\\").Replace("""", "\""")
    End Function

    Sub Export(ByVal keyName As String, ByVal file As String)
        Dim path As String = SubKeyPath(keyName)
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path)
        If key Is Nothing Then
            Throw New ArgumentException("The system was unable to find the specified registry key or value.")
        End If
        Dim text As New System.Text.StringBuilder()
        text.AppendLine("Windows Registry Editor Version 5.00").AppendLine()
        text.AppendLine("[HKEY_CURRENT_USER\" & path & "]")
        For Each name As String In key.GetValueNames()
            Dim value As Object = key.GetValue(name)
            If TypeOf value Is String Then
                text.AppendLine("""" & Escape(name) & """=""" & Escape(value) & """")
            End If
        Next
        text.AppendLine()
        IO.File.WriteAllText(file, text.ToString(), System.Text.Encoding.Unicode)
    End Sub
End Module
