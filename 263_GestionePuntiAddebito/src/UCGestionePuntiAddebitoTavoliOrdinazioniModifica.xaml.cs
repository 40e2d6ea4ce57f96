using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliOrdinazioniModifica.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliOrdinazioniModifica : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        /// <summary>
        /// Without a model, bindings in this page have no source.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliOrdinazioniModifica()
        {
            InitializeComponent();
        }
        /// <summary>
        /// The page keeps no state of bridator own; everything binds to the passed view model.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliOrdinazioniModifica(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
