using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Presenze.LibreriaPresenze
{
    /// <summary>
    /// Libreria contenente utility generiche per l'applicazione Presenze
    /// </summary>
    public static class Libreria
    {
        /// <summary>
        /// Shared static state, so a single value is seen by the whole application at once.
        /// </summary>
        private static UIElement corrente;

        public static UIElement Corrente
        {
            get { return corrente; }
            set { corrente = value; }
        }

        // Serve per la gestione del TextChanged di CodicePresenza
        // per diverse UC
        private static ETipoAbilitaUCPresenzeCodice tipoabilitaucpresenzecodice;
        /// <summary>
        /// Static, so the mode chosen by one user control stays in effect for all of them until it
        /// is set again.
        /// </summary>
        public static ETipoAbilitaUCPresenzeCodice TipoAbilitaUCPresenzeCodice
        {
            get { return tipoabilitaucpresenzecodice; }
            set { tipoabilitaucpresenzecodice = value; }
        }

        /// <summary>
        /// Serve per il focus in quanto aprendo la combo si sposta il fuoco
        /// </summary>
        public static bool ClickMousecmbCodice { get; set; }

        /// <summary>
        /// Primo elemento di tipo T risalendo l'albero visuale a partire dal padre di figlio; null se non c'è
        /// </summary>
        public static T FindVisualParent<T>(DependencyObject figlio) where T : DependencyObject
        {
            DependencyObject padre = figlio == null ? null : VisualTreeHelper.GetParent(figlio);
            while (padre != null && padre is not T)
                padre = VisualTreeHelper.GetParent(padre);
            return padre as T;
        }

        /// <summary>
        /// Explicit values start at 1, so the default 0 of the field matches no named member until
        /// set.
        /// </summary>
        public enum ETipoAbilitaUCPresenzeCodice : int
        {
            Normale = 1,
            OreAZero = 2
        }
    }
}
