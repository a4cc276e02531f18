using System;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.Linq;
using System.Resources;
using System.Windows.Forms;

using DivorceAndSeparationInputForm.Classes;

using DivorceAndSeparationInputForm.Forms;

namespace DivorceAndSeparationInputForm
{
    /// <summary>
    /// Przestrzeń nazw z formularzem głównym programu wysyłek statystycznych.
    /// Program służy do wprowadzania danych zgodnie ze sprawozdaniem
    /// statystycznym druk SYROVEL.
    /// </summary>
    /// <remarks>
    /// Formularz główny dziedziczy po Form. Formularz charakteryzuje się podziałem
    /// na zakładki o charakterze stron. Za operacje na fomularzych związane z rozwodami
    /// i separacjami odpowiadają metody o obligatoryjnych prefiksach do elementów np.
    /// div - rozwód. Dodatkowe prefiksy nazwy elementu: Ch - podrzędny komponent elementu;
    /// man - mężczyzna; rep - raport wysyłki. Metoda o modyfikatorze prywatnym
    /// odpowiedzialna za wybranie lub ustawienie listy wyboru dla  rodzaju wyroku,
    /// rodzaju zgody pozwanego, sposobu zakończenia separacji.
    /// <br/>
    /// Klasa jest sklasyfikowana podczas kompilacji jako częściowa i uzupełniana
    /// metodami w plikach DivorceAndSeparationForm.cs
    /// </remarks>
    public partial class DivorceAndSeparationForm : Form
    {
        /// <summary>
        /// Metoda odpowiedzialna za filtrowanie danych ze słownika "sourceUtrzymania"
        /// na podstawie CharCode wybranego elementu listy "laborStatus".
        /// <para></para>
        /// Filtrowanie
        /// W przypadku wyboru elementu z kluczem "A" lista "sourceUtrzymania" wypełniona jest elementami z kluczami "1", "2", "3", "4", "N".
        /// W przypadku wyboru elementu z kluczem "B" lista "sourceUtrzymania" wypełniona jest elementami z kluczem "0".
        /// W przypadku wyboru elementu z kluczem "C" lista "sourceUtrzymania" wypełniona jest elementami z kluczami "5", "6", "7", "N".
        /// W przypadku wyboru elementu z kluczem "D" lista "sourceUtrzymania" wypełniona jest elementami z kluczami "1", "2", "3", "4", "5", "6", "7", "A", "B", "C", "X".
        /// W przypadku wyboru elementu z kluczem "N" lista "sourceUtrzymania" wypełniona jest elementem z kluczem "N".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void LaborStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The handler can be shared by several status lists, so it works from the sender
            // rather than from a named field.
            if (!(sender is ComboBox)) return;

            ComboBox laborStatus = sender as ComboBox;

            // The dependent source-of-support list is carried in the sender's Tag. A status list
            // without a ComboBox in its Tag is ignored.
            if (!(laborStatus.Tag is ComboBox)) return;

            ComboBox sourceUtrzymania = laborStatus.Tag as ComboBox;
            // The dependent list is cleared and re-enabled before any other check. A lock left by
            // an earlier single-choice result is therefore undone even when nothing valid is
            // selected now.
            sourceUtrzymania.Items.Clear();
            sourceUtrzymania.Enabled = true;

            // With no dictionary element selected, the dependent list stays empty but enabled.
            if (!(laborStatus.SelectedItem is LocalDictionary.DictionaryElement)) return;

            LocalDictionary.DictionaryElement selectedLaborStatus = laborStatus.SelectedItem as LocalDictionary.DictionaryElement;
            if (selectedLaborStatus == null) return;

            // Null here means the code was not matched, and the full dictionary is offered further
            // down.
            char[] sourceKeys = null;

            switch (selectedLaborStatus.CharCode)
            {
                case 'A':
                    sourceKeys = new char[] { '1', '2', '3', '4', 'N' };
                    break;
                case 'B':
                    sourceKeys = new char[] { '0' };
                    break;
                case 'C':
                    sourceKeys = new char[] { '5', '6', '7', 'N' };
                    break;
                case 'D':
                    sourceKeys = new char[] { '1', '2', '3', '4', '5', '6', '7', 'A', 'B', 'C', 'X' };
                    break;
                case 'N':
                    sourceKeys = new char[] { 'N' };
                    break;
                default:
                    break;
            }

            // If the "zrodloUtrzymania" dictionary is not a LocalDictionary, the list is left
            // empty and enabled.
            LocalDictionary sourceDictionary = dbDictionaries["zrodloUtrzymania"] as LocalDictionary;
            if (sourceDictionary == null) return;

            LocalDictionary.DictionaryElement[] sourceElements = null;

            // Only the listed codes are copied, for example status 'C' gives the elements '5',
            // '6', '7' and 'N'.
            if (sourceKeys != null)
            {
                sourceElements = sourceDictionary.GetElementsOfCharCodes(sourceKeys);
            }
            else
            {
                // An unrecognised status code falls back to every element of the dictionary.
                sourceElements = sourceDictionary.Elements;
            }

            if (sourceElements != null) sourceUtrzymania.Items.AddRange(sourceElements);

            // When filtering leaves one choice, it is selected and the list is locked. For
            // example, status 'B' leaves only '0', and status 'N' leaves only 'N'. Lists with more
            // than one entry stay editable with nothing selected.
            if (sourceUtrzymania.Items.Count == 1)
            {
                sourceUtrzymania.SelectedIndex = 0;
                sourceUtrzymania.Enabled = false;
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za wyłączenie daty "divSeparationDecisionDate" w przypadku wyboru elementu z kluczem "2" z listy wyboru "divSeparationRemained".
        /// <para></para>
        /// W przypadku wyboru innego elementu data "divSeparationDecisionDate" jest aktywna.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divSeparationRemained_SelectedIndexChanged(object sender, EventArgs e)
        {
            // With no selection, the date keeps its current enabled state.
            LocalDictionary.DictionaryElement divSeparationRemainedSelected = divSeparationRemained.SelectedItem as LocalDictionary.DictionaryElement;
            if (divSeparationRemainedSelected != null)
            {
                // Only code '2' disables the date. Any other selected code enables it again.
                divSeparationDecisionDate.Enabled = !divSeparationRemainedSelected.CharCode.Equals('2');
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za wypełnianie elementów listy "commonApartment"
        /// ze słownika "orzeczenieOMieszkaniu".
        /// <para></para>
        /// Filtrowanie
        /// W przypadku wyboru elementu z kluczem "1" do listy "commonApartment" dodawane są wszystkie elementy oprócz klucza "N" lista aktywna.
        /// W przypadku wyboru elementu z kluczem "2" do listy "commonApartment" dodawany jest wyłącznie element z kluczem "N" lista nieaktywna, dodatkowo element wybrany (zaznaczony).
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void CommonApartment_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The apartment list is shared the same way as the status lists. The dependent list
            // comes from the sender's Tag.
            if (!(sender is ComboBox)) return;

            ComboBox viceRuleSelected = sender as ComboBox;

            if (!(viceRuleSelected.Tag is ComboBox)) return;

            ComboBox commonApartment = viceRuleSelected.Tag as ComboBox;

            if (!(viceRuleSelected.SelectedItem is LocalDictionary.DictionaryElement)) return;

            LocalDictionary.DictionaryElement selectedApartment = viceRuleSelected.SelectedItem as LocalDictionary.DictionaryElement;
            if (selectedApartment == null) return;

            LocalDictionary commonApartmentDictionary = dbDictionaries["orzeczenieOMieszkaniu"] as LocalDictionary;
            // The dependent list is cleared only after the sender and its selection pass the
            // checks. An invalid sender leaves the old items in place.
            commonApartment.Items.Clear();

            switch (selectedApartment.CharCode)
            {
                case '1':
                    // Code '1' offers every ruling except 'N' and leaves the choice to the user.
                    commonApartment.Items.AddRange(commonApartmentDictionary.GetElementsWithoutCharCodes(new char[] { 'N' }));
                    commonApartment.Enabled = true;
                    break;
                case '2':
                    // Code '2' allows only 'N'. It is selected and the list is locked so it cannot
                    // be changed.
                    commonApartment.Items.AddRange(commonApartmentDictionary.GetElementsOfCharCodes(new char[] { 'N' }));
                    commonApartment.SelectedItem = commonApartmentDictionary.GetElementOfCharCode('N');
                    commonApartment.Enabled = false;
                    break;
                default:
                    // Any other code restores the full dictionary with nothing forced.
                    commonApartment.Items.AddRange(commonApartmentDictionary.Elements);
                    commonApartment.Enabled = true;
                    break;
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za ustawienie w procedurze separacji:
        /// "sepActionBroughtBy" na wybranie elementu z kluczem "3", "sepMarriageBreakdownCulprit" na wybranie elementu z kluczem "4"
        /// i "sepDefendantConsent" na wybranie elementu z kluczem "3" w przypadku wybrania elementu z kluczem "2" z listy wyboru "sepCaseType".
        /// <para></para>
        /// W przypadku wyboru elementu z kluczem "2" listy "sepActionBroughtBy", "sepMarriageBreakdownCulprit", "sepDefendantConsent":
        /// nie są aktywne, zaznaczony jest odpowiedni element listy, ustawione wartości powodów rozkładu pożycia małżeńskiego na puste.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepCaseType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // With no case type selected, all dependent lists are unlocked without changing their
            // values.
            if (sepCaseType.SelectedItem != null)
            {
                //Separacja - zniesienie separacji na wniosek w zakończeniu.
                if ((sepCaseType.SelectedItem as LocalDictionary.DictionaryElement).CharCode.Equals('2'))
                {
                    //Ustaw i wyłącz "sepActionBroughtBy".
                    SelectDictionaryElement(sepActionBroughtBy, '3');
                    sepActionBroughtBy.Enabled = false;

                    //Ustaw i wyłącz "sepMarriageBreakdownCulprit".
                    SelectDictionaryElement(sepMarriageBreakdownCulprit, '4');
                    sepMarriageBreakdownCulprit.Enabled = false;

                    //Ustaw i wyłącz "Zgoda pozwanego".
                    SelectDictionaryElement(sepDefendantConsent, '3');
                    sepDefendantConsent.Enabled = false;

                    //Wyczyść i wyłącz powody rozkładu pożycia małżeńskiego.
                    sepMarriageBreakdownReason1.SelectedIndex = sepMarriageBreakdownReason2.SelectedIndex = sepMarriageBreakdownReason3.SelectedIndex = -1;
                    sepMarriageBreakdownReason1.Enabled = sepMarriageBreakdownReason2.Enabled = sepMarriageBreakdownReason3.Enabled = false;
                }
                else
                {
                    // Leaving case type '2' unlocks the fields but keeps the values forced
                    // earlier. The user has to change them by hand.
                    sepActionBroughtBy.Enabled = true;
                    sepMarriageBreakdownCulprit.Enabled = true;
                    sepDefendantConsent.Enabled = true;
                    sepMarriageBreakdownReason1.Enabled = sepMarriageBreakdownReason2.Enabled = sepMarriageBreakdownReason3.Enabled = true;
                }
            }
            else
            {
                sepActionBroughtBy.Enabled = true;
                sepMarriageBreakdownCulprit.Enabled = true;
                sepDefendantConsent.Enabled = true;
                sepMarriageBreakdownReason1.Enabled = sepMarriageBreakdownReason2.Enabled = sepMarriageBreakdownReason3.Enabled = true;
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za modyfikowanie listy wyboru "defendantConsent" elementami na podstawie wybranych elementów list "actionBroughtBy" i "marriageBreakdownCulprit".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        /// <remarks>
        /// <list type="bullet">
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" z listy "actionBroughtBy" oraz w przypadku wyboru elementu z kluczem "1" z listy
        /// "marriageBreakdownCulprit"  do listy "defendantConsent" dodawane są elementy z kluczami "1" i "2" lista aktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "2" z listy "actionBroughtBy" oraz w przypadku wyboru elementu z kluczem "2" z listy
        /// "marriageBreakdownCulprit"  do listy "defendantConsent" dodawane są elementy z kluczami "1" i "2" lista aktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" lub "2" z listy  "actionBroughtBy" oraz w przypadku wyboru elementu z kluczem "3" lub "4" z listy
        /// "marriageBreakdownCulprit" w liście "defendantConsent" ustawiany jest element z kluczem "3", lista nieaktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" lub "2" z listy  "actionBroughtBy" oraz w przypadku wyboru elementu z kluczem "2" lub "1" z listy
        /// "marriageBreakdownCulprit" w liście "defendantConsent" ustawiany jest element z kluczem "3", lista nieaktywna.
        /// </description>
        /// </item>
        /// </list>
        /// </remarks>
        private void SetDivDefendantConsent(object sender, EventArgs e)
        {
            // The consent list is rebuilt from scratch on every call, so any earlier selection in
            // it is lost.
            LocalDictionary defendantConsentDictionary = dictionaries["zgodaPozwanego"] as LocalDictionary;

            divDefendantConsent.Items.Clear();

            // Until both the action and the culprit are chosen, every consent option is offered
            // and the list stays editable.
            if (divActionBroughtBy.SelectedItem == null || divMarriageBreakdownCulprit.SelectedItem == null)
            {
                divDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                divDefendantConsent.Enabled = true;
                return;
            }

            char actionBroughtBy = (divActionBroughtBy.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
            char marriageBreakdownCulprit = (divMarriageBreakdownCulprit.SelectedItem as LocalDictionary.DictionaryElement).CharCode;

            // && binds tighter than ||, so this matches the pairs (1,1) and (2,2). Only consent
            // codes '1' and '2' are offered then.
            if (actionBroughtBy.Equals('1') && marriageBreakdownCulprit.Equals('1') || actionBroughtBy.Equals('2') && marriageBreakdownCulprit.Equals('2'))
            {
                divDefendantConsent.Items.AddRange(defendantConsentDictionary.GetElementsOfCharCodes(new char[] { '1', '2' }));
                divDefendantConsent.Enabled = true;
                return;
            }

            // Action '1' or '2' with culprit '3' or '4' fixes the consent at '3' and locks it.
            if (actionBroughtBy.Equals('1') || actionBroughtBy.Equals('2'))
            {
                if (marriageBreakdownCulprit.Equals('3') || marriageBreakdownCulprit.Equals('4'))
                {
                    divDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                    SelectDictionaryElement(divDefendantConsent, '3');
                    divDefendantConsent.Enabled = false;
                    return;
                }
            }

            // The pairs reaching this point are (1,2) and (2,1), because (1,1) and (2,2) returned
            // earlier. Consent is again fixed at '3' and locked.
            if (actionBroughtBy.Equals('1') || actionBroughtBy.Equals('2'))
            {
                if (marriageBreakdownCulprit.Equals('2') || marriageBreakdownCulprit.Equals('1'))
                {
                    divDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                    SelectDictionaryElement(divDefendantConsent, '3');
                    divDefendantConsent.Enabled = false;
                    return;
                }
            }

            // Every other combination, such as action '3', gets the full consent list, editable.
            divDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
            divDefendantConsent.Enabled = true;
        }

        /// <summary>
        /// Metoda odpowiedzialna za modyfikowanie listy wyboru "separationDefendantConsent" elementami na podstawie wybranych elementów list
        /// "separationActionBroughtBy" i "separationMarriageBreakdownCulprit".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        /// <remarks>
        /// <list type="bullet">
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "3" z listy "separationActionBroughtBy" w liście "separationMarriageBreakdownCulprit" ustawiany jest element z kluczem "4",
        /// lista nieaktywna, do listy "separationDefendantConsent" dodawane są wszystkie elementy oraz ustawiany jest element z kluczem "3",
        /// lista nieaktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" z listy "separationActionBroughtBy" oraz w przypadku wyboru elementu z kluczem "1" z listy
        /// "separationMarriageBreakdownCulprit"  do listy "separationDefendantConsent" dodawane są elementy z kluczami "1" i "2" lista aktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "2" z listy "separationActionBroughtBy" oraz w przypadku wyboru elementu z kluczem "2" z listy
        /// "separationMarriageBreakdownCulprit"  do listy "separationDefendantConsent" dodawane są elementy z kluczami "1" i "2" lista aktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" lub "2" z listy  "separationActionBroughtBy" oraz w przypadku wyboru elementu z kluczem "3" lub "4" z listy
        /// "separationMarriageBreakdownCulprit" w liście "separationDefendantConsent" ustawiany jest element z kluczem "3", lista nieaktywna.
        /// </description>
        /// </item>
        /// <item>
        /// <description>
        /// W przypadku wyboru elementu z kluczem "1" lub "2" z listy  "separationActionBroughtBy" oraz w przypadku wyboru elementu z kluczem "2" lub "1" z listy
        /// "separationMarriageBreakdownCulprit" w liście "separationDefendantConsent" ustawiany jest element z kluczem "3", lista nieaktywna.
        /// </description>
        /// </item>
        /// </list>
        /// </remarks>
        private void SetSepDefendantConsent(object sender, EventArgs e)
        {
            // The consent list is rebuilt on every call, so its previous selection is dropped.
            LocalDictionary defendantConsentDictionary = dictionaries["zgodaPozwanego"] as LocalDictionary;

            sepDefendantConsent.Items.Clear();

            // The culprit list is unlocked at the start of each call. A lock set by action '3'
            // lasts only while '3' stays selected.
            sepMarriageBreakdownCulprit.Enabled = true;

            if (sepActionBroughtBy.SelectedItem != null)
            {
                // Action '3' takes priority over all other rules. It forces culprit '4' and
                // consent '3', and locks both lists.
                if ((sepActionBroughtBy.SelectedItem as LocalDictionary.DictionaryElement).CharCode.Equals('3'))
                {
                    SelectDictionaryElement(sepMarriageBreakdownCulprit, '4');
                    sepMarriageBreakdownCulprit.Enabled = false;
                    sepDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                    SelectDictionaryElement(sepDefendantConsent, '3');
                    sepDefendantConsent.Enabled = false;
                    return;
                }
            }

            // Without both selections, the full consent list is offered, editable.
            if (sepActionBroughtBy.SelectedItem == null || sepMarriageBreakdownCulprit.SelectedItem == null)
            {
                sepDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                sepDefendantConsent.Enabled = true;
                return;
            }

            char sepActionBrought = (sepActionBroughtBy.SelectedItem as LocalDictionary.DictionaryElement).CharCode;
            char sepMarriageBreakdownCulp = (sepMarriageBreakdownCulprit.SelectedItem as LocalDictionary.DictionaryElement).CharCode;

            // This matches only the pairs (1,1) and (2,2), because && binds tighter than ||.
            // Consent is limited to '1' and '2'.
            if (sepActionBrought.Equals('1') && sepMarriageBreakdownCulp.Equals('1') || sepActionBrought.Equals('2') && sepMarriageBreakdownCulp.Equals('2'))
            {
                sepDefendantConsent.Items.AddRange(defendantConsentDictionary.GetElementsOfCharCodes(new char[] { '1', '2' }));
                sepDefendantConsent.Enabled = true;
                return;
            }

            // Action '1' or '2' with culprit '3' or '4' fixes consent at '3' and locks it.
            if (sepActionBrought.Equals('1') || sepActionBrought.Equals('2'))
            {
                if (sepMarriageBreakdownCulp.Equals('3') || sepMarriageBreakdownCulp.Equals('4'))
                {
                    sepDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                    SelectDictionaryElement(sepDefendantConsent, '3');
                    sepDefendantConsent.Enabled = false;
                    return;
                }
            }

            // The remaining mixed pairs (1,2) and (2,1) also fix consent at '3' and lock it.
            if (sepActionBrought.Equals('1') || sepActionBrought.Equals('2'))
            {
                if (sepMarriageBreakdownCulp.Equals('2') || sepMarriageBreakdownCulp.Equals('1'))
                {
                    sepDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
                    SelectDictionaryElement(sepDefendantConsent, '3');
                    sepDefendantConsent.Enabled = false;
                    return;
                }
            }

            // This is the fallback for any other combination: the full list, editable.
            sepMarriageBreakdownCulprit.Enabled = true;
            sepDefendantConsent.Items.AddRange(defendantConsentDictionary.Elements);
            sepDefendantConsent.Enabled = true;
        }

        /// <summary>
        /// Metoda jest odpowiedzialna za wstawienie lub usunięcie symbolu kraju ze stałą wartością "RP" przed właściwościami adresu zamieszkania małżonka.
        /// Metoda reaguje na stan w checkboxie "divManInsertCourtSymbol".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divManInsertCourtSymbol_CheckedChanged(object sender, EventArgs e)
        {
            // The checkbox state is passed with the four address lists in order: voivodship,
            // poviat, commune, locality.
            InsertCourtSymbol(
                divManInsertCourtSymbol.Checked,
                divManVoivodship, divManPoviat, divManCommune, divManLocality);
        }

        /// <summary>
        /// Metoda jest odpowiedzialna za wstawienie lub usunięcie symbolu kraju ze stałą wartością "RP" przed właściwościami adresu zamieszkania małżonki.
        /// Metoda reaguje na stan w checkboxie "divWomanInsertCourtSymbol".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divWomanInsertCourtSymbol_CheckedChanged(object sender, EventArgs e)
        {
            // This uses the same argument order as the other address handlers: voivodship, poviat,
            // commune, locality.
            InsertCourtSymbol(
                        divWomanInsertCourtSymbol.Checked,
                        divWomanVoivodship, divWomanPoviat, divWomanCommune, divWomanLocality);
        }

        /// <summary>
        /// Metoda jest odpowiedzialna za wstawienie lub usunięcie symbolu kraju ze stałą wartością "RP" przed właściwościami adresu zamieszkania małżonka.
        /// Metoda reaguje na stan w checkboxie "sepManInsertCourtSymbol".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepManInsertCourtSymbol_CheckedChanged(object sender, EventArgs e)
        {
            // This uses the same argument order as the other address handlers: voivodship, poviat,
            // commune, locality.
            InsertCourtSymbol(
                        sepManInsertCourtSymbol.Checked,
                        sepManVoivodship, sepManPoviat, sepManCommune, sepManLocality);
        }

        /// <summary>
        /// Metoda jest odpowiedzialna za wstawienie lub usunięcie symbolu kraju ze stałą wartością "RP" przed właściwościami adresu zamieszkania małżonki.
        /// Metoda reaguje na stan w checkboxie "sepWomanInsertCourtSymbol".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepWomanInsertCourtSymbol_CheckedChanged(object sender, EventArgs e)
        {
            // This uses the same argument order as the other address handlers: voivodship, poviat,
            // commune, locality.
            InsertCourtSymbol(
                        sepWomanInsertCourtSymbol.Checked,
                        sepWomanVoivodship, sepWomanPoviat, sepWomanCommune, sepWomanLocality);
        }

        /// <summary>
        /// Metoda ta jest odpowiedzialna za reakcję na wybór rodzaju sprawy do raportu wysyłki. Jeśli wybrano rozwody wprowadza odpowiednią dla tego typu sprawy listę symboli.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        /// <seealso cref="divorceCourtDepartmentSign"/>
        /// <seealso cref="separationCourtDepartmentSign"/>
        private void repHeadCaseType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // With no case type selected, the department sign list and the tooltip keep their
            // previous contents.
            if (repHeadCaseType.SelectedItem == null)
            {
                return;
            }

            // This branches on the element's CharCode, '1' or '2', not on its position in the
            // list.
            switch ((repHeadCaseType.SelectedItem as LocalDictionary.DictionaryElement).CharCode)
            {
                case '1':
                    repHeadCourtDepartmentSign.Items.Clear();
                    // An empty string is kept as the first entry so the list can show "no
                    // department chosen".
                    repHeadCourtDepartmentSign.Items.Add(string.Empty);
                    repHeadCourtDepartmentSign.Items.AddRange((dictionaries["oznaczenieWydzialuRoz"] as LocalDictionary).Elements);
                    // The blank entry is selected first, so a stale choice from the other case
                    // type never survives. The next call can replace it with the stored divorce
                    // sign.
                    repHeadCourtDepartmentSign.SelectedIndex = 0;
                    SelectDictionaryElement(repHeadCourtDepartmentSign, divorceCourtDepartmentSign);
                    toolTip1.SetToolTip(this.repHeadJudgmentDate, "Miesiąc i rok wydania wyroku");
                    break;
                case '2':
                    repHeadCourtDepartmentSign.Items.Clear();
                    repHeadCourtDepartmentSign.Items.Add(string.Empty);
                    repHeadCourtDepartmentSign.Items.AddRange((dictionaries["oznaczenieWydzialuSep"] as LocalDictionary).Elements);
                    // The blank entry is selected first, so a divorce sign never carries over. The
                    // next call can replace it with the stored separation sign.
                    repHeadCourtDepartmentSign.SelectedIndex = 0;
                    SelectDictionaryElement(repHeadCourtDepartmentSign, separationCourtDepartmentSign);
                    toolTip1.SetToolTip(this.repHeadJudgmentDate, "Miesiąc i rok orzeczenia/zniesienia separacji");
                    break;
                default:
                    break;
            }

        }

        /// <summary>
        /// Metoda odpowiedzialna za reagowanie na operację "włącz/wyłącz" przypisaną checkboxowi "divOfficeEnabled".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divOfficeEnabled_CheckedChanged(object sender, EventArgs e)
        {
            // Checking the box clears the voivodship and all marriage act fields before disabling
            // the panel, so the disabled panel holds no old values. Unchecking only re-enables the
            // panel, empty.
            if (divOfficeEnabled.Checked)
            {
                divOfficeVoivodship.SelectedIndex = -1;
                divOfficeVoivodship.Text = string.Empty;
                divMarriageAct.Text = string.Empty;
                divMarriageActNumber.Text = string.Empty;
                divMarriageActYear.Text = string.Empty;
                divOfficePanel.Enabled = false;
            }
            else
            {
                divOfficePanel.Enabled = true;
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za reagowanie na operację "włącz/wyłącz" przypisaną checkboxowi "sepOfficeEnabled".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepOfficeEnabled_CheckedChanged(object sender, EventArgs e)
        {
            // Checking the box clears the voivodship and all marriage act fields before disabling
            // the panel. Unchecking re-enables the panel without restoring any values.
            if (sepOfficeEnabled.Checked)
            {
                sepOfficeVoivodship.SelectedIndex = -1;
                sepOfficeVoivodship.Text = string.Empty;
                sepMarriageAct.Text = string.Empty;
                sepMarriageActNumber.Text = string.Empty;
                sepMarriageActYear.Text = string.Empty;
                sepOfficePanel.Enabled = false;
            }
            else
            {
                sepOfficePanel.Enabled = true;
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za reagowanie na zmiany w wyborze województwa "divOfficeVoivodship". Po wyborze województwa w liście "divOfficeLocality" zamieszczane są urzędy stanu cywilnego z województwa wybranego.
        /// Jeżeli w liście "divOfficeVoivodship" nie został wybrany wiersz danych wymagany dla takiej czynności metoda nie wykonuje swoich czynności.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divOfficeVoivodship_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The office list is emptied before the selection check. A cleared voivodship
            // therefore also clears the offices listed for the previous one.
            divOfficeLocality.Items.Clear();
            divOfficeLocality.Text = string.Empty;

            if (divOfficeVoivodship.SelectedItem != null)
            {
                try
                {
                    // Offices are loaded by the voivodship code. The second argument is passed as
                    // true.
                    divOfficeLocality.Items.AddRange(OfficeOfMarriages.GetOffices((divOfficeVoivodship.SelectedItem as Location.Voivodship).Code, true));
                }
                catch (Classes.Database.DbException)
                {
                    // On a database error, only a message is shown and the office list stays
                    // empty.
                    MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można odświeżyć listy miejscowości dla wybranego województwa.");
                }
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za reagowanie na zmiany w wyborze województwa "sepOfficeVoivodship". Po wyborze województwa w liście "sepOfficeLocality" zamieszczane są urzędy stanu cywilnego z województwa wybranego.
        /// Jeżeli w liście "sepOfficeVoivodship" nie został wybrany wiersz danych wymagany dla takiej czynności metoda nie wykonuje swoich czynności.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepOfficeVoivodship_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The office list is emptied before the selection check, so offices from the previous
            // voivodship never remain.
            sepOfficeLocality.Items.Clear();
            sepOfficeLocality.Text = string.Empty;

            if (sepOfficeVoivodship.SelectedItem != null)
            {
                try
                {
                    // Offices are loaded by the voivodship code. The second argument is passed as
                    // true.
                    sepOfficeLocality.Items.AddRange(OfficeOfMarriages.GetOffices((sepOfficeVoivodship.SelectedItem as Location.Voivodship).Code, true));
                }
                catch (Classes.Database.DbException)
                {
                    // On a database error, only a message is shown and the office list stays
                    // empty.
                    MessageBox.Show("Wystąpił błąd podczas czytania danych z bazy. Nie można odświeżyć listy miejscowości dla wybranego województwa.");
                }
            }
        }

        /// <summary>
        /// Metoda odpowiedzialna za dodanie sprawy rozwodowej jeżeli <paramref name="sender"/> typu: <see cref="Button"/>.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        /// <seealso cref="DivorceAndSeparationForm.ReadDivorce(string, string, string, string, string, bool)"/>
        private void divAddButton_Click(object sender, EventArgs e)
        {
            // The last argument is false when adding from the header fields. The edit path from
            // the report grid passes true.
            ReadDivorce(
                DivHeadCourtDepartmentNumber, DivHeadCourtDepartmentSign, DivHeadCaseNumber, DivHeadCaseYear, DivCourt, false);
        }

        /// <summary>
        /// Metoda odpowiedzialna za wyszukanie sprawy rozwodowej.
        /// Wywołuje metodę: <see cref="DivorceAndSeparationForm.FillMarriageBreakdownDGV(DivorceAndSeparationForm.CaseTypeWithSend)"/>
        /// ukrywa wszystkie elementy WinForm za pośrednictwem metody: <see cref="DivorceAndSeparationForm.HideDivorceControls"/>,
        /// odsłania prawy panel "splitContainer1", chowając przycisk "divSaveButton".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divSearchButton_Click(object sender, EventArgs e)
        {
            // The grid is filled before the input controls are hidden and the right panel is
            // shown.
            FillMarriageBreakdownDGV(CaseTypeWithSend.Divorce);
            HideDivorceControls();
            splitContainer1.Panel2Collapsed = false;
            // The save button is hidden while search results are shown.
            divSaveButton.Visible = false;
        }

        /// <summary>
        /// Metoda odpowiedzialna za weryfikację poprawności wpisanych danych na podstawie numeru sprawy i roku sprawy, dla formularza sprawy rozwodowej,
        /// jeżeli weryfikacja poprawna wywołuje metodę: <see cref="DivorceAndSeparationForm.SaveDivorce"/>. 
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divSaveButton_Click(object sender, EventArgs e)
        {
            //weryfikacja czy numer sprawy i rok w głównych polach formularza sprawy rozwodowej jest niepoprawny
            if (divCaseNumber.Text.Length == 0 || divCaseYear.Text.Length == 0)
            {
                //przy nie poprawnych danych wyświetl komunikat o niepoprawnych danych
                MessageBox.Show("Niepoprawna sygnatura aktu. Proszę wprowadzić poprawny Numer sprawy i Rok sprawy.", "Komunikat");
                // Both fields must be non-empty before the numeric comparison below is reached.
                return;
            }
            else
            {
                //dodatkowa metoda sprawdzająca poprawność danych chroniąca przed zbędną integracją właściwych pól formularza
                if (Convert.ToDecimal(divCaseNumber.Text) != divHeadCaseNumber.Value || Convert.ToDecimal(divCaseYear.Text) != divHeadCaseYear.Value)
                {
                    //przy nie poprawnych danych wyświetl komunikat o niepoprawnych danych
                    MessageBox.Show("Niepoprawna sygnatura aktu. Proszę wprowadzić poprawny Numer sprawy i Rok sprawy.", "Komunikat");
                    return;
                }
            }
            // Saving happens only after both checks pass.
            SaveDivorce();
        }

        /// <summary>
        /// Metoda odpowiedzialna za dodanie sprawy separacji jeżeli <paramref name="sender"/> typu: <see cref="Button"/>.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        /// <seealso cref="DivorceAndSeparationForm.ReadSeparation(string, string, string, string, string, bool)"/>
        private void sepAddButton_Click(object sender, EventArgs e)
        {
            // The last argument is false when adding from the header fields. The edit path from
            // the report grid passes true.
            ReadSeparation(
                SepHeadCourtDepartmentNumber, SepHeadCourtDepartmentSign, SepHeadCaseNumber, SepHeadCaseYear, SepCourt, false);
        }

        /// <summary>
        /// Metoda odpowiedzialna za wyszukanie sprawy separacyjnej.
        /// Wywołuje metodę <see cref="DivorceAndSeparationForm.FillMarriageBreakdownDGV(DivorceAndSeparationForm.CaseTypeWithSend)"/>
        /// ukrywa wszystkie elementy WinForm za pośrednictwem metody <see cref="DivorceAndSeparationForm.HideSeparationControls"/>,
        /// odsłania prawy panel "splitContainer2", chowając przycisk "sepSaveButton".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepSearchButton_Click(object sender, EventArgs e)
        {
            // The grid is filled before the input controls are hidden and the right panel is
            // shown.
            FillMarriageBreakdownDGV(CaseTypeWithSend.Separation);
            HideSeparationControls();
            splitContainer2.Panel2Collapsed = false;
            // The save button is hidden while search results are shown.
            sepSaveButton.Visible = false;
        }

        /// <summary>
        /// Metoda odpowiedzialna za weryfikację poprawności wpisanych danych na podstawie numeru sprawy i roku sprawy,
        /// dla formularza sprawy separacyjnej, jeżeli weryfikacja poprawna wywoływana jest metoda: <see cref="DivorceAndSeparationForm.SaveSeparation"/>.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void sepSaveButton_Click(object sender, EventArgs e)
        {
            //weryfikacja czy numer sprawy i rok w głównych polach formularza sprawy separacyjnej jest niepoprawny
            if (sepCaseNumber.Text.Length == 0 || sepCaseYear.Text.Length == 0)
            {
                //przy nie poprawnych danych wyświetl komunikat o niepoprawnych danych
                MessageBox.Show("Niepoprawna sygnatura aktu. Proszę wprowadzić poprawny Numer sprawy i Rok sprawy.", "Komunikat");
                // Both fields must be non-empty before the numeric comparison below is reached.
                return;
            }
            else
            {
                //dodatkowa metoda sprawdzająca poprawność danych chroniąca przed zbędną integracją właściwych pól formularza
                if (Convert.ToDecimal(sepCaseNumber.Text) != sepHeadCaseNumber.Value || Convert.ToDecimal(sepCaseYear.Text) != sepHeadCaseYear.Value)
                {
                    //przy nie poprawnych danych wyświetl komunikat o niepoprawnych danych
                    MessageBox.Show("Niepoprawna sygnatura aktu. Proszę wprowadzić poprawny Numer sprawy i Rok sprawy.", "Komunikat");
                    return;
                }
            }
            // Saving happens only after both checks pass.
            SaveSeparation();
        }

        /// <summary>
        /// Metoda odpowiedzialna za wypełnienie formularza powierzchni wydruku wysyłki informacji dla wszystkich spraw wybranego rodzaju.
        /// Wyszukiwane są informacje dla rozwodów lub separacji. Jeżeli wybrany jest wydruk rozwodów używana jest metoda: <see cref="DivorceAndSeparationForm.FillMarriageBreakdownDGV(DivorceAndSeparationForm.CaseTypeWithSend)"/>
        /// wywołanie z argumentem <see cref="CaseTypeWithSend.DivorceSend"/> i pokazywana jest tabela "divorceSendDGV".
        /// Jeżeli wybrany jest wydruk separacji używana jest metoda: <see cref="DivorceAndSeparationForm.FillMarriageBreakdownDGV(DivorceAndSeparationForm.CaseTypeWithSend)"/>
        /// wywołanie z argumentem <see cref="CaseTypeWithSend.SeparationSend"/> i pokazywana jest tabela "separationSendDGV".
        /// <para></para>
        /// Prawy panel "splitContainer3" jest odsłaniany i ukazuje się przycisk "repPrintButton".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void repGenerateButton_Click(object sender, EventArgs e)
        {
            // This switch uses the list position: index 0 is divorces and index 1 is separations.
            // The case-type handler above uses CharCode instead, so the list order must match
            // codes '1' and '2'.
            switch (repHeadCaseType.SelectedIndex)
            {
                // With no case type chosen, nothing is generated and the print button keeps its
                // current visibility.
                case -1:
                    MessageBox.Show("Wybierz rodzaj sprawy.");
                    return;
                case 0:
                    FillMarriageBreakdownDGV(CaseTypeWithSend.DivorceSend);
                    // Only one report grid is visible at a time, the one matching the chosen case
                    // type.
                    divorceSendDGV.Visible = true;
                    separationSendDGV.Visible = false;
                    break;
                case 1:
                    FillMarriageBreakdownDGV(CaseTypeWithSend.SeparationSend);
                    divorceSendDGV.Visible = false;
                    separationSendDGV.Visible = true;
                    break;
                default:
                    return;
            }
            // The print button and the results panel are shown only after a grid has been filled.
            repPrintButton.Visible = true;
            splitContainer3.Panel2Collapsed = false;
        }

        /// <summary>
        /// Metoda odpowiedzialna za edytowanie informacji dla sprawy rozwodowej. Wywoływana w przypadku wybrania kolumny o ID "edytuj" i po kliknięciu myszką na komórkę. Aktywuje zakładkę "Rozwody" i za pośrednictwem metody
        /// <see cref="DivorceAndSeparationForm.ReadDivorce(string, string, string, string, string, bool)"/> odczytuje informację dla wybranej sprawy.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void divorceSendDGV_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Clicks on header cells arrive with index -1 and are ignored here, as are indexes
            // outside the grid.
            if (e.ColumnIndex < 0 || e.ColumnIndex >= divorceSendDGV.Columns.Count || e.RowIndex < 0 || e.RowIndex >= divorceSendDGV.Rows.Count)
            {
                return;
            }

            // Only the column named "edytuj" opens a case. Clicks elsewhere in the row do nothing.
            if (!divorceSendDGV.Columns[e.ColumnIndex].Name.Equals("edytuj"))
            {
                return;
            }

            DataGridViewRow selectedRow = divorceSendDGV.Rows[e.RowIndex];
            // The first four key columns are read in the order ReadDivorce expects: department
            // number, department sign, case number, case year.
            string[] tableKey = ReportTable.TableKeyToView;

            // The divorce tab is selected before the case is read into it. The last argument,
            // true, marks this as an edit.
            tabControl1.SelectedTab = tabPage1;
            ReadDivorce(selectedRow.Cells[tableKey[0]].Value.ToString(), selectedRow.Cells[tableKey[1]].Value.ToString(), 
                        selectedRow.Cells[tableKey[2]].Value.ToString(), selectedRow.Cells[tableKey[3]].Value.ToString(), DivCourt, true);
        }

        /// <summary>
        /// Metoda odpowiedzialna za edytowanie informacji dla sprawy separacyjnej. Wywoływana wyłącznie w przypadku wybrania kolumny
        /// o ID "edytuj" i po kliknięciu myszką na komórkę. Aktywuje zakładkę "Separacje" i za pośrednictwem metody
        /// <see cref="DivorceAndSeparationForm.ReadSeparation(string, string, string, string, string, bool)"/> odczytuje
        /// informację dla wybranej sprawy.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void separationSendDGV_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // Clicks on header cells arrive with index -1 and are ignored here, as are indexes
            // outside the grid.
            if (e.ColumnIndex < 0 || e.ColumnIndex >= separationSendDGV.Columns.Count || e.RowIndex < 0 || e.RowIndex >= separationSendDGV.Rows.Count)
            {
                return;
            }

            // Only the "edytuj" column opens the case for editing.
            if (!separationSendDGV.Columns[e.ColumnIndex].Name.Equals("edytuj"))
            {
                return;
            }

            DataGridViewRow selectedRow = separationSendDGV.Rows[e.RowIndex];
            // The first four key columns are read in the order ReadSeparation expects: department
            // number, department sign, case number, case year.
            string[] tableKey = ReportTable.TableKeyToView;

            // The separation tab is selected before the case is read. The last argument, true,
            // marks this as an edit.
            tabControl1.SelectedTab = tabPage2;
            ReadSeparation(selectedRow.Cells[tableKey[0]].Value.ToString(), selectedRow.Cells[tableKey[1]].Value.ToString(),
                            selectedRow.Cells[tableKey[2]].Value.ToString(), selectedRow.Cells[tableKey[3]].Value.ToString(), SepCourt, true);
        }

        /// <summary>
        /// Metoda odpowiedzialna za włączanie i wyłączanie panelu "repHeadReportingQuarterPanel" w przypadku odznaczenia i zaznaczenia checkboxa "repHeadReportingQuarterCheck".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void repHeadReportingQuarterCheck_CheckedChanged(object sender, EventArgs e)
        {
            //Włączanie i wyłączanie panelu repHeadReportingQuarterPanel.
            repHeadReportingQuarterPanel.Enabled = repHeadReportingQuarterCheck.Checked;
        }

        /// <summary>
        /// Metoda odpowiedzialna za wyświetlenie informacji o programie wysyłek po wybraniu opcji z menu głównego.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void oProgramieToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The identification form is shown in its Info mode as a modal dialog.
            new Forms.UserIdentificationForm(Forms.UserIdentificationForm.FormType.Info).ShowDialog();
        }

        /// <summary>
        /// Metoda odpowiedzialna za przejście na stronę "Rozwody", wykonywana w przypadku wybrania z menu głównego formularza wysyłek opcji "Rozwody".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void rozwodyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            tabControl1.SelectedTab = tabPage1;
        }

        /// <summary>
        /// Metoda odpowiedzialna za przejście na stronę "Separacje", wykonywana w przypadku wybrania z menu głównego formularza wysyłek opcji "Separacje".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void separacjeToolStripMenuItem_Click(object sender, EventArgs e)
        {
            tabControl1.SelectedTab = tabPage2;
        }

        /// <summary>
        /// Metoda odpowiedzialna za przejście na stronę "Wysyłka", wykonywana w przypadku wybrania z menu głównego formularza wysyłek opcji "Wysyłka".
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void rapostWysyłkiToolStripMenuItem_Click(object sender, EventArgs e)
        {
            tabControl1.SelectedTab = tabPage3;
        }

        /// <summary>
        /// Metoda odpowiedzialna za zamknięcie formularza wysyłek.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void zamknijToolStripMenuItem_Click(object sender, EventArgs e)
        {
            Close();
        }


        /// <summary>
        /// Metoda odpowiedzialna za pytanie użytkownika o potwierdzeniu operacji zamknięcia programu. Metoda reaguje wyłącznie w przypadku, jeżeli program został
        /// zamknięty przez użytkownika.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void DivorceAndSeparationForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Only a close started by the user asks for confirmation. Closes for other reasons,
            // such as a Windows shutdown or Application.Exit, proceed without asking.
            if (e.CloseReason != CloseReason.UserClosing)
            {
                return;
            }

            DialogResult exitReplay = MessageBox.Show("Zamknięcie programu spowoduje utratę niezapisanych danych." +
                                                    Environment.NewLine + Environment.NewLine +
                                                    "Czy na pewno chcesz zakończyć działanie aplikacji?",
                                                    "Potwierdzenie zamknięcia programu",
                                                    MessageBoxButtons.YesNo);

            if (exitReplay == DialogResult.No)
            {
                // Answering No cancels the close, and the form stays open with its data.
                e.Cancel = true;
            }
        }

        /// <summary>
        /// Metoda jest odpowiedzialna za wywoływanie dialogu wydruku wygenerowanej tabeli.
        /// </summary>
        /// <param name="sender">Obiekt, który jest nadawcą zdarzenia.</param>
        /// <param name="e">Obiekt zawierający dane zdarzenia.</param>
        private void repPrintButton_Click(object sender, EventArgs e)
        {
            // A new PrintDocument is created on each click, so page state from an earlier print
            // does not carry over.
            PrintDialog printDialog = new PrintDialog();
            printDialog.Document = new PrintDocument();
            // Landscape is set on the default page settings before the dialog opens, so the dialog
            // starts in landscape.
            printDialog.Document.DefaultPageSettings.Landscape = true;
            // Document_PrintPage draws the pages. Printing starts only if the user confirms the
            // dialog with OK.
            printDialog.Document.PrintPage += Document_PrintPage;
            if (printDialog.ShowDialog() == DialogResult.OK)
            {
                printDialog.Document.Print();
            }
        }
    }
}
