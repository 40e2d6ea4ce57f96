namespace GestioneAnagrafica
{
    /// <summary>
    /// Class di avvio Finanaziario
    /// </summary>
	public class Finanza
	{
        /// <summary>
        /// Costruttore
        /// </summary>
        public Finanza()
        {
            // The constructor opens the window modally, so constructing this object blocks until
            // the finance window is closed.
            WPFGestioniFinanziarie wFinanza = new();
            wFinanza.ShowDialog();
        }
    }
}
