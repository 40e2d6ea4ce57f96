/*
 * Code-behind for the selection screen, sharing the same view model: on load it fills lstMovimenti
 * from ListaDDT, and its buttons call EsciPageGestione and GeneraSelezione.
 */
using System.Windows;
using System.Windows.Controls;
using Fatturazionedifferita.VVModel;
using Libreria;
using Controlli;


namespace Fatturazionedifferita
{
    public partial class UCFatturazionedifferitaGestione
    {
        FatturazionedifferitaVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and leaves model null; only the other constructor wires the
        /// control up.
        /// </summary>
        public UCFatturazionedifferitaGestione()
        {
        }

        public UCFatturazionedifferitaGestione(FatturazionedifferitaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #region 3) Gestione Eventi

        #region 3.1) Controlli Generici

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Assigned on every Loaded rather than through a binding.
            lstMovimenti.ItemsSource = model.ListaDDT;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        #endregion

        #region 3.2) Controlli User - Control

        private void btnGenera_Click(object sender, RoutedEventArgs e)
        {
            model.GeneraSelezione();
        }
        #endregion
        #endregion
    }
}
