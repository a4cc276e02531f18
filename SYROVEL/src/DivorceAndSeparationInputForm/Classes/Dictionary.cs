/*
 * Defines an abstract Dictionary base and LocalDictionary, a fixed-size array of code and name
 * pairs that SetElementAtIndex fills slot by slot. Each DictionaryElement derives a
 * single-character CharCode from its code, and the lookup methods match elements either by full
 * code or by that character. All elements of one dictionary share the display format chosen at
 * construction, which ToString applies to the code and name.
 */
using System;

namespace DivorceAndSeparationInputForm.Classes
{
    public abstract class Dictionary
    {
        protected Dictionary()
        {
        }
    }

    public class LocalDictionary : Dictionary
    {
        private DictionaryElement[] elements;
        /// <summary>
        /// The default format shows only the name, argument {1}; it is kept whenever the
        /// constructor's format fails validation.
        /// </summary>
        private readonly string displayFormat = "{1}";

        public LocalDictionary(int count, string displayFormat)
        {
            elements = new DictionaryElement[count];
            try
            {
                // Formats two empty strings as a trial: a null format, a malformed one, or one
                // that references an argument beyond {1} throws and leaves the default in place.
                // Example: "{0} - {1}" passes and later shows "code - name".
                String.Format(displayFormat, String.Empty, String.Empty);
                this.displayFormat = displayFormat;
            }
            catch (ArgumentNullException)
            {
            }
            catch (FormatException)
            {
            }
        }

        public LocalDictionary(int count)
        {
            // Slots stay null until SetElementAtIndex fills them; the code lookups skip null
            // slots.
            elements = new DictionaryElement[count];
        }

        public DictionaryElement[] Elements
        {
            get
            {
                return elements;
            }
        }

        /// <summary>
        /// Sprawdza czy element w tablicy znaków <paramref name="tab"/> ma wartość <paramref name="c"/>
        /// </summary>
        /// <param name="tab">Tablica znaków w której dokonywane jest wyszukiwanie</param>
        /// <param name="c">Szukana wartosc</param>
        /// <returns></returns>
        private static bool CharTableContainsChar(char[] tab, char c)
        {
            foreach (char ch in tab)
            {
                if (ch.Equals(c))
                    return true;
            }
            return false;
        }

        public DictionaryElement GetElementOfCode(string code)
        {
            // Returns the first element whose code matches exactly, or null if none does.
            foreach (DictionaryElement element in elements)
            {
                if (element != null)
                    if (element.Code.Equals(code))
                        return element;
            }
            return null;
        }

        public DictionaryElement GetElementOfCharCode(char code)
        {
            foreach (DictionaryElement element in elements)
            {
                // Several elements can share a CharCode, for example codes "10" and "A" both give
                // 'A'; the first in array order wins.
                if (element != null)
                    if (element.CharCode.Equals(code))
                        return element;
            }
            return null;
        }

        public void SetElementAtIndex(int index, string code, string name)
        {
            // Rejects an index outside the array and any code already present, so a slot cannot be
            // refilled with the code it already holds; the element constructor also rejects an
            // empty code or name.
            if (index < 0 || index >= elements.Length)
                throw new ArgumentOutOfRangeException();
            if (GetElementOfCode(code) != null)
                throw new ArgumentException();
            elements[index] = new DictionaryElement(code, name, displayFormat);
        }

        public DictionaryElement[] GetElementsOfCharCodes(char[] codes)
        {
            if (codes == null)
                throw new ArgumentNullException();
            else
            {
                // The result keeps the order of codes with one entry per requested character; a
                // character with no element throws rather than leaving a null.
                DictionaryElement[] retTable = new DictionaryElement[codes.Length];
                for (int i = 0; i < codes.Length; i++)
                {
                    retTable[i] = GetElementOfCharCode(codes[i]);
                    if (retTable[i] == null)
                        throw new ArgumentException();
                }
                return retTable;
            }
        }

        public DictionaryElement[] GetElementsWithoutCharCodes(char[] codes)
        {
            if (codes == null)
                throw new ArgumentNullException();
            else
            {
                // Two passes: the first counts the elements whose CharCode is not listed to size
                // the array, the second copies them in their original order.
                int j = 0;
                foreach (DictionaryElement element in elements)
                {
                    if (!CharTableContainsChar(codes, element.CharCode))
                        j++;
                }
                DictionaryElement[] retTable = new DictionaryElement[j];
                j = 0;
                foreach (DictionaryElement element in elements)
                {
                    if (!CharTableContainsChar(codes, element.CharCode))
                    {
                        retTable[j] = element;
                        j++;
                    }
                }
                return retTable;
            }
        }

        public class DictionaryElement
        {
            private string code;
            private string name;
            private readonly string displayFormat;

            public DictionaryElement(string code, string name, string displayFormat)
            {
                if (String.IsNullOrEmpty(code) || String.IsNullOrEmpty(name))
                {
                    throw new ArgumentException();
                }

                this.code = code;
                this.name = name;
                this.displayFormat = displayFormat;
            }

            public string Code
            {
                get
                {
                    return code;
                }
            }

            public string Name
            {
                get
                {
                    return name;
                }
            }

            public char CharCode
            {
                get
                {
                    try
                    {
                        // Numeric codes 0–35 become one base-36 character: 0–9 map to '0'–'9'
                        // (offset 48) and 10–35 to 'A'–'Z' (offset 55); for example "12" gives 12
                        // + 55 = 67, 'C'. Any other number gives 'N'.
                        int number = Convert.ToInt32(code);
                        if (number >= 0 && number <= 9)
                        {
                            return Convert.ToChar(number + 48);
                        }
                        else if (number >= 10 && number <= 35)
                        {
                            return Convert.ToChar(number + 55);
                        }
                        else
                        {
                            return 'N';
                        }
                    }
                    catch (FormatException)
                    {
                        // Codes that aren't numbers, or don't fit an int, use their first
                        // character; the constructor guarantees the code is not empty.
                        return code[0];
                    }
                    catch (OverflowException)
                    {
                        return code[0];
                    }
                }
            }

            public override string ToString()
            {
                // Argument {0} is the code and {1} the name.
                return String.Format(displayFormat, code, name);
            }
        }
    }
}
