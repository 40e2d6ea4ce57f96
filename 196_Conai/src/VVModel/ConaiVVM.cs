/*
 * View model shared by the page, the start control and the tables control. The constructor loads
 * the current company, the warehouse data and two code tables: the table types, with an extra "VA"
 * entry, and the materials. Choosing a table type shows the materials with the same Sottotipo. For
 * "VA" it instead reads contribution rows from the "CONAIVAL" parameter table, and new, save, edit
 * and delete work only in that case. Pannello must be set before CreaPannello, and UCCT must be
 * set before any method that touches its controls.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Conai.DataAccess;
using Controlli;
using Libreria;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;

namespace Conai.VVModel
{
    public class ConaiVVM : ZENRELORModel
    {
        ConaiProvider provider;
        /// <summary>
        /// Navigation stack created by the page and passed to InfoPage.CambiaPage.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public UCConaiTabelle UCCT;

        public PannelloBottoni Pannello { get; set; }
        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino { get; set; }

        private ContributoConai contributoconai;
        public ContributoConai ContributoConai
        {
            get { return contributoconai; }
            set
            {
                contributoconai = value;
                OnPropertyChanged("ContributoConai");
            }
        }
        /// <summary>
        /// True while ContributoConai is open for entry. NuovoContributo and ModificaContribut set
        /// it, and a table change or a successful save clears it.
        /// </summary>
        private bool swcontributo;
        public bool swContributo
        {
            get { return swcontributo; }
            set
            {
                swcontributo = value;
                OnPropertyChanged("swContributo");
            }
        }
        private DateTime dalladata;
        public DateTime DallaData
        {
            get { return dalladata; }
            set
            {
                dalladata = value;
                OnPropertyChanged("DallaData");
            }
        }
        private DateTime alladata;
        public DateTime AllaData
        {
            get { return alladata; }
            set
            {
                alladata = value;
                OnPropertyChanged("AllaData");
            }
        }
        private Tabelle tipotabella;
        public Tabelle TipoTabella
        {
            get { return tipotabella; }
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }

        public ObservableCollection<Tabelle> ListaConaiTipo { get; set; }
        public ObservableCollection<Tabelle> ListaConaiMateriale { get; set; }

        private ObservableCollection<Tabelle> listaconaitipomateriale;
        public ObservableCollection<Tabelle> ListaConaiTipoMateriale
        {
            get { return listaconaitipomateriale; }
            set
            {
                listaconaitipomateriale = value;
                OnPropertyChanged("ListaConaiTipoMateriale");
            }
        }

        private ObservableCollection<ContributoConai> listacontributoconai;
        public ObservableCollection<ContributoConai> ListaContributoConai
        {
            get { return listacontributoconai; }
            set
            {
                listacontributoconai = value;
                OnPropertyChanged("ListaContributoConai");
            }
        }

        public ConaiVVM(ConaiProvider provider)
        {
            this.provider = provider;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ListaConaiTipo = GestoreTabelle.GetTabelle(144, ValoreNullo.Si);
            // Inserting at Count appends, so "VA" is always the last type. It does not come from
            // table 144, and choosing it switches to contribution values.
            ListaConaiTipo.Insert(ListaConaiTipo.Count, new Tabelle { Codice = "VA", Descrizione = "Valori contributo ambientale" });

            ListaConaiMateriale = GestoreTabelle.GetTabelle(145, ValoreNullo.Si);
        }

        public void VisualizzaTabella()
        {
            ListaConaiTipoMateriale = new ObservableCollection<Tabelle>();
            ListaContributoConai = new ObservableCollection<ContributoConai>();

            ContributoConai = new ContributoConai();
            swContributo = false;

            // Materials are filtered by the Sottotipo of the chosen type and sorted by Codice.
            if (TipoTabella.Codice != "VA")
                ListaConaiTipoMateriale = new ObservableCollection<Tabelle>(ListaConaiMateriale.Where(x => x.Sottotipo == TipoTabella.Sottotipo ).OrderBy(o => o.Codice));
            else
                LeggiContributi();

            // Both lists get the newly created collections assigned directly here.
            UCCT.lstTabella.ItemsSource = ListaConaiTipoMateriale;
            UCCT.lstContributi.ItemsSource = ListaContributoConai;
        }

        private void LeggiContributi()
        {
            ListaContributoConai = TabellaParametri.LetturaTabella<ContributoConai>("CONAIVAL", new ContributoConai());
            foreach (var item in ListaContributoConai)
            {
                // Codice packs two parts: characters 0 to 9 hold the padded type and characters 10
                // to 19 hold the date text. Example: "PL        01/03/2024" gives type "PL" and
                // the date parsed from "01/03/2024" in the current culture. A Codice shorter than
                // 20 characters makes Substring throw.
                item.TipoMateriale = item.Codice.Substring(0, 10).Trim();
                item.DataDecorrenza = Convert.ToDateTime(item.Codice.Substring(10, 10));
                // First throws if a stored type code is not in ListaConaiTipo.
                item.DescrizioneTipo = ListaConaiTipo.First(x => x.Codice == item.TipoMateriale).Descrizione;
            }
        }

        internal void NuovoContributo()
        {
            if (TipoTabella.Codice != "VA")
                return;
            ContributoConai = new ContributoConai();
            swContributo = true;
            UCCT.cmbTipo.Focus();
        }

        internal void AggiornaContributo()
        {
            if (TipoTabella.Codice != "VA")
                return;

            // A row is a duplicate when it has the same type and date but a different Id.
            // Excluding the current Id lets an edited row be saved over itself.
            if (ListaContributoConai.Count(x => x.TipoMateriale == ContributoConai.TipoMateriale && x.DataDecorrenza == ContributoConai.DataDecorrenza && x.Id != ContributoConai.Id) != 0)
            {
                MessageBox.Show("Valore già inserito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The key mirrors what LeggiContributi parses: the type padded to 10 characters, then
            // the short date. Example: "PL" and 1 March 2024 in a dd/MM/yyyy culture give "PL
            // 01/03/2024".
            ContributoConai.Codice = ContributoConai.TipoMateriale.PadRight(10) + ContributoConai.DataDecorrenza.ToShortDateString();

            // The list is reloaded and the entry reset only on success. On failure the entered
            // values stay in place.
            if (TabellaParametri.AggiornaTabella(ContributoConai, "CONAIVAL"))
            {
                LeggiContributi();
                UCCT.lstContributi.ItemsSource = ListaContributoConai;
                ContributoConai = new ContributoConai();
                swContributo = false;
            }

        }

        public void ModificaContribut(ContributoConai tabellaselezionata)
        {
            if (TipoTabella.Codice != "VA")
                return;
            if (tabellaselezionata == null)
                return;
            // Edits the instance held in ListaContributoConai with the same Id, so the duplicate
            // check in AggiornaContributo skips it. First throws if no row has that Id.
            ContributoConai = ListaContributoConai.First(x => x.Id == tabellaselezionata.Id);
            swContributo = true;
            UCCT.cmbTipo.Focus();
        }

        internal void CancellaContributo()
        {
            // Id 0 means the row was never saved, so there is nothing to delete.
            if (TipoTabella.Codice != "VA" || ContributoConai.Id == 0)
                return;

            // No is the default button, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (TabellaParametri.CancellaTabella(ContributoConai.Id))
            {
                LeggiContributi();
                UCCT.lstContributi.ItemsSource = ListaContributoConai;
                ContributoConai = new ContributoConai();
            }
        }

        internal void CreaPannello()
        {
            // Clears the panel's buttons, shows it again if it was collapsed, and adds only the
            // Tabelle button, with RichiamoTabelle as its action.
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";           
            Pannello.AggiungiBottone("Tabelle", RichiamoTabelle);
        }

        /// <summary>
        /// Selects the first table type and shows the materials of bridator subtype, then switches to
        /// the tables control.
        /// </summary>
        void RichiamoTabelle()
        {
            ListaConaiTipoMateriale = new ObservableCollection<Tabelle>();
            ListaContributoConai = new ObservableCollection<ContributoConai>();
            ContributoConai = new ContributoConai();
            swContributo = false;

            // The list is never empty here, because the constructor always appends the "VA" entry.
            TipoTabella = ListaConaiTipo.First();
            ListaConaiTipoMateriale = new ObservableCollection<Tabelle>(ListaConaiMateriale.Where(x => x.Sottotipo == TipoTabella.Sottotipo).OrderBy(o => o.Codice));

            InfoPage.CambiaPage<UCConaiTabelle>(ListaUC, this);
        }

    }
}
