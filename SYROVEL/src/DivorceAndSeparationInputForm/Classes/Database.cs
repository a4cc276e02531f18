using System;
using System.Data;
using System.Data.Odbc;

namespace DivorceAndSeparationInputForm.Classes
{
    /// <summary>
    /// Odpowiada za komunikację z bazą danych
    /// </summary>
    class Database
    {
        /// <summary>
        /// W tym połączeniu udostępniane są dane na temat bazy danych (używane
        /// ConnectionString)
        /// </summary>
        private OdbcConnection connection;

        /// <summary>
        /// Tworzy obiekt komunikujący się z bazą danych
        /// </summary>
        public Database(string connectionString)
        {
            // The connection is opened and closed around each call instead of being held open.
            connection = new OdbcConnection(connectionString);
        }

        /// <summary>
        /// Sprawdza łączność z bazą danych
        /// </summary>
        public bool CheckConnection(out string errorMessage)
        {
            try
            {
                // A completed open and close means the connection string and the login work.
                connection.Open();
                connection.Close();
                errorMessage = String.Empty;
                return true;
            }
            catch (ArgumentException)
            {                
                // An ArgumentException here points to a malformed connection string instead of bad
                // login data.
                errorMessage = "Nie można zalogować się do bazy danych. Sprawdź ustawienia konfiguracyjne aplikacji.";
                return false;
            }
            catch (OdbcException)
            {
                errorMessage = "Nie można zalogować się do bazy danych. Sprawdź nazwę użytkownika i hasło.";
                return false;
            }
        }

        /// <summary>
        /// Wykonuje zapytanie w bazie danych
        /// </summary>
        /// <param name="command">Zapytanie</param>
        /// <returns>Informacja z bazy danych</returns>
        public int ExecuteCommand(string command)
        {
            try
            {
                OdbcCommand dbCommand = new OdbcCommand(command, this.connection);
                connection.Open();
                int retint = dbCommand.ExecuteNonQuery();
                connection.Close();
                return retint;
            }
            catch (OdbcException e)
            {
                // The connection is closed before rethrowing so the next call can open it again;
                // only OdbcException is wrapped into DbException.
                connection.Close();
                throw new DbException(e.Message);
            }
        }

        /// <summary>
        /// Zwraca pojedyncza tabele z bazy danych
        /// </summary>
        /// <param name="selectCommand">Zapytanie wybierajace</param>
        /// <returns>Tabela z bazy danych</returns>
        public DataTable GetTable(string selectCommand)
        {
            try
            {
                OdbcDataAdapter odbcDataAdapter = new OdbcDataAdapter(selectCommand, connection);
                DataTable retTable = new DataTable();
                connection.Open();
                odbcDataAdapter.Fill(retTable);
                connection.Close();
                return retTable;
            }
            catch (OdbcException e)
            {
                connection.Close();
                throw new DbException(e.Message);
            }
        }

        /// <summary>
        /// Zwraca tabele z bazy danych
        /// </summary>
        /// <param name="selectCommands">Zapytania wybierajace</param>
        /// <returns>Tabele wynikowe z bazy danych</returns>
        public DataTable[] GetTables(string[] selectCommands)
        {
            try
            {
                if (selectCommands == null)
                {
                    throw new ArgumentNullException();
                }
                DataTable[] retTables = new DataTable[selectCommands.Length];
                // One open serves every query in the batch.
                connection.Open();
                for (int i = 0; i < selectCommands.Length; i++)
                {
                    OdbcDataAdapter odbcDataAdapter = new OdbcDataAdapter(selectCommands[i], connection);
                    retTables[i] = new DataTable();
                    odbcDataAdapter.Fill(retTables[i]);
                }
                connection.Close();
                return retTables;
            }
            catch (OdbcException e)
            {
                connection.Close();
                throw new DbException(e.Message);
            }
        }

        /// <summary>
        /// Wyjatek zwracany w przypadku problemow z komunikacja z baza danych
        /// </summary>
        public class DbException : Exception
        {
            public DbException(string message)
                : base(message)
            {
            }              
        }
    }
}
