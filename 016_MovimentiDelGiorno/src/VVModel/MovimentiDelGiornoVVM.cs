/*
 * Holds the filters of the daily movements screen and turns them into printed reports. The
 * constructor reads the hotel's working date and loads structures, customers and markets from the
 * provider. It also fills the fixed sort and grouping lists, with defaults that depend on
 * InfoGlobali.LicenzaUso. Stampa queries departures, arrivals, room changes, events and footer
 * totals, orders them, builds the parameters and previews or prints the report. StampaVoli lays
 * the day's flight arrivals out on a row and column grid. Both print methods read the structure
 * and date that the constructor has already set.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using Main;
using MovimentiDelGiorno.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using MovimentiDelGiorno.DataAccess;

namespace MovimentiDelGiorno.VVModel
{
    public class MovimentiDelGiornoVVM : ZENRELORModel
    {
        /// <summary>
        /// Supplies every list and query used here; only the constructor sets it.
        /// </summary>
        MovimentiDelGiornoProvider provider;

        #region PROPRIETA'

        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get => strutturafiltro;
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get => listastrutture;
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        /// <summary>
        /// Starts at the hotel's working date. It is passed to every provider query and printed as
        /// dd/MM/yyyy.
        /// </summary>
        DateTime datafiltro;
        public DateTime DataFiltro
        {
            get => datafiltro;
            set
            {
                datafiltro = value;
                OnPropertyChanged("DataFiltro");
            }
        }

        /// <summary>
        /// Two fixed choices, C for room order and A for alphabetical, shared by the arrivals and
        /// departures selectors.
        /// </summary>
        ObservableCollection<Tabelle> ordinamenti;
        public ObservableCollection<Tabelle> Ordinamenti
        {
            get => ordinamenti;
            set
            {
                ordinamenti = value;
                OnPropertyChanged("Ordinamenti");
            }
        }

        Tabelle ordinamentoarrivi;
        public Tabelle OrdinamentoArrivi
        {
            get => ordinamentoarrivi;
            set
            {
                ordinamentoarrivi = value;
                OnPropertyChanged("OrdinamentoArrivi");
            }
        }

        Tabelle ordinamentopartenze;
        public Tabelle OrdinamentoPartenze
        {
            get => ordinamentopartenze;
            set
            {
                ordinamentopartenze = value;
                OnPropertyChanged("OrdinamentoPartenze");
            }
        }

        bool sworizzontale;
        public bool swOrizzontale
        {
            get => sworizzontale;
            set
            {
                sworizzontale = value;
                OnPropertyChanged("swOrizzontale");
            }
        }

        ObservableCollection<Tabelle> listatipiraggruppamento;
        public ObservableCollection<Tabelle> ListaTipiRaggruppamento
        {
            get => listatipiraggruppamento;
            set
            {
                listatipiraggruppamento = value;
                OnPropertyChanged("ListaTipiRaggruppamento");
            }
        }

        Tabelle tiporaggruppamento;
        public Tabelle TipoRaggruppamento
        {
            get => tiporaggruppamento;
            set
            {
                tiporaggruppamento = value;
                OnPropertyChanged("TipoRaggruppamento");
            }
        }

        ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set
            {
                listaclifor = value;
                OnPropertyChanged("ListaClifor");
            }
        }

        /// <summary>
        /// Passed to the departure, arrival, room-change and event queries but not to GetDatiPiede.
        /// It stays null until a customer is chosen.
        /// </summary>
        Clifor cliforfiltro;
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set
            {
                cliforfiltro = value;
                OnPropertyChanged("CliforFiltro");
            }
        }

        /// <summary>
        /// When true, arrivals are neither queried nor printed and their pax total is 0. The report
        /// also receives this flag as S or N.
        /// </summary>
        bool swesclusionearrivi;
        public bool swEsclusioneArrivi
        {
            get => swesclusionearrivi;
            set
            {
                swesclusionearrivi = value;
                OnPropertyChanged("swEsclusioneArrivi");
            }
        }

        /// <summary>
        /// When true, departures are still queried and counted in the Partenze total but are left
        /// unsorted. The report receives this flag as S or N.
        /// </summary>
        bool swesclusionepartenze;
        public bool swEsclusionePartenze
        {
            get => swesclusionepartenze;
            set
            {
                swesclusionepartenze = value;
                OnPropertyChanged("swEsclusionePartenze");
            }
        }


        ObservableCollection<Canali> listamercatistampa;
        public ObservableCollection<Canali> ListaMercatiStampa
        {
            get => listamercatistampa;
            set
            {
                listamercatistampa = value;
                OnPropertyChanged("ListaMercatiStampa");
            }
        }

        #endregion

        public MovimentiDelGiornoVVM(MovimentiDelGiornoProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataFiltro = DatiGeneraliHotel.DataLavoro;
            ListaStrutture = this.provider.CaricaStrutture();
            // The TUTTE entry is appended at the end, so index 0 still selects the first real
            // structure. With a single structure, no TUTTE entry is offered. Index 0 is read
            // unconditionally, so the provider must return at least one structure.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];

            Ordinamenti = new ObservableCollection<Tabelle>();
            Ordinamenti.Add(new Tabelle() { Codice = "C", Descrizione = "Camera" });
            Ordinamenti.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetico" });
            // Both sort selectors default to room order; the licence check below can switch only
            // the arrivals selector to alphabetical.
            OrdinamentoArrivi = Ordinamenti.FirstOrDefault(x => x.Codice == "C");
            OrdinamentoPartenze = Ordinamenti.FirstOrDefault(x => x.Codice == "C");

            if (InfoGlobali.LicenzaUso == "843")
                OrdinamentoArrivi = Ordinamenti.FirstOrDefault(x => x.Codice == "A");

            ListaTipiRaggruppamento = new ObservableCollection<Tabelle>();
            ListaTipiRaggruppamento.Add(new Tabelle() { Codice = "", Descrizione = "Nessun raggruppamento" });
            ListaTipiRaggruppamento.Add(new Tabelle() { Codice = "P", Descrizione = "Prenotazioni/Packages" });
            ListaTipiRaggruppamento.Add(new Tabelle() { Codice = "G", Descrizione = "Gruppi effettivi" });
            // Defaults to the empty code, meaning no grouping, which is the only grouping that
            // allows room ordering in Stampa.
            TipoRaggruppamento = ListaTipiRaggruppamento.First();

            if (InfoGlobali.LicenzaUso == "84")
                TipoRaggruppamento = ListaTipiRaggruppamento[2];    // gruppi effettivi

            ListaClifor = this.provider.GetClifor();

            ListaMercatiStampa = provider.CaricaMercati();
        }

        public void Stampa()
        {
            // An empty printer name leads Stampa to the dialog branch, so this overload always
            // opens the report window.
            Stampa("", 0, false);
        }
        public void Stampa(string nomestampante, Int16 numerocopie, bool swanteprima)
        {

            // Arrivals start as an empty collection and are filled only when not excluded.
            // Departures, room changes and events are always queried.
            var movimentipartenze = provider.GetMovimentiPartenze(StrutturaFiltro.Id, DataFiltro, TipoRaggruppamento.Codice, CliforFiltro, ListaMercatiStampa);
            var movimentiarrivi = new ObservableCollection<MovimentiArrivi>();
            var movimenticambi = provider.GetMovimentiCambi(StrutturaFiltro.Id, DataFiltro, CliforFiltro);
            var movimentieventi = provider.GetMovimentiEventi(StrutturaFiltro.Id, DataFiltro, CliforFiltro);
            if (!swEsclusioneArrivi)
            {
                movimentiarrivi = provider.GetMovimentiArrivi(StrutturaFiltro.Id, DataFiltro, TipoRaggruppamento.Codice, CliforFiltro, ListaMercatiStampa);
                // Room order applies only with code C and no grouping. In every other case,
                // including any grouping, arrivals sort by Prenotato.
                if (OrdinamentoArrivi.Codice == "C" && TipoRaggruppamento.Codice == "")
                    movimentiarrivi = new ObservableCollection<MovimentiArrivi>(movimentiarrivi.OrderBy(x => x.Ora).ThenBy(x => x.Ordine).ThenBy(x => x.Camera));
                else
                    movimentiarrivi = new ObservableCollection<MovimentiArrivi>(movimentiarrivi.OrderBy(x => x.Prenotato));
            }

            if (!swEsclusionePartenze)
            {
                // Same rule as for arrivals, using OraPartenza, Ordine and Camera, or Descrizione
                // otherwise. A null OraPartenza sorts first.
                if (OrdinamentoPartenze.Codice == "C" && TipoRaggruppamento.Codice == "")
                    movimentipartenze = new ObservableCollection<MovimentiPartenze>(movimentipartenze.OrderBy(x => x.OraPartenza).ThenBy(x => x.Ordine).ThenBy(x => x.Camera));
                else
                    movimentipartenze = new ObservableCollection<MovimentiPartenze>(movimentipartenze.OrderBy(x => x.Descrizione));
            }

            // Room changes are always sorted by Ordine and then Camera, whatever the selectors
            // say.
            movimenticambi = new ObservableCollection<MovimentiCambi>(movimenticambi.OrderBy(x => x.Ordine).ThenBy(x => x.Camera));

            // Only the structure and date are passed here, with no customer, grouping or market
            // filter.
            Model.DatiPiede dp = provider.GetDatiPiede(StrutturaFiltro.Id, DataFiltro);

            ObservableCollection<object> dati = new ObservableCollection<object>()
            {
                movimentipartenze, movimentiarrivi, movimenticambi, movimentieventi
            };
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ListaParametri.Add(new ParametriReport { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            ListaParametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            ListaParametri.Add(new ParametriReport { Nome = "Presenti", Valore = dp.Presenti.ToString() });
            ListaParametri.Add(new ParametriReport { Nome = "Colazioni", Valore = dp.Colazioni.ToString() });
            ListaParametri.Add(new ParametriReport { Nome = "Pranzi", Valore = dp.Pranzi.ToString() });
            ListaParametri.Add(new ParametriReport { Nome = "Cene", Valore = dp.Cene.ToString() });
            // Arrivi and Partenze are pax sums, not row counts: rows with 2 and 3 pax give 5. An
            // empty or excluded arrivals list gives 0.
            ListaParametri.Add(new ParametriReport { Nome = "Arrivi", Valore = movimentiarrivi.Sum(x => x.Pax).ToString() });
            ListaParametri.Add(new ParametriReport { Nome = "Partenze", Valore = movimentipartenze.Sum(x => x.Pax).ToString() });
            ListaParametri.Add(new ParametriReport { Nome = "EsclusioneArrivi", Valore = (swEsclusioneArrivi ? "S" : "N") });
            ListaParametri.Add(new ParametriReport { Nome = "EsclusionePartenze", Valore = (swEsclusionePartenze ? "S" : "N") });
            ElsatixRepo diastarepo = null;
            // The two branches differ only in the report file; the name, data, parameters and
            // final flag are the same.
            if (swOrizzontale)
                diastarepo = new ElsatixRepo("MovimentiDelGiorno", dati, "MovimentiDelGiornoOrizzontale.rdlc", ListaParametri, true);
            else
                diastarepo = new ElsatixRepo("MovimentiDelGiorno", dati, "MovimentiDelGiorno.rdlc", ListaParametri, true);
            
            // With a printer name, swanteprima chooses between the preview dialog and direct
            // printing with that printer and copy count. Without a name, the dialog opens and
            // numerocopie is unused.
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                {
                    diastarepo.ShowDialog();
                }
                else
                {
                    diastarepo.NomeStampante = nomestampante;
                    diastarepo.NumeroCopie = numerocopie;
                    diastarepo.StampaDiretta(false);
                }
            }
            else
            {
                diastarepo.ShowDialog();
            }
        }

        internal void StampaVoli()
        {
            // Sorting keeps the records of each flight and start time next to each other, which
            // the loop below relies on to detect when a new flight begins.
            ObservableCollection<DatoVoli> voli = provider.GetArriviVoli(StrutturaFiltro.Id, DataFiltro);
            var movimentivoliarrivi = new ObservableCollection<DatoVoli>(voli.OrderBy(x => x.OraInizio).ThenBy(a => a.CodiceAeroporto).ThenBy(y => y.CodiceVolo).
                ThenBy(o => o.Ordine).ThenBy(c => c.Camera));
            ObservableCollection<DatoVoli> movimentivoli = new ObservableCollection<DatoVoli>();
            // riga numbers the grid rows and colonna the cells within a row. Both flight trackers
            // start empty, so the first record opens row 1 unless its flight code and start time
            // are both empty.
            int riga = 0, colonna = 0;
            string orainizio = string.Empty, codicevolo = string.Empty;
            foreach (var volo in movimentivoliarrivi)
            {
                DatoVoli dv = new DatoVoli();
                dv.Camera = volo.Camera;
                dv.NumeroOspiti = volo.NumeroOspiti;
                dv.Colore = volo.Colore;
                // A new flight is detected by a change of flight code or start time; only bridator
                // first cell carries the flight header, so the following cells have no airport or
                // times.
                if (volo.CodiceVolo != codicevolo || volo.OraInizio != orainizio)
                {
                    codicevolo = volo.CodiceVolo;
                    orainizio = volo.OraInizio;
                    riga += 1;
                    colonna = 0;
                    dv.CodiceAeroporto = volo.CodiceAeroporto;
                    dv.CodiceVolo = volo.CodiceVolo;
                    dv.OraInizio = volo.OraInizio;
                    dv.OraFine = volo.OraFine;
                }
                // A row holds at most 15 cells. For example, a flight with 20 records fills row 1
                // columns 1 to 15 and row 2 columns 1 to 5, and the next flight starts on row 3.
                colonna += 1;
                if (colonna > 15)
                {
                    riga += 1;
                    colonna = 1;
                }
                dv.Riga = riga;
                dv.Colonna = colonna;
                movimentivoli.Add(dv);
            }

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ListaParametri.Add(new ParametriReport { Nome = "Data", Valore = DataFiltro.ToString("dd/MM/yyyy") });
            // Only the rebuilt cells reach the report, with the date as the single parameter.
            ElsatixRepo diastarepo = new ElsatixRepo("MovimentiDelGiorno", movimentivoli, "ElencoArriviVoli.rdlc", ListaParametri);
            diastarepo.ShowDialog();
        }
    }
}
