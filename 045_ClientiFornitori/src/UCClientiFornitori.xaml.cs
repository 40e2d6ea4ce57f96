/*
 * List screen for customers and suppliers, bound to the ClientiFornitoriVVM it shares with the
 * hosting page; the handlers forward to that model, which holds the list, the go-to text and the
 * edit, print and import actions. The selection in listView1 feeds Modifica by Id, and the go-to
 * and filter handlers scroll the list after the model has changed it. The duplicates handler
 * replaces the model's list with a grouped subset. On load, global debug and licence settings
 * decide whether the import button is shown, and the model's button panel is collapsed.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using ClientiFornitori.VVModel;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using Libreria;
using LibreriaMagazzino;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for UCClientiFornitori.xaml
    /// </summary>
    public partial class UCClientiFornitori : UserControl
    {
        ClientiFornitoriVVM model = null;
        public UCClientiFornitori(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// Closes the whole page registered as "ClientiFornitori" through the global helper, not
        /// just this control.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ClientiFornitori");
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }
        /// <summary>
        /// Edits the selected record by its Id; with no row selected, SelectedItem is null and
        /// nothing happens.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            GestioneAnagrafica.Model.ClientiFornitori v = new GestioneAnagrafica.Model.ClientiFornitori();
            v = (GestioneAnagrafica.Model.ClientiFornitori)listView1.SelectedItem;
            if (v == null) return;
            model.Modifica(v.Id);
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Import is offered in debug mode, to licences 859 and 1066, and to licence 1014 only
            // while bridator registry list exists and is still empty.
            if (InfoGlobali.ModalitaDebug || InfoGlobali.LicenzaUso=="859" ||
                InfoGlobali.LicenzaUso=="1066" ||
                (InfoGlobali.LicenzaUso == "1014" && model.ListaClientiFornitori!=null && model.ListaClientiFornitori.Count()==0))
                btnImport.Visibility = Visibility.Visible;
            else btnImport.Visibility = Visibility.Hidden;
            // The shared button panel stays collapsed while the list is shown.
            model.Pannello.Visibility = Visibility.Collapsed;
        }
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            // Empty go-to text skips the lookup; GetCliente resolves StringaVaiA to a record, and
            // that record's index in ListaClientiFornitori is then used as the row index in
            // listView1.
            if (string.IsNullOrEmpty(model.StringaVaiA))
                return;
            var c = model.GetCliente();
            if (c == null) return;
            int i = model.ListaClientiFornitori.IndexOf(c);
            listView1.ScrollIntoView(listView1.Items[i]);
            listView1.SelectedItem = c;
        }
        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            // After the model filters, the list scrolls to the first row, and only when there is a
            // row to scroll to.
            model.FiltraClienti();
            if (listView1.Items.Count == 0) return;
            listView1.ScrollIntoView(listView1.Items[0]);
        }

        /// <summary>
        /// The dialog text is converted to an int and sent to the matching import method; empty
        /// input skips the dialog result, and a number with no matching case does nothing.
        /// </summary>
        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            InputBox ib = new InputBox("Licenza d'uso(842 Cliente Alfa) (843 Cliente Beta) (859 Cliente Gamma) (895 Cliente Delta) (919 Cliente Epsilon) (1014 Cliente Zeta) (1066 Cliente Eta)", Controlli.TipoTexbox.Chiaro, 6);
            ib.ShowDialog();
            if (!string.IsNullOrEmpty(ib.Valore.ToString()))
            {
                int l = Convert.ToInt32(ib.Valore);
                switch (l)
                {
                    case 842: model.Import842();
                        break;
                    case 843: model.Import843();
                        break;
                    case 859: model.Import859();
                        break;
                    case 895: model.Import895();
                        break;
                    case 919: model.Import919();
                        break;
                    case 1014: model.Import1014();
                        break;
                    case 1066: model.Import1066();
                        break;
                }
            }

        }

        /// <summary>
        /// Two Yes/No prompts, each defaulting to Yes, decide whether PartitaIva and CodiceFiscale
        /// join RagionprineVane in the grouping key. The four ifs cover the four answer pairs, so
        /// exactly one of them runs. Groups with more than one record are flattened back into one
        /// list of every record in them.
        /// </summary>
        private void btnDuplicati_Click(object sender, RoutedEventArgs e)
        {
            bool p = false;
            bool pc = false;
            ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> lista = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>();
            MessageBoxResult msgr = MessageBox.Show
                ("Anche partita IVA?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (msgr == MessageBoxResult.Yes)
                p = true;
            MessageBoxResult msgr2 = MessageBox.Show
                ("Anche codice fiscale?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (msgr2 == MessageBoxResult.Yes)
                pc = true;
            // With both answers No, records that share only RagionprineVane are grouped as
            // duplicates, e.g. two "Rossi Srl" entries with different VAT numbers.
            if (!p && !pc)
                lista = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>
                (model.ListaClientiFornitori
                .GroupBy(s => new { s.RagionprineVane })
                .Where(g => g.Count() > 1)
                .SelectMany(grp => grp));
            if (p && pc)
                lista = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>
                (model.ListaClientiFornitori
                .GroupBy(s => new { s.RagionprineVane, s.PartitaIva,s.CodiceFiscale })
                .Where(g => g.Count() > 1)
                .SelectMany(grp => grp));
            if (!p && pc)
                lista = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>
                (model.ListaClientiFornitori
                .GroupBy(s => new { s.RagionprineVane,s.CodiceFiscale})
                .Where(g => g.Count() > 1)
                .SelectMany(grp => grp));
            // For example, two "Bianchi Spa" records with the same PartitaIva but different
            // CodiceFiscale form a group of two here, while with both answers Yes they would fall
            // into separate groups and not be listed.
            if (p && !pc)
                lista = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>
                (model.ListaClientiFornitori
                .GroupBy(s => new { s.RagionprineVane, s.PartitaIva })
                .Where(g => g.Count() > 1)
                .SelectMany(grp => grp));
            // The model's list is replaced by the duplicates sorted by name, so the bound view now
            // shows only those records; when there are no duplicates, the list becomes empty.
            model.ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori>
                (lista.OrderBy(x => x.RagionprineVane));
        }

        /// <summary>
        /// A right click on the duplicates button calls LeggiClifor instead of running the
        /// duplicate search.
        /// </summary>
        private void btnDuplicati_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.LeggiClifor();
        }

        private void btnDestinazione_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaDestinazione();
        }
    }
}
