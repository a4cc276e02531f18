/*
 * Builds the SELECT filter for marriage-breakdown report tables and shapes their results for
 * display. The constructor appends a WHERE clause to the inherited selectCommand from the key
 * arguments, reporting year, quarter and judgment date. Static tables map column names to header
 * text and list the visible columns. The Table override adds a combined sygn column built from key
 * values.
 */
using System;
using System.Collections;
using System.Data;

namespace DivorceAndSeparationInputForm.Classes
{
	/// <summary>
	/// Summary description for MarriageBreakdownTable.
	/// </summary>
	internal abstract class MarriageBreakdownTable : ReportTable
	{
		public MarriageBreakdownTable(string[] keyArgs, int reportingYear, int reportingQuarter, object judgmentDate)
			: base(keyArgs, reportingYear, reportingQuarter, judgmentDate)
		{
			bool noKeyArgs = true;
			
			foreach (string keyArg in keyArgs)
			{
				if (!string.IsNullOrEmpty(keyArg))
				{
					noKeyArgs = false;
					break;
				}
			}
			
			// Enter only when at least one filter below will be appended, so the clause is never
			// left empty and the trim at the end always finds a trailing " AND ".
			if (!noKeyArgs || reportingYear > 0 || ((reportingQuarter >= 1 && reportingQuarter <= 4) || judgmentDate is DateTime))
			{
				selectCommand += " WHERE ";
				
				for (int i = 0; i < keyArgs.Length; i++)
				{
					if (!string.IsNullOrEmpty(keyArgs[i]))
					{
						// KEY[i] names the column for the i-th argument; empty arguments are
						// skipped, and single quotes are doubled.
						selectCommand += KEY[i] + "='" + keyArgs[i].Replace("'", "''") + "' AND ";
					}
				}
				
				if (reportingYear > 0)
				{
					selectCommand += "rok='" + reportingYear + "' AND ";
				}
				
				if (reportingQuarter >= 1 && reportingQuarter <= 4)
				{
					selectCommand += "kw='" + reportingQuarter + "' AND ";
				}

				if (judgmentDate is DateTime)
				{
					DateTime date = (DateTime)judgmentDate;
					// Matches the judgment column by year-month prefix; month is zero-padded, so
					// March gives '-03%'.
					selectCommand += string.Format("{0} LIKE '{1}-{2:00}%' AND ", JudgmentColumnName, date.Year, date.Month);
				}
				
				// Drops the last " AND " (five characters).
				selectCommand = selectCommand.Remove(selectCommand.Length - 5);
			}
		}

		protected static readonly Hashtable COLUMN_HEADERS = GetColumnHeaders();

		private static Hashtable GetColumnHeaders()
		{
			Hashtable columnHeaders = new Hashtable();
			
			columnHeaders.Add("sygn", "Sygnatura");
			columnHeaders.Add("idmr_kto", "Autor modyfikacji");
			columnHeaders.Add("idmr_kiedys", "Data modyfikacji");
			columnHeaders.Add("rok", "Rok sprawozdawczy");
			columnHeaders.Add("kw", "Kwartał sprawozdawczy");
			columnHeaders.Add("dwyr", "Data wyroku");

			return columnHeaders;
		}

		public static Hashtable ColumnHeaders
		{
			get
			{
				return COLUMN_HEADERS;
			}
		}
		
		protected static readonly string[] VISIBLE_COLUMNS = new string[] { "sygn", "idmr_kto", "idmr_kiedys", "rok", "kw", "dwyr" } ;
		
		public static string[] VisibleColumns
		{
			get
			{
				return VISIBLE_COLUMNS;
			}
		}
		
		public override DataTable Table
		{
			get
			{
				DataTable table = base.Table;
				
				// Values "I", "C", "12" from KEY_TO_VIEW columns give "I/C/12"; the trailing slash
				// is removed below.
				table.Columns.Add("sygn");
				
				foreach (DataRow row in table.Rows)
				{
					string sygn = string.Empty;
					foreach (string col in KEY_TO_VIEW)
					{
						sygn += row[col].ToString() + "/";
					}
					
					if (sygn.Length > 0)
					{
						sygn = sygn.Remove(sygn.Length - 1);
					}
					
					row["sygn"] = sygn;
				}
				
				return table;
			}
		}
	}
}
