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
        public static void Main()
        {
            // The controls take Polish input: a comma is the decimal separator.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("pl-PL");
            Application.EnableVisualStyles();
            Application.Run(new ExampleForm());
        }
    }
}
