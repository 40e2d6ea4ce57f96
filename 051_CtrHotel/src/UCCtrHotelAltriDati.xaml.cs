/*
 * Code-behind for the contract's extra data, bound to the shared CtrHotelVVM: discounts, charges
 * and seasons. A double-click in a list makes the picked row the model's current discount or
 * charge and enables editing. Changing a combo copies the picked description into that current
 * row. The season combo calls AggiornaAltriDati when the season really changes, rebuilds the
 * period tooltip and narrows the cancellation policies. Duplicate and Update both call
 * AggiornaAltriDati first; Exit asks for confirmation and skips it.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using CtrHotel.VVModel;
using CtrHotel.Model;
using Controlli;

namespace CtrHotel
{
    /// <summary>
    /// Interaction logic for UCCtrHotelAltriDati.xaml
    /// </summary>
    public partial class UCCtrHotelAltriDati : UserControl
    {
        CtrHotelVVM model = null;
        Ctrhotelstagioni stagione = null;

        public UCCtrHotelAltriDati()
        {
            InitializeComponent();
        }

        public UCCtrHotelAltriDati(CtrHotelVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// The selected row object itself becomes CtrHotelScontiCorrente, not a Clone, so anything
        /// bound to the current discount acts on that same row of the list.
        /// </summary>
        private void lvwCtrHotelSconti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.IsEnabledCtrHotelSconti = true;
            Ctrhotelsconti CtrHotelSconti = this.lvwCtrHotelSconti.SelectedItem as Ctrhotelsconti;
            model.CtrHotelScontiCorrente = CtrHotelSconti;
        }

        /// <summary>
        /// Same pattern as the discount list, for charges: the selected row itself becomes the
        /// current charge.
        /// </summary>
        private void lvwCtrHotelAddebiti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.IsEnabledCtrHotelAddebiti = true;
            Ctrhoteladdebiti CtrHotelAddebiti = this.lvwCtrHotelAddebiti.SelectedItem as Ctrhoteladdebiti;
            model.CtrHotelAddebitiCorrente = CtrHotelAddebiti;         
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.cboServizi.Focus();           
        }

        /// <summary>
        /// AggiornaAltriDati is called before DuplicaAltriDati, just as Aggiorna_Click calls it
        /// before Esci.
        /// </summary>
        private void Duplica_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAltriDati();
            model.DuplicaAltriDati();
        }

        private void Aggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAltriDati();
            model.Esci();
        }

        private void cboScontiSupplementi_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (this.cboScontiSupplementi.SelectedItem != null)
                model.CtrHotelScontiCorrente.DescrizioneSconto =
                    ((Scontisupplementi)cboScontiSupplementi.SelectedItem).Descrizione;
        }

        private void cboServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (cboServizi.SelectedItem != null)
                model.CtrHotelAddebitiCorrente.DescrizioneServizio =
                    ((Servizi)cboServizi.SelectedItem).Descrizione;

            if (model.ListaCtrHotelAddebiti != null)
            {
                // Counts charges that share the current season and service. A warning appears only
                // from two matches upward, so a single matching row gives no message. For example,
                // two rows with the same season and service give t = 2 and the warning.
                int t = model.ListaCtrHotelAddebiti.Where(z => z.IdCtrHotelStagioni == model.CtrHotelAddebitiCorrente.IdCtrHotelStagioni
                    && z.IdServizi == model.CtrHotelAddebitiCorrente.IdServizi).Count();

                if (t > 1)
                    MessageBox.Show("Attenzione esiste già questo addebito.", InfoGlobali.TitoloMessaggio);
            }
        }

        private void cboReparti_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (cboReparti.SelectedItem != null)
                model.CtrHotelAddebitiCorrente.DescrizioneReparto =
                    ((Reparti)cboReparti.SelectedItem).Descrizione;
        }

        private void coStagione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Only AggiornaAltriDati depends on this test, which needs two non-null seasons with
            // different Ids. The assignment and the lines below run on every selection change.
            if (model.CtrHotelStagioniCorrente != null && model.CtrHotelStagioniSelezionata != null
                    && model.CtrHotelStagioniSelezionata.Id != model.CtrHotelStagioniCorrente.Id)
                model.AggiornaAltriDati();

                model.CtrHotelStagioniCorrente = model.CtrHotelStagioniSelezionata;         

                if (model.CtrHotelStagioniCorrente != null)
                {
                    model.VerificaPeriodi();
                    string toopTip = string.Empty;
                    // Keeps the periods whose text from index 22 onward equals the current
                    // Stagione and joins them one per line. With no match, the tooltip is set to
                    // an empty string.
                    foreach (Ctrhotelverificaperiodi p in model.ListaCtrHotelVerificaPeriodi
                        .Where(x => x.Periodo.Substring(22) == model.CtrHotelStagioniCorrente.Stagione))
                        toopTip += string.IsNullOrEmpty(toopTip) ? p.Periodo : Environment.NewLine + p.Periodo;

                    this.coStagione.ToolTip = toopTip;
                }
            // Obsolete cancellation policies are hidden, except the one the selected season
            // already uses, so bridator current value stays visible in the combo.
            if (model.CtrHotelStagioniSelezionata == null)
                model.ListaTipiPolitiche = new System.Collections.ObjectModel.ObservableCollection<Cancellationpolicy>(
                    model.ListaTipiPoliticheCompleta.Where(x => (x.swObsoleto == null || x.swObsoleto == false)));
            else
                model.ListaTipiPolitiche = new System.Collections.ObjectModel.ObservableCollection<Cancellationpolicy>(
                    model.ListaTipiPoliticheCompleta.Where(x => (x.swObsoleto == null || x.swObsoleto == false)
                        || (x.Id == model.CtrHotelStagioniSelezionata.IdCancellationPolicy)));
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // No is the default button, so pressing Enter keeps the user in the form. Only Yes
            // reaches Esci, and AggiornaAltriDati is not called on this path.
            if (MessageBox.Show("Confermi l'uscita senza salvare?", InfoGlobali.TitoloMessaggio,
               MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            
            model.Esci();
        }
    }
}
