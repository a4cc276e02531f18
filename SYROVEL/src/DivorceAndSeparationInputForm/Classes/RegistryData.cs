using System;

namespace DivorceAndSeparationInputForm.Classes
{
	#region User

	/// <summary>
	/// Пользовательские данные.
	/// </summary>
	[Serializable]
	internal class UserData
	{
		/// <summary>
		/// Уровни допуска.
		/// </summary>
		public enum AuthorityLevel
		{
			/// <summary>
			/// Простой пользователь.
			/// </summary>
			User,
			/// <summary>
			/// Администратор.
			/// </summary>
			Admin
		}
		private LoginAndPassword loginAndPwd;
		private AuthorityLevel authLevel;

		/// <summary>
		/// Конструктор класса.
		/// </summary>
		/// <param name="login">Имя пользователя.</param>
		/// <param name="password">Пароль пользователя.</param>
		/// <param name="authLevel">Уровень допуска.</param>
		public UserData(string login, string password, AuthorityLevel authLevel)
		{
			loginAndPwd = new LoginAndPassword(login, password);
			this.authLevel = authLevel;
		}

		/// <summary>
		/// Имя пользователя и пароль.
		/// </summary>
		public LoginAndPassword LoginAndPwd
		{
			get { return loginAndPwd; }
		}
		/// <summary>
		/// Уровень допуска.
		/// </summary>
		public AuthorityLevel AuthLevel
		{
			get { return authLevel; }
			// The access level can change after construction; the login and password cannot.
			set { authLevel = value; }
		}
	}

	#endregion

	#region Odbc

	/// <summary>
	/// Odbc данные.
	/// </summary>
	[Serializable]
	internal class OdbcData
	{
		// DSN
		private string dsn;
		/// <summary>
		/// Stays null when the one-argument constructor is used, which leaves the credentials out
		/// of the connection string.
		/// </summary>
		private LoginAndPassword loginAndPwd;
		// Дата записи настроек в реестр.
		private DateTime writeDate;

		/// <summary>
		/// Конструктор класса.
		/// </summary>
		/// <param name="dsn">Название Dsn источника.</param>
		public OdbcData(string dsn)
		{
			// An empty name is rejected the same way as null, both with ArgumentNullException.
			if(string.IsNullOrEmpty(dsn))
				throw new ArgumentNullException("dsn");

			this.dsn = dsn;
			// The date is taken when the object is built, so it shows when the settings were
			// written only if they are saved right after construction.
			writeDate = DateTime.Now;
		}

		/// <summary>
		/// Конструктор класса.
		/// </summary>
		/// <param name="dsn">Название Dsn источника.</param>
		/// <param name="login">Имя пользователя.</param>
		/// <param name="password">Пароль пользователя.</param>
		public OdbcData(string dsn, string login, string password) : this(dsn)
		{
			// Runs after this(dsn), so the name is checked and the date set before the credentials
			// are stored.
			loginAndPwd = new LoginAndPassword(login, password);
		}

		/// <summary>
		/// Дата записи в реестр.
		/// </summary>
		public DateTime WriteDate
		{
			get { return writeDate; }
		}
		/// <summary>
		/// Строка соединения.
		/// </summary>
		public string ConnectionString
		{
			get
			{
				string ret = "Dsn=" + dsn;

				// Without a login only the source name is used: dsn "Cases" gives "Dsn=Cases";
				// with login "u" and password "p" it gives "Dsn=Cases;Uid=u;Pwd=p".
				if(loginAndPwd != null)
				{
					ret = ret + ";Uid=" + loginAndPwd.Login + ";Pwd=" + loginAndPwd.Password;
				}

				return ret;
			}
		}
	}

	#endregion

	/// <summary>
	/// Данные авторизации для отправки на сервер.
	/// </summary>
	[Serializable]
	internal class SendAuthData
	{
		private LoginAndPassword loginAndPwd;
		private DateTime writeDate;
		
		/// <summary>
		/// Конструктор класса.
		/// </summary>
		/// <param name="login">Имя пользователя.</param>
		/// <param name="password">Пароль пользователя.</param>
		public SendAuthData(string login, string password)
		{
			loginAndPwd = new LoginAndPassword(login, password);
			// Taken at construction, like OdbcData.
			writeDate = DateTime.Now;
		}

		/// <summary>
		/// Имя пользователя и пароль.
		/// </summary>
		public LoginAndPassword LoginAndPwd
		{
			get { return loginAndPwd; }
		}
		/// <summary>
		/// Дата записи файла.
		/// </summary>
		public DateTime WriteDate
		{
			get { return writeDate; }
		}
	}
}
