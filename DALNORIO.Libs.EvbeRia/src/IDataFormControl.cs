namespace DALNORIO.Libs.EvbeRia
{
    using System.Data;
    using System.Windows.Forms;

    /// <summary>
    /// Kontrolka formularza danych: wartość, słownik i przechodzenie między kontrolkami.
    /// </summary>
    public interface IDataFormControl
    {
        /// <summary>
        /// Event służący do sygnalizowania przemieszczenia się do nowej lub poprzedniej kontrolki
        /// </summary>
        event SwitchEventHandler Switch;

        /// <summary>
        /// Gets kontrolka samej siebie
        /// </summary>
        Control ControlObject { get; }

        /// <summary>
        /// Gets or sets nazwa skojarzonej z kontrolką tabeli słownikowej
        /// </summary>
        string DictonaryName { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether edytowalość kontrolki
        /// </summary>
        bool Editable { get; set; }

        /// <summary>
        /// Gets or sets wartość kontrolki
        /// </summary>
        object Value { get; set; }

        /// <summary>
        /// Ustala źródło danych (tabelę słownika)
        /// </summary>
        /// <param name="table">tabela słownika</param>
        void SetDataSource(DataTable table);

        /// <summary>
        /// Wywoływana, gdy kontrolka staje się aktywna po przejściu z innej kontrolki
        /// </summary>
        /// <param name="forward">czy przejście nastąpiło do przodu</param>
        void SwitchedTo(bool forward);
    }
}
