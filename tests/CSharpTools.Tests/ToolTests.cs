/*
 * Tests that run the IsNumeric and LCase executables under mono from the test output directory and
 * compare their standard output exactly, trailing newline included. Run serves every test, and
 * AssertHelp checks only the start and end of the help printed for an empty command line.
 */
using System;
using System.Diagnostics;
using System.IO;
using Xunit;

namespace CSharpTools.Tests
{
    public class ToolTests
    {
        // Starts the built tool as a user does, mono Tool.exe args, and returns what it prints.
        private static string Run(string tool, string arguments)
        {
            string exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, tool + ".exe");
            // The path is quoted so spaces in it stay one argument, but the arguments are not, so
            // "12 apples" reaches the tool as two words.
            var start = new ProcessStartInfo("mono", "\"" + exe + "\" " + arguments)
            {
                UseShellExecute = false,
                RedirectStandardOutput = true
            };
            using (Process process = Process.Start(start))
            {
                // Output is read to the end before WaitForExit so a full pipe cannot stall the
                // child.
                string output = process.StandardOutput.ReadToEnd();
                process.WaitForExit();
                return output;
            }
        }

        private static void AssertHelp(string tool)
        {
            string output = Run(tool, "");
            Assert.StartsWith(tool + " v1.0", output);
            string nl = Environment.NewLine;
            // The help must end with that line and three newlines.
            Assert.EndsWith("do (set myvar=%%a)" + nl + nl + nl, output);
        }

        [Fact]
        public void IsNumericPrintsTrueForANumber() =>
            Assert.Equal("True" + Environment.NewLine, Run("IsNumeric", "100"));

        [Fact]
        public void IsNumericPrintsFalseForText() =>
            Assert.Equal("False" + Environment.NewLine, Run("IsNumeric", "12 apples"));

        [Fact]
        public void IsNumericPrintsHelpForAnEmptyCommandLine() => AssertHelp("IsNumeric");

        [Fact]
        public void LCaseLowerCasesItsCommandLine() =>
            Assert.Equal("hello world, batch-tools!" + Environment.NewLine, Run("LCase", "Hello World, Batch-Tools!"));

        [Fact]
        public void LCasePrintsHelpForAnEmptyCommandLine() => AssertHelp("LCase");
    }
}
