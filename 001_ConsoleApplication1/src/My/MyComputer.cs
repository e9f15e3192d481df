/*
 * Declares an empty subclass of the Visual Basic Computer device class, so the application gets
 * all of that class's members unchanged and adds no state or behavior.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace ConsoleApplication1.My
{
    [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.CodeDom.Compiler.GeneratedCode("MyTemplate", "8.0.0.0")]
    internal class MyComputer : Microsoft.VisualBasic.Devices.Computer
    {
        [System.Diagnostics.DebuggerHidden, System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
        public MyComputer()
        {
        }
    }
}
