namespace DALNORIO.Libs.EvbeRia
{
    /// <summary>
    /// Prośba kontrolki o przejście do następnej (forward true) lub poprzedniej (forward false)
    /// kontrolki formularza.
    /// </summary>
    /// <param name="sender">Kontrolka, z której następuje przejście.</param>
    /// <param name="forward">Kierunek przejścia.</param>
    public delegate void SwitchEventHandler(object sender, bool forward);
}
