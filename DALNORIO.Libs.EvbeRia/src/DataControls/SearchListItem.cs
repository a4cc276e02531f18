/*
 * Shows one search result as a name label above a details label; SetValue fills both and stores
 * the key and index, also using the index as the control's Name. Clicks on either label are raised
 * again as the control's own Click, and the mouse entering the control or a label raises
 * EnterEvent with this item.
 */
using System;
using System.Windows.Forms;

namespace DALNORIO.Libs.EvbeRia.DataControls
{
	public partial class SearchListItem : UserControl
	{
		string name;
		string display;
		public event EnterEventHandler EnterEvent;
		public delegate void EnterEventHandler(SearchListItem sender);
		public int Index { get; set; }
		public string Key { get; set; }

		public SearchListItem()
		{
			InitializeComponent();
			lDetailsField.Click += new EventHandler(ItemClick);
			lDisplayName.Click += new EventHandler(ItemClick);
			lDetailsField.MouseEnter += new EventHandler(SearchListItem_MouseEnter);
			lDisplayName.MouseEnter += new EventHandler(SearchListItem_MouseEnter);
			this.MouseEnter += new EventHandler(SearchListItem_MouseEnter);
		}

		public void SetValue(string name, string display, string key, int index)
		{
			Name = index.ToString();
			this.name = name;
			this.display = display;
			Key = key;
			Index = index;
			lDetailsField.Text = display;
			lDisplayName.Text = name;
		}
		void SearchListItem_MouseEnter(object sender, EventArgs e)
		{
			if (EnterEvent != null)
			{
				EnterEvent(this);
			}
		}

		void ItemClick(object sender, EventArgs e)
		{
			OnClick(e);
		}
	}
}
