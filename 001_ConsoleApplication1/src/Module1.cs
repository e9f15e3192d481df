/*
 * Reports whether the command-line text is numeric: with no arguments it prints usage help,
 * otherwise it writes True or False from the Visual Basic numeric test on the whole argument
 * string.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;

namespace ConsoleApplication1
{
    [StandardModule]
    internal sealed class Module1
    {
        [STAThread()]
        public static void Main()
        {
            // Command returns all arguments as one string, so "1 2" is tested as a single value;
            // concatenating with an empty string yields a non-null string.
            string commandLine = Interaction.Command() + "";
            // Case-sensitive comparison with the empty string; zero means no arguments were given.
            if (Operators.CompareString(commandLine, "", false) == 0)
            {
                HelpMsg();
            }
            else if (Versioned.IsNumeric(commandLine))
            {
                Console.WriteLine("True");
            }
            else
            {
                Console.WriteLine("False");
            }
        }

        public static void HelpMsg()
        {
            Console.WriteLine("IsNumeric v1.0 by Sam Sample (sam.sample@mail.example)");
            Console.WriteLine("http://tools-blog.example");
            Console.WriteLine("");
            Console.WriteLine("");
            Console.WriteLine("Usage: IsNumeric 100");
            Console.WriteLine("         Returns 'True' if argument is a number.");
            Console.WriteLine("         Returns 'False' if it is not.");
            Console.WriteLine("");
            Console.WriteLine("");
            Console.WriteLine("Tip: In order to capture output into a variable, use the FOR command.");
            Console.WriteLine("");
            Console.WriteLine("FOR /f \"tokens=*\" %%a in ('IsNumeric 100') do (set myvar=%%a)");
            Console.WriteLine("");
            Console.WriteLine("");
        }
    }
}
