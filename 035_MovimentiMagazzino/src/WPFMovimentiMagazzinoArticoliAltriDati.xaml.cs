/*
 * Shows extra data for the current article line of a stock movement and binds to the shared
 * view-model. On load, the excise grid is shown only when a module activation check passes, and
 * the load and unload type rules are applied. The same rules run again whenever either type combo
 * changes. The three action buttons hand litre recalculation, excise value calculation and article
 * refresh to the model. On exit, the FE reference fields are made consistent before the window
 * closes, so a type is never kept without a value and a value is never kept without a type.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using LibreriaMagazzino;
using Controlli;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoArticoliAltriDati.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliAltriDati : Window
    {
        //----------------------------------------------------------------------
        // VARIABILI UTENTE
        //----------------------------------------------------------------------

        private VVModel.MovimentiMagazzinoVVM model = null;
        //----------------------------------------------------------------------
        // COSTRUTTORI
        //----------------------------------------------------------------------
        public WPFMovimentiMagazzinoArticoliAltriDati()
        {
        }

        public WPFMovimentiMagazzinoArticoliAltriDati(VVModel.MovimentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            
        }
        //----------------------------------------------------------------------

        public void ShowDialog()
        {

            base.ShowDialog();
        }
        //--------------------------------------------------------------------------
        // FINE ROUTINE
        //--------------------------------------------------------------------------

        //--------------------------------------------------------------------------
        // EVENTI LETTURE SCRITTURA
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Accise
            grdAccise.Visibility = Visibility.Hidden;
            grdAccise.IsEnabled = false;
            // The grid starts hidden and disabled. It is turned on only when
            // controlloattivazionemodulo, called with 73 and today's date, returns anything other
            // than false.
            if (Varie.controlloattivazionemodulo(73, DateTime.Today) != false)
            {
                grdAccise.Visibility = Visibility.Visible;
                grdAccise.IsEnabled = true;
            }
            // Runs both rules once at load, so the switches match the stored types before any
            // selection change fires.
            ctrTipoCarico();
            ctrTipoScarico();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // With no FE data type, the text, number and date references are all cleared so no
            // orphan reference is kept.
            if (string.IsNullOrEmpty(model.ItemArticoloCorrente.FETipodato))
            {
                model.ItemArticoloCorrente.FERiferimentoTesto = string.Empty;
                model.ItemArticoloCorrente.FERiferimentoNumero = null;
                model.ItemArticoloCorrente.FERiferimentoData = null;
            }
            else
            {
                // Likewise, a type with no text, a null or zero number and a null or zero date is
                // dropped.
                if (string.IsNullOrEmpty(model.ItemArticoloCorrente.FERiferimentoTesto) && FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.FERiferimentoNumero) && FunzioniNumeriche.IsNullOrZero(model.ItemArticoloCorrente.FERiferimentoData))
                    model.ItemArticoloCorrente.FETipodato = string.Empty;
            }

            this.Close();
        }

        private void cmbtipocarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoCarico();
        }

        /// <summary>
        /// Type "P" forces the load coefficient to 0 and sets swTipoCarico to false; any other
        /// value, null included, sets it to true. Nothing changes when no article is current.
        /// </summary>
        private void ctrTipoCarico()
        {
            if (model.ArticoloCorrente != null) {
                if (model.ArticoloCorrente.TipoCarico == "P")
                {
                    model.ArticoloCorrente.CoefficienteCarico = 0;
                    model.swTipoCarico = false;
                }
                else
                    model.swTipoCarico = true;     
            }
        }

        private void cmbTipoScarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoScarico();
        }

        /// <summary>
        /// Same rule as ctrTipoCarico, applied to the unload type, its coefficient and
        /// swTipoScarico.
        /// </summary>
        private void ctrTipoScarico()
        {
            if (model.ArticoloCorrente != null)
            {
                if (model.ArticoloCorrente.TipoScarico == "P")
                {
                    model.ArticoloCorrente.CoefficienteScarico = 0;
                    model.swTipoScarico = false;
                }
                else
                    model.swTipoScarico = true;
            }
        }

        /// <summary>
        /// The three handlers below only delegate to the model; the recalculated values reach the
        /// screen through the bindings.
        /// </summary>
        private void RicalcoloLitri_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloLitriAccise();
        }

        private void RicalcoloAccise_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloValoriAccise();
        }

        private void AggiornaArticolo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDatiArticolo();
        }
    }
}
