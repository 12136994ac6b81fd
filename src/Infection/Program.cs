/*
 * Shows a single informational message box, then exits.
 */
using System.Windows.Forms;

namespace Infection
{
    class Program
    {
        static void Main(string[] args)
        {
            // Blocks until the user presses OK.
            MessageBox.Show("Hello, World!", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }
    }
}
