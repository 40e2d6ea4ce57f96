/*
 * Label-printing dialog that receives a list of labels and offers label formats read from a
 * parameter table, plus the installed printers. On OK it writes the chosen format, printer, start
 * row and column, quantity and preview choice onto every label. It then hands the list to a print
 * routine reached through RichiamoMetodo. The window is its own data context, and its settable
 * fields raise property-changed events. A default printer is picked from the first format's
 * interface type.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;

using System.Collections.ObjectModel;

using Libreria;
using LibreriaStampe;

namespace InterrogazioneListini
{
    /// <summary>
    /// Logica di interazione per WPFStampaEtichette.xaml
    /// </summary>
    public partial class WPFStampaEtichette : Window
    {
        /// <summary>
        /// Labels to print, set only by the list constructor and changed in place when OK is
        /// pressed.
        /// </summary>
        public ObservableCollection<Etichette> ListaEtichette { get; set; }
        public ObservableCollection<ModuliStampa> ListaTipiEtichette { get; set; }
        public ObservableCollection<string> ListaStampanti { get; set; }

        int riga;
        public int Riga
        {
            get { return riga; }
            set { riga = value; OnPropertyChanged("Riga"); }
        }

        int colonna;
        public int Colonna
        {
            get { return colonna; }
            set { colonna = value; OnPropertyChanged("Colonna"); }
        }

        int quantita;
        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        bool anteprima;
        public bool Anteprima
        {
            get { return anteprima; }
            set { anteprima = value; OnPropertyChanged("Anteprima"); }
        }

        string tipoetichetta;
        public string TipoEtichetta
        {
            get { return tipoetichetta; }
            set { tipoetichetta = value; OnPropertyChanged("TipoEtichetta"); }
        }

        string nomestampante;
        public string NomeStampante
        {
            get { return nomestampante; }
            set { nomestampante = value; OnPropertyChanged("NomeStampante"); }
        }

        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        #region === INotifyProperty ===

        /// <summary>
        /// The event starts with an empty handler, so it is not null and the check below passes
        /// unless that handler is removed.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        public WPFStampaEtichette()
        {
            InitializeComponent();
            this.DataContext = this;
        }

        public WPFStampaEtichette(ObservableCollection<Etichette> lista)
        {
            InitializeComponent();
            // The lists are filled before DataContext is set, so bindings first read populated
            // values.
            Inizializza(lista);
            this.DataContext = this;
        }

        void Inizializza(ObservableCollection<Etichette> lista)
        {
            ListaEtichette = lista;
            Riga = 1;
            Colonna = 1;
            Quantita = 1;
            Anteprima = false;
            // The list must hold at least one label, because First throws on an empty sequence.
            Descrizione = (lista.First()).Descrizione;

            // Formats come from the parameter table under the code "ETICH"; the first one becomes
            // the default choice.
            ListaTipiEtichette = TabellaParametri.LetturaTabella("ETICH", new ModuliStampa());
            if (ListaTipiEtichette.Count() > 0)
                TipoEtichetta = ListaTipiEtichette.First().Descrizione;

            ListaStampanti = new ObservableCollection<string>();
            // Installed printer names are copied one by one, then replaced by a new collection
            // sorted alphabetically.
            for (int i = 0; i < System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count; i++)
                ListaStampanti.Add(System.Drawing.Printing.PrinterSettings.InstalledPrinters[i]);

            ListaStampanti = new ObservableCollection<string>(ListaStampanti.OrderBy(x => x));

            // Only the interface types "ZE" and "TO" preselect a printer, by a lower-case
            // substring match on its name. If no name matches, NomeStampante is null.
            if (TipoEtichetta != null)
            {
                ModuliStampa moduli = ListaTipiEtichette.First(y => y.Descrizione == TipoEtichetta);
                if (moduli.TipoInterfaccia == "ZE")
                    NomeStampante = ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("zdesi"));

                if (moduli.TipoInterfaccia == "TO")
                    NomeStampante = ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("toshiba"));
            }
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbEtichetta.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // With no format chosen, the click does nothing and the dialog stays open.
            if (string.IsNullOrEmpty(TipoEtichetta)) return;

            DialogResult = true;
            // The format id is found by description, so if two formats share a description, the
            // first one is used.
            int idmodulo = ListaTipiEtichette.First(y => y.Descrizione == TipoEtichetta).Id;

            foreach (Etichette item in ListaEtichette)
            {
                item.IdModulo = idmodulo;
                item.Anteprima = Anteprima;
                item.NomeStampante = NomeStampante;
                item.RigaIniziale = Riga;
                item.ColonnaIniziale = Colonna;
                item.Quantita = Quantita;
                // The edited description is copied only when exactly one label is printed; with
                // several labels, each keeps its own.
                if (ListaEtichette.Count() == 1) item.Descrizione = Descrizione;
            }

            // Printing is invoked by name through RichiamoMetodo, with this window, the updated
            // labels and the strings "Etichette" and "StampaEtichette".
            ControlloPersonalizzazioni.RichiamoMetodo(this, ListaEtichette, "Etichette", "StampaEtichette");

            Close();
        }
    }
}
