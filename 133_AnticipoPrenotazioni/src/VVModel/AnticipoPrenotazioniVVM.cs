/*
 * Holds the filters of a booking-lead report screen and turns them into printed reports and Excel
 * exports. The constructor fills the pick lists through the provider and sets default dates from
 * the hotel work date. The bound properties then carry the user's choices. Stampa reads
 * TipoStampa.Codice and passes control to one Stampa* method; each one loads rows through the
 * provider, adjusts or aggregates them in memory, builds the Intestazione parameters and opens a
 * report on an .rdlc layout. Accurate and ForecastMeltetor instead write workbooks into folders
 * under the shared server path.
 */
using AnticipoPrenotazioni.DataAccess;
using AnticipoPrenotazioni.Model;
using Controlli;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AnticipoPrenotazioni.VVModel
{
    /// <summary>
    /// Every bound property follows one pattern: the setter stores the value and raises
    /// PropertyChanged with the property name, so the view refreshes whenever the view model or the
    /// user changes a filter.
    /// </summary>
    public class AnticipoPrenotazioniVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Every list and every report row set in this class is loaded through this provider, which
        /// is handed in by the constructor.
        /// </summary>
        private AnticipoPrenotazioniProvider provider;

        /// <summary>
        /// Loaded once in the constructor. Its DataLavoro sets the default period, bounds the
        /// comparison report, starts the Accurate data window and stamps the Accurate file name.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Its Id goes to every provider query, and its Descrizione heads every report as
        /// Intestazione1.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set { strutturafiltro = value; OnPropertyChanged(nameof(StrutturaFiltro)); }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value; OnPropertyChanged(nameof(ListaStrutture)); }
        }

        private DateTime datainizio;
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); }
        }

        private DateTime datafine;
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged(nameof(DataFine)); }
        }

        /// <summary>
        /// Passed to the queries as the booking cutoff and shown after "prenotate entro il" in most
        /// report headings; it defaults to the work date itself.
        /// </summary>
        private DateTime datariferimento;
        public DateTime DataRiferimento
        {
            get { return datariferimento; }
            set { datariferimento = value; OnPropertyChanged(nameof(DataRiferimento)); }
        }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set { listacanali = value; OnPropertyChanged(nameof(ListaCanali)); }
        }

        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati
        {
            get { return listamercati; }
            set { listamercati = value; OnPropertyChanged(nameof(ListaMercati)); }
        }

        private ObservableCollection<StampaDettaglio> listacassa;
        public ObservableCollection<StampaDettaglio> ListaCassa
        {
            get { return listacassa; }
            set { listacassa = value; OnPropertyChanged(nameof(ListaCassa)); }
        }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set { listaclifor = value; OnPropertyChanged(nameof(ListaClifor)); }
        }

        private Clifor cliforfiltro;
        /// <summary>
        /// Null means no subject filter for most reports, but the agency report ("M") refuses to
        /// run without it.
        /// </summary>
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set { cliforfiltro = value; OnPropertyChanged(nameof(CliforFiltro)); }
        }

        private Clifor intermediariofiltro;
        public Clifor IntermediarioFiltro
        {
            get { return intermediariofiltro; }
            set
            {
                intermediariofiltro = value;
                OnPropertyChanged(nameof(IntermediarioFiltro));
            }
        }

        private Canali canalefiltro;
        public Canali CanaleFiltro
        {
            get { return canalefiltro; }
            set { canalefiltro = value; OnPropertyChanged(nameof(CanaleFiltro)); }
        }

        private Canali mercatofiltro;
        public Canali MercatoFiltro
        {
            get { return mercatofiltro; }
            set { mercatofiltro = value; OnPropertyChanged(nameof(MercatoFiltro)); }
        }

        private bool swescludiopzioni;
        public bool swEscludiOpzioni
        {
            get { return swescludiopzioni; }
            set { swescludiopzioni = value; OnPropertyChanged(nameof(swEscludiOpzioni)); }
        }

        private bool swescludicancellate;
        public bool swEscludiCancellate
        {
            get { return swescludicancellate; }
            set { swescludicancellate = value; OnPropertyChanged(nameof(swEscludiCancellate)); }
        }

        private bool swsolosoggiorno;
        public bool swSoloSoggiorno
        {
            get { return swsolosoggiorno; }
            set { swsolosoggiorno = value; OnPropertyChanged(nameof(swSoloSoggiorno)); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
        /// <summary>
        /// A fixed list built in the constructor. The Codice of the selected entry chooses the
        /// report in Stampa, and several provider queries also receive it.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set { listatipistampa = value; OnPropertyChanged(nameof(ListaTipiStampa)); }
        }

        private Libreria.GestioneTabelle.Tabelle tipostampa;
        public Libreria.GestioneTabelle.Tabelle TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged(nameof(TipoStampa)); }
        }

        private int? giornianticipo;
        /// <summary>
        /// Nullable: the value goes to the provider unchanged, so the query decides what an unset
        /// value means.
        /// </summary>
        public int? GiorniAnticipo
        {
            get { return giornianticipo; }
            set { giornianticipo = value; OnPropertyChanged(nameof(GiorniAnticipo)); }
        }

        private bool swscorporocommissioni;
        public bool swScorporoCommissioni
        {
            get { return swscorporocommissioni; }
            set { swscorporocommissioni = value; OnPropertyChanged(nameof(swScorporoCommissioni)); }
        }

        private bool swscorporoquote;
        public bool swScorporoQuote
        {
            get { return swscorporoquote; }
            set { swscorporoquote = value; OnPropertyChanged(nameof(swScorporoQuote)); }
        }

        private ObservableCollection<Tipologierisorse> listatipologie;
        public ObservableCollection<Tipologierisorse> ListaTipologie
        {
            get { return listatipologie; }
            set { listatipologie = value; OnPropertyChanged(nameof(ListaTipologie)); }
        }

        private Tipologierisorse tipologiafiltro;
        /// <summary>
        /// Among the print reports, only the synthetic sold report ("S") uses it, both for its rows
        /// and for the room availability.
        /// </summary>
        public Tipologierisorse TipologiaFiltro
        {
            get { return tipologiafiltro; }
            set { tipologiafiltro = value; OnPropertyChanged(nameof(TipologiaFiltro)); }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// DatiGeneraliHotel must be loaded first, because all three default dates are derived from
        /// its work date.
        /// </summary>
        public AnticipoPrenotazioniVVM(AnticipoPrenotazioniProvider provider)
        {
            this.provider = provider;

            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            // If the work date is the 10th of a month, DataInizio is the 11th and DataFine is the
            // 10th of the same month one year later. The default window therefore covers exactly
            // one year, starting the day after the work date.
            DataInizio = DatiGeneraliHotel.DataLavoro.AddDays(1);
            DataFine = DataInizio.AddYears(1).AddDays(-1);
            DataRiferimento = DatiGeneraliHotel.DataLavoro;

            // The "TUTTE" entry with Id 0 is added only when there are at least two structures, so
            // a single-structure hotel never sees it. It goes to the end of the list, so the
            // default selection stays on the first loaded structure.
            ListaStrutture = this.provider.CaricaStrutture();
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];

            ListaClifor = this.provider.CaricaClifor();

            // Channels and markets come from the same provider call, told apart by the "C" or "M"
            // argument.
            ListaCanali = this.provider.CaricaCanali("C");

            ListaMercati = this.provider.CaricaCanali("M");

            // Options are excluded by default, and the stay-only switch starts off.
            swEscludiOpzioni = true;

            swSoloSoggiorno = false;

            // These codes must match the cases in Stampa. An entry without a matching case only
            // switches the cursor and prints nothing.
            ListaTipiStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "ANALISI" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "ANALISI CON RMC" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "ANALISI NAZIONI CON RMC" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "ANALISI GIORNALIERA" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "DETTAGLIO CON MEDIA" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "VENDUTO ALLA DATA" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "VENDUTO ALLA DATA CON VALORI" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "VENDUTO ALLA DATA CON VALORI E RMC SINTETICA" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "ANALISI AGENZIA" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "MEDIA OCCUPAZIONE" });
            // The comparison report "C" is offered only when the licence value equals this code.
            // For any other licence, Stampa can never reach StampaConfronto.
            if (Libreria.InfoGlobali.LicenzaUso == "792")
                ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "CONFRONTO ALLA DATA CON VALORI" });

            // The default selection is the first entry, code "A".
            TipoStampa = ListaTipiStampa[0];

            // Loaded last. Besides serving the synthetic report filter, this list is where
            // StampaMediaOccupazione and Accurate look up room types.
            ListaTipologie = this.provider.CaricaTipologie();
        }

        /// <summary>
        /// The null check keeps the setters from throwing when nothing is subscribed yet, which is
        /// the case while the constructor assigns the defaults.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        internal void Stampa()
        {
            // The agency report needs a selected subject, because bridator heading uses the subject's
            // code and name.
            if (TipoStampa.Codice == "M" && CliforFiltro == null)
            {
                MessageBox.Show("Selezionare un soggetto!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // The wait cursor is set before the chosen method loads its data and reset to the
                // arrow afterwards, not to whatever cursor was there before.
                Mouse.OverrideCursor = Cursors.Wait;

                // V, P and S share StampaVenduto, and A and R share StampaAnalisi; those methods
                // branch again on the same code.
                switch (TipoStampa.Codice)
                {
                    case "A":
                    case "R":
                        StampaAnalisi();
                        break;
                    case "N":
                        StampaAnalisiNazioni();
                        break;
                    case "G":
                        StampaAnalisiGiornaliera();
                        break;
                    case "D":
                        StampaDettaglio();
                        break;
                    case "V":
                    case "P":
                    case "S":
                        StampaVenduto();
                        break;
                    case "C":
                        StampaConfronto();
                        break;
                    case "M":
                        StampaAgenzia();
                        break;
                    case "O":
                        StampaMediaOccupazione();
                        break;
                }

                Mouse.OverrideCursor = Cursors.Arrow;
            }
        }

        internal void StampaDettaglio()
        {
            // Loads the detailed rows and passes them to the layout without any change in memory.
            ObservableCollection<StampaDettaglio> StampaDettaglio = provider.CaricaDati(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni);

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Anticipo prenotazioni dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
            listaparametri.Add(parametri);

            // Each report window receives the source name, the row collection, the .rdlc layout
            // name and the two heading parameters.
            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaDettaglio, "AnticipoPrenotazioni.rdlc", listaparametri);
            w.ShowDialog();
        }

        internal void StampaVenduto()
        {
            ObservableCollection<StampaVenduto> StampaVenduto;
            // Only the synthetic variant passes TipologiaFiltro, so the type filter has no effect
            // on the V and P reports.
            if (TipoStampa.Codice == "S")
                StampaVenduto = provider.CaricaDatiVenduto(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, TipoStampa.Codice, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni, swScorporoQuote, TipologiaFiltro);
            else
                StampaVenduto = provider.CaricaDatiVenduto(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, TipoStampa.Codice, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni, swScorporoQuote);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
            Main.ParametriReport parametri = new Main.ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new Main.ParametriReport();
            parametri.Nome = "Intestazione2";

            Main.ElsatixRepo report;
            // V and P differ only in heading text and layout; every other code goes through the
            // monthly aggregation below.
            if (TipoStampa.Codice == "V")
            {
                parametri.Valore = "Confronto venduto dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
                listaparametri.Add(parametri);
                report = new ElsatixRepo("AnticipoPrenotazioni", StampaVenduto, "AnticipoVenduto.rdlc", listaparametri);
            }
            else if (TipoStampa.Codice == "P")
            {
                parametri.Valore = "Confronto venduto con valori dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
                listaparametri.Add(parametri);
                report = new ElsatixRepo("AnticipoPrenotazioni", StampaVenduto, "AnticipoVendutoValori.rdlc", listaparametri);
            }
            else
            {
                parametri.Valore = "Confronto sintetico del venduto con valori dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();

                // The type's code and description are added to the heading only when a type is
                // selected.
                if (TipoStampa.Codice == "S" && TipologiaFiltro != null)
                    parametri.Valore += " per la tipologia " + TipologiaFiltro.Codice + " " + TipologiaFiltro.Descrizione;

                listaparametri.Add(parametri);

                // Collapses the sold rows into one row per month and year, in the order in which
                // the months first appear.
                ObservableCollection<StampaVendutoSintetica> StampaVendutoSintetica = new ObservableCollection<StampaVendutoSintetica>();

                StampaVendutoSintetica w;
                foreach (StampaVenduto x in StampaVenduto)
                {
                    w = StampaVendutoSintetica.FirstOrDefault(z => z.Mese == x.Data.Month && z.Anno == x.Data.Year);
                    if (w == null)
                    {
                        w = new StampaVendutoSintetica() { Mese = x.Data.Month, Anno = x.Data.Year, DescrizioneMese = Libreria.InfoGlobali.DescrizioneMese(x.Data.Month) };
                        StampaVendutoSintetica.Add(w);
                    }
                    // Totals build up through AggiungiValore. The differences below are recomputed
                    // after every row, so when the loop ends they reflect each month's full
                    // totals.
                    w.QuantitaAC = Libreria.FunzioniNumeriche.AggiungiValore(w.QuantitaAC, x.QuantitaAC);
                    w.QuantitaAP = Libreria.FunzioniNumeriche.AggiungiValore(w.QuantitaAP, x.QuantitaAP);
                    w.ValoreAC = Libreria.FunzioniNumeriche.AggiungiValore(w.ValoreAC, x.ValoreAC);
                    w.ValoreAP = Libreria.FunzioniNumeriche.AggiungiValore(w.ValoreAP, x.ValoreAP);
                    w.Differenza = Libreria.FunzioniNumeriche.SottraiValore(w.QuantitaAC, w.QuantitaAP);
                    w.DifferenzaValore = Libreria.FunzioniNumeriche.SottraiValore(w.ValoreAC, w.ValoreAP);
                    // The average is value over quantity on the running totals, so it is weighted
                    // by quantity. For example, 10 units worth 600 and 30 units worth 2400 give
                    // 3000 / 40 = 75. A zero or null quantity leaves the average unset instead of
                    // dividing.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(w.QuantitaAC))
                        w.RmcAC = Libreria.FunzioniNumeriche.ToDecimal(w.ValoreAC) / Libreria.FunzioniNumeriche.ToDecimal(w.QuantitaAC);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(w.QuantitaAP))
                        w.RmcAP = Libreria.FunzioniNumeriche.ToDecimal(w.ValoreAP) / Libreria.FunzioniNumeriche.ToDecimal(w.QuantitaAP);
                    w.DifferenzaRmc = Libreria.FunzioniNumeriche.SottraiValore(w.RmcAC, w.RmcAP);
                }

                // Availability is matched to each month by month and year. A month with no
                // availability row keeps bridator occupancy percentages unset.
                ObservableCollection<CamereDisponibili> camere = provider.CaricaCamereDisponibili(StrutturaFiltro.Id, DataInizio, DataFine, TipologiaFiltro);
                foreach (StampaVendutoSintetica x in StampaVendutoSintetica)
                {
                    CamereDisponibili w2 = camere.FirstOrDefault(z => z.Mese == x.Mese && z.Anno == x.Anno);
                    if (w2 != null)
                    {
                        // For example, 450 sold units against 1500 available give 30.00. A zero
                        // availability leaves that percentage unset, and the difference is then
                        // taken with whatever was set.
                        if (w2.QuantitaAC != 0)
                            x.PercentualeOccupazioneAC = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(x.QuantitaAC) * 100 / w2.QuantitaAC, 2);
                        if (w2.QuantitaAP != 0)
                            x.PercentualeOccupazioneAP = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(x.QuantitaAP) * 100 / w2.QuantitaAP, 2);
                        x.DifferenzaPercentualeOccupazione = Libreria.FunzioniNumeriche.SottraiValore(x.PercentualeOccupazioneAC, x.PercentualeOccupazioneAP);
                    }
                }

                parametri = new Main.ParametriReport();
                parametri.Nome = "PercentualeOccupazioneAC";
                // The overall percentages use the availability of every loaded month, not only
                // months that had sales. They are built from totals rather than from the monthly
                // percentages: 1200 units over 4000 available give 30.00.
                decimal numerocamere = camere.Sum(z => z.QuantitaAC);
                int? numeropresenze = StampaVendutoSintetica.Sum(z => z.QuantitaAC);
                decimal percentuale = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToInt(numeropresenze) * 100 / numerocamere, 2);
                // The "##0.00" format always prints two decimals and at least one integer digit,
                // so 5 becomes "5.00".
                parametri.Valore = percentuale.ToString("##0.00");
                listaparametri.Add(parametri);

                parametri = new Main.ParametriReport();
                parametri.Nome = "PercentualeOccupazioneAP";
                numerocamere = camere.Sum(z => z.QuantitaAP);
                numeropresenze = StampaVendutoSintetica.Sum(z => z.QuantitaAP);
                decimal percentuale2 = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToInt(numeropresenze) * 100 / numerocamere, 2);
                parametri.Valore = percentuale2.ToString("##0.00");
                listaparametri.Add(parametri);

                parametri = new Main.ParametriReport();
                parametri.Nome = "DifferenzaPercentualeOccupazione";
                // The difference uses the already rounded percentages, so it matches the two
                // printed figures exactly.
                decimal percentuale3 = percentuale - percentuale2;
                parametri.Valore = percentuale3.ToString("##0.00");
                listaparametri.Add(parametri);

                report = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaVendutoSintetica, "AnticipoVendutoValoriSintetica.rdlc", listaparametri);
            }

            report.ShowDialog();
        }

        internal void StampaAnalisi()
        {
            ObservableCollection<StampaAnalisi> StampaAnalisi = provider.CaricaDatiAnalisi(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, TipoStampa.Codice, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni, swScorporoQuote);

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Analisi venduto dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w;
            // Code A prints the loaded rows as they are; code R first derives per-row averages.
            if (TipoStampa.Codice == "A")
            {
                w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaAnalisi, "AnalisiVenduto.rdlc", listaparametri);
            }
            else
            {
                //Calcolo le medie giornaliere
                foreach (StampaAnalisi x in StampaAnalisi)
                {
                    // The results are reset to zero first, so a row with no rooms shows zero
                    // instead of a value left by the provider.
                    x.PresenzeAC = 0;
                    x.PresenzeAP = 0;
                    x.DifferenzaPresenze = 0;
                    x.PercentualeDifferenzaPresenze = 0;

                    // For example, ProdottoAC 250 over CamereAC 100 gives PresenzeAC 2.50. With
                    // PresenzeAP at 2.00, the difference is 0.50 and its percentage is 0.50 * 100
                    // / 2.00 = 25.00.
                    if (x.CamereAC != 0)
                        x.PresenzeAC = Libreria.FunzioniNumeriche.Arrotonda(x.ProdottoAC / x.CamereAC, 2);
                    if (x.CamereAP != 0)
                        x.PresenzeAP = Libreria.FunzioniNumeriche.Arrotonda(x.ProdottoAP / x.CamereAP, 2);

                    x.DifferenzaPresenze = x.PresenzeAC - x.PresenzeAP;

                    // When the AP base is zero, the change is shown as 100 if AC is nonzero and
                    // stays 0 if both are zero, so no division by zero occurs.
                    if (x.PresenzeAP != 0)
                        x.PercentualeDifferenzaPresenze = Libreria.FunzioniNumeriche.Arrotonda(x.DifferenzaPresenze * 100 / x.PresenzeAP, 2);
                    else if (x.PresenzeAC != 0)
                        x.PercentualeDifferenzaPresenze = 100;
                }

                w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaAnalisi, "AnalisiVendutoRmc.rdlc", listaparametri);
            }

            w.ShowDialog();
        }

        internal void StampaAnalisiNazioni()
        {
            // The nation breakdown always gets the same per-row averages that StampaAnalisi
            // computes for code R.
            ObservableCollection<StampaAnalisi> StampaAnalisi = provider.CaricaDatiAnalisiNazioni(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, TipoStampa.Codice, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni, swScorporoQuote);

            //Calcolo le medie giornaliere
            foreach (StampaAnalisi x in StampaAnalisi)
            {
                x.PresenzeAC = 0;
                x.PresenzeAP = 0;
                x.DifferenzaPresenze = 0;
                x.PercentualeDifferenzaPresenze = 0;

                if (x.CamereAC != 0)
                    x.PresenzeAC = Libreria.FunzioniNumeriche.Arrotonda(x.ProdottoAC / x.CamereAC, 2);
                if (x.CamereAP != 0)
                    x.PresenzeAP = Libreria.FunzioniNumeriche.Arrotonda(x.ProdottoAP / x.CamereAP, 2);

                x.DifferenzaPresenze = x.PresenzeAC - x.PresenzeAP;

                if (x.PresenzeAP != 0)
                    x.PercentualeDifferenzaPresenze = Libreria.FunzioniNumeriche.Arrotonda(x.DifferenzaPresenze * 100 / x.PresenzeAP, 2);
                else if (x.PresenzeAC != 0)
                    x.PercentualeDifferenzaPresenze = 100;
            }

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Analisi venduto per nazione dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaAnalisi, "AnalisiNazioniRmc.rdlc", listaparametri);

            w.ShowDialog();
        }

        internal void StampaAnalisiGiornaliera()
        {
            // The loaded rows go to the layout unchanged; no averages are computed here.
            ObservableCollection<StampaAnalisi> StampaAnalisi = provider.CaricaDatiAnalisiGiornaliera(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, TipoStampa.Codice, swSoloSoggiorno, swEscludiCancellate, swScorporoCommissioni, swScorporoQuote);
            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Analisi giornaliera del venduto dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString() + " prenotate entro il " + DataRiferimento.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaAnalisi, "AnalisiGiornaliera.rdlc", listaparametri);

            w.ShowDialog();

        }

        internal void StampaAgenzia()
        {
            // Of the filters, only the subject, options, cancellations, lead days and commission
            // switch are passed; channel, market, stay-only and the quota switch are not.
            ObservableCollection<StampaAgenzia> StampaAgenzia = provider.CaricaDatiAgenzia(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, swEscludiOpzioni, DataRiferimento, GiorniAnticipo, swEscludiCancellate, swScorporoCommissioni);

            foreach (StampaAgenzia x in StampaAgenzia)
            {
                // An average is set only when both the revenue and the divisor are nonzero;
                // otherwise it keeps the value the provider gave. Revenue of 900 over 12 presences
                // gives 75.00.
                if (x.RicavoArrangiamentiAC != 0 && x.PresenzeAC != 0)
                    x.RicavoMedioPresenzaAC = Libreria.FunzioniNumeriche.Arrotonda(x.RicavoArrangiamentiAC / x.PresenzeAC, 2);
                if (x.RicavoArrangiamentiAC != 0 && x.CamereAC != 0)
                    x.RicavoMedioCameraAC = Libreria.FunzioniNumeriche.Arrotonda(x.RicavoArrangiamentiAC / x.CamereAC, 2);

                if (x.RicavoArrangiamentiAP != 0 && x.PresenzeAP != 0)
                    x.RicavoMedioPresenzaAP = Libreria.FunzioniNumeriche.Arrotonda(x.RicavoArrangiamentiAP / x.PresenzeAP, 2);
                if (x.RicavoArrangiamentiAP != 0 && x.CamereAP != 0)
                    x.RicavoMedioCameraAP = Libreria.FunzioniNumeriche.Arrotonda(x.RicavoArrangiamentiAP / x.CamereAP, 2);
            }

            // The collection is rebuilt sorted by month and then by arrangement id, so the layout
            // receives rows in that order whatever order the provider returned.
            StampaAgenzia = new ObservableCollection<StampaAgenzia>(StampaAgenzia.OrderBy(o1 => o1.Mese).ThenBy(o2 => o2.IdArrangiamento));

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            // This relies on the check in Stampa: when called from there, CliforFiltro is not
            // null.
            parametri.Valore = "Stampa analisi agenzia " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane + " dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaAgenzia, "AnalisiAgenzia.rdlc", listaparametri);

            w.ShowDialog();
        }

        internal void StampaConfronto()
        {
            // The comparison runs only on periods that end on or before the work date. A period
            // reaching past it is refused with a message, and nothing is loaded.
            if (DataFine > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Periodo errato!");
                return;
            }

            // Takes only the structure, the period and the commission switch, and prints its rows
            // with the same layout as the P report.
            ObservableCollection<StampaVenduto> StampaVenduto = provider.CaricaDatiConfronto(StrutturaFiltro.Id, DataInizio, DataFine, swScorporoCommissioni);

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Confronto consuntivo del venduto con valori dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaVenduto, "AnticipoVendutoValori.rdlc", listaparametri);

            w.ShowDialog();
        }

        internal void StampaMediaOccupazione()
        {
            // Besides the period, only the commission switch and the channel filter are passed.
            ObservableCollection<StampaOccupazione> StampaOccupazione = provider.CaricaDatiOccupazione(StrutturaFiltro.Id, DataInizio, DataFine, swScorporoCommissioni, CanaleFiltro);

            foreach (StampaOccupazione item in StampaOccupazione)
            {
                // Rows with channel Id 0 get no channel description; all others take the
                // description of the matching entry in ListaCanali.
                if (item.IdCanale != 0)
                    item.DescrizioneCanale = ListaCanali.FirstOrDefault(x => x.Id == item.IdCanale).Descrizione;
                // The type's description, code and display order are copied from ListaTipologie,
                // so the rows can be labelled and sorted without another query.
                Tipologierisorse tipologia = ListaTipologie.FirstOrDefault(x => x.Id == item.IdTipologia);
                item.DescrizioneTipologia = tipologia.Descrizione;
                item.CodiceTipologia = tipologia.Codice;
                item.OrdineTipologia = Libreria.FunzioniNumeriche.ToInt(tipologia.Ordine);
            }

            // Sorted by channel Id, then by the type's Ordine, then by its code, so within each
            // channel the types follow their configured order.
            StampaOccupazione = new ObservableCollection<StampaOccupazione>(StampaOccupazione.OrderBy(o => o.IdCanale).ThenBy(o => o.OrdineTipologia).ThenBy(o => o.CodiceTipologia));

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listaparametri.Add(parametri);

            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            parametri.Valore = "Media per tipo di occupazione dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            listaparametri.Add(parametri);

            Main.ElsatixRepo w = new Main.ElsatixRepo("AnticipoPrenotazioni", StampaOccupazione, "MediaOccupazione.rdlc", listaparametri);

            w.ShowDialog();
        }

        /// <summary>
        /// Asks for confirmation first. Answering No ends the method before any query or file
        /// access.
        /// </summary>
        internal void Accurate()
        {
            if (MessageBox.Show("Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            // Keeps only non-obsolete types, ordered by Ordine then Id, and every channel except
            // Id 0. These two lists set both the columns of the sheet and what the provider loads.
            ObservableCollection<Tipologierisorse> listatipologiehotel = new ObservableCollection<Tipologierisorse>(ListaTipologie.Where(x => x.swObsoleto != true).OrderBy(x => x.Ordine).ThenBy(x => x.Id));
            ObservableCollection<Canali> listacanalihotel = new ObservableCollection<Canali>(ListaCanali.Where(x => x.Id != 0));

            // The previous override cursor is saved so it can be restored at the end, instead of
            // being forced to the arrow.
            Cursor cursore = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            // Data starts 30 days before the work date; the end of the window is left to the
            // provider.
            DateTime datainiziale = DatiGeneraliHotel.DataLavoro.AddDays(-30);
            ObservableCollection<DatiGiornoGT> listabase = provider.CaricaDatiGT(StrutturaFiltro.Id, datainiziale, listatipologiehotel, listacanalihotel);

            // Builds a UNC path on the shared folder of the server named in the global settings.
            // The folder is created on first use.
            string percorso = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\Accurate";
            if (!Directory.Exists(percorso))
                Directory.CreateDirectory(percorso);

            // One file name per work date: rerunning on the same day targets the same name, and an
            // existing file with exactly that name is deleted first.
            string NomeFile = percorso + "\\HotelEvdelio_" + DatiGeneraliHotel.DataLavoro.ToString("dd-MM-yyyy");
            if (File.Exists(NomeFile))
                File.Delete(NomeFile);
            FunzioniExcel w = new FunzioniExcel(NomeFile, true);

            w.CambiaFoglio(1);

            //Intestazione
            w.ScriviCella(2, 1, "Data");
            w.ScriviCella(2, 2, "Occ.");
            w.ScriviCella(2, 3, "Rev.");

            // Layout: columns 1 to 3 hold date, occupancy and revenue, then come one column per
            // type and two per channel. With 4 types, the types fill columns 4 to 7 and the first
            // channel takes columns 8 and 9, with its name merged and centred over both in row 1.
            int colonna = 3;
            foreach (Tipologierisorse tipologia in listatipologiehotel)
            {
                colonna++;
                w.ScriviCella(2, colonna, tipologia.Codice);
            }

            foreach (Canali canale in listacanalihotel)
            {
                colonna++;
                w.UnisciCelle(1, colonna, colonna + 1);
                w.ScriviCella(1, colonna, canale.Descrizione);
                w.AllineamentoCella(1, colonna, "C");
                w.ScriviCella(2, colonna, "Occ.");
                colonna++;
                w.ScriviCella(2, colonna, "Rev.");
            }

            // Data rows start at row 3, under the two header rows.
            int riga = 2;
            foreach (DatiGiornoGT dati in listabase)
            {
                riga++;
                w.ScriviCella(riga, 1, dati.Data);
                w.ScriviCella(riga, 2, dati.TotaleOccupazione);
                w.ScriviCella(riga, 3, dati.Revenue);

                // Each day's type and channel values are written in list order, with no lookup by
                // id. They line up with the headers only if the provider returns them in the order
                // of the lists it was given.
                colonna = 3;
                foreach (DatiTipologieGT dati2 in dati.ListaTipologie)
                {
                    colonna++;
                    w.ScriviCella(riga, colonna, dati2.Occupazione);
                }

                foreach (DatiCanaliGT dati2 in dati.ListaCanali)
                {
                    colonna++;
                    w.ScriviCella(riga, colonna, dati2.Occupazione);
                    colonna++;
                    w.ScriviCella(riga, colonna, dati2.Revenue);
                }
            }

            w.SaveAs(NomeFile);
            w.Close();

            Mouse.OverrideCursor = cursore;

            // The opened path is the saved name with ".xlsx" added.
            Varie.ProcessStart(NomeFile + ".xlsx");
        }

        /// <summary>
        /// Prompts for a year, defaulting to the current one. Cancelling, an empty value or a year
        /// outside the accepted range all end the method without any message.
        /// </summary>
        internal void ForecastMeltetor()
        {
            int anno = DateTime.Now.Year;
            InputBox inputbox = new InputBox("Imposta l'anno", TipoTexbox.Interi, 4);
            inputbox.Valore = anno;
            inputbox.ShowDialog();
            if (inputbox.DialogResult.HasValue && inputbox.DialogResult == false)
                return;
            if (inputbox.Valore != null && inputbox.ValoreIntero >= 2020 && inputbox.ValoreIntero <= 2099)
                anno = inputbox.ValoreIntero;
            else
                return;

            Cursor cursore = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            // The period runs from April 1 through October 31 of the chosen year, which is 214
            // days.
            DateTime datainiziale = new DateTime(anno, 4, 1);
            DateTime datafinale = new DateTime(anno, 10, 31);
            // One provider call returns two row sets: lista1 fills the rooms workbook and lista2
            // fills the suites workbook.
            provider.CaricaDatiForecastMeltetor(StrutturaFiltro.Id, datainiziale, datafinale, out ObservableCollection<DatiForecastMeltetor> lista1, out ObservableCollection<DatiForecastMeltetor> lista2);

            var assembly = GetType().Assembly;
            // The workbook starts as a template embedded in this assembly, copied byte for byte
            // into the shared Forecast folder before being edited.
            Stream stream = assembly.GetManifestResourceStream("AnticipoPrenotazioni.MELTETOR ROOMS FORECAST TOOL.xlsx");

            string percorso = string.Empty;
            percorso = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\Forecast";
            if (!Directory.Exists(percorso))
                Directory.CreateDirectory(percorso);
            // The "/" in today's short date is replaced by "-" so the date can be part of a file
            // name. A second run on the same day for the same year replaces the earlier file.
            string nomefile = percorso + "\\MELTETOR ROOMS FORECAST TOOL ANNO " + anno.ToString() + " DEL " + DateTime.Today.ToShortDateString().Replace("/", "-") + ".xlsx";
            if (File.Exists(nomefile))
                File.Delete(nomefile);
            byte[] Buffer = new byte[stream.Length];
            stream.Read(Buffer, 0, Buffer.Length);
            FileStream fs = new FileStream(nomefile, FileMode.Create);
            fs.Write(Buffer, 0, Buffer.Length);
            fs.Flush();
            fs.Close();

            FunzioniExcel w = new FunzioniExcel(nomefile);
            w.CambiaFoglio(1);
            if (anno != 2023)
            {
                // Rows 3 to 216 get one date each in MM/dd/yyyy format: 214 rows for the 214 days
                // of the period. For one specific year, the dates already in the template are left
                // as they are.
                for (int i = 3; i <= 216; i++)
                    w.ScriviCella(i, 1, datainiziale.AddDays(i - 3).ToString("MM/dd/yyyy"));
            }
            foreach (DatiForecastMeltetor record in lista1)
            {
                // A record's row is its day offset from the start plus 3. The first day lands on
                // row 3, and a record dated 10 days later lands on row 13, beside its date in
                // column 1.
                int riga = record.Data.Subtract(datainiziale).Days + 3;
                w.ScriviCella(riga, 2, record.TotaleOccupazione);
                w.ScriviCella(riga, 3, record.TotaleGruppi);
                w.ScriviCella(riga, 4, record.TotaleOpzioni);
                w.ScriviCella(riga, 5, record.Occupazione1);
                w.ScriviCella(riga, 6, record.Occupazione2);
                w.ScriviCella(riga, 7, record.Occupazione3);
                w.ScriviCella(riga, 8, record.Occupazione4);
                w.ScriviCella(riga, 9, record.Occupazione5);
                w.ScriviCella(riga, 10, record.RevenueBB);
                w.ScriviCella(riga, 11, record.TotaleChiuse);
            }
            w.SaveAs(nomefile);
            w.Close();

            // The suites workbook repeats the same copy, date-fill and write steps, using the
            // second template and lista2.
            stream = assembly.GetManifestResourceStream("AnticipoPrenotazioni.MELTETOR SUITES FORECAST TOOL.xlsx");
            nomefile = percorso + "\\MELTETOR SUITES FORECAST TOOL ANNO " + anno.ToString() + " DEL " + DateTime.Today.ToShortDateString().Replace("/", "-") + ".xlsx";
            if (File.Exists(nomefile))
                File.Delete(nomefile);
            Buffer = new byte[stream.Length];
            stream.Read(Buffer, 0, Buffer.Length);
            fs = new FileStream(nomefile, FileMode.Create);
            fs.Write(Buffer, 0, Buffer.Length);
            fs.Flush();
            fs.Close();

            w = new FunzioniExcel(nomefile);
            w.CambiaFoglio(1);
            if (anno != 2023)
            {
                for (int i = 3; i <= 216; i++)
                    w.ScriviCella(i, 1, datainiziale.AddDays(i - 3).ToString("MM/dd/yyyy"));
            }
            foreach (DatiForecastMeltetor record in lista2)
            {
                int riga = record.Data.Subtract(datainiziale).Days + 3;
                w.ScriviCella(riga, 2, record.TotaleOccupazione);
                w.ScriviCella(riga, 3, record.TotaleGruppi);
                w.ScriviCella(riga, 4, record.TotaleOpzioni);
                w.ScriviCella(riga, 5, record.Occupazione1);
                w.ScriviCella(riga, 6, record.Occupazione2);
                w.ScriviCella(riga, 7, record.Occupazione3);
                w.ScriviCella(riga, 8, record.Occupazione4);
                w.ScriviCella(riga, 9, record.Occupazione5);
                w.ScriviCella(riga, 10, record.RevenueBB);
                w.ScriviCella(riga, 11, record.TotaleChiuse);
            }
            w.SaveAs(nomefile);
            w.Close();

            // The cursor is restored only here, after both workbooks have been saved.
            Mouse.OverrideCursor = cursore;

            MessageBox.Show("Generazione terminata!");
        }
    }
}
