/*
 * Provides the lookup tables and helpers that the divorce and separation form uses in three ways:
 * to check configured dictionaries, to select combo-box items by code, and to turn keys reported
 * by the business modules into a focused field, a quoted field label or warning text. Each builder
 * method returns a new Hashtable keyed by strings such as "caseYear" or "manEducation". The lookup
 * methods read fields with matching names (divControls, controlLabels, divWarningMessages and so
 * on), so those fields must hold the built tables before any lookup runs. Divorce and separation
 * lookups check their own table first and fall back to a shared one.
 */
namespace DivorceAndSeparationInputForm
{
	using System;
	using System.Collections;
	using System.Windows.Forms;
	using System.Xml.Serialization;
	using System.Xml.Schema;
	using System.Configuration;
	using DivorceAndSeparationInputForm.Classes;

	public partial class DivorceAndSeparationForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// Kontrola kompletności ustawień słowników
		/// </summary>
		private void CheckDictionaries()
		{
			// Each main dictionary must be present in dictionaries, non-null, and be either a
			// LocalDictionary with at least one element or a RangeDictionary.
			string[] mainDictionaryNames = new string[] { "numerSprawy",
														"rokSprawy",
														"dzialSeparacji",
														"pozostawanieWSeparacji",
														"powodRoz",
														"powodSep",
														"zgodaPozwanego",
														"powodztwo",
														"wspolnyLokal",
														"winny",
														"rodzajSprawy"};
			// These are checked against dbDictionaries instead, and each must be a LocalDictionary
			// with at least one element.
			string[] dbDictionaryNames = new string[] { "edukacja",
														"przyczynaRozstania",
														"statusPracy",
														"zrodloUtrzymania",
														"orzeczenieOMieszkaniu",
														"wladzaRodzicielska"};
			// Every failure throws the same ConfigurationErrorsException with a generic message,
			// so the exception does not say which dictionary name was rejected.
			foreach(string dicName in mainDictionaryNames)
			{
				if (!dictionaries.ContainsKey(dicName) || dictionaries[dicName] == null)
				{
					throw new ConfigurationErrorsException("Błędne ustawienia konfiguracyjne.");
				}
				// A LocalDictionary is accepted only if it has elements. A RangeDictionary is
				// accepted with no further check. Any other type falls to the else branch and is
				// rejected.
				if (dictionaries[dicName] is LocalDictionary)
				{
					if ((dictionaries[dicName] as LocalDictionary).Elements.Length == 0)
					{
						throw new ConfigurationErrorsException("Błędne ustawienia konfiguracyjne.");
					}
				}
				else if (!(dictionaries[dicName] is RangeDictionary))
				{
					throw new ConfigurationErrorsException("Błędne ustawienia konfiguracyjne.");
				}
			}
			foreach(string dbDicName in dbDictionaryNames)
			{
				// Unlike the main set, no RangeDictionary alternative is accepted here, because
				// the entry is read through a LocalDictionary cast and its element count must be
				// above zero.
				if (!dbDictionaries.ContainsKey(dbDicName) || dbDictionaries[dbDicName] == null || (dbDictionaries[dbDicName] as LocalDictionary).Elements.Length == 0)
				{
					throw new ConfigurationErrorsException("Błędne ustawienia konfiguracyjne.");
				}
			}
		}

		/// <summary>
		/// Selekcja elementu słownika
		/// </summary>
		private void SelectDictionaryElement(ComboBox cb, string code)
		{
			// A null combo box is a silent no-op, so callers can pass controls that may not exist.
			if (cb == null)
				return;
			// Items are scanned in display order, and only the first match is selected. With no
			// match, the current selection is left as it was rather than cleared.
			foreach(Object o in cb.Items)
			{
				// Items that are not DictionaryElement are skipped. Matching is an exact,
				// case-sensitive string comparison: code "2" against items with Code "1" and "2"
				// selects the second item.
				if (o != null && o is LocalDictionary.DictionaryElement && (o as LocalDictionary.DictionaryElement).Code.Equals(code))
				{
					// The early return means that with duplicate codes, the earliest item in the
					// list wins.
					cb.SelectedItem = o;
					return;
				}
			}
		}

		/// <summary>
		/// Selekcja województwa
		/// </summary>
		private void SelectVoivodship(ComboBox cb, int code)
		{
			// A null combo box is ignored, just as in the dictionary overloads.
			if (cb == null)
				return;
			foreach(Object o in cb.Items)
			{
				// Voivodships are matched by integer code rather than by string. Non-Voivodship
				// items are skipped, and an unmatched code leaves the selection unchanged.
				if (o != null && o is Location.Voivodship && (o as Location.Voivodship).Code == code)
				{
					cb.SelectedItem = o;
					return;
				}
			}
		}

		/// <summary>
		/// Selekcja elementu słownika (edukacja, status na rynku pracy, źródło utrzymania, orzeczenie o mieszkaniu, władza rodzicielska )
		/// </summary>
		private void SelectDictionaryElement(ComboBox cb, char code)
		{
			// This overload matches on the single-character CharCode instead of the string Code,
			// for dictionaries identified by one character.
			if (cb == null)
				return;
			foreach(Object o in cb.Items)
			{
				// The type check guards the cast, so mixed item lists are tolerated. The first
				// element whose CharCode equals code is selected, and later duplicates are never
				// reached.
				if (o != null && o is LocalDictionary.DictionaryElement)
					if ((o as LocalDictionary.DictionaryElement).CharCode.Equals(code))
					{
						cb.SelectedItem = o;
						return;
					}
			}
		}

		/// <summary>
		/// Funkcja wykorzystywana do generowania komunikatów o błędzie (wyliczenie zależności pomiędzy kodami błędów i kontrolkami, pod którymi wystąpiły błędy)
		/// </summary>
		private Hashtable ControlLabels()
		{
			// Each value is a two-element string array. Entry 0 is the main field label and entry
			// 1 is an optional qualifier or null; DivControlLabel and SepControlLabel format them.
			// The label texts are copied when this method runs, so later changes to a label's Text
			// are not reflected.
			Hashtable controlLabels = new Hashtable();
			// Hashtable.Add throws on a duplicate key, so each key can appear only once in this
			// table.
			controlLabels.Add("reportingYear", new string[]{divReportingYearLabel.Text, null});
			controlLabels.Add("reportingQuarter", new string[]{divReportingQuarterLabel.Text, null});
			controlLabels.Add("registrationVoivodship", new string[]{divRegistrationVoivodshipLabel.Text, null});
			// The parts of the case signature share the signature label as the main text and carry
			// the specific sub-label as the qualifier.
			controlLabels.Add("headCourtDepartmentNumber", new string[]{divCaseSignatureLabel.Text, divHeadCourtDepartmentNumberLabel.Text});
			controlLabels.Add("headCourtDepartmentSign", new string[]{divCaseSignatureLabel.Text, divHeadCourtDepartmentSignLabel.Text});
			controlLabels.Add("headCaseNumber", new string[]{divCaseSignatureLabel.Text, divHeadCaseNumberLabel.Text});
			controlLabels.Add("headCaseYear", new string[]{divCaseSignatureLabel.Text, divHeadCaseYearLabel.Text});
			// The non-head signature keys reuse the head sub-label texts, so an error in either
			// signature produces the same message.
			controlLabels.Add("courtDepartmentNumber", new string[]{divCaseSignatureLabel.Text, divHeadCourtDepartmentNumberLabel.Text});
			controlLabels.Add("courtDepartmentSign", new string[]{divCaseSignatureLabel.Text, divHeadCourtDepartmentSignLabel.Text});
			controlLabels.Add("caseNumber", new string[]{divCaseSignatureLabel.Text, divHeadCaseNumberLabel.Text});
			controlLabels.Add("caseYear", new string[]{divCaseSignatureLabel.Text, divHeadCaseYearLabel.Text});
			// "court" has no label control of its own and uses fixed text.
			controlLabels.Add("court", new string[]{"Sygnatura sądu", null});
			controlLabels.Add("marriageContractingDate", new string[]{divMarriageContractingDateLabel.Text, null});
			controlLabels.Add("officeLocality", new string[]{divOfficeLabel.Text, divOfficeLocalityLabel.Text});
			controlLabels.Add("officeSignature", new string[]{divOfficeLabel.Text, null});
			controlLabels.Add("marriageAct", new string[]{divMarriageActLabel.Text, null});
			controlLabels.Add("actionBroughtBy", new string[]{divActionBroughtByLabel.Text, null});
			controlLabels.Add("marriageBreakdownCulprit", new string[]{divMarriageBreakdownCulpritLabel.Text, null});
			controlLabels.Add("defendantConsent", new string[]{divDefendantConsentLabel.Text, null});
			controlLabels.Add("marriageBreakdownReasons", new string[]{divMarriageBreakdownReasonsLabel.Text, null});
			controlLabels.Add("childrenNumber", new string[]{divChildrenNumberLabel.Text, null});
			// The children's birth dates are spread over several controls, so a fixed text is used
			// instead of a single label.
			controlLabels.Add("childrenDateOfBirths", new string[]{"Daty urodzenia dzieci", null});
			controlLabels.Add("parentalAuthorityEntrustedTo", new string[]{divParentalAuthorityEntrustedToLabel.Text, null});
			controlLabels.Add("alimonyAmount", new string[]{divAlimonyAmountLabel.Text, null});
			controlLabels.Add("commonApartment", new string[]{divCommonApartmentLabel.Text, null});
			controlLabels.Add("apartmentJudgment", new string[]{divApartmentJudgmentLabel.Text, null});
			// Paired man/woman keys share one label and differ only in the qualifier. For example,
			// "womanDateOfBirth" formats as the date-of-birth label followed by "(dane kobiety)".
			controlLabels.Add("manDateOfBirth", new string[]{divDateOfBirthLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanDateOfBirth", new string[]{divDateOfBirthLabel.Text, "dane kobiety"});
			controlLabels.Add("manEducation", new string[]{divEducationLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanEducation", new string[]{divEducationLabel.Text, "dane kobiety"});
			controlLabels.Add("manLabor", new string[]{divLaborStatusLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanLabor", new string[]{divLaborStatusLabel.Text, "dane kobiety"});
			// The "Labor" and "LaborStatus" keys resolve to identical label pairs, so both
			// spellings of the key give the same message.
			controlLabels.Add("manLaborStatus", new string[]{divLaborStatusLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanLaborStatus", new string[]{divLaborStatusLabel.Text, "dane kobiety"});
			controlLabels.Add("manIncomeSource", new string[]{divIncomeSourceLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanIncomeSource", new string[]{divIncomeSourceLabel.Text, "dane kobiety"});
			controlLabels.Add("manCountry", new string[]{divCountryLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanCountry", new string[]{divCountryLabel.Text, "dane kobiety"});
			controlLabels.Add("manLocation", new string[]{divLocationLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanLocation", new string[]{divLocationLabel.Text, "dane kobiety"});
			controlLabels.Add("manVoivodship", new string[]{divVoivodshipLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanVoivodship", new string[]{divVoivodshipLabel.Text, "dane kobiety"});
			controlLabels.Add("manPoviat", new string[]{divPoviatLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanPoviat", new string[]{divPoviatLabel.Text, "dane kobiety"});
			controlLabels.Add("manCommune", new string[]{divCommuneLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanCommune", new string[]{divCommuneLabel.Text, "dane kobiety"});
			controlLabels.Add("manLocality", new string[]{divLocalityLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanLocality", new string[]{divLocalityLabel.Text, "dane kobiety"});
			controlLabels.Add("manNationality", new string[]{divNationalityLabel.Text, "dane mężczyzny"});
			controlLabels.Add("womanNationality", new string[]{divNationalityLabel.Text, "dane kobiety"});
			return controlLabels;
		}

		/// <summary>
		/// Funkcja wykorzystywana do generowania komunikatów o błędzie (wyliczenie zależności pomiędzy kodami błędów i kontrolkami, pod którymi wystąpiły błędy)
		/// </summary>
		private Hashtable DivControlLabels()
		{
			// These labels apply only to the divorce form. DivControlLabel checks this table
			// before the shared one, so a key here takes priority.
			Hashtable divControlLabels = new Hashtable();
			// "judgmentPassingDate" and "actionLodgingDate" also appear in the separation table
			// with that form's labels, so the text depends on which lookup is used.
			divControlLabels.Add("judgmentPassingDate", new string[]{divJudgmentPassingDateLabel.Text, null});
			divControlLabels.Add("judgmentValidationDate", new string[]{divJudgmentValidationDateLabel.Text, null});
			divControlLabels.Add("actionLodgingDate", new string[]{divActionLodgingDateLabel.Text, null});
			divControlLabels.Add("entryAmount", new string[]{divEntryAmountLabel.Text, null});
			divControlLabels.Add("separationRemained", new string[]{divSeparationRemainedLabel.Text, null});
			divControlLabels.Add("separationDecisionDate", new string[]{divSeparationDecisionDateLabel.Text, null});
			divControlLabels.Add("actionKind", new string[]{divActionKindLabel.Text, null});
			return divControlLabels;
		}

		/// <summary>
		/// Funkcja wykorzystywana do generowania komunikatów o błędzie (wyliczenie zależności pomiędzy kodami błędów i kontrolkami, pod którymi wystąpiły błędy)
		/// </summary>
		private Hashtable SepControlLabels()
		{
			// These labels apply only to the separation form and are checked by SepControlLabel
			// before the shared table.
			Hashtable sepControlLabels = new Hashtable();
			sepControlLabels.Add("caseType", new string[]{sepCaseTypeLabel.Text, null});
			sepControlLabels.Add("judgmentPassingDate", new string[]{sepJudgmentPassingDateLabel.Text, null});
			sepControlLabels.Add("actionLodgingDate", new string[]{sepActionLodgingDateLabel.Text, null});
			return sepControlLabels;
		}

		/// <summary>
		/// Wyliczenie zależności pomiędzy kodami kontrolek i obiektami na formatce	(dot. rozwodów)
		/// </summary>
		private Hashtable DivControls()
		{
			// Unlike the label tables, this single table holds both the shared keys and the
			// divorce-only keys, all pointing at divorce-form controls to focus.
			Hashtable controls = new Hashtable();
			controls.Add("reportingYear", divReportingYear);
			controls.Add("reportingQuarter", divReportingQuarter);
			controls.Add("registrationVoivodship", divRegistrationVoivodship);
			controls.Add("headCourtDepartmentNumber", divHeadCourtDepartmentNumber);
			controls.Add("headCourtDepartmentSign", divHeadCourtDepartmentSign);
			controls.Add("headCaseNumber", divHeadCaseNumber);
			controls.Add("headCaseYear", divHeadCaseYear);
			controls.Add("courtDepartmentNumber", divCourtDepartmentNumber);
			controls.Add("courtDepartmentSign", divCourtDepartmentSign);
			controls.Add("caseNumber", divCaseNumber);
			controls.Add("caseYear", divCaseYear);
			controls.Add("judgmentPassingDate", divJudgmentPassingDate);
			controls.Add("judgmentValidationDate", divJudgmentValidationDate);
			controls.Add("actionLodgingDate", divActionLodgingDate);
			controls.Add("marriageContractingDate", divMarriageContractingDate);
			controls.Add("officeLocality", divOfficeLocality);
			// "officeSignature" has no control of its own and focuses the office locality field.
			controls.Add("officeSignature", divOfficeLocality);
			controls.Add("marriageAct", divMarriageAct);
			controls.Add("entryAmount", divEntryAmount);
			controls.Add("separationRemained", divSeparationRemained);
			controls.Add("separationDecisionDate", divSeparationDecisionDate);
			controls.Add("actionBroughtBy", divActionBroughtBy);
			controls.Add("marriageBreakdownCulprit", divMarriageBreakdownCulprit);
			controls.Add("defendantConsent", divDefendantConsent);
			controls.Add("actionKind", divActionKind);
			// For multi-control groups (breakdown reasons, children's birth dates, parental
			// authority), focus goes to the first control of the group.
			controls.Add("marriageBreakdownReasons", divMarriageBreakdownReason1);
			controls.Add("childrenNumber", divChildrenNumber);
			controls.Add("childrenDateOfBirths", divChild1DateOfBirth);
			controls.Add("parentalAuthorityEntrustedTo", divParentalAuthorityEntrustedTo1);
			controls.Add("alimonyAmount", divAlimonyAmount);
			controls.Add("commonApartment", divCommonApartment);
			controls.Add("apartmentJudgment", divApartmentJudgment);
			controls.Add("manDateOfBirth", divManDateOfBirth);
			controls.Add("womanDateOfBirth", divWomanDateOfBirth);
			controls.Add("manEducation", divManEducation);
			controls.Add("womanEducation", divWomanEducation);
			// "manLabor" and "manLaborStatus" both focus the same status control. The same holds
			// for the woman's keys.
			controls.Add("manLabor", divManLaborStatus);
			controls.Add("womanLabor", divWomanLaborStatus);
			controls.Add("manLaborStatus", divManLaborStatus);
			controls.Add("womanLaborStatus", divWomanLaborStatus);
			controls.Add("manIncomeSource", divManIncomeSource);
			controls.Add("womanIncomeSource", divWomanIncomeSource);
			controls.Add("manCountry", divManCountry);
			controls.Add("womanCountry", divWomanCountry);
			controls.Add("manLocation", divManLocation);
			controls.Add("womanLocation", divWomanLocation);
			controls.Add("manVoivodship", divManVoivodship);
			controls.Add("womanVoivodship", divWomanVoivodship);
			controls.Add("manPoviat", divManPoviat);
			controls.Add("womanPoviat", divWomanPoviat);
			controls.Add("manCommune", divManCommune);
			controls.Add("womanCommune", divWomanCommune);
			controls.Add("manLocality", divManLocality);
			controls.Add("womanLocality", divWomanLocality);
			controls.Add("manNationality", divManNationality);
			controls.Add("womanNationality", divWomanNationality);
			return controls;
		}

		/// <summary>
		/// Wyliczenie zależności pomiędzy kodami kontrolek i obiektami na formatce	(dot. separacji)
		/// </summary>
		private Hashtable SepControls()
		{
			// This is the separation counterpart of DivControls. It has no entries for judgment
			// validation, entry amount or separation-remained fields, and it adds "caseType".
			Hashtable controls = new Hashtable();
			controls.Add("reportingYear", sepReportingYear);
			controls.Add("reportingQuarter", sepReportingQuarter);
			controls.Add("registrationVoivodship", sepRegistrationVoivodship);
			controls.Add("headCourtDepartmentNumber", sepHeadCourtDepartmentNumber);
			controls.Add("headCourtDepartmentSign", sepHeadCourtDepartmentSign);
			controls.Add("headCaseNumber", sepHeadCaseNumber);
			controls.Add("headCaseYear", sepHeadCaseYear);
			controls.Add("courtDepartmentNumber", sepCourtDepartmentNumber);
			controls.Add("courtDepartmentSign", sepCourtDepartmentSign);
			controls.Add("caseNumber", sepCaseNumber);
			controls.Add("caseYear", sepCaseYear);
			controls.Add("caseType", sepCaseType);
			controls.Add("judgmentPassingDate", sepJudgmentPassingDate);
			controls.Add("actionLodgingDate", sepActionLodgingDate);
			controls.Add("marriageContractingDate", sepMarriageContractingDate);
			controls.Add("officeLocality", sepOfficeLocality);
			// As on the divorce form, the office signature key points at the office locality
			// control.
			controls.Add("officeSignature", sepOfficeLocality);
			controls.Add("marriageAct", sepMarriageAct);
			controls.Add("actionBroughtBy", sepActionBroughtBy);
			controls.Add("marriageBreakdownCulprit", sepMarriageBreakdownCulprit);
			controls.Add("defendantConsent", sepDefendantConsent);
			controls.Add("marriageBreakdownReasons", sepMarriageBreakdownReason1);
			controls.Add("childrenNumber", sepChildrenNumber);
			controls.Add("childrenDateOfBirths", sepChild1DateOfBirth);
			controls.Add("parentalAuthorityEntrustedTo", sepParentalAuthorityEntrustedTo1);
			controls.Add("alimonyAmount", sepAlimonyAmount);
			controls.Add("commonApartment", sepCommonApartment);
			controls.Add("apartmentJudgment", sepApartmentJudgment);
			controls.Add("manDateOfBirth", sepManDateOfBirth);
			controls.Add("womanDateOfBirth", sepWomanDateOfBirth);
			controls.Add("manEducation", sepManEducation);
			controls.Add("womanEducation", sepWomanEducation);
			controls.Add("manLabor", sepManLaborStatus);
			controls.Add("womanLabor", sepWomanLaborStatus);
			controls.Add("manLaborStatus", sepManLaborStatus);
			controls.Add("womanLaborStatus", sepWomanLaborStatus);
			controls.Add("manIncomeSource", sepManIncomeSource);
			controls.Add("womanIncomeSource", sepWomanIncomeSource);
			controls.Add("manCountry", sepManCountry);
			controls.Add("womanCountry", sepWomanCountry);
			controls.Add("manLocation", sepManLocation);
			controls.Add("womanLocation", sepWomanLocation);
			controls.Add("manVoivodship", sepManVoivodship);
			controls.Add("womanVoivodship", sepWomanVoivodship);
			controls.Add("manPoviat", sepManPoviat);
			controls.Add("womanPoviat", sepWomanPoviat);
			controls.Add("manCommune", sepManCommune);
			controls.Add("womanCommune", sepWomanCommune);
			controls.Add("manLocality", sepManLocality);
			controls.Add("womanLocality", sepWomanLocality);
			controls.Add("manNationality", sepManNationality);
			controls.Add("womanNationality", sepWomanNationality);
			return controls;
		}

		/// <summary>
		/// Przeniesienie focusu na pole, w którym wystąpił błąd (dot. rozwodów)
		/// </summary>
		private void FocusOnDivControl(string key)
		{
			// An empty or null key returns without touching focus.
			if (String.IsNullOrEmpty(key))
				return;
			// Unknown keys, and values that are not Controls, are silently ignored, so an unmapped
			// error code simply leaves focus where it was.
			if (divControls.Contains(key) && divControls[key] is Control)
				(divControls[key] as Control).Focus();
		}

		/// <summary>
		/// Przeniesienie focusu na pole, w którym wystąpił błąd (dot. separacji)
		/// </summary>
		private void FocusOnSepControl(string key)
		{
			if (String.IsNullOrEmpty(key))
				return;
			// The lookup uses sepControls, so a separation error never moves focus to a
			// divorce-form control that has the same key.
			if (sepControls.Contains(key) && sepControls[key] is Control)
				(sepControls[key] as Control).Focus();
		}

		/// <summary>
		/// Wygenerowanie komunikatu o nieprawidłowości w modułach biznesowych (dot. rozwodów)
		/// </summary>
		private string DivControlLabel(string key)
		{
			// Returns null for an empty key. Callers must therefore handle null both here and for
			// unknown keys.
			if (String.IsNullOrEmpty(key))
				return null;

			string[] l = null;
			// The divorce-only table is checked first and then the shared table. For example,
			// "actionLodgingDate" resolves to the divorce lodging-date label, while "manEducation"
			// falls through to the shared entry.
			if (divControlLabels.ContainsKey(key))
				l = divControlLabels[key] as string[];
			else if (controlLabels.ContainsKey(key))
				l = controlLabels[key] as string[];
			else
				return null;

			// A null or empty qualifier gives just the quoted label, such as 'label'. Otherwise
			// the qualifier is added in parentheses: 'Wykształcenie' (dane mężczyzny) for a label
			// text of Wykształcenie.
			if (String.IsNullOrEmpty(l[1]))
				return "'" + l[0] + "'";
			return "'" + l[0] + "' (" + l[1] + ")";
		}

		/// <summary>
		/// Wygenerowanie komunikatu o nieprawidłowości w modułach biznesowych (dot. separacji)
		/// </summary>
		private string SepControlLabel(string key)
		{
			// Works the same as DivControlLabel, but the separation-only table takes priority over
			// the shared one.
			if (String.IsNullOrEmpty(key))
				return null;

			string[] l = null;
			if (sepControlLabels.ContainsKey(key))
				l = sepControlLabels[key] as string[];
			else if (controlLabels.ContainsKey(key))
				l = controlLabels[key] as string[];
			else
				return null;

			// Formats the label the same way as the divorce version: a quoted label, followed by
			// the qualifier in parentheses when one is present.
			if (String.IsNullOrEmpty(l[1]))
				return "'" + l[0] + "'";
			return "'" + l[0] + "' (" + l[1] + ")";
		}

		/// <summary>
		/// Kody ostrzeżeń generowanych przez moduły biznesowe (dot. rozwodów i separacji)
		/// </summary>
		private static Hashtable WarningMessages()
		{
			// Maps warning codes shared by both case types to user-facing text. It is static and
			// holds no control references, so it does not depend on a form instance.
			Hashtable w = new Hashtable();
			w.Add("Usygn", "rok sprawy jest wcześniejszy niż rok sprawozdawczy o więcej niż 6 lat");
			w.Add("Udmal", "rok zawarcia małżeństwa jest równy rokowi sprawozdawczemu");
			w.Add("Uali", "wysokość alimentów powinna być równa 0 lub zawierać się w przedziale 10-3000 zł");
			w.Add("Udurml", "duża różnica wiekowa pomiędzy małżonkami");
			w.Add("Uwym", "wykształcenie nie pasuje do daty urodzenia");
			// Two codes map to identical text, so a caller cannot tell them apart by message
			// alone.
			w.Add("Uwyk", "wykształcenie nie pasuje do daty urodzenia");
			w.Add("Lobyw", "osoba będąca powodem nie może mieć nieustalonego obywatelstwa");
			w.Add("Usyg1", "dwa ostatnie znaki sygnatury są rożne od 3 i 4 znaku w dacie wniesienia powództwa ");
			w.Add("Upom1", "jeśli osobą wnoszącą powództwo jest mężczyzna, wykształcenie mężczyzny nie może być nieustalone");
			w.Add("Upok1", "jeśli osobą wnoszącą powództwo jest kobieta, wykształcenie kobiety nie może być nieustalone");
			w.Add("Upom2", "jeśli osobą wnoszącą powództwo jest mężczyzna, status na rynku pracy mężczyzny nie może być nieustalony");
			w.Add("Upok2", "jeśli osobą wnoszącą powództwo jest kobieta, status na rynku pracy kobiety nie może być nieustalony");

			return w;
		}

		/// <summary>
		/// Kody ostrzeżeń generowanych przez moduły biznesowe (dot. rozwodów)
		/// </summary>
		private static Hashtable DivWarningMessages()
		{
			// These codes apply only to divorces and are consulted before the shared table by
			// DivWarningMessage.
			Hashtable w = new Hashtable();
			w.Add("Uwpis", "wysokość wpisu ostatecznego powinna być równa zero lub zawierać się w przedziale 10-2000 zł");
			w.Add("Udwyr", "różnica pomiędzy datą wydania prawomocnego wyroku a datą wniesienia powództwa powinna wynosić nie mniej niż 21 dni");
			w.Add("Udupr", "różnica pomiędzy datą uprawomocnienia wyroku a datą wydania prawomocnego wyroku powinna wynosić nie mniej niż 21 dni");
			// "Udur" also exists in the separation table with wording about the separation
			// decision date, so its meaning depends on which lookup resolves it.
			w.Add("Udur", "data urodzenia najmłodszego dziecka powinna być wcześniejsza od daty wydania prawomocnego wyroku");

			return w;
		}

		/// <summary>
		/// Kody ostrzeżeń generowanych przez moduły biznesowe (dot. separacji)
		/// </summary>
		private static Hashtable SepWarningMessages()
		{
			// These codes apply only to separations and are consulted before the shared table by
			// SepWarningMessage.
			Hashtable w = new Hashtable();
			w.Add("Udsepr", "rok orzeczenia/zniesienia separacji jest wcześniejszy niż rok sprawozdawczy");
			w.Add("Udsep", "różnica pomiędzy datą orzeczenia separacji a datą wniesienia powództwa powinna wynosić nie mniej niż 21 dni");
			w.Add("Udur", "data urodzenia najmłodszego dziecka powinna być wcześniejsza od daty orzeczenia/zniesienia separacji");

			return w;
		}

		/// <summary>
		/// Odczytanie ostrzeżenia generowanego przez moduły biznesowe (dot. rozwodów)
		/// </summary>
		private static string DivWarningMessage(string key)
		{
			// Returns null for an empty key, the same as for a code found in neither table.
			if (String.IsNullOrEmpty(key))
				return null;
			// The divorce-specific text wins over the shared text, so a code defined in both
			// resolves to the divorce wording.
			if (divWarningMessages.Contains(key))
				return divWarningMessages[key] as string;
			if (DivorceAndSeparationForm.warningMessages.Contains(key))
				return DivorceAndSeparationForm.warningMessages[key] as string;
			return null;
		}

		/// <summary>
		/// Odczytanie ostrzeżenia generowanego przez moduły biznesowe (dot. separacji)
		/// </summary>
		private static string SepWarningMessage(string key)
		{
			// Returns null for an empty key, the same as for a code found in neither table.
			if (String.IsNullOrEmpty(key))
				return null;
			// The separation-specific table is checked first. For example, "Udur" resolves to the
			// separation wording here, whereas DivWarningMessage resolves it to the divorce
			// wording.
			if (sepWarningMessages.Contains(key))
				return sepWarningMessages[key] as string;
			if (DivorceAndSeparationForm.warningMessages.Contains(key))
				return DivorceAndSeparationForm.warningMessages[key] as string;
			return null;
		}
	}
}
