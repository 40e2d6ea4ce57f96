/*
 * Code-behind with no logic of its own: the constructor that takes the view model stores it and
 * makes it the DataContext, so every XAML binding reads from that shared instance.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliOrdinazioniNote.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliOrdinazioniNote : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        /// <summary>
        /// No DataContext is set here, so bindings resolve only if a caller assigns one later.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliOrdinazioniNote()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoTavoliOrdinazioniNote(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
