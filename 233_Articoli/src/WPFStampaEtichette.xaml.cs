/*
 * Collects the print settings for a list of labels and then hands that list to
 * ControlloPersonalizzazioni.RichiamoMetodo under "Etichette" and "StampaEtichette". The settings
 * are the start row and column, quantity, preview, label type, printer and description. The window
 * is its own binding source: label types come from the "ETICH" parameter table and printers from
 * those installed, sorted by name. On OK the settings are written onto every label in the list.
 */
using LibreriaModelStampe.Model;
using System;
using System.Drawing.Printing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using Libreria;
using LibreriaStampe;
using System.Collections.ObjectModel;
using System.Windows.Controls;

namespace Articoli
{
    // =======================
    // FORM STAMPA ETICHETTE
    // =======================
    public partial class WPFStampaEtichette : Window
    {
        public ObservableCollection<Etichette> ListaEtichette { get; set; }
        public ObservableCollection<ModuliStampa> ListaTipiEtichette { get; set; }
        public ObservableCollection<string> ListaStampanti { get; set; }

        private int riga;
        /// <summary>
        /// Each setter raises PropertyChanged every time, even when the value does not change.
        /// </summary>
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
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Starts with an empty handler, so the event is never null.
        /// </summary>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged = (c, e) => { };

        public WPFStampaEtichette()
        {
            InitializeComponent();
            this.DataContext = this;
        }

        /// <summary>
        /// The list must hold at least one label, because bridator first item seeds quantity and
        /// description.
        /// </summary>
        public WPFStampaEtichette(ObservableCollection<Etichette> lista)
        {
            InitializeComponent();
            // Runs before DataContext is set, because the lists raise no change notification and
            // the bindings must find them already filled.
            Inizializza(lista);
            this.DataContext = this;
        }

        private void Inizializza(ObservableCollection<Etichette> lista)
        {
            // The collection is new but holds the caller's Etichette objects, so the changes made
            // on OK reach the caller's items.
            ListaEtichette = new ObservableCollection<Etichette>(lista);
            Riga = 1;
            Colonna = 1;
            // First throws on an empty list. A stored quantity of 0 becomes 1, while 5 stays 5.
            Quantita = lista.First().Quantita;
            if (Quantita == 0) Quantita = 1;
            Anteprima = false;
            Descrizione = lista.First().Descrizione;
            ListaTipiEtichette = TabellaParametri.LetturaTabella("ETICH", new ModuliStampa());
            // With an empty table TipoEtichetta stays null, and OK will then refuse to print.
            if (ListaTipiEtichette.Count() > 0) TipoEtichetta = ListaTipiEtichette.First().Descrizione;
            ListaStampanti = new ObservableCollection<string>();
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++) ListaStampanti.Add(PrinterSettings.InstalledPrinters[i]);
            // Rebuilt in alphabetical order.
            ListaStampanti = new ObservableCollection<string>(ListaStampanti.OrderBy(x => x));
            if (TipoEtichetta != null)
            {
                // A match always exists, because TipoEtichetta was taken from this same list; if
                // two types share a description, the first is used.
                ModuliStampa entModS = ListaTipiEtichette.First(y => y.Descrizione == TipoEtichetta);
                // Type "ZE" selects the first printer whose lower-cased name contains "zdesi", and
                // "TO" one containing "toshiba". For any other code, or when no printer matches,
                // NomeStampante stays null.
                if (entModS.TipoInterfaccia == "ZE") NomeStampante = ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("zdesi"));
                if (entModS.TipoInterfaccia == "TO") NomeStampante = ListaStampanti.FirstOrDefault(x => x.ToLower().Contains("toshiba"));
            }
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtRiga.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // With a zero row, column or quantity, or no label type, the click is ignored and the
            // window stays open; negative values pass.
            if (Riga == 0 || Colonna == 0 || Quantita == 0 || string.IsNullOrEmpty(TipoEtichetta)) return;
            DialogResult = true;
            // The module Id is found by description, so the first entry wins if descriptions
            // repeat.
            int idmodulo = ListaTipiEtichette.First(y => y.Descrizione == TipoEtichetta).Id;
            foreach (Etichette ent in ListaEtichette)
            {
                ent.IdModulo = idmodulo;
                ent.Anteprima = Anteprima;
                ent.NomeStampante = NomeStampante;
                ent.RigaIniziale = Riga;
                ent.ColonnaIniziale = Colonna;
                ent.Quantita = Quantita;
                // The edited description is copied only when a single label is printed; with
                // several labels each keeps bridator own.
                if (ListaEtichette.Count() == 1) ent.Descrizione = Descrizione;
            }
            // Runs after every label has been updated and before the window closes.
            ControlloPersonalizzazioni.RichiamoMetodo(this, ListaEtichette, "Etichette", "StampaEtichette");
            this.Close();
        }
    }
}
