using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Main;

namespace BilancioCEE {
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi026.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi026:UserControl {
        /// <summary>
        /// Guards AggiornaTotali against re-entry from the focus-loss handler triggered while the
        /// list refreshes.
        /// </summary>
        public bool swTotali { get; set; }
        BilancioCEEVVM model = null;

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi026() {
        }

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi026(BilancioCEEVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model; //settaggio del model
        }

        /// <summary>
        /// Evento loaded dello usercontrol
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // The balancing fields are made visible, but this screen's AggiornaTotali never sets
            // ValoreBilancio or ValoreNota.
            this.model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Visible;
            this.model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Visible;

            swTotali = false;
            AggiornaTotali();
        }

        /// <summary>
        /// Scroll della list al cambiamento dello scroll del righello
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e) {
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(this.scrLista.HorizontalOffset);
            else scrRighi.ScrollToVerticalOffset(this.scrLista.VerticalOffset);
        }

        /// <summary>
        /// Al cambio del valore della textbox, aggiorno i totali.
        /// </summary>
        /// <param name="sender">Oggetto generatore dell'evento, in questo caso textbox.</param>
        /// <param name="e">Argomenti dell'evento.</param>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e) {
            if (!swTotali) AggiornaTotali();
        }

        /// <summary>
        /// Aggiorna i valori sui totali.
        /// </summary>
        private void AggiornaTotali() {
            // Set before the refresh so focus changes it causes do not start a nested
            // recalculation.
            swTotali = true;

            // Only the row with Ordine 1 is totalled. First throws if it is missing.
            for (Int32 i = 1; i <= 1; i++) {
                Ceebilancionivalori record = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Starts from null so a row with every input empty keeps an empty total. Example:
                // 3, null, 7, null, null gives 10.
                record.Valore06 = null;
                record.Valore06 = FunzioniNumeriche.AggiungiValore(record.Valore06, record.Valore01);
                record.Valore06 = FunzioniNumeriche.AggiungiValore(record.Valore06, record.Valore02);
                record.Valore06 = FunzioniNumeriche.AggiungiValore(record.Valore06, record.Valore03);
                record.Valore06 = FunzioniNumeriche.AggiungiValore(record.Valore06, record.Valore04);
                record.Valore06 = FunzioniNumeriche.AggiungiValore(record.Valore06, record.Valore05);
                lstProspetto.Items.Refresh();
            }

            swTotali = false;
        }
    }
}
