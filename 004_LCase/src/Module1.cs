/*
 * Prints the program's command-line argument text in lowercase, or a usage message when no
 * arguments are given. Main reads the whole argument string at once and hands the empty case to
 * HelpMsg.
 */
namespace LCase {
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    
    
    [StandardModuleAttribute()]
    internal sealed class Module1 {
        
        [System.STAThread]
        public static void Main() {
            string commandLine;
            // Concatenating with "" turns a null result into an empty string, so the comparison
            // below always has a string to test.
            commandLine = Interaction.Command() + "";
            if (Operators.CompareString(commandLine, "", false) == 0) {
                HelpMsg();
                return;
            }
            // ToLower follows the current culture; for example "Hello World!" prints as "hello
            // world!".
            commandLine = commandLine.ToLower();
            System.Console.WriteLine(commandLine);
        }
        
        public static void HelpMsg() {
            System.Console.WriteLine("LCase v1.0 by Alex Sample (alex.sample@mail.example)");
            System.Console.WriteLine("http://tools.example");
            System.Console.WriteLine("");
            System.Console.WriteLine("");
            System.Console.WriteLine("Usage: LCase Hello World!");
            System.Console.WriteLine("         Causes: \"Hello World\" to be returned.");
            System.Console.WriteLine("");
            System.Console.WriteLine("");
            System.Console.WriteLine("Tip: In order to capture output into a variable, use the FOR command.");
            System.Console.WriteLine("");
            // The doubled %% is how a batch file writes a FOR loop variable.
            System.Console.WriteLine("FOR /f \"tokens=*\" %%a in (\'LCase Hello World!\') do (set myvar=%%a)");
            System.Console.WriteLine("");
            System.Console.WriteLine("");
        }
    }
}
