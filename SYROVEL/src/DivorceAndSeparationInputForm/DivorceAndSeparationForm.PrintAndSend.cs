namespace DivorceAndSeparationInputForm
{
	using DivorceAndSeparationInputForm.Classes;
	using DivorceAndSeparationInputForm.Forms;
	using System;
	using System.Collections;
	using System.Drawing;
	using System.Drawing.Printing;
	using System.IO;
	using System.Security;
	using System.Windows.Forms;

	/// <summary>
	/// Główne okno aplikacji.
	/// </summary>
	public partial class DivorceAndSeparationForm : Form
	{
		/// <summary>
		/// Drukuje zawartość <see cref="DataGridView"/> umieszczonego w <see cref="splitContainer3" />.
		/// </summary>
		/// <param name="e">Parametry procesu drukowania.</param>
		/// <seealso cref="DrawProductTable"/>
		private void Document_PrintPage(object sender, PrintPageEventArgs e)
		{
			// Printing is skipped entirely while the report panel is collapsed, so no page is
			// produced.
			if (splitContainer3.Panel2Collapsed)
			{
				return;
			}
			
			const string OVERSIZE_PAPER = "Za mały rozmiar papieru. Drukowanie zostało przerwane.";

			// The grid, case type and report header are chosen from whichever report grid is
			// visible; if neither is visible nothing is printed.
			DataGridView grid;
			CaseType caseType;
			ReportTable reportTable;
			

			if (divorceSendDGV.Visible)
			{
				grid = divorceSendDGV;
				caseType = CaseType.Divorce;
				reportTable = divorceSendReport;
			}
			else if (separationSendDGV.Visible)
			{
				grid = separationSendDGV;
				caseType = CaseType.Separation;
				reportTable = separationSendReport;
			}
			else
			{
				return;
			}
			
			SizeF textSize = new SizeF(0, 0);
			int offset = 0;
			bool firstPage = false;

			// Czcionka dla dołączanego opisu
			Font descFont = new Font("Courier New", 8);

			// The drawer is kept in the grid's Tag between PrintPage calls. A null Tag marks the
			// first page, on which the header is built and the column layout computed; every exit
			// that ends the job resets Tag to null so the next print starts over.
			DataGridViewDrawer gridViewDrawer = grid.Tag as DataGridViewDrawer;

			if (gridViewDrawer == null)
			{
				firstPage = true;

				// Przygotowanie odstępów
				string space1 = "      ";
				string space2 = "   ";

				string[] caseNames = new string[3];

				switch (caseType)
				{
					case CaseType.Divorce:
						caseNames[0] = "rozwodów";
						caseNames[1] = "D-R1";
						caseNames[2] = "uprawomocnienia wyroku";
						break;
					case CaseType.Separation:
						caseNames[0] = "separacji";
						caseNames[1] = "D-S1";
						caseNames[2] = "orzeczenia/zniesienia separacji";
						break;
					default:
						e.Cancel = true;
						return;
				}

				// Element 0 becomes the whole header text; elements 1 to 7 line up with captions 0
				// to 6, so both arrays must keep the same order and length plus one. Reporting
				// year and quarter of zero or less, and a missing judgment date, become null so
				// their lines are left out.
				string[] caseInfo = new[] {
					string.Format("Raport wysyłki danych dotyczących {0} ({1}) dla następujących kryteriów:" +
						Environment.NewLine + space1 + "Sąd:" +
						space2 + "{2} (ID: {3})" + Environment.NewLine, caseNames[0], caseNames[1], court.Name, court.Symbol),
					reportTable.CourtDepartmentNumber,
					reportTable.CourtDepartmentSign,
					reportTable.CaseNumber,
					reportTable.CaseYear,
					reportTable.ReportingYear > 0 ? string.Format("{0}", reportTable.ReportingYear) : null,
					reportTable.ReportingQuarter > 0 ? string.Format("{0}", reportTable.ReportingQuarter) : null,
					reportTable.JudgmentDate is DateTime ? ((DateTime)reportTable.JudgmentDate).ToString("MMMM yyyy") : null
				};

				string[] captions = new[] {
					"Nr wydz. sądu:",
					"Ozn. wydz. sądu:",
					"Nr sprawy:",
					"Rok sprawy:",
					"Rok sprawozdawczy:",
					"Kwartał sprawozdawczy:",
					"Data " + caseNames[2] + ":"
				};

				// Only captions whose value is non-empty are appended, each on its own indented
				// line.
				for (int i = 0; i < captions.Length; i++)
				{
					if (caseInfo[i + 1] == null || caseInfo[i + 1].Length == 0)
					{
						continue;
					}

					caseInfo[0] += space1 + captions[i] + space2 + caseInfo[i + 1] + Environment.NewLine;
				}

				caseInfo[0] += Environment.NewLine;

				// Rozmiar obszaru nagłówka
				textSize = e.Graphics.MeasureString(caseInfo[0], descFont, e.MarginBounds.Width);
				// The offset of 50 is held back from the usable height on every page, not only the
				// first, as a margin against the header or table landing on the page boundary.
				offset = 50; // gdyby nagłówek znajdował się na granicy strony

				// If even the header alone does not fit within the margins, printing is cancelled
				// rather than producing a clipped page.
				if (textSize.Height > e.MarginBounds.Height)
				{
					// Nagłówek za duży na stronę
					e.Cancel = true;
					MessageBox.Show(OVERSIZE_PAPER);
					return;
				}

				// Rysowanie nagłówka
				e.Graphics.DrawString(caseInfo[0], descFont, new SolidBrush(Color.Black),
					new RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, textSize.Width, textSize.Height));

				// Odstęp między nagłówkiem a tabelą
				textSize.Height += 30;

				#region Obliczanie rozmiarów kolumn tabeli

				// The minimum column width is the measured width of 21 'M' characters in the
				// description font, so it scales with the font rather than being a fixed pixel
				// count.
				int minColWidth = (int)Math.Floor(e.Graphics.MeasureString(string.Empty.PadLeft(21, 'M'), descFont).Width);
				int spaceBetweenColumns = 10; // w pikselach

				// Five columns with four gaps must fit the margin width. The gap is first cut from
				// 10 to 5, then to 0, and only if that still fails is the column width shrunk to a
				// fifth of the width. For example, a 700-wide margin with minColWidth 150 needs
				// 750 + 40; it fails at gaps 10, 5 and 0, so each column becomes 140.
				if (5 * minColWidth + 4 * spaceBetweenColumns > e.MarginBounds.Width)
				{
					// Próba zmniejszenia odstępów między kolumnami tabeli kolumnami w nadziei na zmieszczenie danych na papierze
					spaceBetweenColumns = 5;
				}
				
				if (5 * minColWidth + 4 * spaceBetweenColumns > e.MarginBounds.Width)
				{
					// Próba zmniejszenia odstępów między kolumnami tabeli kolumnami w nadziei na zmieszczenie danych na papierze
					spaceBetweenColumns = 0;
				}
				
				if (5 * minColWidth + 4 * spaceBetweenColumns > e.MarginBounds.Width)
				{
					// Próba zmniejszenia szerokości tabeli w nadziei na zmieszczenie danych na papierze
					minColWidth = e.MarginBounds.Width / 5;
				}
				
				#endregion Obliczanie rozmiarów kolumn tabeli
				
				try
				{
					// The first four columns get the minimum width and the fifth takes the
					// remaining width after four columns and four gaps. The constructor signals a
					// layout that cannot fit by throwing ArgumentOutOfRangeException.
					gridViewDrawer = new DataGridViewDrawer(grid, MarriageBreakdownSendTable.VisibleColumns, e.MarginBounds.Width,
						new[] { minColWidth, minColWidth, minColWidth, minColWidth, e.MarginBounds.Width
							- 4 * minColWidth
							- 4 * spaceBetweenColumns },
						spaceBetweenColumns, 10);
				}
				catch (ArgumentOutOfRangeException)
				{
					// Tabela za duża na stronę
					e.Cancel = true;
					MessageBox.Show(OVERSIZE_PAPER);

					return;
				}

				// Przygotowanie rysowania tekstu w tabeli
				gridViewDrawer.InitTextDrawing();

				// Storing the drawer here is what makes later PrintPage calls continue from where
				// this page stopped.
				grid.Tag = gridViewDrawer;
			}

			// Drukowanie
			// drawed receives the number of rows placed on this page; zero on a continuation page
			// means no row can ever fit.
			int drawed;

			try
			{
				// Ustalenie, czy zawartość zmieści się w obszarze rysowania
				gridViewDrawer.DrawNextPage(e.Graphics, descFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top
					+ (int)textSize.Height, e.MarginBounds.Height - (int)textSize.Height - offset, out drawed);
			}
			catch (ArgumentOutOfRangeException)
			{
				// On the first page an overflow is tolerated: the drawer's text state is reset and
				// the page ends with only the header, leaving the full page height for the table
				// on the next call. On later pages the same overflow cancels the job.
				if (!firstPage)
				{
					// Zawartość za duża na stronę
					e.Cancel = true;
					grid.Tag = null;
					MessageBox.Show(OVERSIZE_PAPER);

					return;
				}

				// Przygotowanie nowej strony
				gridViewDrawer.InitTextDrawing();

				drawed = 0;
			}

			// Cancelling here stops an endless run of empty pages when a single row is taller than
			// the page.
			if (drawed == 0 && !firstPage)
			{
				// Zawartość za duża na stronę
				e.Cancel = true;
				grid.Tag = null;
				MessageBox.Show(OVERSIZE_PAPER);

				return;
			}

			// HasMorePages drives the PrintDocument loop; Tag is cleared only when every row has
			// been drawn.
			if (gridViewDrawer.NoMoreRowsToDraw)
			{
				grid.Tag = null;
				e.HasMorePages = false;
			}
			else
			{
				e.HasMorePages = true;
			}
		}

		/// <summary>
		/// Obsługuje operacje dotyczące wysyłki danych na serwer GUS.
		/// Sprawdza poprawnoś wpisów w bazie danych, uruchamia kwerendę, która
		/// wyszukuje wpisy znajdujące się w oknie roboczym, tworzy listy wysyłkową
		/// z pobranych danych, przeprowadza wysyłkę i wpisuje rezultaty do bazy danych.
		/// </summary>
		private void uruchomWysyłkęToolStripMenuItem1_Click(object sender, EventArgs e)
		{
			// Log lines use {0} for who stopped the send, {1} for the message and, in the
			// exception form, {2} for the exception text appended directly after {1}.
			const string WIZARD_LOG_TEMPLATE = "Wysyłka wstrzymana{0}. {1}";
			const string EXCEPTION_LOG_TEMPLATE = WIZARD_LOG_TEMPLATE + "Komunikat błędu: {2}";

			MessageFile logFile = new MessageFile(Properties.Settings.Default.LogFileDirectory);

			logFile.Write("Uruchomiono wysyłkę.");

			//
			// Odczyt danych do wysłania
			//

			Divorce[] divorcesToSend = null;
			Separation[] separationsToSend = null;

			{
				Hashtable divorceErrors, separationErrors;

				try
				{
					// Both reads run in one try, so a database error in either one aborts the
					// whole send before anything is sent. Rows that fail validation come back in
					// the error tables keyed by case signature; they are not in the arrays to
					// send.
					divorcesToSend = Divorce.DataToSend(out divorceErrors);
					separationsToSend = Separation.DataToSend(out separationErrors);
				}
				catch (DivorceAndSeparationInputForm.Classes.Database.DbException ex)
				{
					// Błąd wczytywania danych z bazy
					string msg = "Wystąpił błąd podczas czytania danych z bazy. ";

					logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
					MessageBox.Show(msg);

					return;
				}

				// Invalid rows do not block the send. The user sees every error and chooses
				// whether to send only the valid rows, and either choice is logged with the full
				// error list.
				if (divorceErrors.Count > 0 || separationErrors.Count > 0)
				{
					// Znaleziono błędne dane, ale kontynuowano wysyłkę poprawnych.
					string pb = "Pewne wpisy występujące w bazie danych są niepoprawne. Szczegóły (sygnatury spraw i opisy błędów):"
					            + Environment.NewLine + Environment.NewLine;

					if (divorceErrors.Count > 0)
					{
						pb += "Rozwody:" + Environment.NewLine;

						foreach (DictionaryEntry de in divorceErrors)
						{
							// Each error value is assumed to be an ArgumentException; ParamName
							// selects the field and ArgumentNullException marks a missing value.
							pb += "   " + de.Key + ":   " + ErrorMessage((de.Value as ArgumentException).ParamName,
								(de.Value as ArgumentException).Message, CaseType.Divorce, de.Value is ArgumentNullException)
								+ Environment.NewLine;
						}
					}

					pb += Environment.NewLine;

					if (separationErrors.Count > 0)
					{
						pb += "Separacje:" + Environment.NewLine;

						foreach (DictionaryEntry de in separationErrors)
						{
							pb += "   " + de.Key + ":   " + ErrorMessage((de.Value as ArgumentException).ParamName,
								(de.Value as ArgumentException).Message, CaseType.Separation, de.Value is ArgumentNullException)
								+ Environment.NewLine;
						}
					}

					pb += Environment.NewLine;

					// Pokazanie listy z błędami i uzyskanie od użytkownika informacji o kontynuowaniu wysyłki
					DialogResult dr = MessageBox.Show(pb + Environment.NewLine + "Kontynuować wysyłkę poprawnych danych?", "Znaleziono błędne dane",
						MessageBoxButtons.YesNo);

					if (dr != DialogResult.Yes)
					{
						// Wysyłka przerwana
						logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, " przez użytkownika", string.Empty, pb));

						return;
					}
					
					logFile.Write("Znaleziono błędne dane w bazie i kontynuowano wysyłkę poprawnych. Komunikat błędu: " + pb);
				}
			}

			// A null and an empty array are treated alike throughout; the send only proceeds if at
			// least one kind of case has records.
			if ( (null == divorcesToSend || divorcesToSend.Length == 0)
			    && (null == separationsToSend || separationsToSend.Length == 0) )
			{
				// Brak danych do wysłania!
				string msg = "Brak danych do wysłania. ";
				logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, string.Empty, msg));

				MessageBox.Show(msg);

				return;
			}

			// Uzyskanie od użytkownika informacji o potwierdzeniu wysyłki
			DialogResult drr = MessageBox.Show(string.Format(
				"Liczba rekordów do wysłania:" + Environment.NewLine + Environment.NewLine + "Rozwody: {0}" + Environment.NewLine +
				"Separacje: {1}" + Environment.NewLine + Environment.NewLine + "Kontynuować wysyłkę?",
				divorcesToSend == null ? 0 : divorcesToSend.Length, separationsToSend == null ? 0 : separationsToSend.Length),
				string.Empty, MessageBoxButtons.YesNo);

			if (drr != DialogResult.Yes)
			{
				// Wysyłka przerwana
				logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, " przez użytkownika", string.Empty));

				return;
			}
			
			// The outer catch turns any exception not handled below, including web service faults
			// after login, into a logged critical error, so the handler never throws into the UI.
			try
			{
				//
				// Odczyt danych uwierzytelniających
				//

				LoginAndPassword authentication;

				try
				{
					authentication = Program.SendAuthentication;
				}
				catch (Exception ex)
				{
					//Błąd wczytania
					string msg = "Wystąpił błąd podczas czytania danych uwierzytelniających. ";

					logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
					MessageBox.Show(msg);

					return;
				}

				//
				// Zalogowanie
				//

				pl.gov.stat.form.UslugaWysylkiDanych service = new pl.gov.stat.form.UslugaWysylkiDanych();

				string sessionId;

				try
				{
					sessionId = service.Zaloguj(authentication.Login, authentication.Password);
				}
				catch (Exception ex)
				{
					//Serwis GUS jest niedostępny. Wysyłka niemożliwa.
					string msg = "Serwis GUS jest niedostępny. Wysyłka niemożliwa. ";
					logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));

					MessageBox.Show(msg);

					return;
				}

				// A session status other than 1 is treated as a failed login.
				int status = service.GetStatusSesji(sessionId);

				if (status != 1)
				{
					// Błąd logowania
					string msg = "Błąd logowania do serwisu GUS. Wysyłka niemożliwa. ";
					logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, string.Empty, msg));

					MessageBox.Show(msg);

					return;
				}
				
				// The send only works with encryption switched off on the service side; if it is
				// on, the session is closed and nothing is sent.
				if (service.GetSzyfrowanie(sessionId))
				{
					// Szyfrowanie danych włączone
					string msg = "Serwis GUS włączył kodowanie. Wysyłka niemożliwa. ";
					logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, string.Empty, msg));

					MessageBox.Show(msg);
					
					service.Wyloguj(sessionId);

					return;
				}
				
				//
				// Wysyłka
				//

				int acceptedDivorcesNumber = 0;
				int acceptedSeparationsNumber = 0;
				const string ACCEPTED_FROM_GUS = "1";

				// Rozwody
				if (divorcesToSend != null && divorcesToSend.Length > 0)
				{
					// Określenie identyfikatora zbioru
					service.OkreslIDZbioru(5, sessionId);

					foreach (Divorce divorce in divorcesToSend)
					{
						// WyslijDane sits outside the try, so its exceptions go to the outer catch
						// without logging out. Only the exact string "1" counts as accepted; any
						// other reply is stored as the rejection reason.
						string statusOfSend = service.WyslijDane(divorce.XmlDocument.InnerXml, sessionId);

						try
						{
							if (statusOfSend.Equals(ACCEPTED_FROM_GUS))
							{
								// Zaakceptowano
								divorce.WriteLog(1, "Zaakceptowano.");

								// Sent records are deleted only after acceptance and only when the
								// DeleteSentData setting is on; rejected records stay in the
								// database.
								if (Properties.Settings.Default.DeleteSentData)
								{
									divorce.DeleteDataFromDb();
								}

								acceptedDivorcesNumber++;
							}
							else
							{
								// Odrzucono
								divorce.WriteLog(0, statusOfSend.Replace("'", "''"));
							}
						}
						catch (DivorceAndSeparationInputForm.Classes.Database.DbException ex)
						{
							// Błąd przy zapisywaniu wysyłki w bazie
							string msg = "Wystąpił błąd podczas zapisu wyniku wysyłki do bazy danych. Dalsza wysyłka niemożliwa. ";

							logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
							MessageBox.Show(msg);
							service.Wyloguj(sessionId);

							return;
						}
					}
				}

				// Separacje
				if (separationsToSend != null && separationsToSend.Length > 0)
				{
					// Określenie identyfikatora zbioru
					service.OkreslIDZbioru(6, sessionId);

					foreach (Separation separation in separationsToSend)
					{
						string statusOfSend = service.WyslijDane(separation.XmlDocument.InnerXml, sessionId);

						try
						{
							if (statusOfSend.Equals(ACCEPTED_FROM_GUS))
							{
								// Zaakceptowano
								separation.WriteLog(1, "Zaakceptowano.");

								if (Properties.Settings.Default.DeleteSentData)
								{
									separation.DeleteDataFromDb();
								}

								acceptedSeparationsNumber++;
							}
							else
							{
								// Odrzucono
								separation.WriteLog(0, statusOfSend.Replace("'", "''"));
							}
						}
						catch (DivorceAndSeparationInputForm.Classes.Database.DbException ex)
						{
							// Błąd przy zapisywaniu wysyłki w bazie
							string msg = "Wystąpił błąd podczas zapisu wyniku wysyłki do bazy danych. Dalsza wysyłka niemożliwa. ";

							logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
							MessageBox.Show(msg);
							service.Wyloguj(sessionId);

							return;
						}
					}
				}

				// Wylogowanie
				service.Wyloguj(sessionId);

				//
				// Zakończenie
				//

				// Informacja o wysłaniu danych
				string endMsg = "Wysyłka zakończona." + Environment.NewLine + Environment.NewLine;

				endMsg = endMsg + "Rozwody:" + Environment.NewLine + "Liczba wysłanych rekordów: ";

				// For a kind with no records only "0" is shown; the accepted count is added only
				// when records were sent.
				if (divorcesToSend == null || divorcesToSend.Length == 0)
				{
					endMsg += "0";
				}
				else
				{
					endMsg += divorcesToSend.Length + Environment.NewLine + "Liczba rekordów zaakceptowanych przez GUS: "
						+ acceptedDivorcesNumber;
				}

				endMsg += Environment.NewLine + Environment.NewLine;

				endMsg = endMsg + "Separacje:" + Environment.NewLine + "Liczba wysłanych rekordów: ";

				if (separationsToSend == null || separationsToSend.Length == 0)
				{
					endMsg += "0";
				}
				else
				{
					endMsg += separationsToSend.Length + Environment.NewLine
						+ "Liczba rekordów zaakceptowanych przez GUS: " + acceptedSeparationsNumber;
				}

				endMsg += Environment.NewLine + Environment.NewLine;

				logFile.Write(endMsg);

				MessageBox.Show(endMsg);
			}
			catch (Exception ex)
			{
				// Nieznany wyjątek
				string msg = "Wystąpił błąd krytyczny aplikacji. Wysyłka niemożliwa. ";

				logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
				MessageBox.Show(msg);

				return;
			}
		}

		/// <summary>
		/// Przeprowadza test połączenia z serwerem GUS.
		/// </summary>
		private void sprawdźPołączenieZGUSToolStripMenuItem_Click(object sender, EventArgs e)
		{
			const string WIZARD_LOG_TEMPLATE = "Test wstrzymany{0}. {1}";
			const string EXCEPTION_LOG_TEMPLATE = WIZARD_LOG_TEMPLATE + "Komunikat błędu: {2}";

			MessageFile logFile = new MessageFile(Properties.Settings.Default.LogFileDirectory);

			logFile.Write("Uruchomiono test połączenia z GUS.");

			try
			{
				//
				// Odczyt danych uwierzytelniających
				//

				LoginAndPassword authentication;

				try
				{
					authentication = Program.SendAuthentication;
				}
				catch (Exception ex)
				{
					//Błąd wczytania
					string msg = "Wystąpił błąd podczas czytania danych uwierzytelniających. ";

					logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
					MessageBox.Show(msg);

					return;
				}

				//
				// Zalogowanie
				//

				pl.gov.stat.form.UslugaWysylkiDanych service = new pl.gov.stat.form.UslugaWysylkiDanych();

				string sessionId;

				try
				{
					sessionId = service.Zaloguj(authentication.Login, authentication.Password);
				}
				catch (Exception ex)
				{
					//Serwis GUS jest niedostępny.
					string msg = "Serwis GUS jest niedostępny. ";
					logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));

					MessageBox.Show(msg);

					return;
				}

				int status = service.GetStatusSesji(sessionId);

				if (status != 1)
				{
					// Błąd logowania
					string msg = "Błąd logowania do serwisu GUS. ";
					logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, string.Empty, msg));

					MessageBox.Show(msg);

					return;
				}
				
				// Here the test only reports that encryption is on and still logs out and reports
				// success afterwards.
				if (service.GetSzyfrowanie(sessionId))
				{
					// Szyfrowanie danych włączone
					string msg = "Serwis GUS włączył kodowanie. Wysyłka niemożliwa. ";
					logFile.Write(string.Format(WIZARD_LOG_TEMPLATE, string.Empty, msg));

					MessageBox.Show(msg);
				}
				
				//
				// Wylogowanie
				//

				service.Wyloguj(sessionId);

				//
				// Zakończenie
				//

				// Informacja o wyniku testu
				string endMsg = "Test połączenia z GUS zakończony sukcesem.";
				logFile.Write(endMsg);

				MessageBox.Show(endMsg);
			}
			catch (Exception ex)
			{
				// Nieznany wyjątek
				string msg = "Wystąpił błąd krytyczny aplikacji. ";

				logFile.Write(string.Format(EXCEPTION_LOG_TEMPLATE, string.Empty, msg, ex.Message));
				MessageBox.Show(msg);
				
				return;
			}
		}

		#region Kontrolki rozwodów

		/// <summary>
		/// Wywołuje <see cref="SelectParentalAuthorityEntrustedTo2"/>.
		/// </summary>
		private void divParentalAuthorityEntrustedTo1_SelectedIndexChanged(object sender, EventArgs e)
		{
			SelectParentalAuthorityEntrustedTo2((int)divChildrenNumber.Value, divParentalAuthorityEntrustedTo1,
				divParentalAuthorityEntrustedTo2);
			// Changing the first choice also re-runs the third-level handler, so a change in the
			// first list reaches the second and third lists in that order.
			divParentalAuthorityEntrustedTo2_SelectedIndexChanged(divParentalAuthorityEntrustedTo2, null);
		}

		/// <summary>
		/// Wywołuje <see cref="SelectParentalAuthorityEntrustedTo3"/>.
		/// </summary>
		private void divParentalAuthorityEntrustedTo2_SelectedIndexChanged(object sender, EventArgs e)
		{
			SelectParentalAuthorityEntrustedTo3((int)divChildrenNumber.Value, divParentalAuthorityEntrustedTo1,
				divParentalAuthorityEntrustedTo2, divParentalAuthorityEntrustedTo3);
		}

		#endregion Kontrolki rozwodów

		#region Kontrolki separacji

		/// <summary>
		/// Wywołuje <see cref="SelectParentalAuthorityEntrustedTo2"/>.
		/// </summary>
		private void sepParentalAuthorityEntrustedTo1_SelectedIndexChanged(object sender, EventArgs e)
		{
			SelectParentalAuthorityEntrustedTo2((int)sepChildrenNumber.Value, sepParentalAuthorityEntrustedTo1,
				sepParentalAuthorityEntrustedTo2);
			// Changing the first choice also re-runs the third-level handler, so a change in the
			// first list reaches the second and third lists in that order.
			sepParentalAuthorityEntrustedTo2_SelectedIndexChanged(sepParentalAuthorityEntrustedTo2, null);
		}

		/// <summary>
		/// Wywołuje <see cref="SelectParentalAuthorityEntrustedTo3"/>.
		/// </summary>
		private void sepParentalAuthorityEntrustedTo2_SelectedIndexChanged(object sender, EventArgs e)
		{
			SelectParentalAuthorityEntrustedTo3((int)sepChildrenNumber.Value, sepParentalAuthorityEntrustedTo1,
				sepParentalAuthorityEntrustedTo2, sepParentalAuthorityEntrustedTo3);
		}

		#endregion Kontrolki separacji

		/// <summary>
		/// Zmienia stan panelu kwartału sprawozdawczego. Obsługuje zdarzenie <see cref="CheckBox.CheckedChanged"/>.
		/// </summary>
		private void sepHeadReportingQuarterCheck_CheckedChanged(object sender, EventArgs e)
		{
			// Zmienia stan panelu kwartału sprawozdawczego
			sepHeadReportingQuarterPanel.Enabled = sepHeadReportingQuarterCheck.Checked;
		}

		/// <summary>
		/// Zmienia stan panelu kwartału sprawozdawczego. Obsługuje zdarzenie <see cref="CheckBox.CheckedChanged"/>.
		/// </summary>
		private void divHeadReportingQuarterCheck_CheckedChanged(object sender, EventArgs e)
		{
			// Zmienia stan panelu kwartału sprawozdawczego
			divHeadReportingQuarterPanel.Enabled = divHeadReportingQuarterCheck.Checked;
		}
		
		/// <summary>
		/// Otwiera formularz administracji, obsługuje wyjątki wynikające z działania ww. formularza.
		/// </summary>
		private void administracjaToolStripMenuItem_Click(object sender, EventArgs e)
		{
			const string EXCEPTION_MESSAGE = "Wystąpił błąd podczas czytania/zapisywania danych.";

			try
			{
				new AdministrationForm().ShowDialog();
			}
			catch (AdministrationForm.UserNotFoundException ex)
			{
				MessageBox.Show(ex.Message);
			}
			catch (ArgumentException)
			{
				MessageBox.Show(EXCEPTION_MESSAGE);
			}
			catch (IOException)
			{
				MessageBox.Show(EXCEPTION_MESSAGE);
			}
			catch (NotSupportedException)
			{
				MessageBox.Show(EXCEPTION_MESSAGE);
			}
			catch (SecurityException)
			{
				MessageBox.Show(EXCEPTION_MESSAGE);
			}
			catch (UnauthorizedAccessException)
			{
				MessageBox.Show(EXCEPTION_MESSAGE);
			}
		}

		/// <summary>
		/// Zmienia format daty <see cref="DateTimePicker"/> na <see cref="DateTimePickerFormat.Long"/>, jeśli obiekt można użyć.
		/// W przeciwnym wypadku ustawia format obsługujący tekst "Nie dotyczy".
		/// </summary>
		private void DateTimePicker_EnabledChanged(object sender, EventArgs e)
		{
			// The same handler is shared by several pickers; any other sender is ignored.
			if (! (sender is DateTimePicker))
			{
				return;
			}

			DateTimePicker dtp = sender as DateTimePicker;

			if (dtp.Enabled)
			{
				dtp.Format = DateTimePickerFormat.Long;
			}
			else
			{
				// The quoted custom format makes a disabled picker show fixed text instead of its
				// date value.
				dtp.CustomFormat = "'Nie dotyczy'";
				dtp.Format = DateTimePickerFormat.Custom;
			}
		}

		/// <summary>
		/// Zarządza możliwościami wyboru przyczyn rozkładu.
		/// </summary>
		private void divMarriageBreakdownReason2_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Automatyczny wybór trzeciej przyczyny
			if (divMarriageBreakdownReason2.SelectedItem != null
			    && (divMarriageBreakdownReason2.SelectedItem as LocalDictionary.DictionaryElement).CharCode.Equals('N'))
			{
				// Choosing code 'N' as the second reason forces the third reason to 'N' as well
				// and locks it; any other choice unlocks it, but does not reset the third reason.
				SelectDictionaryElement(divMarriageBreakdownReason3, 'N');
				divMarriageBreakdownReason3.Enabled = false;
			}
			else
			{
				divMarriageBreakdownReason3.Enabled = true;
			}
		}

		/// <summary>
		/// Zarządza możliwościami wyboru przyczyn rozkładu.
		/// </summary>
		private void sepMarriageBreakdownReason2_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Automatyczny wybór trzeciej przyczyny
			if (sepMarriageBreakdownReason2.SelectedItem != null
			    && (sepMarriageBreakdownReason2.SelectedItem as LocalDictionary.DictionaryElement).CharCode.Equals('N'))
			{
				SelectDictionaryElement(sepMarriageBreakdownReason3, 'N');
				sepMarriageBreakdownReason3.Enabled = false;
			}
			else
			{
				sepMarriageBreakdownReason3.Enabled = true;
			}
		}

		/// <summary>
		/// Wyświetla ostrzeżenia dotyczące przygotowanej formatki.
		/// </summary>
		/// <param name="warnings">Lista ostrzeżeń.</param>
		/// <param name="caseType">Typ postępowania, którego formatka dotyczy.</param>
		/// <remarks>
		/// <paramref name="warnings"/> powinien mieć postać analogiczną jak w <see cref="Divorce.GetWarnings"/>.
		/// 
		/// Wiadomość wyświetlana jest poprzez <see cref="MessageBox"/>, jednakże nie jest wyświetlana prze funkcję w sytuacji, gdy
		/// <paramref name="warnings"/> nie zawiera żadnego ostrzeżenia.
		/// 
		/// Funkcja nie sprawdza poprawności postępowania, którego dotyczy formatka (przy złym ustawieniu prawidłowych zbiorów ostrzeżeń w argumencie
		/// <paramref name="caseType"/>, na skutek wyświetlone zostaną nieistotne informacje) jak również 'semantyczną' istotność ostrzeżeń
		/// (przy wyniku operacji niezerowym funkcja zawsze wyświetla wiadomość).
		/// </remarks>
		/// <returns>
		/// <para>
		/// Wartość <see langword="true"/>, jeśli użytkownik nie powinien zmienić zawartości formatki - funkcja nie wyświetliła wiadomości, ponieważ lista
		/// ostrzeżeń okazała się pusta, bądź użytkownik kazał kontynuować wykonywanie programu.
		/// </para>
		/// <para>Wartość <see langword="false"/>, jeśli użytkownik powinien poprawić wartości w formatce.</para>
		/// </returns>
		/// <seealso cref="Divorce.GetWarnings"/>
		/// <seealso cref="Separation.GetWarnings"/>
		/// <seealso cref="ShowDivorceCreationWornings"/>
		/// <seealso cref="ShowSeparationCreationWornings"/>
		private bool ShowCreationWornings(ArrayList warnings, CaseType caseType)
		{
			// A null or empty list counts as confirmed without showing a dialog.
			if (warnings == null || warnings.Count == 0)
			{
				return true;
			}

			string msg = "Pewne wartości mogą nie być poprawne." + Environment.NewLine + Environment.NewLine;

			foreach (object o in warnings)
			{
				if (null == o)
				{
					continue;
				}

				// Each entry must be a string array holding at least a field key and a message
				// key; null entries are skipped, and any other shape throws ArgumentException.
				if (!(o is string[]))
				{
					throw new ArgumentException();
				}

				string[] warning = o as string[];

				if (warning.Length < 2)
				{
					throw new ArgumentException();
				}

				string controlLabel = null;
				string warningMessage = null;

				// For a case type other than divorce or separation both lookups stay null, so the
				// generic "one of the fields" line is shown for that entry.
				switch (caseType)
				{
					case CaseType.Divorce:
						controlLabel = DivControlLabel(warning[0]);
						warningMessage = DivWarningMessage(warning[1]);
						break;

					case CaseType.Separation:
						controlLabel = SepControlLabel(warning[0]);
						warningMessage = SepWarningMessage(warning[1]);
						break;
				}


				// The message line is built from whichever parts are present: the label with an
				// optional reason, the reason alone, or a generic line when neither resolves.
				if (!string.IsNullOrEmpty(controlLabel))
				{
					msg += "Wartość w polu " + controlLabel + " może nie być poprawna";

					if (!string.IsNullOrEmpty(warningMessage))
					{
						msg += " - " + warningMessage;
					}
				}
				else if (!string.IsNullOrEmpty(warningMessage))
				{
					msg += warningMessage;
				}
				else
				{
					msg += "Wartość w jednym z pól może nie być poprawna";
				}

				msg += "." + Environment.NewLine;
			}

			msg += Environment.NewLine + "Kontynuować?";

			// Uzyskanie od użytkownika informacji czy można utworzyć formatkę
			DialogResult dialogResult = MessageBox.Show(msg, string.Empty, MessageBoxButtons.YesNo);

			return dialogResult == DialogResult.Yes;
		}

		/// <summary>
		/// Wyświetla ostrzeżenia dotyczące przygotowanej formatki o rozwodzie.
		/// </summary>
		/// <param name="warnings">Lista ostrzeżeń.</param>
		/// <remarks>
		/// <para>Argument <paramref name="warnings"/> powinien mieć postać analogiczną jak w <see cref="Divorce.GetWarnings"/>.</para>
		/// <para>
		/// Wiadomość wyświetlana jest poprzez <see cref="MessageBox"/>, jednakże nie jest wyświetlana prze funkcję w sytuacji, gdy
		/// <paramref name="warnings"/> nie zawiera żadnego ostrzeżenia.
		/// </para>
		/// <para>
		/// Funkcja nie sprawdza 'semantycznej' istotność ostrzeżeń 
		/// (przy wyniku operacji niezerowym funkcja zawsze wyświetla wiadomość).
		/// </para>
		/// </remarks>
		/// <returns>
		/// <para>
		/// Wartość <see langword="true"/>, jeśli użytkownik nie powinien zmienić zawartości formatki - funkcja nie wyświetliła wiadomości, ponieważ lista
		/// ostrzeżeń okazała się pusta, bądź użytkownik kazał kontynuować wykonywanie programu.
		/// </para>
		/// <para>Wartość <see langword="false"/>, jeśli użytkownik powinien poprawić wartości w formatce.</para>
		/// </returns>
		/// <seealso cref="Divorce.GetWarnings"/>
		/// <seealso cref="Separation.GetWarnings"/>
		/// <seealso cref="ShowSeparationCreationWornings"/>
		public bool ShowDivorceCreationWornings(ArrayList warnings)
		{
			return ShowCreationWornings(warnings, CaseType.Divorce);
		}

		/// <summary>
		/// Wyświetla ostrzeżenia dotyczące przygotowanej formatki o separacji.
		/// </summary>
		/// <param name="warnings">Lista ostrzeżeń.</param>
		/// <remarks>
		/// <para>Argument <paramref name="warnings"/> powinien mieć postać analogiczną jak w <see cref="Separation.GetWarnings"/>.</para>
		/// <para>
		/// Wiadomość wyświetlana jest poprzez <see cref="MessageBox"/>, jednakże nie jest wyświetlana prze funkcję w sytuacji, gdy
		/// <paramref name="warnings"/> nie zawiera żadnego ostrzeżenia.
		/// </para>
		/// <para>
		/// Funkcja nie sprawdza 'semantycznej' istotność ostrzeżeń 
		/// (przy wyniku operacji niezerowym funkcja zawsze wyświetla wiadomość).
		/// </para>
		/// </remarks>
		/// <returns>
		/// <para>
		/// Wartość <see langword="true"/>, jeśli użytkownik nie powinien zmienić zawartości formatki - funkcja nie wyświetliła wiadomości, ponieważ lista
		/// ostrzeżeń okazała się pusta, bądź użytkownik kazał kontynuować wykonywanie programu.
		/// </para>
		/// <para>Wartość <see langword="false"/>, jeśli użytkownik powinien poprawić wartości w formatce.</para>
		/// </returns>
		/// <seealso cref="Separation.GetWarnings"/>
		/// <seealso cref="Divorce.GetWarnings"/>
		/// <seealso cref="ShowDivorceCreationWornings"/>
		public bool ShowSeparationCreationWornings(ArrayList warnings)
		{
			return ShowCreationWornings(warnings, CaseType.Separation);
		}

		/// <summary>
		/// Zwraca komunikat dotyczący automatycznej zmiany wykształcenia.
		/// </summary>
		/// <param name="symbol">Wartość poziomu wykształcenia, jaka zostanie ustawiona w przypadku zmiany automatycznej na poziom inny niż wybierany.</param>
		/// <param name="caseType">Rodzaj postępowania, którego dotyczy zmiana.</param>
		/// <returns>
		/// <para>Tekst wiadomości dotyczący automatycznej zmiany wykształcenia, gdy automatyczna zmiana będzie dokonana.</para>
		/// <para>Wartość <see langword="null" />, gdy automatyczna zmiana nie zostanie dokonana.</para>
		/// </returns>
		/// <seealso cref="TryParseEducationAuthomaticCorrection"/>
		public string GetAuthomaticCorrectionMessage(string symbol, CaseType caseType)
		{
			// Pobranie informacji o automatycznej zmianie
			char previousCode;
			char correctedCode;
			char sexCode;

			// The symbol is parsed into the previous code, the corrected code and the sex code;
			// when it does not parse, nothing is changed and null is returned.
			if (TryParseEducationAuthomaticCorrection(symbol, out previousCode, out correctedCode, out sexCode))
			{
				// Dokonywanie selekcji zamiennej wartości dla wykształcenia
				switch (caseType)
				{
					case CaseType.Divorce:

						// Only 'm' selects the man's field; any other sex code goes to the woman's
						// field.
						if (sexCode.Equals('m'))
						{
							SelectDictionaryElement(divManEducation, correctedCode);
						}
						else
						{
							SelectDictionaryElement(divWomanEducation, correctedCode);
						}

						break;

					case CaseType.Separation:
						
						if (sexCode.Equals('m'))
						{
							SelectDictionaryElement(sepManEducation, correctedCode);
						}
						else
						{
							SelectDictionaryElement(sepWomanEducation, correctedCode);
						}

						break;
				}

				// Uzyskanie nazw poziomów wykształcenia
				LocalDictionary educationDictionary = dbDictionaries["edukacja"] as LocalDictionary;

				LocalDictionary.DictionaryElement de1 = null;
				LocalDictionary.DictionaryElement de2 = null;

				// When the "edukacja" dictionary or a code is missing, the message still returns,
				// with empty names.
				if (educationDictionary != null)
				{
					de1 = educationDictionary.GetElementOfCharCode(previousCode);
					de2 = educationDictionary.GetElementOfCharCode(correctedCode);
				}

				// Zwrócenie komunikatu
				return String.Format(@"Zmieniono wykształcenie {0} z wartości '{1}' na '{2}'", sexCode.Equals('m') ? "mężczyzny" : "kobiety",
					de1 != null ? de1.Name : string.Empty, de2 != null ? de2.Name : string.Empty);

			}

			return null;
		}

		/// <summary>
		/// Uzupełnia pole "Akt małżeństwa" przy zmianie numeru lub roku aktu małżeństwa.
		/// </summary>
		/// <remarks>
		/// Obsługuje zdarzenie <see cref="TextBox.Leave"/> w postaci <see cref="TextBox"/>a <see cref="divMarriageActNumber"/>.
		/// </remarks>
		private void divMarriageActNumber_Leave(object sender, EventArgs e)
		{
			// Clearing the number clears the combined field. The combined value is rebuilt only
			// when both number and year are present, with the number zero-padded to 6 digits, for
			// example "42" and "2010" give "000042/2010".
			if (divMarriageActNumber.Text.Length == 0)
			{
				divMarriageAct.Text = string.Empty;
			}

			if (divMarriageActNumber.Text.Length > 0 && divMarriageActYear.Text.Length > 0)
			{
				divMarriageActNumber.Text = divMarriageActNumber.Text.PadLeft(6, '0');
				divMarriageAct.Text = divMarriageActNumber.Text + "/" + divMarriageActYear.Text;
			}
		}
	}
}
