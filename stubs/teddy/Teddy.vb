''' <summary>
''' Stand-in for the game's constants encrypt/decrypt tool, teddy.exe. It is not the game's
''' encoding: "teddy.exe -e file" rewrites the file in place, each byte XOR-ed with a repeating
''' key, so a second run on the result gives back the original file byte for byte.
''' </summary>
Module Teddy
    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 OrElse args(0) <> "-e" Then
            Console.Error.WriteLine("Usage: teddy.exe -e file")
            Return 1
        End If
        Try
            Dim data As Byte() = IO.File.ReadAllBytes(args(1))
            Dim key As Byte() = Text.Encoding.ASCII.GetBytes("P3CONST")
            For i As Integer = 0 To data.Length - 1
                data(i) = data(i) Xor key(i Mod key.Length)
            Next
            IO.File.WriteAllBytes(args(1), data)
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function
End Module
