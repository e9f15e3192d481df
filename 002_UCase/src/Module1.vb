''' <summary>
''' Uppercases the raw command-line text and writes it to the console, or prints usage help when no
''' arguments are given.
''' </summary>
Module Module1

    Sub Main()



        ' Appending an empty string turns a Nothing result into "", so the emptiness check below
        ' holds either way.
        Dim commandLine As String = Command() & ""
        If commandLine = "" Then
            HelpMsg()
            Exit Sub
        End If

        ' ToUpper applies the current culture's casing rules.
        commandLine = commandLine.ToUpper()
        Console.WriteLine(commandLine)



    End Sub


    Sub HelpMsg()
        Console.WriteLine("UCase v1.0 by Jordan Sample (dev@example.com)")
        Console.WriteLine("http://batchtools.example")
        Console.WriteLine("")
        Console.WriteLine("")
        Console.WriteLine("Usage: UCase Hello World!")
        Console.WriteLine("         Causes: ""HELLO WORLD"" to be returned.")
        Console.WriteLine("")
        Console.WriteLine("")
        Console.WriteLine("Tip: In order to capture output into a variable, use the FOR command.")
        Console.WriteLine("")
        ' Doubled percent signs are the form batch files require for FOR variables.
        Console.WriteLine("FOR /f ""tokens=*"" %%a in ('UCase Hello World!') do (set myvar=%%a)")
        Console.WriteLine("")
        Console.WriteLine("")

    End Sub

End Module
