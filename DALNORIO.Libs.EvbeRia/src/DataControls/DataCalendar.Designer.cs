namespace DALNORIO.Libs.EvbeRia.DataControls
{
    partial class DataCalendar
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.flowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.tbYear = new System.Windows.Forms.TextBox();
            this.tbMonth = new System.Windows.Forms.TextBox();
            this.tbDay = new System.Windows.Forms.TextBox();
            this.dtpDropDown = new System.Windows.Forms.DateTimePicker();
            this.flowLayoutPanel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // flowLayoutPanel1
            // 
            this.flowLayoutPanel1.AutoSize = true;
            this.flowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.flowLayoutPanel1.Controls.Add(this.tbYear);
            this.flowLayoutPanel1.Controls.Add(this.tbMonth);
            this.flowLayoutPanel1.Controls.Add(this.tbDay);
            this.flowLayoutPanel1.Location = new System.Drawing.Point(0, 0);
            this.flowLayoutPanel1.Margin = new System.Windows.Forms.Padding(0);
            this.flowLayoutPanel1.Name = "flowLayoutPanel1";
            this.flowLayoutPanel1.Size = new System.Drawing.Size(108, 23);
            this.flowLayoutPanel1.TabIndex = 0;
            // 
            // tbYear
            // 
            this.tbYear.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.tbYear.Location = new System.Drawing.Point(0, 0);
            this.tbYear.Margin = new System.Windows.Forms.Padding(0);
            this.tbYear.MaxLength = 4;
            this.tbYear.Name = "tbYear";
            this.tbYear.Size = new System.Drawing.Size(44, 23);
            this.tbYear.TabIndex = 0;
            this.tbYear.Text = "yyyy";
            // 
            // tbMonth
            // 
            this.tbMonth.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.tbMonth.Location = new System.Drawing.Point(44, 0);
            this.tbMonth.Margin = new System.Windows.Forms.Padding(0);
            this.tbMonth.MaxLength = 2;
            this.tbMonth.Name = "tbMonth";
            this.tbMonth.Size = new System.Drawing.Size(31, 23);
            this.tbMonth.TabIndex = 1;
            this.tbMonth.Text = "MM";
            // 
            // tbDay
            // 
            this.tbDay.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.tbDay.Location = new System.Drawing.Point(75, 0);
            this.tbDay.Margin = new System.Windows.Forms.Padding(0);
            this.tbDay.MaxLength = 2;
            this.tbDay.Name = "tbDay";
            this.tbDay.Size = new System.Drawing.Size(33, 23);
            this.tbDay.TabIndex = 2;
            this.tbDay.Text = "dd";
            // 
            // dtpDropDown
            // 
            this.dtpDropDown.CustomFormat = " ";
            this.dtpDropDown.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right;
            this.dtpDropDown.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.dtpDropDown.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.dtpDropDown.Location = new System.Drawing.Point(0, 0);
            this.dtpDropDown.Margin = new System.Windows.Forms.Padding(0);
            this.dtpDropDown.Name = "dtpDropDown";
            this.dtpDropDown.Size = new System.Drawing.Size(143, 23);
            this.dtpDropDown.TabIndex = 3;
            this.dtpDropDown.TabStop = false;
            // 
            // DataCalendar
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoSize = true;
            this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.Controls.Add(this.flowLayoutPanel1);
            this.Controls.Add(this.dtpDropDown);
            this.flowLayoutPanel1.ResumeLayout(false);
            this.flowLayoutPanel1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
        private System.Windows.Forms.TextBox tbYear;
        private System.Windows.Forms.TextBox tbMonth;
        private System.Windows.Forms.TextBox tbDay;
        private System.Windows.Forms.DateTimePicker dtpDropDown;
    }
}
