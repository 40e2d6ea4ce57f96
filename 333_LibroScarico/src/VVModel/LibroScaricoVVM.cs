/*
 * Drives the meal and occupancy print screen. The constructor loads structures, agencies and
 * markets from the provider, sets the working date and some licence-based defaults, and fills the
 * four print types. The bound flags are read only when a print starts. Stampa picks the method for
 * the selected type; each method passes the filters to the provider's CalcolaDati, reads the
 * results with a matching Get method, reshapes the rows and hands them with named parameters to an
 * ElsatixRepo viewer. Every print reads StrutturaFiltro and TipoStampa, which the constructor
 * sets. StampaColazioni is a separate entry point that lays breakfast rooms out on a grid.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibroScarico.DataAccess;
using LibroScarico.Model;
using LibreriaHotel.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaHotel;


namespace LibroScarico.VVModel
{
    /// <summary>
    /// View model behind the meal and occupancy report screen: holds the print options and filters
    /// bound by the view and sends each print type to bridator report.
    /// </summary>
    public class LibroScaricoVVM : ZENRELORModel
    {
        #region Parametri

        #region Checkbox
        bool swseparagruppi = false;
        public bool swSeparaGruppi
        {
            get { return swseparagruppi; }
            set
            {
                swseparagruppi = value;
                // Setting the other flag to false can never loop back here, since the other setter
                // only writes when bridator new value is true.
                if (swseparagruppi)
                    swUnificaNonEffettivi = false;
                OnPropertyChanged(nameof(swSeparaGruppi));
            }
        }
        bool swevidenziaarrivi = false;
        public bool swEvidenziaArrivi
        {
            get { return swevidenziaarrivi; }
            set
            {
                swevidenziaarrivi = value;
                OnPropertyChanged(nameof(swEvidenziaArrivi));
            }
        }
        bool swraggruppaagenzie = false;
        public bool swRaggruppaAgenzie
        {
            get { return swraggruppaagenzie; }
            set
            {
                swraggruppaagenzie = value;
                OnPropertyChanged(nameof(swRaggruppaAgenzie));
            }
        }
        bool swraggruppatui = false;
        public bool swRaggruppaTUI
        {
            get { return swraggruppatui; }
            set
            {
                swraggruppatui = value;
                OnPropertyChanged(nameof(swRaggruppaTUI));
            }
        }
        #endregion

        #region Filtri
        /// <summary>
        /// Set once in the constructor and used by every print method.
        /// </summary>
        LibroScaricoProvider provider;
        /// <summary>
        /// Read in the constructor only for its DataLavoro, which becomes the initial DataFiltro.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged(nameof(StrutturaFiltro));
            }
        }
        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged(nameof(ListaStrutture));
            }
        }
        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaagenzie;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaAgenzie
        {
            get { return listaagenzie; }
            set
            {
                listaagenzie = value;
                OnPropertyChanged(nameof(ListaAgenzie));
            }
        }
        /// <summary>
        /// Passed to CalcolaDati as the whole table entry, not just a code. It starts null, because
        /// the constructor never sets it.
        /// </summary>
        Libreria.GestioneTabelle.Tabelle agenziafiltro;
        public Libreria.GestioneTabelle.Tabelle AgenziaFiltro
        {
            get { return agenziafiltro; }
            set
            {
                agenziafiltro = value;
                OnPropertyChanged(nameof(AgenziaFiltro));
            }
        }
        /// <summary>
        /// Anchor date for every print: the day of the daily prints, the first of seven days in the
        /// weekly print, and the month of the monthly print (a 30-day window starting on it for
        /// licence code 713).
        /// </summary>
        DateTime datafiltro;
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                OnPropertyChanged(nameof(DataFiltro));
            }
        }
        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged(nameof(ListaTipiStampa));
            }
        }
        /// <summary>
        /// Its Codice selects the branch in Stampa and is also the first argument of every
        /// CalcolaDati call.
        /// </summary>
        Libreria.GestioneTabelle.Tabelle tipostampa;
        public Libreria.GestioneTabelle.Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged(nameof(TipoStampa));
            }
        }
        #endregion

        #region Aggregazione
        bool swunificanoneffettivi = false;
        public bool swUnificaNonEffettivi
        {
            get { return swunificanoneffettivi; }
            set
            {
                swunificanoneffettivi = value;
                // Unifying and separating groups are exclusive. Turning this on clears
                // swSeparaGruppi, whose setter writes back only on true, so the chain stops after
                // one step.
                if (swunificanoneffettivi)
                    swSeparaGruppi = false;
                OnPropertyChanged(nameof(swUnificaNonEffettivi));
            }
        }
        #endregion

        #region Esclusioni
        bool swescludipartiti = false;
        public bool swEscludiPartiti
        {
            get { return swescludipartiti; }
            set
            {
                swescludipartiti = value;
                OnPropertyChanged(nameof(swEscludiPartiti));
            }
        }
        bool swescludipartenze = false;
        public bool swEscludiPartenze
        {
            get { return swescludipartenze; }
            set
            {
                swescludipartenze = value;
                OnPropertyChanged(nameof(swEscludiPartenze));
            }
        }
        #endregion

        #region Settimanale
        bool swdettaglioindividuali;
        public bool swDettaglioIndividuali
        {
            get { return swdettaglioindividuali; }
            set
            {
                swdettaglioindividuali = value;
                OnPropertyChanged(nameof(swDettaglioIndividuali));
            }
        }
        #endregion

        #region Dose
        bool swescludiprivati = false;
        public bool swEscludiPrivati
        {
            get { return swescludiprivati; }
            set
            {
                swescludiprivati = value;
                OnPropertyChanged(nameof(swEscludiPrivati));
            }
        }
        #endregion

        #region Visualizzazione
        bool swseparaeffettivi = false;
        public bool swSeparaEffettivi
        {
            get { return swseparaeffettivi; }
            set
            {
                swseparaeffettivi = value;
                OnPropertyChanged(nameof(swSeparaEffettivi));
            }
        }
        #endregion

        #region CollectionGiornaliero
        ObservableCollection<DatoGiornaliero> datigiornalieri = new ObservableCollection<DatoGiornaliero>();
        public ObservableCollection<DatoGiornaliero> DatiGiornalieri
        {
            get { return datigiornalieri; }
            set
            {
                datigiornalieri = value;
                OnPropertyChanged(nameof(DatiGiornalieri));
            }
        }
        bool swnoteindividuali = false;
        public bool swNoteIndividuali
        {
            get { return swnoteindividuali; }
            set
            {
                swnoteindividuali = value;
                OnPropertyChanged(nameof(swNoteIndividuali));
            }
        }
        bool swnotecompleanni = false;
        public bool swNoteCompleanni
        {
            get { return swnotecompleanni; }
            set
            {
                swnotecompleanni = value;
                OnPropertyChanged(nameof(swNoteCompleanni));
            }
        }
        bool swcolonneminori = false;
        public bool swColonneMinori
        {
            get { return swcolonneminori; }
            set
            {
                swcolonneminori = value;
                OnPropertyChanged(nameof(swColonneMinori));
            }
        }
        /// <summary>
        /// The daily and weekly prints also set this whenever any basket lunch is counted, so the
        /// column can appear without the user ticking it.
        /// </summary>
        bool swcolonnacestini = false;
        public bool swColonnaCestini
        {
            get { return swcolonnacestini; }
            set
            {
                swcolonnacestini = value;
                OnPropertyChanged(nameof(swColonnaCestini));
            }
        }
        bool swsottraiminori = false;
        public bool swSottraiMinori
        {
            get { return swsottraiminori; }
            set
            {
                swsottraiminori = value;
                OnPropertyChanged(nameof(swSottraiMinori));
            }
        }
        /// <summary>
        /// This is the only option that starts enabled. The weekly print refuses to run while both
        /// this and swSottraiMinori are on, so a user who enables minors for that print must clear
        /// this first.
        /// </summary>
        bool swsottraiinfanti = true;
        public bool swSottraiInfanti
        {
            get { return swsottraiinfanti; }
            set
            {
                swsottraiinfanti = value;
                OnPropertyChanged(nameof(swSottraiInfanti));
            }
        }
        bool swsottraipasticonsumati = false;
        public bool swSottraiPastiConsumati
        {
            get { return swsottraipasticonsumati; }
            set
            {
                swsottraipasticonsumati = value;
                OnPropertyChanged(nameof(swSottraiPastiConsumati));
            }
        }
        bool swescludinopasti = false;
        public bool swEscludiNoPasti
        {
            get { return swescludinopasti; }
            set
            {
                swescludinopasti = value;
                OnPropertyChanged(nameof(swEscludiNoPasti));
            }
        }
        /// <summary>
        /// Makes the daily sort put Progressivo first. The constructor turns it on for licence code
        /// 84.
        /// </summary>
        bool swordineprogressivocamera = false;
        public bool swOrdineProgressivoCamera
        {
            get { return swordineprogressivocamera; }
            set
            {
                swordineprogressivocamera = value;
                OnPropertyChanged(nameof(swOrdineProgressivoCamera));
            }
        }
        /// <summary>
        /// Used only by the daily print, which keeps just the rows whose DataArrivo equals
        /// DataFiltro, before its empty-data check.
        /// </summary>
        bool swsoloarrivi = false;
        public bool swSoloArrivi
        {
            get { return swsoloarrivi; }
            set
            {
                swsoloarrivi = value;
                OnPropertyChanged(nameof(swSoloArrivi));
            }
        }
        #endregion

        #region merc. applicativi
        /// <summary>
        /// Loaded by the constructor and passed to every CalcolaDati call.
        /// </summary>
        ObservableCollection<Canali> listamercatistampa;
        public ObservableCollection<Canali> ListaMercatiStampa
        {
            get { return listamercatistampa; }
            set
            {
                listamercatistampa = value;
                OnPropertyChanged(nameof(ListaMercatiStampa));
            }
        }
        #endregion

        #endregion

        #region Costruttore
        public LibroScaricoVVM(LibroScaricoProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataFiltro = DatiGeneraliHotel.DataLavoro;
            ListaStrutture = this.provider.CaricaStrutture();
            // The Id 0 "TUTTE" entry is appended only when at least two structures are loaded, so
            // it always ends up last. With three structures it becomes the fourth item, and the
            // default stays the first real structure.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture.FirstOrDefault();
            // The current structure from InfoGlobali replaces the first entry when its id is
            // non-null, non-zero and present in the list; otherwise the first entry stays
            // selected.
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // The codes G, S, M and A are exactly the cases matched in Stampa, so a new print type
            // needs a matching branch there. G is the default.
            ListaTipiStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "G", Descrizione = "Giornaliero" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Settimanale" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Mensile" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Giornaliero Sale" });
            TipoStampa = ListaTipiStampa.First();
            ListaAgenzie = provider.GetAgenzie();
            // These licence codes only change starting values; the user can still toggle the
            // options before printing.
            if (InfoGlobali.LicenzaUso == "615")
                swColonneMinori = true;
            if (InfoGlobali.LicenzaUso == "426")
                swNoteCompleanni = true;

            if (InfoGlobali.LicenzaUso == "84")
                swOrdineProgressivoCamera = true;
            ListaMercatiStampa = provider.CaricaMercati();
        }
        #endregion

        #region Stampa


        /// <summary>
        /// Passes an empty printer name, so the daily prints open the viewer window instead of
        /// printing directly. The weekly and monthly prints open it in every case.
        /// </summary>
        internal void Stampa()
        {
            Stampa("", 0, false);
        }

        public void Stampa(string nomestampante, short numerocopie, bool swanteprima)
        {
            // Helpers that stop with a message return here, so the arrow cursor is restored after
            // an empty result too. A code outside G, S, M and A prints nothing.
            Mouse.OverrideCursor = Cursors.Wait;
            switch (TipoStampa.Codice)
            {
                case "G":
                    stampaGiornaliero(nomestampante, numerocopie, swanteprima);
                    break;
                case "S":
                    stampaSettimanale();
                    break;
                case "M":
                    stampaMensile();
                    break;
                case "A":
                    stampaGiornalieroSale(nomestampante, numerocopie, swanteprima);
                    break;
            }
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void stampaGiornaliero(string nomestampante, short numerocopie, bool swanteprima)
        {
            ObservableCollection<DatoGiornaliero> list;
            ObservableCollection<DatoCasa> listac = new ObservableCollection<DatoCasa>();
            // This is the only CalcolaDati call that passes swEscludiPartenze. The provider
            // receives the current filters here before the daily lists are read from it.
            provider.CalcolaDati(TipoStampa.Codice, StrutturaFiltro.Id, AgenziaFiltro, DataFiltro, swEscludiPartiti, swEscludiPrivati, swSottraiMinori, swEscludiNoPasti, swSottraiInfanti, swSottraiPastiConsumati, swEvidenziaArrivi, ListaMercatiStampa, swEscludiPartenze);
            // Fills two collections through out parameters: the room rows and the sala rows. Both
            // feed the report.
            provider.GetDatiGiornalieri(out list, out ObservableCollection<DatoGiornalieroSala> datigiornalierisala, swUnificaNonEffettivi, swRaggruppaAgenzie, swRaggruppaTUI, swSeparaGruppi, swEvidenziaArrivi);
            if (swSoloArrivi)
            {
                list = new ObservableCollection<DatoGiornaliero>(list.Where(z => z.DataArrivo == DataFiltro));
            }
            // Printing goes ahead when either list has rows, so a day with only sala data still
            // prints.
            if (list.Count == 0 && datigiornalierisala.Count == 0)
            {
                MessageBox.Show("Nessun dato per i filtri inseriti");
                return;
            }
            // For licence code 862 the user chooses whether to merge sala rows. Cancel aborts the
            // print, No keeps the rows as they are, and Yes merges them.
            if (InfoGlobali.LicenzaUso == "862" && datigiornalierisala.Count() > 0)
            {
                MessageBoxResult q = MessageBox.Show("Raggruppo i dati delle sale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (q == MessageBoxResult.Cancel)
                    return;
                if (q == MessageBoxResult.Yes)
                {
                    // Rows with the same Descrizione collapse into one row with summed Ospiti; for
                    // example, two "Sala A" rows with 10 and 5 guests become one row of 15. The
                    // new rows carry only those two fields.
                    var raggruppato = datigiornalierisala.GroupBy(p => p.Descrizione).Select(g => new { key = g.Key, Ospiti = g.Sum(p => p.Ospiti) });
                    datigiornalierisala = new ObservableCollection<DatoGiornalieroSala>();
                    foreach (var o in raggruppato)
                        datigiornalierisala.Add(new DatoGiornalieroSala { Descrizione = o.key, Ospiti = o.Ospiti });
                }
            }
            // Rows with equal Ordine fall back to Camera. With swOrdineProgressivoCamera the list
            // is sorted again so that Progressivo leads and the earlier keys only break ties.
            list = new ObservableCollection<DatoGiornaliero>(list.OrderBy(x => x.Ordine).ThenBy(s => s.Camera));
            if (swOrdineProgressivoCamera)
                list = new ObservableCollection<DatoGiornaliero>(list.OrderBy(x => x.Progressivo).ThenBy(s => s.Ordine).ThenBy(s => s.Camera));
            List<object> ro = null;
            // In the split view, rows arriving on DataFiltro move out of list: each is copied with
            // CopiaProprieta into a new DatoCasa and collected in listac, and list keeps everyone
            // else.
            if (swEvidenziaArrivi)
            {
                var listag = new ObservableCollection<DatoGiornaliero>(list);
                list = new ObservableCollection<DatoGiornaliero>(listag.Where(x => x.DataArrivo != DataFiltro));
                foreach (var o in listag.Where(x => x.DataArrivo == DataFiltro))
                {
                    DatoCasa dc = new DatoCasa();
                    Libreria.GestioneDB.CopiaProprieta(o, dc);
                    listac.Add(dc);
                }
                // The split layout receives three collections and the plain layout two; the
                // position of each collection in ro is what the report gets.
                ro = new List<object> { list, listac, datigiornalierisala };
            }
            else
                ro = new List<object> { list, datigiornalierisala };
            var parametri = new List<ParametriReport>();
            parametri.Add(new ParametriReport { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            parametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            parametri.Add(new ParametriReport { Nome = "swCM", Valore = swColonneMinori ? "S" : "N" });
            parametri.Add(new ParametriReport { Nome = "swNoteColorate", Valore = InfoGlobali.LicenzaUso == "615" ? "S" : "N" });
            // listac is empty unless the view is split, so its sum adds 0. Any basket lunch, such
            // as 2 in list and 0 in listac, forces the basket column on before swCC is written.
            if (list.Sum(x => x.LunchCestino) + listac.Sum(x => x.LunchCestino) != 0)
                swColonnaCestini = true;
            parametri.Add(new ParametriReport { Nome = "swCC", Valore = swColonnaCestini ? "S" : "N" });
            ElsatixRepo viewer;
            // The plain layout uses Giornaliero.rdlc. The split layout uses GiornalieroScisso.rdlc
            // and also gets whole-day totals.
            if (!swEvidenziaArrivi)
                viewer = new ElsatixRepo("LibroScarico", ro, "Giornaliero.rdlc", parametri, true, "GiornalieroSala");
            else
            {
                // Totals sum both lists, since the split report shows each part on bridator own; for
                // example 40 present in the house plus 6 arriving gives TotP "46".
                parametri.Add(new ParametriReport { Nome = "TotP", Valore = (list.Sum(x => x.Presenti) + listac.Sum(x => x.Presenti)).ToString() });
                // The remaining totals follow the same two-list sum for lunch, breakfast, dinner,
                // basket lunches and the three minor columns.
                parametri.Add(new ParametriReport { Nome = "TotL", Valore = (list.Sum(x => x.Lunch) + listac.Sum(x => x.Lunch)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotB", Valore = (list.Sum(x => x.Breakfast) + listac.Sum(x => x.Breakfast)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotD", Valore = (list.Sum(x => x.Dinner) + listac.Sum(x => x.Dinner)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotC", Valore = (list.Sum(x => x.LunchCestino) + listac.Sum(x => x.LunchCestino)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotMI", Valore = (list.Sum(x => x.Infanti) + listac.Sum(x => x.Infanti)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotMB", Valore = (list.Sum(x => x.Bambini) + listac.Sum(x => x.Bambini)).ToString() });
                parametri.Add(new ParametriReport { Nome = "TotMR", Valore = (list.Sum(x => x.Ragazzi) + listac.Sum(x => x.Ragazzi)).ToString() });
                parametri.Add(new ParametriReport { Nome = "swCM", Valore = swColonneMinori ? "S" : "N" });
                parametri.Add(new ParametriReport { Nome = "swCC", Valore = swColonnaCestini ? "S" : "N" });
                viewer = new ElsatixRepo("LibroScarico", ro, "GiornalieroScisso.rdlc", parametri, true, "GiornalieroSala");
            }
            // With no printer name the viewer always opens. With a name, swanteprima chooses
            // between preview and direct printing of numerocopie copies to that printer.
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                    viewer.ShowDialog();
                else
                {
                    viewer.NomeStampante = nomestampante;
                    viewer.NumeroCopie = numerocopie;
                    viewer.StampaDiretta(false);
                }
            }
            else
            {
                viewer.ShowDialog();
            }
        }

        /// <summary>
        /// Prints only the sala rows sorted by resource. The room list from the provider is not
        /// used here, and swEscludiPartenze is not passed.
        /// </summary>
        private void stampaGiornalieroSale(string nomestampante, short numerocopie, bool swanteprima)
        {
            ObservableCollection<DatoGiornaliero> list;
            ObservableCollection<DatoCasa> listac = new ObservableCollection<DatoCasa>();
            provider.CalcolaDati(TipoStampa.Codice, StrutturaFiltro.Id, AgenziaFiltro, DataFiltro, swEscludiPartiti, swEscludiPrivati, swSottraiMinori, swEscludiNoPasti, swSottraiInfanti, swSottraiPastiConsumati, swEvidenziaArrivi, ListaMercatiStampa);
            provider.GetDatiGiornalieri(out list, out ObservableCollection<DatoGiornalieroSala> datigiornalierisala, swUnificaNonEffettivi, swRaggruppaAgenzie, swRaggruppaTUI, swSeparaGruppi, swEvidenziaArrivi);
            // Unlike the daily print, only the sala list decides whether there is anything to
            // print.
            if (datigiornalierisala.Count == 0)
            {
                MessageBox.Show("Nessun dato per i filtri inseriti");
                return;
            }
            // Sorts by IdRisorsa so that rows of one resource sit together, then by Descrizione
            // within each resource.
            datigiornalierisala = new ObservableCollection<DatoGiornalieroSala>(datigiornalierisala.OrderBy(z => z.IdRisorsa).ThenBy(z => z.Descrizione));
            var parametri = new List<ParametriReport>();
            parametri.Add(new ParametriReport { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            parametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            // Built with the four-argument viewer, without the secondary dataset name the daily
            // layouts pass.
            var viewer = new ElsatixRepo("LibroScarico", datigiornalierisala, "GiornalieroSale.rdlc", parametri);
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                    viewer.ShowDialog();
                else
                {
                    viewer.NomeStampante = nomestampante;
                    viewer.NumeroCopie = numerocopie;
                    viewer.StampaDiretta(false);
                }
            }
            else
            {
                viewer.ShowDialog();
            }
        }
        /// <summary>
        /// Prints seven days starting at DataFiltro, with room rows and sala rows as two sources.
        /// </summary>
        private void stampaSettimanale()
        {
            // The two minor subtractions are exclusive here. Because swSottraiInfanti starts
            // enabled, a user who only ticks swSottraiMinori hits this message.
            if (swSottraiMinori && swSottraiInfanti)
            {
                MessageBox.Show("Selezionare solo una sottrazione per i minori!");
                return;
            }
            // Neither swEvidenziaArrivi nor swEscludiPartenze is passed to this overload.
            provider.CalcolaDati(TipoStampa.Codice, StrutturaFiltro.Id, AgenziaFiltro, DataFiltro, swEscludiPartiti, swEscludiPrivati, swSottraiMinori, swEscludiNoPasti, swSottraiInfanti, swSottraiPastiConsumati, ListaMercatiStampa);
            // Receives the start date and the weekly grouping flags, and returns the detail rows
            // and the sala rows through out parameters.
            provider.GetDatiSettimanali(DataFiltro, out ObservableCollection<DatoSettimanale> datid, out ObservableCollection<DatoSettimanaleSala> datis, swDettaglioIndividuali, swRaggruppaAgenzie, swUnificaNonEffettivi, swRaggruppaTUI, swNoteIndividuali);
            if (datid.Count == 0 && datis.Count == 0)
            {
                MessageBox.Show("Nessun dato per i filtri inseriti");
                return;
            }
            var list = new List<object> { datid, datis };
            var parametri = new List<ParametriReport>();
            parametri.Add(new ParametriReport { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            parametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            // The range is inclusive: day 0 plus six days gives seven columns.
            parametri.Add(new ParametriReport { Nome = "Datafine", Valore = DataFiltro.AddDays(6).ToString("dd/MM/yyyy") });
            // The seven basket columns LunchCestino0 to LunchCestino6 are summed across all rows,
            // and any non-zero total forces the basket column on.
            if (datid.Sum(x => x.LunchCestino0) + datid.Sum(x => x.LunchCestino1) + datid.Sum(x => x.LunchCestino2) + datid.Sum(x => x.LunchCestino3) + datid.Sum(x => x.LunchCestino4) + datid.Sum(x => x.LunchCestino5) + datid.Sum(x => x.LunchCestino6) != 0)
                swColonnaCestini = true;
            parametri.Add(new ParametriReport { Nome = "swCC", Valore = swColonnaCestini ? "S" : "N" });
            // Adds the headers Data0 to Data6, one for each offset from DataFiltro.
            for (int cont = 0; cont < 7; cont++)
            {
                var d = DataFiltro.AddDays(cont);
                // Each header is the first two characters of the current culture's short day name
                // followed by the date; a short name "lun" gives "lu" plus dd/MM/yyyy.
                parametri.Add(new ParametriReport { Nome = "Data" + cont.ToString(), Valore = d.ToString("ddd").Substring(0, 2) + d.ToString("dd/MM/yyyy") });
            }
            // This print ignores the printer arguments and always opens the viewer.
            var viewer = new ElsatixRepo("LibroScarico", list, "Settimanale.rdlc", parametri, true, "SettimanaleSala");
            viewer.ShowDialog();
        }

        /// <summary>
        /// Prints one row per day of the period and adds empty rows for days the provider did not
        /// return.
        /// </summary>
        private void stampaMensile()
        {
            // GetDatiMensili takes no filters, so the filters reach the provider only through this
            // preceding CalcolaDati call.
            provider.CalcolaDati(TipoStampa.Codice, StrutturaFiltro.Id, AgenziaFiltro, DataFiltro, swEscludiPartiti, swEscludiPrivati, swSottraiMinori, swEscludiNoPasti, swSottraiInfanti, swSottraiPastiConsumati, ListaMercatiStampa);
            var datimensili = provider.GetDatiMensili();
            // The period is the calendar month of DataFiltro. For a February date in a non-leap
            // year, the 1st plus one month minus one day gives the 28th.
            DateTime inizio = new DateTime(DataFiltro.Year, DataFiltro.Month, 1);
            DateTime fine = inizio.AddMonths(1).AddDays(-1);
            // Licence code 713 uses a rolling window instead: DataFiltro plus 29 days gives 30
            // days inclusive.
            if (InfoGlobali.LicenzaUso == "713")
            {
                inizio = DataFiltro;
                fine = DataFiltro.AddDays(29);
            }
            // Every day in the range gets a row; a missing day gets a DatoMensile with only Data
            // set, so the report shows no gaps.
            for (DateTime gior = inizio; gior <= fine; gior = gior.AddDays(1))
            {
                var g = datimensili.FirstOrDefault(x => x.Data == gior);
                if (g == null)
                {
                    g = new DatoMensile();
                    g.Data = gior;
                    datimensili.Add(g);
                }
            }
            // Added days are appended at the end, so sorting by Data restores calendar order.
            datimensili = new ObservableCollection<DatoMensile>(datimensili.OrderBy(o => o.Data));
            List<Main.ParametriReport> parametri = new List<ParametriReport>();
            parametri.Add(new ParametriReport { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            parametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            ElsatixRepo viewer = new ElsatixRepo("LibroScarico", datimensili, "Mensile.rdlc", parametri);
            viewer.ShowDialog();
        }

        /// <summary>
        /// Lays breakfast rooms out on a grid, one block of rows per time, for a separate breakfast
        /// list.
        /// </summary>
        internal void StampaColazioni()
        {
            // Passes false for the departed and private exclusions, so those two checkboxes have
            // no effect on this list.
            provider.CalcolaDati(TipoStampa.Codice, StrutturaFiltro.Id, AgenziaFiltro, DataFiltro, false, false, swSottraiMinori, swEscludiNoPasti, swSottraiInfanti, swSottraiPastiConsumati, swEvidenziaArrivi, ListaMercatiStampa);
            // Sorting by Ora first is needed, because the layout below starts a new row only when
            // the time changes.
            var colazioni = new ObservableCollection<DatoColazioni>(provider.GetColazioni().OrderBy(x => x.Ora).ThenBy(o => o.Ordine).ThenBy(c => c.Camera));
            var colazioniNew = new ObservableCollection<DatoColazioni>();
            int riga = 0, colonna = 0;
            // MinValue differs from any real time here, so the first room always opens row 1.
            TimeSpan ora = TimeSpan.MinValue;
            foreach (var c in colazioni)
            {
                var d = new DatoColazioni();
                d.Ora = c.Ora;
                // A time under one day formats as hh:mm:ss; the first five characters keep hh:mm,
                // so 07:30:00 becomes "07:30".
                d.DescrizioneOra = c.Ora.ToString().Substring(0, 5);
                d.Camera = c.Camera;
                d.NumeroOspiti = c.NumeroOspiti;
                // A new time starts a new row and resets the column counter, which then moves to
                // 1.
                if (c.Ora != ora)
                {
                    ora = c.Ora;
                    riga++;
                    colonna = 0;
                }
                colonna++;
                // A row holds at most 13 rooms. With 15 rooms at 07:30, rooms 1-13 fill row 1 and
                // rooms 14-15 go to row 2 in columns 1-2. A following 08:00 room opens row 3.
                if (colonna > 13)
                {
                    riga++;
                    colonna = 1;
                }
                d.Riga = riga;
                d.Colonna = colonna;
                colazioniNew.Add(d);
            }
            var parametri = new List<ParametriReport>();
            parametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            // Only the date is passed; this report gets no structure parameter.
            ElsatixRepo viewer = new ElsatixRepo("LibroScarico", colazioniNew, "ElencoColazioni.rdlc", parametri);
            viewer.ShowDialog();
        }
        #endregion
    }
}
