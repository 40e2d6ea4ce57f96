/*
 * Hosts a user control whose XAML bindings resolve against a view-model handed in by its creator,
 * stored in a field and set as DataContext.
 */
using System.Windows;
using System.Windows.Controls;

namespace GestionePuntiAddebitoStatistiche
{
    public partial class UCGestionePuntiAddebitoStatistiche : UserControl
    {
        private VVModel.GestionePuntiAddebitoStatisticheVVM model = null;

        /// <summary>
        /// Sets no DataContext, so bindings use whatever DataContext the control inherits from its
        /// parent.
        /// </summary>
        public UCGestionePuntiAddebitoStatistiche()
        {
            InitializeComponent();
        }

        public UCGestionePuntiAddebitoStatistiche(VVModel.GestionePuntiAddebitoStatisticheVVM model)
        {
            InitializeComponent();
            this.model = model;                 // Inizializzazione Modello dati con Principali DataProvider

            // If model is null, the bindings find no source.
            this.DataContext = model;
        }
    }
}
