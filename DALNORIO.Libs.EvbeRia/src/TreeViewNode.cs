using System;
using System.Collections.Generic;

namespace DALNORIO.Libs.EvbeRia
{
	/// <summary>
	/// Dane węzła DALNORIOTreeView trzymane w TreeNode.Tag. Tekstem węzła jest jego wartość, po
	/// niej węzły są porównywane i odnajdywane.
	/// </summary>
	public class TreeViewNode
	{
		public Dictionary<String, String> Attributes { get; set; }
		public string Display { get; set; }
		public int Level { get; set; }
		public string Value { get; set; }

		public override string ToString()
		{
			return Value;
		}
	}
}
