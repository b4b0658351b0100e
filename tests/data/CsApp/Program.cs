using System;
using System.Windows.Forms;

namespace CsApp
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new Form1 { Text = "Greetings" });
        }

        public static string Greeting(string name)
        {
            return "Hello, " + name + "!";
        }
    }
}
