''' <summary>
''' Stand-in for My.Computer.Registry of Visual Basic's run-time, compiled into the editor, with
''' only the GetValue and SetValue that Form1 calls, for key names under HKEY_CURRENT_USER.
''' Under Mono the run-time's own members go through Microsoft.Win32.Registry.GetValue and
''' SetValue, which leave the key open, and Mono keeps an open key in memory for as long as the
''' process runs: the editor would never see what REG IMPORT writes later, and would write its
''' own copy back over it. Here each call opens the key and closes it again, so the key is read
''' from disk at every call, and SetValue flushes it to disk at once.
''' </summary>
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Registry As New KeyOpenedPerCallRegistry()
    End Class

    Friend Class KeyOpenedPerCallRegistry
        Private Const CurrentUser As String = "HKEY_CURRENT_USER\"

        Private Shared Function SubKeyPath(ByVal keyName As String) As String
            If Not keyName.StartsWith(CurrentUser, StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException("Only HKEY_CURRENT_USER keys are kept: " & keyName)
            End If
            Return keyName.Substring(CurrentUser.Length)
        End Function

        ''' <summary>As on Windows: Nothing where the key is missing, defaultValue where the value is.</summary>
        Public Function GetValue(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Object) As Object
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyPath(keyName))
                If key Is Nothing Then Return Nothing
                Return key.GetValue(valueName, defaultValue)
            End Using
        End Function

        Public Sub SetValue(ByVal keyName As String, ByVal valueName As String, ByVal value As Object)
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SubKeyPath(keyName))
                key.SetValue(valueName, value)
                key.Flush()
            End Using
        End Sub
    End Class

End Namespace
