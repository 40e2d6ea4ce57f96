/*
 * Code-behind for the item-management page, which shares one VociAmmortamentoVVM with the other
 * pages. The constructor that takes a model binds to it and registers itself as model.UCVAGV.
 * Selecting a row, pressing Enter or double-clicking all go through LeggiVoce, which sets
 * model.VoceCorrente. The exit button leaves through EsciPageGestione.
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
    /// Interaction logic for UCVociAmmortamentoGestioneVoci.xaml
    /// 
    /// </summary>


    public partial class UCVociAmmortamentoGestioneVoci : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model; it stays null otherwise.
        /// </summary>
        private VociAmmortamentoVVM model = null;

        /// <summary>
        /// Leaves model null and skips InitializeComponent, so an instance built this way has no
        /// XAML content and no handlers.
        /// </summary>
        public UCVociAmmortamentoGestioneVoci()
        {
        }

        public UCVociAmmortamentoGestioneVoci(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Registers this control with the view model as UCVAGV.
            model.UCVAGV = this;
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
            // The view model, not this control, carries out the exit.
            model.EsciPageGestione();
        }
        #endregion


        #region MODIFICA OGGETTO CORRENTE

        // **************************************************** 
        // INIZIO MODIFICA L'OGGETTO CORRENTE
        // **************************************************** 
        private void lstVoci_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // There is no null check on this path, so VoceCorrente is set to null when the
            // selection is empty or is not a Cespitivoci.
            LeggiVoce(lstVoci.SelectedItem as Cespitivoci);
        }

        private void lstVoci_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Enter triggers a read; other keys are ignored.
            if (e.Key == Key.Enter)
            {
                if (lstVoci.SelectedItem == null) return;

                LeggiVoce(lstVoci.SelectedItem as Cespitivoci);
            }
        }

        private void lstVoci_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // The event also fires when the selection is cleared; this check keeps the previous
            // current item.
            if (lstVoci.SelectedItem == null) return;

            LeggiVoce(lstVoci.SelectedItem as Cespitivoci);
        }

        private void LeggiVoce(Cespitivoci voce)
        {
            // The one assignment point for the current item, used by all three input paths.
            model.VoceCorrente = voce;
        }
        #endregion
    }
}
