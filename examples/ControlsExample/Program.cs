namespace ControlsExample
{
    using System;
    using System.Globalization;
    using System.Threading;
    using System.Windows.Forms;

    /// <summary>
    /// Example of the DALNORIO.Libs.EvbeRia data controls and FormatNumericUpDown on one form.
    /// </summary>
    public static class Program
    {
        [STAThread]
        public static void Main(string[] args)
        {
            // The controls take Polish input: a comma is the decimal separator.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("pl-PL");
            Application.EnableVisualStyles();
            // The tree's database: the first argument, else the stand-in's database syrovel (tree.sql loaded).
            Application.Run(new ExampleForm(args.Length > 0 ? args[0] : "Data Source=127.0.0.1,1433;Initial Catalog=syrovel;User ID=syrovel;Password=syrovel"));
        }
    }
}
