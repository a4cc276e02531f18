// Stand-in for the PopupControl library: a drop-down that hosts one control and opens under another.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace PopupControl
{
    /// <summary>
    /// Drop-down window holding one control. While it is open it has the keyboard: each key is
    /// raised as its KeyDown and KeyPress events, and a key no handler takes goes on to the
    /// drop-down itself, so Escape closes it.
    /// </summary>
    public class Popup : ToolStripDropDown
    {
        private const int WM_KEYDOWN = 0x0100;
        private const int WM_SYSKEYDOWN = 0x0104;

        private readonly ToolStripControlHost host;

        /// <summary>
        /// Hosts content at its current size until Width or Height is set.
        /// </summary>
        public Popup(Control content)
        {
            this.host = new ToolStripControlHost(content);
            this.host.AutoSize = false;
            this.host.Margin = Padding.Empty;
            this.host.Padding = Padding.Empty;
            this.Items.Add(this.host);
            this.AutoSize = false;
            this.Padding = Padding.Empty;
            this.Size = content.Size;
        }

        public PopupAnimations ShowingAnimation { get; set; }

        public PopupAnimations HidingAnimation { get; set; }

        /// <summary>
        /// Opens the popup just below control, aligned with its left edge. The popup is disposed
        /// with that control.
        /// </summary>
        public void Show(Control control)
        {
            control.Disposed -= this.Control_Disposed;
            control.Disposed += this.Control_Disposed;
            this.Show(control, new Point(0, control.Height));
        }

        /// <summary>
        /// The drop-down lays itself out around its item, so a size given to the popup is passed
        /// to the hosted control and its item first.
        /// </summary>
        protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
        {
            if (this.host != null && (specified & BoundsSpecified.Size) != 0)
            {
                // The hosted control is held at that size, so sizing itself to its contents does
                // not move it off the popup.
                Size size = new Size(width - this.Padding.Horizontal, height - this.Padding.Vertical);
                this.host.Size = size;
                this.host.Control.MinimumSize = Size.Empty;
                this.host.Control.MaximumSize = size;
                this.host.Control.MinimumSize = size;
            }

            base.SetBoundsCore(x, y, width, height, specified);
        }

        /// <summary>
        /// A drop-down that is hidden rather than closed keeps the keyboard; dismissing it with
        /// Escape gives the keyboard back to the form.
        /// </summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (!this.Visible)
            {
                base.ProcessDialogKey(Keys.Escape);
            }
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (msg.Msg == WM_KEYDOWN || msg.Msg == WM_SYSKEYDOWN)
            {
                KeyEventArgs e = new KeyEventArgs(keyData);
                this.OnKeyDown(e);
                if (e.Handled)
                {
                    return true;
                }
            }

            return base.ProcessCmdKey(ref msg, keyData);
        }

        protected override bool ProcessDialogChar(char charCode)
        {
            KeyPressEventArgs e = new KeyPressEventArgs(charCode);
            this.OnKeyPress(e);
            return e.Handled || base.ProcessDialogChar(charCode);
        }

        private void Control_Disposed(object sender, EventArgs e)
        {
            this.Dispose();
        }
    }
}
