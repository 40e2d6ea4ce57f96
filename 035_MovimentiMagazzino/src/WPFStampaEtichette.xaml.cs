/*
 * Dialog collecting label-print settings for a list of Etichette: starting row and column,
 * quantity, preview flag, label type and printer. Inizializza takes defaults from the first label
 * and loads label modules from the "ETICH" parameter table. It also lists installed printers
 * sorted by name and preselects one by the module's TipoInterfaccia. The window is its own
 * DataContext. On OK it validates, writes the module id and settings onto every label, passes the
 * list to ControlloPersonalizzazioni.RichiamoMetodo and closes.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaModelStampe.Model;
using System.ComponentModel;
using System.Drawing.Printing;
using LibreriaStampe;

namespace MovimentiMagazzino
{
    public partial class WPFStampaEtichette : Window
    {
        #region Proprietà

        /// <summary>
        /// These lists raise no change notification, so they are filled in Inizializza before the
        /// constructor sets DataContext.
        /// </summary>
        public ObservableCollection<Etichette> ListaEtichette { get; set; }
        public ObservableCollection<ModuliStampa> ListaTipiEtichette { get; set; }
        public ObservableCollection<string> ListaStampanti { get; set; }

        /// <summary>
        /// Riga and Colonna default to 1 and are copied into each label's RigaIniziale and
        /// ColonnaIniziale.
        /// </summary>
        private int riga;
        public int Riga
        {
            get { return riga; }
            set 
            {
                riga = value;
                OnPropertyChanged("Riga");
            }
        }

        private int colonna;
        public int Colonna
        {
            get { return colonna; }
            set
            {
                colonna = value;
                OnPropertyChanged("Colonna");
            }
        }

        private int quantita;
        public int Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        private bool anteprima;
        public bool Anteprima
        {
            get { return anteprima; }
            set
            {
                anteprima = value;
                OnPropertyChanged("Anteprima");
            }
        }

        private string tipoetichetta;
        public string TipoEtichetta
        {
            get { return tipoetichetta; }
            set
            {
                tipoetichetta = value;
                OnPropertyChanged("TipoEtichetta");
            }
        }

        private string nomestampante;
        public string NomeStampante
        {
            get { return nomestampante; }
            set
            {
                nomestampante = value;
                OnPropertyChanged("NomeStampante");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione= value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// The empty delegate means the event always has a handler, so raising it works even with
        /// no subscribers.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        /// <summary>
        /// This constructor binds to itself without calling Inizializza, so the lists and defaults
        /// stay unset.
        /// </summary>
        public WPFStampaEtichette()
        {
            this.InitializeComponent();
            this.DataContext = this;
        }

        public WPFStampaEtichette(ObservableCollection<Etichette> lista)
        {
            this.InitializeComponent();
            Inizializza(lista);
            this.DataContext = this;
        }

        private void Inizializza(ObservableCollection<Etichette> lista)
        {
            ListaEtichette = lista;
            this.Riga = 1;
            this.Colonna = 1;
            // First requires a non-empty list and throws InvalidOperationException otherwise. A
            // stored quantity of 0 becomes 1.
            this.Quantita = lista.First().Quantita;
            if (this.Quantita == 0) this.Quantita = 1;
            this.Anteprima = false;
            this.Descrizione = lista.First().Descrizione;

            this.ListaTipiEtichette = TabellaParametri.LetturaTabella<ModuliStampa>("ETICH", new ModuliStampa());
            // With no modules, TipoEtichetta stays null, which skips the printer preselection
            // below and makes OK return early.
            if (this.ListaTipiEtichette.Count() > 0) this.TipoEtichetta = this.ListaTipiEtichette.First().Descrizione;

            this.ListaStampanti = new ObservableCollection<string>();
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++) ListaStampanti.Add(PrinterSettings.InstalledPrinters[i]);
            // The filled list is replaced by a sorted copy. For example, printers installed as
            // "b", "a" end up as "a", "b".
            this.ListaStampanti = new ObservableCollection<string>(this.ListaStampanti.OrderBy(x => x));

            if (this.TipoEtichetta != null)
            {
                // The module is found by description, so if two modules share one, the first match
                // is used.
                var modulo = this.ListaTipiEtichette.First(y => y.Descrizione == this.TipoEtichetta);
                // FirstOrDefault leaves NomeStampante null when no installed printer name contains
                // the text. Any other TipoInterfaccia leaves it unset.
                if (modulo.TipoInterfaccia == "ZE") this.NomeStampante = this.ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("zdesi"));
                if (modulo.TipoInterfaccia == "TO") this.NomeStampante = this.ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("toshiba"));
            }
        }


        #region Eventi

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtRiga.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // OK does nothing when Riga, Colonna or Quantita is zero or no label type is chosen.
            // For example, Riga 2 with Colonna 0 returns and the window stays open. Negative
            // values are not caught by this check.
            if (!(Riga != 0 && Colonna != 0 && Quantita != 0) || string.IsNullOrEmpty(TipoEtichetta)) return;

            this.DialogResult = true;

            // Every label receives the same module id, the one whose description matches the
            // chosen type.
            var MyIdModulo = this.ListaTipiEtichette.First(y => y.Descrizione == this.TipoEtichetta).Id;
            foreach (var item in this.ListaEtichette)
            {
                item.IdModulo = MyIdModulo;
                item.Anteprima = Anteprima;
                item.NomeStampante = this.NomeStampante;
                item.RigaIniziale = Riga;
                item.ColonnaIniziale = Colonna;
                // Quantity and description are copied only for a single label; with several labels
                // each keeps bridator own.
                if (this.ListaEtichette.Count() == 1)
                {
                    item.Quantita = Quantita;
                    item.Descrizione = this.Descrizione;
                }
            }

            // The window and the updated list are handed to RichiamoMetodo with the names
            // "Etichette" and "StampaEtichette". The window closes only after that call returns.
            ControlloPersonalizzazioni.RichiamoMetodo(this, this.ListaEtichette, "Etichette", "StampaEtichette");

            this.Close();
        }

        #endregion
    }
}
