/*
 * Tests DALNORIOTreeView, which builds a two-level tree of courts and their departments from the
 * rows of a stored procedure. The control is given the procedure name, the tag column and the text
 * column for each level ("sad"/"sad_nazwa", "wydz"/"wydz_nazwa"), and an attribute column
 * ozn_wydz. The Shown and Add helpers flatten the inner TreeView into indented text=tag lines, so
 * whole trees can be compared as string arrays. The tests cover the built tree and the selection
 * event, search narrowing driven from SearchText or from typed keys, and Refresh keeping the
 * selected path.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using DALNORIO.Libs.EvbeRia;
using Xunit;

namespace Controls.Tests
{
    /// <summary>
    /// The tree from procedure drzewo_sadow (examples/ControlsExample/tree.sql, loaded into
    /// syrovel_test by .ci/run) through the SQL Server stand-in.
    /// </summary>
    public class DALNORIOTreeViewTests
    {
        private const string ConnectionString = "Data Source=127.0.0.1,1433;Initial Catalog=syrovel_test;User ID=syrovel;Password=syrovel";

        private static DALNORIOTreeView Tree()
        {
            // Index 0 of each column array describes the top level (courts) and index 1 the child
            // level (departments).
            return new DALNORIOTreeView("drzewo_sadow", new[] { "sad", "wydz" }, new[] { "sad_nazwa", "wydz_nazwa" }, new[] { "ozn_wydz" }, ConnectionString);
        }

        /// <summary>
        /// The shown nodes as "text=tag" lines, children indented, "+" before an expanded node.
        /// </summary>
        private static string[] Shown(DALNORIOTreeView tree)
        {
            var lines = new List<string>();
            Add(Ui.Field<TreeView>(tree, "treeView").Nodes, string.Empty, lines);
            return lines.ToArray();
        }

        /// <summary>
        /// Walks the nodes depth first, adding two spaces of indent per level and a "+" before each
        /// expanded node.
        /// </summary>
        private static void Add(TreeNodeCollection nodes, string indent, List<string> lines)
        {
            foreach (TreeNode node in nodes)
            {
                lines.Add(indent + (node.IsExpanded ? "+" : string.Empty) + node.Text + "=" + node.Tag);
                Add(node.Nodes, indent + "  ", lines);
            }
        }

        [Fact]
        public void BuildsTwoLevelsFromTheProcedureAndReportsTheSelection()
        {
            var tree = Tree();
            using (Ui.Show(tree))
            {
                // A department value (1) repeated under another court is a node of its own.
                Assert.Equal(
                    new[]
                    {
                        "Sąd Okręgowy w Krakowie=SOKR",
                        "  I Wydział Cywilny=1",
                        "  XI Wydział Cywilny Rodzinny=11",
                        "Sąd Okręgowy w Warszawie=SOWA",
                        "  I Wydział Cywilny=1",
                        "  III Wydział Cywilny Rodzinny=3",
                    },
                    Shown(tree));
                // Before any selection, Values gives the first court and -1 at the department
                // level, where no department is chosen.
                Assert.Equal(new[] { "SOKR", "-1" }, tree.Values);

                DALNORIOTreeView.TreeViewSelectHandlerArgs chosen = null;
                string[] selection = null;
                tree.TreeviewSelect += (s, e) => { chosen = e; selection = e.Selection.ToArray(); };
                var view = Ui.Field<TreeView>(tree, "treeView");
                // Selecting the second department of the second court raises TreeviewSelect.
                // SelectedLvl is zero-based, so a department is level 1. Selection gives the tag
                // of each node on the path, and Attributes carries that row's ozn_wydz value.
                view.SelectedNode = view.Nodes[1].Nodes[1];

                Assert.Equal(1, chosen.SelectedLvl);
                Assert.Equal(new[] { "SOWA", "3" }, selection);
                Assert.Equal("RC", chosen.Attributes["ozn_wydz"]);
            }
        }

        [Fact]
        public void SearchBoxNarrowsTheTree()
        {
            var tree = Tree();
            using (Ui.Show(tree))
            {
                var searches = new List<string>();
                tree.TreeviewSearch += (s, e) => searches.Add(e.SearchText);

                // Matching departments are shown under their courts, which are expanded.
                tree.SearchText = "rodzin";
                Assert.Equal(
                    new[]
                    {
                        "+Sąd Okręgowy w Krakowie=SOKR",
                        "  XI Wydział Cywilny Rodzinny=11",
                        "+Sąd Okręgowy w Warszawie=SOWA",
                        "  III Wydział Cywilny Rodzinny=3",
                    },
                    Shown(tree));

                // A matching court keeps all its departments and stays collapsed.
                tree.SearchText = string.Empty;
                // Keys typed into the inner TreeView feed SearchText, so the tree itself acts as a
                // search box. "KRAK" finds "Krakowie" despite the different case.
                Ui.Type(Ui.Field<TreeView>(tree, "treeView"), "KRAK");
                Assert.Equal("KRAK", tree.SearchText);
                Assert.Equal(
                    new[]
                    {
                        "Sąd Okręgowy w Krakowie=SOKR",
                        "  I Wydział Cywilny=1",
                        "  XI Wydział Cywilny Rodzinny=11",
                    },
                    Shown(tree));
                // With the tree narrowed, Values falls back to the only court shown and -1 for the
                // department.
                Assert.Equal(new[] { "SOKR", "-1" }, tree.Values);

                // A text that matches nothing leaves the tree empty.
                tree.SearchText = "brak takiego";
                Assert.Empty(Shown(tree));

                // Backspace typed in the tree shortens the search; an empty one shows everything.
                tree.SearchText = "x";
                // The backspace removes the single "x" and leaves an empty search. All six nodes
                // come back, and the last TreeviewSearch event carries an empty string.
                Ui.Type(Ui.Field<TreeView>(tree, "treeView"), "\b");
                Assert.Equal(6, Shown(tree).Length);
                Assert.Equal(string.Empty, searches.Last());
            }
        }

        [Fact]
        public void RefreshReloadsAndKeepsTheSelectedPath()
        {
            var tree = Tree();
            using (Ui.Show(tree))
            {
                var view = Ui.Field<TreeView>(tree, "treeView");
                // Both courts have a department "I Wydział Cywilny" tagged 1. After Refresh the
                // test checks the parent tag SOWA as well, to prove the same path was found again
                // and not the first matching text.
                view.SelectedNode = view.Nodes[1].Nodes[0];

                tree.Refresh();

                Assert.Equal("I Wydział Cywilny", view.SelectedNode.Text);
                Assert.Equal("SOWA", view.SelectedNode.Parent.Tag.ToString());
                Assert.Equal(new[] { "SOWA", "1" }, tree.Values);
            }
        }
    }
}
