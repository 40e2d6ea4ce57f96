/*
 * Code-behind for the links page, which uses the same VociAmmortamentoVVM as the other pages. The
 * constructor that takes a model binds to it and registers itself as model.UCVAGR. Row selection,
 * Enter and double-click all go through LeggiRaccordo, which sets model.RaccordoCorrente. The exit
 * button leaves through EsciPageRaccordi.
 */
using LibreriaContabilita;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;
using Libreria;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for UCVociAmmortamentoGestioneRaccordi.xaml
    /// 
    /// </summary>


    public partial class UCVociAmmortamentoGestioneRaccordi : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model; it stays null otherwise.
        /// </summary>
        private VociAmmortamentoVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null, so there is no XAML content or
        /// handler wiring on such an instance.
        /// </summary>
        public UCVociAmmortamentoGestioneRaccordi()
        {
        }

        public UCVociAmmortamentoGestioneRaccordi(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Registers this control with the view model as UCVAGR.
            model.UCVAGR = this;
        }


        #region ROUTED EVENT PAGINA

        // **************************************************** 
        // INIZIO LETTURA DATI
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: apertura pagina
        // **************************************************** 
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        // **************************************************** 
        // FINE LETTURA DATI
        // **************************************************** 



        // **************************************************** 
        // INIZIO esci
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: click pulsante esci
        // **************************************************** 
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The view model performs the exit, not this control.
            model.EsciPageRaccordi();
        }
        #endregion


        #region MODIFICA OGGETTO CORRENTE

        // **************************************************** 
        // INIZIO MODIFICA L'OGGETTO CORRENTE
        // **************************************************** 
        private void lstRaccordi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // There is no null check on this path, so RaccordoCorrente becomes null when nothing
            // is selected or the item is not a Cespitiraccordi.
            LeggiRaccordo(lstRaccordi.SelectedItem as Cespitiraccordi);
        }

        private void lstRaccordi_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Enter is handled; every other key is left alone.
            if (e.Key == Key.Enter)
            {
                if (lstRaccordi.SelectedItem == null) return;

                LeggiRaccordo(lstRaccordi.SelectedItem as Cespitiraccordi);
            }
        }

        private void lstRaccordi_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // A cleared selection also raises this event; returning early keeps the previous
            // current link.
            if (lstRaccordi.SelectedItem == null) return;

            LeggiRaccordo(lstRaccordi.SelectedItem as Cespitiraccordi);
        }

        private void LeggiRaccordo(Cespitiraccordi raccordo)
        {
            // Shared by all three input paths, so this is the only place that assigns the current
            // link.
            model.RaccordoCorrente = raccordo;
        }
        #endregion
    }

}
