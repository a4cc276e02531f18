namespace DALNORIO.Libs.EvbeRia
{
    using System.Windows.Forms;

    /// <summary>
    /// Ustawienia ikonki błędu wyświetlanej przy kontrolce.
    /// </summary>
    public interface IControlErrorIcon
    {
        /// <summary>
        /// Gets or sets pozycjonowanie ikonki błędu
        /// </summary>
        ErrorIconAlignment ErrorIconAlignment { get; set; }

        /// <summary>
        /// Gets or sets wartość paddingu ikonki błędu
        /// </summary>
        int ErrorIconPadding { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether widoczność ikonki błędu
        /// </summary>
        bool ErrorIconVisible { get; set; }
    }
}
