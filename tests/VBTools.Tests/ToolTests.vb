''' <summary>
''' Tests command-line tools by starting each built executable under mono and comparing its captured
''' standard output with expected text. Run builds the executable path from the test assembly's
''' directory, and AssertHelp checks the help output printed for an empty command line.
''' </summary>
Public Class ToolTests

    ' Starts the built tool as a user does, mono Tool.exe args, and returns what it prints.
    Private Shared Function Run(tool As String, arguments As String) As String
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, tool & ".exe")
        ' Quoting the executable path keeps a directory containing spaces as one argument.
        Dim start As New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {
            .UseShellExecute = False,
            .RedirectStandardOutput = True
        }
        Using process As Process = Process.Start(start)
            ' Reading all output before WaitForExit keeps the child from blocking on a full output
            ' pipe.
            Dim output As String = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return output
        End Using
    End Function

    Private Shared Sub AssertHelp(tool As String)
        Dim output As String = Run(tool, "")
        Assert.StartsWith(tool & " v1.0", output)
        Dim nl As String = Environment.NewLine
        ' The help text must finish with that line followed by two blank lines.
        Assert.EndsWith("do (set myvar=%%a)" & nl & nl & nl, output)
    End Sub

    <Fact>
    Public Sub UCaseUpperCasesItsCommandLine()
        Assert.Equal("HELLO WORLD, BATCH-TOOLS!" & Environment.NewLine, Run("UCase", "Hello World, Batch-Tools!"))
    End Sub

    <Fact>
    Public Sub UCasePrintsHelpForAnEmptyCommandLine()
        AssertHelp("UCase")
    End Sub

    <Fact>
    Public Sub LengthCountsSpacesToo()
        ' "Hello World!" has 12 characters, counting its space, so 12 is expected.
        Assert.Equal("12" & Environment.NewLine, Run("Length", "Hello World!"))
    End Sub

    <Fact>
    Public Sub LengthPrintsHelpForAnEmptyCommandLine()
        AssertHelp("Length")
    End Sub

End Class
