namespace DALNORIO.Libs.EvbeRia.DataControls
{
	partial class SearchListItem
	{
		/// <summary> 
		/// Wymagana zmienna projektanta.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		/// <summary> 
		/// Wyczyść wszystkie używane zasoby.
		/// </summary>
		/// <param name="disposing">prawda, jeżeli zarządzane zasoby powinny zostać zlikwidowane; Fałsz w przeciwnym wypadku.</param>
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Kod generowany przez Projektanta składników

		/// <summary> 
		/// Metoda wymagana do obsługi projektanta - nie należy modyfikować 
		/// jej zawartości w edytorze kodu.
		/// </summary>
		private void InitializeComponent()
		{
			this.lDisplayName = new System.Windows.Forms.Label();
			this.lDetailsField = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// lDisplayName
			// 
			this.lDisplayName.Dock = System.Windows.Forms.DockStyle.Top;
			this.lDisplayName.Font = new System.Drawing.Font("Courier New", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
			this.lDisplayName.Location = new System.Drawing.Point(0, 0);
			this.lDisplayName.Name = "lDisplayName";
			this.lDisplayName.Size = new System.Drawing.Size(240, 19);
			this.lDisplayName.TabIndex = 0;
			this.lDisplayName.Text = "label1";
			// 
			// lDetailsField
			// 
			this.lDetailsField.AutoEllipsis = true;
			this.lDetailsField.Dock = System.Windows.Forms.DockStyle.Fill;
			this.lDetailsField.Font = new System.Drawing.Font("Courier New", 8F);
			this.lDetailsField.ForeColor = System.Drawing.SystemColors.InactiveCaptionText;
			this.lDetailsField.Location = new System.Drawing.Point(0, 19);
			this.lDetailsField.Name = "lDetailsField";
			this.lDetailsField.Size = new System.Drawing.Size(240, 32);
			this.lDetailsField.TabIndex = 2;
			this.lDetailsField.Text = "woj. Warmińsko-mazurskie, pow. m. Olsztyn, gm. M. Olsztyn";
			// 
			// SearchListItem
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.lDetailsField);
			this.Controls.Add(this.lDisplayName);
			this.Name = "SearchListItem";
			this.Size = new System.Drawing.Size(240, 51);
			this.ResumeLayout(false);

		}

		#endregion

		private System.Windows.Forms.Label lDisplayName;
		private System.Windows.Forms.Label lDetailsField;
	}
}
