/*
 * Dialog that shows an imported text and lets the user pick the table entry it should map to.
 * Given a list, it shows a combo of those entries; given null, it switches to a town search over
 * RicercaComuneProvider.ListaComuniNascita. The hiding ShowDialog returns Elemento: null after
 * Annulla, a new entry built from the chosen town after OK in town mode, or whatever Elemento
 * holds in list mode.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniImportazioni.xaml
    /// </summary>
    public partial class WPFPrenotazioniImportazioni : Window
    {
        private Tabelle elemento;
        private ObservableCollection<Tabelle> listaelementi;
        private string testoorigine;
        private Comuni comunecorrente;
        private ObservableCollection<Comuni> listacomuni;

        /// <summary>
        /// No property here raises change notifications, so their values must be in place before
        /// DataContext is assigned in the constructor.
        /// </summary>
        public Tabelle Elemento
        {
            get
            {
                return elemento;
            }
            set
            {
                elemento = value;
            }
        }

        public ObservableCollection<Tabelle> ListaElementi
        {
            get
            {
                return listaelementi;
            }
            set
            {
                listaelementi = value;
            }
        }

        public string TestoOrigine
        {
            get
            {
                return testoorigine;
            }
            set
            {
                testoorigine = value;
            }
        }

        public Visibility VisibilitaCombo { get; set; }

        public Visibility VisibilitaComboricerca { get; set; }

        public Comuni ComuneCorrente
        {
            get
            {
                return comunecorrente;
            }
            set
            {
                comunecorrente = value;
            }
        }

        public ObservableCollection<Comuni> ListaComuni
        {
            get
            {
                return listacomuni;
            }
            set
            {
                listacomuni = value;
            }
        }

        public WPFPrenotazioniImportazioni(ObservableCollection<Tabelle> listaelementi, string testo)
        {
            // Everything the bindings read is set before DataContext = this, because later changes
            // would not reach the UI.
            TestoOrigine = testo;
            ListaElementi = listaelementi;

            // se la lista è null, imposta lista dei comuni
            if (listaelementi == null)
            {
                VisibilitaComboricerca = Visibility.Visible;
                VisibilitaCombo = Visibility.Collapsed;
                ListaComuni = RicercaComuneProvider.ListaComuniNascita;
            }
            else
            {
                VisibilitaComboricerca = Visibility.Collapsed;
                VisibilitaCombo = Visibility.Visible;
            }

            InitializeComponent();

            DataContext = this;
        }

        public Tabelle ShowDialog()
        {
            base.ShowDialog();
            return Elemento;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // In town mode OK builds an entry from the chosen town, with bridator CodiceCatastale as
            // Codice. With no town chosen the result stays unchanged.
            if (ListaElementi == null && ComuneCorrente != null)
            {
                // Example: a town with CodiceCatastale "H501" becomes an entry whose Codice is
                // "H501" and whose Descrizione is the town name.
                Elemento = new Tabelle();
                Elemento.Codice = ComuneCorrente.CodiceCatastale;
                Elemento.Descrizione = ComuneCorrente.Descrizione;
            }
            Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Clearing Elemento makes ShowDialog return null.
            Elemento = null;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtOrigine.Text = TestoOrigine;
            if (ListaElementi != null)
            {
                // List mode expects at least one entry, since the first item is selected and
                // focused.
                cmbElementi.SelectedItem = cmbElementi.Items[0];
                cmbElementi.Focus();
            }
            else
            {
                cbrComuni.Focus();
            }
        }
    }
}
