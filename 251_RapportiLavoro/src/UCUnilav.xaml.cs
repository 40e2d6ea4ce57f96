/*
 * Code-behind for the Unilav list editor, bound to a shared RapportiLavoroVVM that holds
 * ListaUnilav. A mouse handler on the list deletes the selected employee after confirmation. A
 * per-row button opens WPFImpostaUnilav on the matching row and then rebuilds that row's
 * descriptions from its codes. The remaining handlers open extra amounts, set the proroga column
 * width and drop the selected rows.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCUnilav.xaml
    /// </summary>
    public partial class UCUnilav : UserControl
    {
        public RapportiLavoroVVM model { get; set; }
        public UCUnilav(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // TipoLicenziamentoVisibile is set to Hidden as soon as the control is built, so
            // whatever is bound to it starts hidden.
            this.model.TipoLicenziamentoVisibile = Visibility.Hidden;
        }

        public UCUnilav()
        {
        }

        private void CancellaDipendente(object sender, MouseButtonEventArgs e)
        {
            // Only a ListView whose selected item is a RapportiLavoroUnilav can start a deletion;
            // anything else returns silently.
            if (!(sender is System.Windows.Controls.ListView lstnucleo)) return;
            if (!(lstnucleo.SelectedItem is RapportiLavoroUnilav item)) return;
            MessageBoxResult res;
            res = MessageBox.Show("Confermi la cancellazione del dipendente " + item.CognomeNome + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            // Only Yes goes ahead; No and Cancel both abort.
            if (res != MessageBoxResult.Yes)
                return;
            model.CancellaDipendenteUnilav(item.IdAnagrafe);
            // The second prompt appears only for one fixed company tax code combined with activity
            // filter code 2. Answering anything but Yes there keeps the employment relationship,
            // but the Unilav row has already been deleted.
            if (model.AziendaFiltro.CodiceFiscale == "01234567890" && model.FiltroAttivita.Codice == 2) {
                res = MessageBox.Show("Vuoi anche la cancellazione del rapporto di lavoro del dipendente " + item.CognomeNome + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                if (res != MessageBoxResult.Yes)
                    return;
                model.CancellaRapportoLavoro((int)item.IdRapportoLavoro);
            }
        }

        /// <summary>
        /// sistemazione del singolo campo descrittivo alla modifica dell'anagrafica
        /// </summary>
        private void ImpostaDatoUnilav(object sender, RoutedEventArgs e) {
            string codicefiscale;
            if (!(sender is System.Windows.Controls.Button btn))
                return;
            // A null Tag marks a row added through Carica per Data, which has no tax code to find
            // it by.
            if (btn.Tag == null) {
                MessageBox.Show("Impossibile modificare il dato poichè l'elemento è stato aggiunto utilizzando la funzione Carica per Data");
                return;
            }
            else
                codicefiscale = btn.Tag.ToString();

            // The first row with that tax code becomes the shared item that the dialog edits
            // through the model.
            model.RappUnilavDaModificare = model.ListaUnilav.FirstOrDefault(x => x.CodiceFiscale == codicefiscale);


            WPFImpostaUnilav wPFImpostaUnilav = new WPFImpostaUnilav(model);

            wPFImpostaUnilav.ShowDialog();

            // After the modal dialog closes, both descriptions are rebuilt from the possibly
            // changed codes. An empty code gives an empty description instead of a lookup.
            model.RappUnilavDaModificare.DescrizioneQualifica = String.IsNullOrEmpty(model.RappUnilavDaModificare.QualificaProfessionale) ? String.Empty : model.getcp2011(model.RappUnilavDaModificare.QualificaProfessionale);
            model.RappUnilavDaModificare.DescrizioneTipologia = String.IsNullOrEmpty(model.RappUnilavDaModificare.TipologiaContrattuale) ? String.Empty : model.gettipologia(model.RappUnilavDaModificare.TipologiaContrattuale);
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
            model.VaiImportiExtra();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e) {
            // The proroga column is 50 wide only when the current Unilav type is 3; otherwise it
            // is collapsed to zero width.
            if (model.TipoUnilavCorrente == 3)
                proroga.Width = 50;
            else
                proroga.Width = 0;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e) {
            // Every row with Selezionato set is removed by assigning a new collection of the
            // unselected rows, not by deleting rows in place.
            model.ListaUnilav = new ObservableCollection<RapportiLavoroUnilav>(model.ListaUnilav.Where(x => x.Selezionato == false).ToList());
        }
    }
}
