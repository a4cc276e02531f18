using System;

namespace DivorceAndSeparationInputForm.Classes
{
	/// <summary>
	/// Имя пользователя и пароль.
	/// </summary>
	[Serializable]
	internal class LoginAndPassword
	{
		private string login;
		private string password;

		/// <summary>
		/// Конструктор класса.
		/// </summary>
		/// <param name="login">Имя пользователя.</param>
		/// <param name="password">Пароль пользователя.</param>
		public LoginAndPassword(string login, string password)
		{
			this.login = login;
			this.password = password;
		}

		/// <summary>
		/// Имя пользователя.
		/// </summary>
		public string Login
		{
			get { return login; }
		}

		/// <summary>
		/// Пароль пользователя.
		/// </summary>
		public string Password
		{
			get { return password; }
		}
	}
}
