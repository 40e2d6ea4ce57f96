using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;

namespace Tecnici
{
    /// <summary>
    /// Logica di interazione per stampa.xaml
    /// </summary>
    public partial class Stampa : UserControl
    {
        /// <summary>
        /// Only builds the XAML layout; the control gets no data context here.
        /// </summary>
        public Stampa()
        {
            InitializeComponent();
        }
    }
}
