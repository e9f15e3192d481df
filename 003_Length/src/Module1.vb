''' <summary>
''' Prints the character count of the whole command-line argument text, or usage help when nothing
''' is given.
''' </summary>
Module Module1

    Sub Main()
        ' Command() returns all arguments as one string, so the spaces between words count toward
        ' the length.
        Dim MyString As String = Command() & ""
        If MyString = "" Then
            HelpMsg()
            Exit Sub
        End If
        Dim ret As Integer
        ' For Hello World! this gives 12, counting the space.
        ret = Len(MyString)
        Console.WriteLine(ret.ToString)
    End Sub
    Public Sub HelpMsg()
        Console.WriteLine("Length v1.0 by Jane Doe (jane.doe@example.com)")
        Console.WriteLine("http://tools.example")
        Console.WriteLine("")
        Console.WriteLine("")
        Console.WriteLine("Usage: Length Hello World!")
        Console.WriteLine("         Causes: ""12"" to be returned.")
        Console.WriteLine("")
        Console.WriteLine("")
        Console.WriteLine("Tip: In order to capture output into a variable, use the FOR command.")
        Console.WriteLine("")
        Console.WriteLine("FOR /f ""tokens=*"" %%a in ('Length Hello World!') do (set myvar=%%a)")
        Console.WriteLine("")
        Console.WriteLine("")
    End Sub

End Module
