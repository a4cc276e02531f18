/*
 * Shows a hierarchy loaded from a stored procedure, with a search box that filters it. Fill reads
 * every row into an off-screen TreeView cache, one level per value column. SearchInput_TextChanged
 * then rebuilds the visible tree from that cache, either as full clones or, when text is typed, as
 * only the matching branches. Cache nodes and their visible copies share a generated Name, and
 * that Name is how a selection in the visible tree is traced back to the cache to fill Values
 * before TreeviewSelect is raised. Refresh reloads the data and re-selects the previous node by
 * following its chain of tag values.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data;
using DALNORIO.Libs.EvbeRia;

namespace DALNORIO.Libs.EvbeRia
{
	public partial class DALNORIOTreeView : UserControl
	{
		public string ConnectionString { get; set; }
		public string SourceProc { get; set; }
		public string[] SourceValueColumns { get; set; }
		public string[] SourceDisplayColumns { get; set; }
		public string[] AttributeColumns { get; set; }
		public String SearchText { get { return SearchInput.Text; } set { SearchInput.Text = value; } }
		public string[] Values { get; private set; }
		/// <summary>
		/// Holds the complete loaded tree; treeView shows only clones of its nodes, so filtering
		/// rebuilds from here instead of removing data.
		/// </summary>
		private TreeView treeViewCache;
		public DALNORIOTreeView()
		{
			// Starts empty so that Fill's attribute loop runs even when AttributeColumns is never
			// set.
			AttributeColumns = new string[0];
			InitializeComponent();
			treeViewCache = new TreeView();
		}
		public DALNORIOTreeView(String sourceProc, String[] sourceValueColumns, String[] sourceDisplayColumns, String[] attributeColumns, String cs)
			: this()
		{
			this.SourceProc = sourceProc;
			this.SourceValueColumns = sourceValueColumns;
			this.SourceDisplayColumns = sourceDisplayColumns;
			this.AttributeColumns = attributeColumns;
			ConnectionString = cs;
			// Queries the database at once, so the connection settings must already be usable when
			// this constructor runs.
			Fill();
		}

		/// <summary>
		/// Replaces the base refresh with a data reload; the selection comes back only if every tag
		/// value on its path is found again level by level, otherwise SelectedNode ends up null.
		/// </summary>
		public override void Refresh()
		{
			TreeNode t = treeView.SelectedNode;
			string[] path = null;
			if (t != null)
			{
				int l = t.Level;
				// Indexed by level. A level-2 node gives path[0]=root, path[1]=parent,
				// path[2]=node.
				path = new String[t.Level + 1];
				path[l--] = t.Tag.ToString();
				while (t.Parent != null)
				{
					t = t.Parent;
					path[l--] = t.Tag.ToString();
				}
			}

			Fill();

			if (path != null)
			{
				// Matching runs on the visible tree, so a node hidden by the current search text
				// cannot be re-selected.
				t = FindChildByValue(treeView.Nodes, path[0]);
				for (int i = 1; i < path.Length; i++)
				{
					if (t == null)
						break;
					t = FindChildByValue(t.Nodes, path[i]);
				}
				treeView.SelectedNode = t;
			}

		}

		/// <summary>
		/// Returns the first direct child whose tag string equals value, or null; deeper levels are
		/// not searched.
		/// </summary>
		private TreeNode FindChildByValue(TreeNodeCollection nodes, string value)
		{
			foreach (TreeNode node in nodes)
			{
				if (value.Equals(node.Tag.ToString()))
				{
					return node;
				}
			}
			return null;
		}
		/*
		 * Generacja danych z procedury
		 */

		public void Fill()
		{
			// Does nothing unless a procedure and a connection string are given and there is
			// exactly one display column for each value column.
			if (this.SourceProc != null && ConnectionString != null && !SourceProc.Equals(string.Empty) && !ConnectionString.Equals(string.Empty) && SourceValueColumns.Length>0 && SourceValueColumns.Length==SourceDisplayColumns.Length)
			{
				treeViewCache.Nodes.Clear();
				// Values is recreated with one slot per level, so arrays handed out by earlier
				// select events are no longer updated.
				Values = new string[this.SourceValueColumns.Length];
				SqlConnection connection = new SqlConnection(ConnectionString);
				connection.Open();
				SqlCommand cmd = connection.CreateCommand();
				cmd.CommandType = CommandType.StoredProcedure;
				cmd.CommandText = this.SourceProc;
				// The procedure runs without parameters; each row describes one path from a root
				// down to the deepest level.
				SqlDataReader reader = cmd.ExecuteReader();
				int length = SourceValueColumns.Length - 1;
				// nodes[i] keeps the node last placed at level i, which becomes the parent for
				// level i+1 in the rows that follow.
				TreeNode[] nodes = new TreeNode[length + 1];
				while (reader.Read())
				{
					//Zinicjuj atrybuty
					Dictionary<String, String> attr = new Dictionary<String,string>();
					// All nodes created from one row share this dictionary.
					foreach (string col in AttributeColumns)
					{
						attr[col] = reader[col].ToString();
					}
					for (int i = 0; i <= length; i++)
					{
						TreeViewNode d = new TreeViewNode();
						d.Attributes = attr;
						d.Display = reader[SourceDisplayColumns[i]].ToString();
						d.Level = i;
						// A null value skips only this level; deeper levels of the same row are
						// still processed and attach under the last node kept at the level above.
						if (DBNull.Value.Equals(reader[SourceValueColumns[i]]))
						{
							continue;
						}
						d.Value = reader[SourceValueColumns[i]].ToString();
						TreeNode node = new TreeNode(d.Display);
						// A fresh GUID name identifies the node in both the cache and its visible
						// clones; FilterNode and TreeViewAfterSelect look nodes up by it.
						node.Name = Guid.NewGuid().ToString();
                        node.Tag = d;
						// Only the previous row is compared, so rows must arrive sorted by path.
						// Example: rows (A,1),(A,2),(B,1) give root A with children 1 and 2, then
						// a new root B; at level 1 the kept node 1 still has parent A, whose Name
						// differs from B's, so a new 1 is added under B.
						if (nodes[i] == null || nodes[i].Tag.ToString() != d.Value || (i > 0 && nodes[i].Parent.Name != nodes[i - 1].Name))
						{
							if (i == 0)
							{
								treeViewCache.Nodes.Add(node);
							}
							else
							{
								nodes[i - 1].Nodes.Add(node);
							}
							nodes[i] = node;
						}
					}
				}
				// Rebuilds the visible tree from the fresh cache using the current search text.
				SearchInput_TextChanged(this, null);
				connection.Close();
			}

		}

		/// <summary>
		/// Entries below the selected level become "-1", and the selected node and its ancestors
		/// are read from the cache node with the same Name. Example with three levels: selecting a
		/// level-1 node gives Values = [root tag, node tag, "-1"].
		/// </summary>
		private void TreeViewAfterSelect(object sender, TreeViewEventArgs e)
		{

			for (int i = e.Node.Level + 1; i < this.SourceDisplayColumns.Length; i++)
			{
				Values[i] = "-1";
			}
			TreeNode cachedNode = this.treeViewCache.Nodes.Find(e.Node.Name, true)[0];
			SetVal(cachedNode);
			// The args carry Values itself, not a copy, together with the attributes of the row
			// that created the node.
			OnTreeViewSelect(new TreeViewSelectHandlerArgs(cachedNode.Level, Values, ((TreeViewNode)e.Node.Tag).Attributes));
		}
		/// <summary>
		/// Writes each node's tag string into the slot for its level, recursing up to the root.
		/// </summary>
		void SetVal(TreeNode node)
		{
			this.Values[node.Level] = node.Tag.ToString();
			if (node.Level > 0)
			{
				SetVal(node.Parent);
			}
		}

		public void OnTreeViewSelect(TreeViewSelectHandlerArgs e)
		{
			if (TreeviewSelect != null)
			{
				// Raised with a new object as sender rather than this control.
				TreeviewSelect(new object(), e);
			}
		}
		/// <summary>
		/// Filtrowanie
		/// </summary>
		void FilterNode(TreeNode node)
		{
			// A node whose text contains the search text, ignoring case, is copied with its whole
			// subtree and its children are not searched further; a node that does not match has
			// its children searched instead.
			if (node.Text.ToLower().IndexOf(SearchInput.Text.ToLower()) >= 0)
			{
				TreeNode current, parent, prev = null;
				parent = node;
				current = node.Parent;
				TreeNode NodeToAdd = (TreeNode)parent.Clone();
				// Climbs the cache ancestors. Each ancestor missing from the visible tree is added
				// as an empty clone that wraps the branch built so far, and the first ancestor
				// already visible, found by Name, receives the branch and ends the climb. Example:
				// with cache A>B>C and D under B, matching C adds A'>B'>C', then matching D finds
				// B' and adds D' under it.
				while (current != null)
				{
					TreeNode[] k = treeView.Nodes.Find(current.Name, true);
					if (k.Length == 0)
					{
						prev = (TreeNode)current.Clone();
						prev.Nodes.Clear();
					}
					else
					{
						prev = k[0];
						prev.Nodes.Add(NodeToAdd);
						break;
					}
					prev.Nodes.Add(NodeToAdd);
					NodeToAdd = prev;
					parent = current;
					current = parent.Parent;
				}
				// prev is null only for a matching root; otherwise the topmost new clone is added
				// at the top level, unless the climb ended inside an existing visible node.
				if (prev == null)
				{
					treeView.Nodes.Add(NodeToAdd);
				}
				else
				{
					if (treeView.Nodes.Find(prev.Name, true).Length == 0)
					{
						treeView.Nodes.Add(prev);
					}
				}
			}
			else
			{
				foreach (TreeNode subnode in node.Nodes)
				{
					FilterNode(subnode);
				}
			}
		}
		private void SearchInput_TextChanged(object sender, EventArgs e)
		{

			// BeginUpdate and EndUpdate keep the control from repainting after every added node.
			treeView.BeginUpdate();
			treeView.Nodes.Clear();
			if (SearchInput.Text != string.Empty)
			{
				foreach (TreeNode nodeF in treeViewCache.Nodes)
				{
					FilterNode(nodeF);
				}
				foreach (TreeNode nodeF in treeView.Nodes)
				{
					ExpandNode(nodeF, SearchInput.Text);
				}
			}
			else
			{
				// An empty search shows the whole cache as clones.
				foreach (TreeNode nodeF in treeViewCache.Nodes)
				{
					treeView.Nodes.Add((TreeNode)nodeF.Clone());
				}
			}
			treeView.EndUpdate();
			if (treeView.Nodes.Count > 0)
			{
				// Selecting the first node raises AfterSelect, and so TreeviewSelect, after every
				// rebuild, including each Fill.
				this.treeView.SelectedNode = treeView.Nodes[0];
			}
			if (this.TreeviewSearch != null)
			{
				TreeviewSearch(this, new TreeViewSearchHandlerArgs(this.SearchInput.Text));
			}
		}

		/// <summary>
		/// Expands the ancestors of every node whose text contains the search box text, and visits
		/// all descendants whether or not they match.
		/// </summary>
		void ExpandNode(TreeNode node, string text)
		{
			if (node.Text.ToLower().IndexOf(SearchInput.Text.ToLower()) >= 0)
			{//Rozwijanie pasujących do kryterium
				TreeNode p = node.Parent;
				while (p != null)
				{
					p.Expand();
					p = p.Parent;
				}
			}
			foreach (TreeNode subnode in node.Nodes)
			{
				ExpandNode(subnode, text);
			}
		}

		/// <summary>
		/// Letters or digits typed while the tree has focus are appended to the search box, and
		/// backspace removes the last character; each change refilters through
		/// SearchInput_TextChanged.
		/// </summary>
		private void TreeView_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (char.IsLetterOrDigit(e.KeyChar))
			{
				SearchInput.Text += e.KeyChar.ToString();
			}
			else if (e.KeyChar == '\b')
			{
				if (SearchInput.Text.Length > 0)
				{
					SearchInput.Text = SearchInput.Text.Remove(SearchInput.Text.Length - 1);
				}
			}
		}

		/// <summary>
		/// Event data for TreeviewSelect: the selected level, the Values array and the row
		/// attributes.
		/// </summary>
		public class TreeViewSelectHandlerArgs : EventArgs
		{
			int selectedLvl;
			string[] selection;
			Dictionary<string, String> attributes;
			public TreeViewSelectHandlerArgs(int lvl, string[] sel, Dictionary<string, String> attr)
			{
				selectedLvl = lvl;
				selection = sel;
				attributes = attr;
			}
			public Dictionary<string, String> Attributes { get { return attributes; } }
			public int SelectedLvl { get { return selectedLvl; } }
			public string[] Selection { get { return selection; } }
		}

		/// <summary>
		/// Event data for TreeviewSearch, holding the search text after a rebuild.
		/// </summary>
		public class TreeViewSearchHandlerArgs : EventArgs
		{
			string searchText;
			public TreeViewSearchHandlerArgs(string text)
			{
				searchText = text;
			}
			public string SearchText
			{
				get { return searchText; }
			}
		}

		public delegate void TreeViewSelectHandler(object o, TreeViewSelectHandlerArgs e);
		public event TreeViewSelectHandler TreeviewSelect;

		public delegate void TreeViewSearchHandler(object o, TreeViewSearchHandlerArgs e);
		public event TreeViewSearchHandler TreeviewSearch;
	}
}
