using System;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

// WinForms under Mono keeps one message queue per thread: the tests run one after another.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Controls.Tests
{
    /// <summary>
    /// Puts controls on a shown form and feeds them keys through their own event handlers.
    /// </summary>
    internal static class Ui
    {
        /// <summary>
        /// Shows the controls one under another on a new form, so focus, data binding and
        /// layout work as on screen. The caller disposes the form.
        /// </summary>
        public static Form Show(params Control[] controls)
        {
            // The controls are written for Polish input: a comma is the decimal separator.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("pl-PL");
            var form = new Form();
            form.ClientSize = new Size(400, 400);
            var top = 0;
            foreach (var control in controls)
            {
                control.Location = new Point(0, top);
                top += control.Height + 4;
                form.Controls.Add(control);
            }

            form.Show();
            Application.DoEvents();
            return form;
        }

        /// <summary>
        /// Types each character as a KeyPress on the control.
        /// </summary>
        public static void Type(Control control, string text)
        {
            foreach (var c in text)
            {
                Raise(control, "OnKeyPress", new KeyPressEventArgs(c));
            }
        }

        /// <summary>
        /// Presses a key (with modifiers) as a KeyDown on the control.
        /// </summary>
        public static KeyEventArgs Press(Control control, Keys keyData)
        {
            var e = new KeyEventArgs(keyData);
            Raise(control, "OnKeyDown", e);
            return e;
        }

        /// <summary>
        /// Calls one of the control's protected On... methods, which raises the event to its
        /// handlers.
        /// </summary>
        public static void Raise(Control control, string method, EventArgs e)
        {
            typeof(Control).GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(control, new object[] { e });
        }

        /// <summary>
        /// Sends one key message to a control the way the message loop hands it over before
        /// dispatch (as Mono does for a drop-down that has the keyboard).
        /// </summary>
        public static bool PreProcess(Control control, int msg, int wParam)
        {
            var m = Message.Create(control.Handle, msg, (IntPtr)wParam, IntPtr.Zero);
            return control.PreProcessMessage(ref m);
        }

        /// <summary>
        /// Runs the message loop until the condition holds or the time is up.
        /// </summary>
        public static bool PumpUntil(Func<bool> condition, int milliseconds = 3000)
        {
            var watch = Stopwatch.StartNew();
            while (!condition())
            {
                if (watch.ElapsedMilliseconds > milliseconds)
                {
                    return false;
                }

                Application.DoEvents();
                Thread.Sleep(5);
            }

            return true;
        }

        public static T Child<T>(Control parent, string name) where T : Control
        {
            return (T)parent.Controls.Find(name, true)[0];
        }

        public static T Field<T>(object owner, string name)
        {
            return (T)owner.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(owner);
        }
    }
}
