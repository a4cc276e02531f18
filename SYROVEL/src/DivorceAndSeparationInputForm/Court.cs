/*
 * Looks up one court department in the sady table by symbol and department number and wraps the
 * row in a read-only object. GetCourt runs the query through Program.Database, and the private
 * constructor also resolves the voivodship, poviat and commune from fixed digit positions of the
 * symbol, so Court objects are created only through GetCourt.
 */
using System;
using System.Data;

namespace DivorceAndSeparationInputForm
{
    /// <summary>
    /// Pojecie sadu, ktore identyfikuje 
    /// </summary>
    public class Court
    {
        /// <summary>
        /// Placeholder {0} sits inside quotes as text and {1} is inserted bare as a number;
        /// GetCourt doubles single quotes in the symbol before formatting.
        /// </summary>
        private static readonly string SELECT_COMMAND = "SELECT symbol, nr_wydz, ozn_wydz, nazwa, id_msc FROM sady WHERE symbol='{0}' AND nr_wydz={1}";

        private string symbol;
        private int departmentNumber;
        private string departmentSign;
        private string name;
        private int localitySymbol;

        private Location.Voivodship voivodship;
        private Location.Poviat poviat;
        private Location.Commune commune;
        
        /// <summary>
        /// Tworzy wewnetrznie obiekt sadu
        /// </summary>
        /// <param name="symbol">Kod sadu</param>
        /// <param name="departmentNumber">Numer wydzialu sadu</param>
        /// <param name="departmentSign">Skrot nazwy wydzialu</param>
        /// <param name="name">Nazwa sadu</param>
        /// <param name="localitySymbol"></param>
        private Court(string symbol, int departmentNumber, string departmentSign, string name, int localitySymbol)
        {
            this.symbol = symbol;
            this.departmentNumber = departmentNumber;
            this.departmentSign = departmentSign;
            this.name = name;
            this.localitySymbol = localitySymbol;

            // The symbol must have at least seven characters, numeric at these positions:
            // characters 1–2 select the voivodship, 3–4 the poviat within it, and 5–6 with 7 the
            // commune within that poviat. Example: "1234567" gives 12, 34, then 56 and 7. A
            // shorter or non-numeric symbol throws.
            this.voivodship = Location.Voivodship.GetVoivodship(Convert.ToInt32(symbol.Substring(0, 2)));
            this.poviat = Location.Poviat.GetPoviat(voivodship, Convert.ToInt32(symbol.Substring(2, 2)));
            this.commune = Location.Commune.GetCommune(poviat, Convert.ToInt32(symbol.Substring(4, 2)), Convert.ToInt32(symbol.Substring(6, 1)));
        }

        public string Symbol
        {
            get
            {
                return symbol;
            }
        }

        public int DepartmentNumber
        {
            get
            {
                return departmentNumber;
            }
        }

        public string DepartmentSign
        {
            get
            {
                return departmentSign;
            }
        }

        public string Name
        {
            get
            {
                return name;
            }
        }

        public int LocalitySymbol
        {
            get
            {
                return localitySymbol;
            }
        }

        public Location.Voivodship Voivodship
        {
            get
            {
                return voivodship;
            }
        }

        public Location.Poviat Poviat
        {
            get
            {
                return poviat;
            }
        }

        public Location.Commune Commune
        {
            get
            {
                return commune;
            }
        }

        /// <summary>
        /// A null or empty symbol throws ArgumentNullException before any query runs.
        /// </summary>
        public static Court GetCourt(string symbol, int departmentNumber)
        {
            if (String.IsNullOrEmpty(symbol))
            {
                throw new ArgumentNullException();
            }
            else
            {
                // Doubling single quotes keeps any quote inside the symbol within the SQL string
                // literal.
                DataTable dataTable = Program.Database.GetTable(String.Format(SELECT_COMMAND, symbol.Replace("'", "''"), departmentNumber));
                // No matching row throws RowNotInTableException; if several rows match, only the
                // first is used.
                if (dataTable.Rows.Count < 1)
                {
                    throw new RowNotInTableException();
                }
                // symbol, ozn_wydz and nazwa are read as strings and nr_wydz and id_msc as
                // integers, so a null or non-numeric value in those two columns throws.
                return new Court(
                    Convert.ToString(dataTable.Rows[0]["symbol"]),
                    Convert.ToInt32(dataTable.Rows[0]["nr_wydz"]),
                    Convert.ToString(dataTable.Rows[0]["ozn_wydz"]),
                    Convert.ToString(dataTable.Rows[0]["nazwa"]),
                    Convert.ToInt32(dataTable.Rows[0]["id_msc"]));
            }
        }
    }
}
