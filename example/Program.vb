''' <summary>
''' Registers a callback that prints each change to the console, then assigns each argument pair in
''' order to strSupportTeam and strSSFolder, skipping any odd trailing argument.
''' </summary>
Module Program
    Sub Main(args As String())
        SubscribeToPropertyChanged(Sub(name As String, value As Object) Console.WriteLine(name & " = " & value))
        For i As Integer = 0 To args.Length - 2 Step 2
            strSupportTeam = args(i)
            strSSFolder = args(i + 1)
        Next
    End Sub
End Module
