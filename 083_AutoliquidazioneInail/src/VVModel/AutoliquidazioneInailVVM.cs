/*
 * Runs the yearly premium self-assessment for one company and year. It loads employee positions,
 * artisan positions and associative contributions through the provider. For each it computes the
 * premium, discounts and surcharges twice: once for the settlement of AnnoCalcolo (Regolazione)
 * and once for the instalment of the following year (Rata). It then rolls these into a summary and
 * payment lines. Changing AnnoCalcolo or AziendaCorrente reloads everything through
 * CaricaDatiAzienda, which ends in CalcolaRiepilogo. Each Modifica* method caches its result on
 * the position's Calcolo and pushes a page on ListaUC; the matching Esci* or Cancella* method
 * saves or deletes it and pops the page, while batch methods reload other companies through the
 * same provider to write files, PDF forms, reports and checks.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using AutoliquidazioneInail.DataAccess;
using AutoliquidazioneInail.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaPaghe;
using Newtonsoft.Json;

namespace AutoliquidazioneInail.VVModel
{
    public class AutoliquidazioneInailVVM : ZENRELORModel
    {
        /// <summary>
        /// Single data-access object shared by every method. CaricaDatiAzienda loads one company
        /// and year into it, and the Get* calls then read that loaded state. The batch methods call
        /// CaricaDatiAzienda for other companies on this same object, so after them the Get*
        /// results no longer match AziendaCorrente unless it is loaded again.
        /// </summary>
        private AutoliquidazioneInailProvider provider;

        /// <summary>
        /// Page stack handed to InfoPage.VediPage and InfoPage.EsciPage. It is never assigned in
        /// this class, so the hosting view has to set it before any method here pushes or pops a
        /// page.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private int annocalcolo;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziendeinailposizioni> listaposizionidipendenti;
        private Aziendeinailposizioni posizionecorrente;
        private ObservableCollection<Aziendeinailartigiani> listaposizioniartigiani;
        private Aziendeinailartigiani artigianocorrente;
        private ObservableCollection<Aziendeinailcontributi> listaposizionicontributi;
        private Aziendeinailcontributi contributocorrente;
        /// <summary>
        /// Starts as an empty object so bindings have something to read before a position is
        /// opened. ModificaPosizioneDipendenti replaces it with the cached or freshly built
        /// calculation of the chosen position.
        /// </summary>
        private Inail10sm inail10smcorrente = new Inail10sm();
        private Inail10smartigiani inail10smartigianicorrente;
        private Inail10smcontributiassociativi inail10smcontributicorrente;
        /// <summary>
        /// Grouped view over a copy of the open position's employees. It is rebuilt from scratch
        /// every time a position is opened.
        /// </summary>
        private System.ComponentModel.ICollectionView ilistadipendenti;
        /// <summary>
        /// Incidence bands for the silicosis and asbestosis premium. Each row pairs an upper limit
        /// FinoA, in percent of total wages, with a per-thousand rate. The table is filled once in
        /// the constructor.
        /// </summary>
        private ObservableCollection<Silicosi> tabellasilicosi;
        /// <summary>
        /// Summary rows shown on screen. CalcolaRiepilogo and RicalcoloRata replace the collection
        /// with a new one on each run instead of clearing it.
        /// </summary>
        private ObservableCollection<Riepilogo> listacalcoli;
        /// <summary>
        /// Payment lines derived from the summary. ControlloCalcolo reads this backing field
        /// directly right after CalcolaRiepilogo has refilled it for each company in turn.
        /// </summary>
        private ObservableCollection<RiepilogoF24> listaf24;
        private Aziendeinailposizioni posizionecambiocorrente;
        /// <summary>
        /// Annual company data loaded with the provider. CalcolaRiepilogo reads its
        /// ImportoAnticipatoInail, and ControlloCalcolo reads the rateazione and separate-delega
        /// flags directly from this field.
        /// </summary>
        private AziendeDatiAnnuali datiannuali;
        private ObservableCollection<Studio> listastudi;
        /// <summary>
        /// The FileTelematico, CreaModelli and StampaComunicazioni filters read this backing field
        /// inside their lambdas. They work because StudioCorrente is assigned just before each
        /// filter runs.
        /// </summary>
        private Studio studiocorrente;
        private ObservableCollection<Comunicazionedati> listacomunicazioni;
        private Dipendente dipendentecorrente;
        private ObservableCollection<Dipendente> listadipendenti;
        private ObservableCollection<CedoliniCambio> listacedolinicambio;

        /// <summary>
        /// Changing the year reloads the current company's data before raising the notification, so
        /// the bound lists already hold the new year's figures. While AziendaCorrente is still null
        /// the reload does nothing.
        /// </summary>
        public int AnnoCalcolo
        {
            get { return annocalcolo; }
            set
            {
                annocalcolo = value;
                CaricaDatiAzienda();
                OnPropertyChanged("AnnoCalcolo");
            }
        }

        /// <summary>
        /// Filled once by the constructor. The batch methods overwrite ListaPosizioni,
        /// ListaArtigiani and DatiAnnuali on its items, so these properties hold whatever the last
        /// batch loaded.
        /// </summary>
        public ObservableCollection<Aziende> ListaAziende { get; set; }

        /// <summary>
        /// Selecting a company reloads its positions and summary for the current AnnoCalcolo. If
        /// the company differs from the global current company, the reload also makes it the global
        /// one.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                CaricaDatiAzienda();
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public ObservableCollection<Aziendeinailposizioni> ListaPosizioniDipendenti
        {
            get
            {
                return listaposizionidipendenti;
            }
            set
            {
                listaposizionidipendenti = value;
                OnPropertyChanged("ListaPosizioniDipendenti");
            }
        }

        public Aziendeinailposizioni PosizioneCorrente
        {
            get
            {
                return posizionecorrente;
            }
            set
            {
                posizionecorrente = value;
                OnPropertyChanged("PosizioneCorrente");
            }
        }

        /// <summary>
        /// Target position chosen on the tariff-change page. EseguiCambio moves the selected
        /// payslips onto it.
        /// </summary>
        public Aziendeinailposizioni PosizioneCambioCorrente
        {
            get { return posizionecambiocorrente; }
            set
            {
                posizionecambiocorrente = value;
                OnPropertyChanged("PosizioneCambioCorrente");
            }
        }

        public ObservableCollection<Aziendeinailartigiani> ListaPosizioniArtigiani
        {
            get
            {
                return listaposizioniartigiani;
            }
            set
            {
                listaposizioniartigiani = value;
                OnPropertyChanged("ListaPosizioniArtigiani");
            }
        }

        public Aziendeinailartigiani ArtigianoCorrente
        {
            get
            {
                return artigianocorrente;
            }
            set
            {
                artigianocorrente = value;
                OnPropertyChanged("ArtigianoCorrente");
            }
        }

        public ObservableCollection<Aziendeinailcontributi> ListaPosizioniContributi
        {
            get
            {
                return listaposizionicontributi;
            }
            set
            {
                listaposizionicontributi = value;
                OnPropertyChanged("ListaPosizioniContributi");
            }
        }

        public Aziendeinailcontributi ContributoCorrente
        {
            get
            {
                return contributocorrente;
            }
            set
            {
                contributocorrente = value;
                OnPropertyChanged("ContributoCorrente");
            }
        }

        /// <summary>
        /// Calculation object of the open employee position. CalcoloPremi, StampaRetribuzioni and
        /// the page bindings read and write it in place. Because the same object is stored on the
        /// position's Calcolo, edits here also show in the summary.
        /// </summary>
        public Inail10sm Inail10smCorrente
        {
            get
            {
                return inail10smcorrente;
            }
            set
            {
                inail10smcorrente = value;
                OnPropertyChanged("Inail10smCorrente");
            }
        }



        public Inail10smartigiani Inail10smArtigianiCorrente
        {
            get
            {
                return inail10smartigianicorrente;
            }
            set
            {
                inail10smartigianicorrente = value;
                OnPropertyChanged("Inail10smArtigianiCorrente");
            }
        }

        public Inail10smcontributiassociativi Inail10smContributiCorrente
        {
            get
            {
                return inail10smcontributicorrente;
            }
            set
            {
                inail10smcontributicorrente = value;
                OnPropertyChanged("Inail10smContributiCorrente");
            }
        }

        /// <summary>
        /// Grouped by DescrizioneQualifica in ModificaPosizioneDipendenti. It is replaced on every
        /// open, so the old grouping never piles up.
        /// </summary>
        public System.ComponentModel.ICollectionView IListaDipendenti
        {
            get
            {
                return ilistadipendenti;
            }
            set
            {
                ilistadipendenti = value;
                OnPropertyChanged("IListaDipendenti");
            }
        }

        /// <summary>
        /// Searched by CalcoloPremi. The settlement takes the first band whose FinoA is at or above
        /// the incidence; the instalment takes the last band whose FinoA is at or below it.
        /// </summary>
        public ObservableCollection<Silicosi> TabellaSilicosi
        {
            get
            {
                return tabellasilicosi;
            }
            set
            {
                tabellasilicosi = value;
                OnPropertyChanged("TabellaSilicosi");
            }
        }

        /// <summary>
        /// Per-position summary rows, plus a single artisans total row and one row per computed
        /// contribution. Built by CalcolaRiepilogo.
        /// </summary>
        public ObservableCollection<Riepilogo> ListaCalcoli
        {
            get
            {
                return listacalcoli;
            }
            set
            {
                listacalcoli = value;
                OnPropertyChanged("ListaCalcoli");
            }
        }

        /// <summary>
        /// Payment lines. The main line's code is "90" followed by the year after AnnoCalcolo.
        /// Contribution lines are grouped by their CodiceF24.
        /// </summary>
        public ObservableCollection<RiepilogoF24> ListaF24
        {
            get
            {
                return listaf24;
            }
            set
            {
                listaf24 = value;
                OnPropertyChanged("ListaF24");
            }
        }

        /// <summary>
        /// Company-level annual data for AnnoCalcolo. Its advance amount is subtracted from the
        /// main payment line, and AggiornaRiepilogo passes it to the provider.
        /// </summary>
        public AziendeDatiAnnuali DatiAnnuali
        {
            get
            {
                return datiannuali;
            }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }

        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }

        public Studio StudioCorrente
        {
            get { return studiocorrente; }
            set
            {
                studiocorrente = value;
                OnPropertyChanged("StudioCorrente");
            }
        }

        public ObservableCollection<Comunicazionedati> ListaComunicazioni
        {
            get
            {
                return listacomunicazioni;
            }
            set
            {
                listacomunicazioni = value;
                OnPropertyChanged("ListaComunicazioni");
            }
        }

        public Dipendente DipendenteCorrente
        {
            get { return dipendentecorrente; }
            set
            {
                dipendentecorrente = value;
                OnPropertyChanged("DipendenteCorrente");
            }
        }

        public ObservableCollection<Dipendente> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        /// <summary>
        /// Payslips of the selected employee that EseguiCambio moves to PosizioneCambioCorrente.
        /// The list is set to null after each change so the same batch cannot be moved twice.
        /// </summary>
        public ObservableCollection<CedoliniCambio> ListaCedoliniCambio
        {
            get
            {
                return listacedolinicambio;
            }
            set
            {
                listacedolinicambio = value;
                OnPropertyChanged("ListaCedoliniCambio");
            }
        }

        /// <summary>
        /// The order of steps matters. The year is set first; loading happens only when
        /// AziendaCorrente is assigned. The silicosis table is built last and is only read later by
        /// CalcoloPremi.
        /// </summary>
        public AutoliquidazioneInailVVM(AutoliquidazioneInailProvider provider)
        {
            this.provider = provider;
            // Defaults to the calendar year before the global current year. At this point
            // AziendaCorrente is still null, so the setter's reload is skipped.
            AnnoCalcolo = InfoGlobali.AnnoCorrente - 1;
            ListaAziende = this.provider.GetAziende();
            ListaStudi = this.provider.GetStudi();
            // First throws if the global current company id is not in the list. The assignment
            // triggers the real load for the year set above.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            // Bands must stay in ascending FinoA order for the First/Last lookups in CalcoloPremi.
            // Example: incidence 7.50 selects the 7.50 band (rate 9.00) on both sides. Incidence
            // 6.00 selects the 7.50 band (9.00) for the settlement and the 5.00 band (7.00) for
            // the instalment.
            TabellaSilicosi = new ObservableCollection<Silicosi>();
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(0.01), Tasso = Convert.ToDecimal(2.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(2.50), Tasso = Convert.ToDecimal(4.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(5.00), Tasso = Convert.ToDecimal(7.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(7.50), Tasso = Convert.ToDecimal(9.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(10.00), Tasso = Convert.ToDecimal(11.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(12.50), Tasso = Convert.ToDecimal(14.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(15.00), Tasso = Convert.ToDecimal(16.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(17.50), Tasso = Convert.ToDecimal(18.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(20.00), Tasso = Convert.ToDecimal(20.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(22.50), Tasso = Convert.ToDecimal(23.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(25.00), Tasso = Convert.ToDecimal(25.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(27.50), Tasso = Convert.ToDecimal(27.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(30.00), Tasso = Convert.ToDecimal(30.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(32.50), Tasso = Convert.ToDecimal(32.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(35.00), Tasso = Convert.ToDecimal(34.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(37.50), Tasso = Convert.ToDecimal(37.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(40.00), Tasso = Convert.ToDecimal(39.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(42.50), Tasso = Convert.ToDecimal(41.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(45.00), Tasso = Convert.ToDecimal(43.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(47.50), Tasso = Convert.ToDecimal(46.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(50.00), Tasso = Convert.ToDecimal(48.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(52.50), Tasso = Convert.ToDecimal(50.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(55.00), Tasso = Convert.ToDecimal(53.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(57.50), Tasso = Convert.ToDecimal(55.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(60.00), Tasso = Convert.ToDecimal(57.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(62.50), Tasso = Convert.ToDecimal(60.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(65.00), Tasso = Convert.ToDecimal(62.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(67.50), Tasso = Convert.ToDecimal(64.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(70.00), Tasso = Convert.ToDecimal(66.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(72.50), Tasso = Convert.ToDecimal(69.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(75.00), Tasso = Convert.ToDecimal(71.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(77.50), Tasso = Convert.ToDecimal(73.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(80.00), Tasso = Convert.ToDecimal(76.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(82.50), Tasso = Convert.ToDecimal(78.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(85.00), Tasso = Convert.ToDecimal(80.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(87.50), Tasso = Convert.ToDecimal(83.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(90.00), Tasso = Convert.ToDecimal(85.00) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(92.50), Tasso = Convert.ToDecimal(87.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(95.00), Tasso = Convert.ToDecimal(89.50) });
            TabellaSilicosi.Add(new Silicosi { FinoA = Convert.ToDecimal(100.00), Tasso = Convert.ToDecimal(92.00) });
        }

        /// <summary>
        /// Loads the provider for AziendaCorrente and AnnoCalcolo, then refreshes the four bound
        /// properties that CalcolaRiepilogo reads: employee positions, artisans, contributions and
        /// annual data. The summary therefore has to run last.
        /// </summary>
        private void CaricaDatiAzienda()
        {
            if (AziendaCorrente != null)
            {
                provider.CaricaDatiAzienda(AziendaCorrente.Id, AnnoCalcolo, true);
                ListaPosizioniDipendenti = provider.GetListaDipendenti();
                ListaPosizioniArtigiani = provider.GetListaArtigiani();
                ListaPosizioniContributi = provider.GetListaContributi();
                DatiAnnuali = provider.GetDatiAnnuali();
                // Picking a different company here also makes it the global current company. The
                // id is narrowed to short. The local provider variable shadows the field, so the
                // users refresh uses a separate CambioAziendaProvider and leaves this class's
                // provider untouched.
                if (InfoGlobali.IdAziendaCorrente != AziendaCorrente.Id)
                {
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                    var provider = new Main.DataAccess.CambioAziendaProvider();
                    provider.AggiornaUtenti();
                }
                CalcolaRiepilogo();
            }
        }

        /// <summary>
        /// Opens an employee position. A position that already has a Calcolo keeps it with any
        /// manual edits. Only a null Calcolo is rebuilt from payroll and from the position's annual
        /// rows before the page is shown.
        /// </summary>
        internal void ModificaPosizioneDipendenti(Aziendeinailposizioni posizione)
        {
            PosizioneCorrente = posizione;
            Inail10smCorrente = posizione.Calcolo;
            if (Inail10smCorrente == null)
            {
                // The provider builds the wage totals for the position and year. The lines that
                // follow only stamp keys and the period, then layer in annual settings and
                // adjustments.
                Inail10smCorrente = provider.CalcoloRetribuzioni(posizione.Id, AnnoCalcolo);
                Inail10smCorrente.IdInailPosizioni = posizione.Id;
                Inail10smCorrente.Anno = AnnoCalcolo;
                // The period defaults to the whole of AnnoCalcolo. An opening or closing date
                // narrows it only when it falls within that same year. A position opened in an
                // earlier year therefore still starts on 1 January.
                Inail10smCorrente.DataInizio = new DateTime(AnnoCalcolo, 1, 1);
                Inail10smCorrente.DataFine = new DateTime(AnnoCalcolo, 12, 31);
                if (!posizione.DataApertura.IsNullOrZero() && posizione.DataApertura.Value.Year == AnnoCalcolo)
                    Inail10smCorrente.DataInizio = posizione.DataApertura;
                if (!posizione.DataChiusura.IsNullOrZero() && posizione.DataChiusura.Value.Year == AnnoCalcolo)
                    Inail10smCorrente.DataFine = posizione.DataChiusura;
                // Only a true flag is copied. A null or false flag on the position leaves the
                // object's default untouched.
                if (posizione.swRiduzioneArtigiani == true)
                    Inail10smCorrente.swRiduzioneArtigiani = true;
                // Next year's annual row feeds the instalment side: estimated wages, rate,
                // discount percentage and code. Estimated wages are truncated to int, so 12345.67
                // becomes 12345. AgevolazioneTipo is written with two digits, so 5 becomes 05.
                var dati = PosizioneCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo + 1);
                if (dati != null)
                {
                    if (!dati.ImportoPresunto.IsNullOrZero())
                        Inail10smCorrente.RetribuzioniRata = (int)dati.ImportoPresunto.Value;
                    if (dati.swAutotrasportoRiduzioni != null)
                        Inail10smCorrente.swRiduzioneAutotrasporto = dati.swAutotrasportoRiduzioni.Value;
                    Inail10smCorrente.TassoRata = dati.Tasso;
                    Inail10smCorrente.OscillazioneSilicosiAsbestosi = dati.TassoSilicosiAsbestosi;
                    Inail10smCorrente.PercentualeScontoRata = dati.AgevolazionePerc;
                    if (!dati.AgevolazioneTipo.IsNullOrZero())
                        Inail10smCorrente.CodiceScontoRata = dati.AgevolazioneTipo.Value.ToString("00");
                }
                // The current year's row feeds the settlement side. It runs after the next-year
                // block, so its autotransport flag and silicosis oscillation overwrite those just
                // copied from next year. Extra wages are truncated to int and added to the total.
                dati = PosizioneCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo);
                if (dati != null)
                {
                    if (dati.swAutotrasportoRiduzioni != null)
                        Inail10smCorrente.swRiduzioneAutotrasporto = dati.swAutotrasportoRiduzioni.Value;
                    Inail10smCorrente.TassoRegolazione = dati.Tasso;
                    Inail10smCorrente.OscillazioneSilicosiAsbestosi = dati.TassoSilicosiAsbestosi;
                    Inail10smCorrente.PercentualeScontoRegolazione = dati.AgevolazionePerc;
                    if (!dati.AgevolazioneTipo.IsNullOrZero())
                        Inail10smCorrente.CodiceScontoRegolazione = dati.AgevolazioneTipo.Value.ToString("00");
                    if (!dati.RetribuzioniAggiuntiva.IsNullOrZero())
                    {
                        Inail10smCorrente.RetribuzioniComplessive += (int)dati.RetribuzioniAggiuntiva.Value;
                    }
                }
                // For partners subject to the minimum, the amount added is the average of the
                // minimum in force in January and in July of AnnoCalcolo, rounded to cents, times
                // the partner count, truncated to int. Example: 20000 and 21000 average 20500, and
                // 2 partners add 41000.
                if (!PosizioneCorrente.NumeroSociSoggettiMinimale.IsNullOrZero())
                {
                    var datilocali = new DatiVariabili(AnnoCalcolo, 1);
                    var minimale = datilocali.MinimaleInail;
                    datilocali = new DatiVariabili(AnnoCalcolo, 7);
                    minimale += datilocali.MinimaleInail;
                    minimale = (minimale / 2).Arrotonda(2);
                    minimale *= PosizioneCorrente.NumeroSociSoggettiMinimale.Value;
                    Inail10smCorrente.RetribuzioniComplessive += (int)minimale;
                }
                // Settlement subject wages are total minus exempt. The instalment falls back to
                // this figure only when no estimate came from next year's row, so a loaded
                // estimate takes precedence.
                Inail10smCorrente.RetribuzioniRegolazione = Inail10smCorrente.RetribuzioniComplessive - Inail10smCorrente.RetribuzioniEsenti;
                if (Inail10smCorrente.RetribuzioniRata.IsNullOrZero())
                    Inail10smCorrente.RetribuzioniRata = Inail10smCorrente.RetribuzioniRegolazione;
            }
            // The object is cached on the position, so the summary and a later reopen see the same
            // instance, including edits made on the page.
            posizione.Calcolo = Inail10smCorrente;
            // The grouped view works on a new collection holding the same Dipendente objects.
            // Adding or removing rows through the view leaves the calculation's own list as it
            // was, but edits to a row reach the shared object.
            var elencoriduzione = new ObservableCollection<Dipendente>(Inail10smCorrente.ListaDipendenti);
            IListaDipendenti = CollectionViewSource.GetDefaultView(elencoriduzione);
            IListaDipendenti.GroupDescriptions.Add(new PropertyGroupDescription("DescrizioneQualifica"));
            InfoPage.VediPage<UCAutoliquidazioneInailDipendenti1>(ListaUC, this);
        }

        /// <summary>
        /// Saves the open calculation through the provider and pops the page. The cached Calcolo
        /// stays on the position, so the summary keeps the edited figures.
        /// </summary>
        internal void EsciPageDipendenti()
        {
            provider.AggiornaDipendenti(Inail10smCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Recomputes every premium, discount and surcharge of Inail10smCorrente for both periods.
        /// Every output is reset to null first, so a figure from an earlier run does not survive
        /// once its condition stops holding. Inputs such as wages, rates and percentages are left
        /// as edited. PosizioneCorrente must be the position that owns Inail10smCorrente, because
        /// its Tipo, VoceTariffa and DatiAnnuali are read.
        /// </summary>
        internal void CalcoloPremi()
        {
            Inail10smCorrente.PremioRegolazione = null;
            Inail10smCorrente.ScontoRegolazione = null;
            Inail10smCorrente.PremioSilicosiRegolazione = null;
            Inail10smCorrente.ScontoAutotrasportoRegolazione = null;
            Inail10smCorrente.ScontoPescaRegolazione = null;
            Inail10smCorrente.ScontoDisabili100Regolazione = null;
            Inail10smCorrente.ScontoDisabili50Regolazione = null;
            Inail10smCorrente.ScontoEdiliRegolazione = null;
            Inail10smCorrente.ScontoMaternitaRegolazione = null;
            Inail10smCorrente.ScontoDirigentiRegolazione = null;
            Inail10smCorrente.ScontoArtigianiRegolazione = null;
            Inail10smCorrente.ScontoRiduzioneL1472013Regolazione = null;
            Inail10smCorrente.TotaleAltriScontiRegolazione = null;
            Inail10smCorrente.AddizionaleFondoAmiantoRegolazione = null;
            Inail10smCorrente.AddizionaleRegolazione = null;

            Inail10smCorrente.PremioRata = null;
            Inail10smCorrente.ScontoRata = null;
            Inail10smCorrente.PremioSilicosiRata = null;
            Inail10smCorrente.ScontoAutotrasportoRata = null;
            Inail10smCorrente.ScontoPescaRata = null;
            Inail10smCorrente.ScontoDisabili100Rata = null;
            Inail10smCorrente.ScontoDisabili50Rata = null;
            Inail10smCorrente.ScontoMaternitaRata = null;
            Inail10smCorrente.ScontoDirigentiRata = null;
            Inail10smCorrente.ScontoArtigianiRata = null;
            Inail10smCorrente.ScontoRiduzioneL1472013Rata = null;
            Inail10smCorrente.TotaleAltriScontiRata = null;
            Inail10smCorrente.AddizionaleFondoAmiantoRata = null;
            Inail10smCorrente.AddizionaleRata = null;
            // Subject wages are recomputed from the edited totals first. The settlement block runs
            // only with non-zero subject wages and a non-zero rate; otherwise all its outputs stay
            // null.
            Inail10smCorrente.RetribuzioniRegolazione = Inail10smCorrente.RetribuzioniComplessive - Inail10smCorrente.RetribuzioniEsenti;
            if (Inail10smCorrente.RetribuzioniRegolazione != 0 && !Inail10smCorrente.TassoRegolazione.IsNullOrZero())
            {
                // The rate is per thousand of wages: 50000 at rate 12 gives 600. Intermediate
                // figures keep five decimals, and rounding to cents happens only for the
                // additional charge at the end.
                Inail10smCorrente.PremioRegolazione = Math.Round(Inail10smCorrente.RetribuzioniRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                if (!Inail10smCorrente.PercentualeScontoRegolazione.IsNullOrZero())
                {
                    // Percentage discount on the gross premium: 600 at 10 percent gives 60.
                    Inail10smCorrente.ScontoRegolazione = Math.Round(Inail10smCorrente.PremioRegolazione.Value * Inail10smCorrente.PercentualeScontoRegolazione.Value / 100, 5);
                }
                // Incidence is exposed wages as a percentage of total wages, to two decimals: 3000
                // of 40000 is 7.50, which selects rate 9.00. An oscillation of 10 lowers it by
                // 9.00 / 100 * 10 = 0.90. The remaining 8.10 per thousand applies to the subject
                // wages.
                if (Inail10smCorrente.RetribuzioniEsposti != 0)
                {
                    var percentualeincidenza = Math.Round(Inail10smCorrente.RetribuzioniEsposti * 100 / (decimal)Inail10smCorrente.RetribuzioniComplessive, 2);
                    var tasso = TabellaSilicosi.Where(x => x.FinoA >= percentualeincidenza).First().Tasso;
                    decimal leoscillazione = 0;
                    if (!Inail10smCorrente.OscillazioneSilicosiAsbestosi.IsNullOrZero())
                    {
                        leoscillazione = Math.Round(tasso / 100 * Inail10smCorrente.OscillazioneSilicosiAsbestosi.Value, 2);
                    }
                    var tassocalcolo = tasso - leoscillazione;
                    Inail10smCorrente.PremioSilicosiRegolazione = Math.Round(Inail10smCorrente.RetribuzioniRegolazione * tassocalcolo / 1000, 5);
                }
                // Each category discount first prices that category's wages at the settlement
                // rate, then keeps a fixed percentage. The 100-percent disabled case keeps the
                // whole amount; disabled 50, maternity and managers keep half. Example: 10000 at
                // rate 12 gives 120, so a half discount is 60.
                decimal scontoap = 0;
                // The autotransport discount applies only for years before 2014. It also needs the
                // position flag, non-zero category wages and tariff item 9121 or 9123.
                if (AnnoCalcolo < 2014)
                {
                    if (Inail10smCorrente.swRiduzioneAutotrasporto && Inail10smCorrente.RetribuzioniAutotrasportoRegolazione != 0 && (PosizioneCorrente.VoceTariffa == 9121 || PosizioneCorrente.VoceTariffa == 9123))
                    {
                        scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniAutotrasportoRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                        Inail10smCorrente.ScontoAutotrasportoRegolazione = Math.Round(scontoap * new decimal(11.70) / 100, 5);
                    }
                }
                if (Inail10smCorrente.RetribuzioniPescaRegolazione != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniPescaRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoPescaRegolazione = Math.Round(scontoap * new decimal(44.32) / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniDisabili100Regolazione != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDisabili100Regolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoDisabili100Regolazione = scontoap;
                }
                if (Inail10smCorrente.RetribuzioniDisabili50Regolazione != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDisabili50Regolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoDisabili50Regolazione = Math.Round(scontoap * 50 / 100, 5);
                }
                // The building discount stops from AnnoCalcolo 2019 onward, even when category
                // wages are present.
                if (Inail10smCorrente.RetribuzioniEdiliRegolazione != 0 && AnnoCalcolo < 2019)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniEdiliRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoEdiliRegolazione = Math.Round(scontoap * new decimal(11.50) / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniMaternitaRegolazione != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniMaternitaRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoMaternitaRegolazione = Math.Round(scontoap * 50 / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniDirigentiRegolazione != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDirigentiRegolazione * Inail10smCorrente.TassoRegolazione.Value / 1000, 5);
                    Inail10smCorrente.ScontoDirigentiRegolazione = Math.Round(scontoap * 50 / 100, 5);
                }
                // For Tipo 2 positions with the artisans flag, 4.81 percent of the gross premium:
                // 600 gives 28.86.
                if (PosizioneCorrente.Tipo == 2 && Inail10smCorrente.swRiduzioneArtigiani)
                    Inail10smCorrente.ScontoArtigianiRegolazione = Math.Round(Inail10smCorrente.PremioRegolazione.Value * new decimal(4.81) / 100, 5);
                // The reduction comes from the current year's annual row. Its base is the premium
                // plus silicosis, minus the artisans, category and percentage discounts;
                // autotransport is not subtracted. Example: premium 600, discount 60, reduction 15
                // percent gives 540 * 15 / 100 = 81.
                var dati = PosizioneCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo);
                if (dati != null && !dati.RiduzioneL1472013.IsNullOrZero())
                {
                    var imponibile = Inail10smCorrente.PremioRegolazione.AggiungiValore(Inail10smCorrente.PremioSilicosiRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoArtigianiRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoPescaRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoDisabili100Regolazione).
                    SottraiValore(Inail10smCorrente.ScontoEdiliRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoDisabili50Regolazione).
                    SottraiValore(Inail10smCorrente.ScontoMaternitaRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoDirigentiRegolazione).
                    SottraiValore(Inail10smCorrente.ScontoRegolazione);
                    Inail10smCorrente.ScontoRiduzioneL1472013Regolazione = Math.Round(imponibile.Value * dati.RiduzioneL1472013.Value / 100, 5);
                }
                // The total of other discounts chains the autotransport, category and L1472013
                // amounts. It leaves out the percentage discount and the artisans discount, which
                // are kept separately on the object.
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.ScontoAutotrasportoRegolazione.AggiungiValore(Inail10smCorrente.ScontoPescaRegolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoDisabili100Regolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoEdiliRegolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoDisabili50Regolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoMaternitaRegolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoDirigentiRegolazione);
                Inail10smCorrente.TotaleAltriScontiRegolazione = Inail10smCorrente.TotaleAltriScontiRegolazione.AggiungiValore(Inail10smCorrente.ScontoRiduzioneL1472013Regolazione);
                // The amianto surcharge applies only up to AnnoCalcolo 2017. It is 1.29 percent of
                // TotaleRegolazione, after removing any amianto amount already present on the
                // object from that base.
                if (Inail10smCorrente.swAddizionaleFondoAmianto && AnnoCalcolo <= 2017)
                {
                    decimal imponibile = Inail10smCorrente.TotaleRegolazione;
                    if (Inail10smCorrente.AddizionaleFondoAmiantoRegolazione.HasValue)
                        imponibile -= Inail10smCorrente.AddizionaleFondoAmiantoRegolazione.Value;
                    Inail10smCorrente.AddizionaleFondoAmiantoRegolazione = Math.Round(imponibile * new decimal(1.29) / 100, 5);
                }
                // The additional charge is one percent of the settlement total, rounded to cents
                // with Math.Round's default to-even rule: 1234.56 gives 12.35, and 1234.50 gives
                // 12.34.
                Inail10smCorrente.AddizionaleRegolazione = Math.Round(Inail10smCorrente.TotaleRegolazione / 100, 2);
            }
            // Mirrors the settlement with the instalment wages and rate. It has no autotransport,
            // building or artisans step. It reads the L1472013 reduction from next year's row and
            // adds the amianto surcharge only up to AnnoCalcolo 2016.
            if (Inail10smCorrente.RetribuzioniRata != 0 && !Inail10smCorrente.TassoRata.IsNullOrZero())
            {
                Inail10smCorrente.PremioRata = Math.Round(Inail10smCorrente.RetribuzioniRata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                if (!Inail10smCorrente.PercentualeScontoRata.IsNullOrZero())
                {
                    Inail10smCorrente.ScontoRata = Math.Round(Inail10smCorrente.PremioRata.Value * Inail10smCorrente.PercentualeScontoRata.Value / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniEsposti != 0)
                {
                    var percentualeincidenza = Math.Round(Inail10smCorrente.RetribuzioniEsposti * 100 / (decimal)Inail10smCorrente.RetribuzioniComplessive, 2);
                    // The instalment takes the last band at or below the incidence. So 6.00 takes
                    // the 5.00 band (rate 7.00), and the 0.01 band is the lowest one it can reach.
                    var tasso = TabellaSilicosi.Where(x => x.FinoA <= percentualeincidenza).Last().Tasso;
                    decimal leoscillazione = 0;
                    if (!Inail10smCorrente.OscillazioneSilicosiAsbestosi.IsNullOrZero())
                    {
                        leoscillazione = Math.Round(tasso / 100 * Inail10smCorrente.OscillazioneSilicosiAsbestosi.Value, 2);
                    }
                    decimal tassocalcolo = tasso - leoscillazione;
                    Inail10smCorrente.PremioSilicosiRata = Math.Round(Inail10smCorrente.RetribuzioniRata * tassocalcolo / 1000, 5);
                }
                decimal scontoap = 0;
                if (Inail10smCorrente.RetribuzioniPescaRata != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniPescaRata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                    Inail10smCorrente.ScontoPescaRata = Math.Round(scontoap * new decimal(44.32) / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniDisabili100Rata != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDisabili100Rata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                    Inail10smCorrente.ScontoDisabili100Rata = scontoap;
                }
                if (Inail10smCorrente.RetribuzioniDisabili50Rata != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDisabili50Rata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                    Inail10smCorrente.ScontoDisabili50Rata = Math.Round(scontoap * 50 / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniMaternitaRata != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniMaternitaRata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                    Inail10smCorrente.ScontoMaternitaRata = Math.Round(scontoap * 50 / 100, 5);
                }
                if (Inail10smCorrente.RetribuzioniDirigentiRata != 0)
                {
                    scontoap = Math.Round((decimal)Inail10smCorrente.RetribuzioniDirigentiRata * Inail10smCorrente.TassoRata.Value / 1000, 5);
                    Inail10smCorrente.ScontoDirigentiRata = Math.Round(scontoap * 50 / 100, 5);
                }
                // The instalment belongs to the following year, so its reduction percentage comes
                // from the AnnoCalcolo + 1 annual row.
                var dati = PosizioneCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo + 1);
                if (dati != null && !dati.RiduzioneL1472013.IsNullOrZero())
                {
                    var imponibile = Inail10smCorrente.PremioRata.AggiungiValore(Inail10smCorrente.PremioSilicosiRata).
                    SottraiValore(Inail10smCorrente.ScontoArtigianiRata).
                    SottraiValore(Inail10smCorrente.ScontoPescaRata).
                    SottraiValore(Inail10smCorrente.ScontoDisabili100Rata).
                    SottraiValore(Inail10smCorrente.ScontoDisabili50Rata).
                    SottraiValore(Inail10smCorrente.ScontoMaternitaRata).
                    SottraiValore(Inail10smCorrente.ScontoDirigentiRata).
                    SottraiValore(Inail10smCorrente.ScontoRata);
                    Inail10smCorrente.ScontoRiduzioneL1472013Rata = Math.Round(imponibile.Value * dati.RiduzioneL1472013.Value / 100, 5);
                }
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.ScontoAutotrasportoRata.AggiungiValore(Inail10smCorrente.ScontoPescaRata);
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.TotaleAltriScontiRata.AggiungiValore(Inail10smCorrente.ScontoDisabili100Rata);
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.TotaleAltriScontiRata.AggiungiValore(Inail10smCorrente.ScontoDisabili50Rata);
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.TotaleAltriScontiRata.AggiungiValore(Inail10smCorrente.ScontoMaternitaRata);
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.TotaleAltriScontiRata.AggiungiValore(Inail10smCorrente.ScontoDirigentiRata);
                Inail10smCorrente.TotaleAltriScontiRata = Inail10smCorrente.TotaleAltriScontiRata.AggiungiValore(Inail10smCorrente.ScontoRiduzioneL1472013Rata);
                if (Inail10smCorrente.swAddizionaleFondoAmianto && AnnoCalcolo <= 2016)
                {
                    decimal imponibile = Inail10smCorrente.TotaleRata;
                    if (Inail10smCorrente.AddizionaleFondoAmiantoRata.HasValue)
                        imponibile -= Inail10smCorrente.AddizionaleFondoAmiantoRata.Value;
                    Inail10smCorrente.AddizionaleFondoAmiantoRata = Math.Round(imponibile * new decimal(1.29) / 100, 5);
                }
                // One percent of the instalment total, rounded the same way as on the settlement
                // side.
                Inail10smCorrente.AddizionaleRata = Math.Round(Inail10smCorrente.TotaleRata / 100, 2);
            }
        }

        /// <summary>
        /// Deletes the stored calculation only when it has a database id. It then clears the cached
        /// object, so the next ModificaPosizioneDipendenti rebuilds it from payroll instead of
        /// reusing edits.
        /// </summary>
        internal void CancellaDipendenti()
        {
            if (Inail10smCorrente.Id != 0)
                provider.CancellaDipendenti(Inail10smCorrente.Id);
            PosizioneCorrente.Calcolo = null;
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Opens an artisan position. It reuses the cached Calcolo or builds a new one from the
        /// position and its annual rows, computes both periods, caches the result and shows the
        /// page.
        /// </summary>
        internal void ModificaPosizioneArtigiani(Aziendeinailartigiani artigiano)
        {
            ArtigianoCorrente = artigiano;
            Inail10smArtigianiCorrente = artigiano.Calcolo;
            if (Inail10smArtigianiCorrente == null)
            {
                Inail10smArtigianiCorrente = new Inail10smartigiani();
                Inail10smArtigianiCorrente.IdInailArtigiani = artigiano.Id;
                Inail10smArtigianiCorrente.Anno = AnnoCalcolo;
                // Settlement figures are filled when AnnoCalcolo has its own annual row, or when
                // next year has none. A position with only a next-year row gets just the
                // instalment side.
                if (ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo) != null ||
                    ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo + 1) == null)
                {
                    Inail10smArtigianiCorrente.DataInizioRegolazione = new DateTime(AnnoCalcolo, 1, 1);
                    Inail10smArtigianiCorrente.DataFineRegolazione = new DateTime(AnnoCalcolo, 12, 31);
                    if (ArtigianoCorrente.DataInizio.HasValue && ArtigianoCorrente.DataInizio.Value.Year == AnnoCalcolo)
                        Inail10smArtigianiCorrente.DataInizioRegolazione = ArtigianoCorrente.DataInizio.Value;
                    if (ArtigianoCorrente.DataFine.HasValue && ArtigianoCorrente.DataFine.Value.Year == AnnoCalcolo)
                        Inail10smArtigianiCorrente.DataFineRegolazione = ArtigianoCorrente.DataFine.Value;
                    // Amounts are set only while the artisan is active in AnnoCalcolo, meaning no
                    // end date or an end in that year or later. The position's defaults are
                    // replaced by the year's annual row when one exists.
                    if (!ArtigianoCorrente.DataFine.HasValue ||
                        (ArtigianoCorrente.DataFine.HasValue && ArtigianoCorrente.DataFine.Value.Year >= AnnoCalcolo))
                    {
                        Inail10smArtigianiCorrente.RetribuzioneConvenzionaleRegolazione = ArtigianoCorrente.RetribuzioneConvenzionale;
                        Inail10smArtigianiCorrente.PremioRegolazioneLordo = ArtigianoCorrente.Premio;

                        var dati = ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo);
                        if (dati != null)
                        {
                            Inail10smArtigianiCorrente.RetribuzioneConvenzionaleRegolazione = dati.RetribuzioneConvenzionale;
                            Inail10smArtigianiCorrente.PremioRegolazioneLordo = dati.Premio;
                        }
                    }
                }
                // The instalment needs the artisan still active in the following year. A position
                // ending in AnnoCalcolo gets no instalment amounts, so its instalment calculation
                // is skipped.
                if (!ArtigianoCorrente.DataFine.HasValue ||
                    (ArtigianoCorrente.DataFine.HasValue && ArtigianoCorrente.DataFine.Value.Year >= AnnoCalcolo + 1))
                {
                    Inail10smArtigianiCorrente.RetribuzioneConvenzionaleRata = ArtigianoCorrente.RetribuzioneConvenzionale;
                    Inail10smArtigianiCorrente.PremioRataLordo = ArtigianoCorrente.Premio;

                    var dati = ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo + 1);
                    if (dati != null)
                    {
                        Inail10smArtigianiCorrente.RetribuzioneConvenzionaleRata = dati.RetribuzioneConvenzionale;
                        Inail10smArtigianiCorrente.PremioRataLordo = dati.Premio;
                    }
                }
                // Both calculations run only for a freshly built object. A cached one is shown as
                // last computed until the page calls them again.
                CalcoloPremiArtigianiRegolazione();
                CalcoloPremiArtigianiRata();
            }
            artigiano.Calcolo = Inail10smArtigianiCorrente;
            InfoPage.VediPage<UCAutoliquidazioneInailArtigiani>(ListaUC, this);
        }

        /// <summary>
        /// Saves the artisan calculation through the provider and pops the page; the cached Calcolo
        /// stays on the position.
        /// </summary>
        internal void EsciPageArtigiani()
        {
            provider.AggiornaArtigiani(Inail10smArtigianiCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Deletes the stored artisan calculation when it has a database id, and drops the cache so
        /// the next open rebuilds it.
        /// </summary>
        internal void CancellaArtigiani()
        {
            if (Inail10smArtigianiCorrente.Id != 0)
                provider.CancellaArtigiani(Inail10smArtigianiCorrente.Id);
            ArtigianoCorrente.Calcolo = null;
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Settlement for an artisan, rounded to cents at each step. Example with gross 1000: the
        /// artisans rate of 4.81 gives 48.10 and autotransport 11.70 gives 117.00, leaving 834.90.
        /// A reduction of 15.38 (up to 2017) gives 128.41, leaving 706.49. The additional charge is
        /// 7.06.
        /// </summary>
        internal void CalcoloPremiArtigianiRegolazione()
        {
            Inail10smArtigianiCorrente.ScontoArtigianiRegolazione = null;
            Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Regolazione = null;
            Inail10smArtigianiCorrente.AddizionaleRegolazione = null;
            if (!Inail10smArtigianiCorrente.PremioRegolazioneLordo.IsNullOrZero())
            {
                if (ArtigianoCorrente.swRiduzioneArtigiani == true)
                    Inail10smArtigianiCorrente.ScontoArtigianiRegolazione = Math.Round(Inail10smArtigianiCorrente.PremioRegolazioneLordo.Value * new decimal(4.81) / 100, 2);
                if (ArtigianoCorrente.swRiduzioneAutotrasporto == true)
                    Inail10smArtigianiCorrente.ScontoAutotrasportoRegolazione = Math.Round(Inail10smArtigianiCorrente.PremioRegolazioneLordo.Value * new decimal(11.70) / 100, 2);
                Inail10smArtigianiCorrente.PremioRegolazione = Inail10smArtigianiCorrente.PremioRegolazioneLordo.SottraiValore(Inail10smArtigianiCorrente.ScontoArtigianiRegolazione);
                Inail10smArtigianiCorrente.PremioRegolazione = Inail10smArtigianiCorrente.PremioRegolazione.SottraiValore(Inail10smArtigianiCorrente.ScontoAutotrasportoRegolazione);
                // The reduction comes from the current year's annual row when present. Otherwise
                // it comes from the position's own percentage, remapped below.
                decimal riduzione = ArtigianoCorrente.RiduzioneL1472013.ToDecimal();
                var dati = ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo);
                if (dati != null)
                {
                    riduzione = dati.RiduzioneL1472013.ToDecimal();
                }
                else
                {
                    // The checks run in this order, so each value moves at most one step. For
                    // example 16.61 becomes 15.38 and is not then turned into 14.17, and 15.81
                    // becomes 16.48.
                    if (riduzione == (decimal)15.38) riduzione = (decimal)14.17;
                    if (riduzione == (decimal)16.61) riduzione = (decimal)15.38;
                    if (riduzione == (decimal)16.48) riduzione = (decimal)16.61;
                    if (riduzione == (decimal)15.81) riduzione = (decimal)16.48;
                }
                // The reduction is skipped from AnnoCalcolo 2018 onward, even when a percentage is
                // set.
                if (riduzione != 0 && AnnoCalcolo <= 2017)
                    Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Regolazione = Math.Round(Inail10smArtigianiCorrente.PremioRegolazione.Value * riduzione / 100, 2);
                Inail10smArtigianiCorrente.PremioRegolazione = Inail10smArtigianiCorrente.PremioRegolazione.SottraiValore(Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Regolazione);
                Inail10smArtigianiCorrente.AddizionaleRegolazione = Math.Round(Inail10smArtigianiCorrente.PremioRegolazione.Value / 100, 2);
            }
        }

        /// <summary>
        /// Instalment for an artisan. It follows the settlement steps without the artisans and
        /// autotransport percentages. The reduction comes from next year's row or else from the
        /// position's percentage unchanged, and it is still limited to AnnoCalcolo up to 2017.
        /// </summary>
        internal void CalcoloPremiArtigianiRata()
        {
            Inail10smArtigianiCorrente.ScontoArtigianiRata = null;
            Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Rata = null;
            Inail10smArtigianiCorrente.AddizionaleRata = null;
            if (!Inail10smArtigianiCorrente.PremioRataLordo.IsNullOrZero())
            {
                Inail10smArtigianiCorrente.PremioRata = Inail10smArtigianiCorrente.PremioRataLordo.SottraiValore(Inail10smArtigianiCorrente.ScontoArtigianiRata);

                decimal riduzione = ArtigianoCorrente.RiduzioneL1472013.ToDecimal();
                var dati = ArtigianoCorrente.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCalcolo + 1);
                if (dati != null)
                    riduzione = dati.RiduzioneL1472013.ToDecimal();
                if (riduzione != 0 && AnnoCalcolo <= 2017)
                    Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Rata = Math.Round(Inail10smArtigianiCorrente.PremioRata.Value * riduzione / 100, 2);
                Inail10smArtigianiCorrente.PremioRata = Inail10smArtigianiCorrente.PremioRata.SottraiValore(Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Rata);
                Inail10smArtigianiCorrente.AddizionaleRata = Math.Round(Inail10smArtigianiCorrente.PremioRata.Value / 100, 2);
            }
        }

        /// <summary>
        /// Opens an associative contribution. A new calculation copies the anticipated amount and
        /// is computed at once; an existing one is shown as cached.
        /// </summary>
        internal void ModificaPosizioneContributi(Aziendeinailcontributi contributo)
        {
            ContributoCorrente = contributo;
            Inail10smContributiCorrente = contributo.Calcolo;
            if (Inail10smContributiCorrente == null)
            {
                Inail10smContributiCorrente = new Inail10smcontributiassociativi();
                Inail10smContributiCorrente.IdInailContributi = contributo.Id;
                Inail10smContributiCorrente.Anno = AnnoCalcolo;
                // The anticipated amount is copied only at creation. CalcoloPremiContributi nets
                // it out of the settlement amount.
                Inail10smContributiCorrente.ImportoAnticipato = contributo.ImportoAnticipato;
                CalcoloPremiContributi();
            }
            contributo.Calcolo = Inail10smContributiCorrente;
            InfoPage.VediPage<UCAutoliquidazioneInailContributi>(ListaUC, this);
        }

        /// <summary>
        /// Saves the contribution calculation through the provider and pops the page.
        /// </summary>
        internal void EsciPageContributi()
        {
            provider.AggiornaContributi(Inail10smContributiCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Deletes the stored contribution calculation when it has a database id, and drops the
        /// cache.
        /// </summary>
        internal void CancellaContributi()
        {
            if (Inail10smContributiCorrente.Id != 0)
                provider.CancellaContributi(Inail10smContributiCorrente.Id);
            ContributoCorrente.Calcolo = null;
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// The contribution base sums the settlement wages (tot) and instalment wages (tot2) of
        /// every employee position and artisan that has a Calcolo. Positions with a null Calcolo
        /// are left out, so the result depends on which positions were computed beforehand.
        /// </summary>
        internal void CalcoloPremiContributi()
        {
            decimal? risultato = 0, risultato2 = 0;
            if (!ContributoCorrente.Aliquota.IsNullOrZero())
            {
                decimal tot = 0;
                decimal tot2 = 0;
                foreach (var item in ListaPosizioniDipendenti.Where(x => x.Calcolo != null))
                {
                    var calcolo = item.Calcolo;
                    if (!calcolo.RetribuzioniRegolazione.IsNullOrZero())
                        tot += calcolo.RetribuzioniRegolazione;
                    if (!calcolo.RetribuzioniRata.IsNullOrZero())
                        tot2 += calcolo.RetribuzioniRata;
                }
                foreach (var item in ListaPosizioniArtigiani.Where(x => x.Calcolo != null))
                {
                    if (!item.Calcolo.RetribuzioneConvenzionaleRegolazione.IsNullOrZero())
                        tot += item.Calcolo.RetribuzioneConvenzionaleRegolazione.Value;
                    if (!item.Calcolo.RetribuzioneConvenzionaleRata.IsNullOrZero())
                        tot2 += item.Calcolo.RetribuzioneConvenzionaleRata.Value;
                }
                if (tot != 0)
                {
                    // Per-thousand rate on the base, capped at ImportoMassimo and then raised to
                    // ImportoMinimo; each limit is ignored when null or zero. Example: a base of
                    // 100000 at 0.5 gives 50.00, and a maximum of 40 lowers it to 40. Because the
                    // minimum is checked last, it wins if it exceeds the maximum.
                    risultato = Math.Round((tot * ContributoCorrente.Aliquota.Value) / 1000, 2);
                    if (!ContributoCorrente.ImportoMassimo.IsNullOrZero() && risultato > ContributoCorrente.ImportoMassimo.Value)
                    {
                        risultato = ContributoCorrente.ImportoMassimo.Value;
                    }
                    if (!ContributoCorrente.ImportoMinimo.IsNullOrZero() && risultato < ContributoCorrente.ImportoMinimo.Value)
                    {
                        risultato = ContributoCorrente.ImportoMinimo.Value;
                    }
                }
                if (tot2 != 0)
                {
                    risultato2 = Math.Round((tot2 * ContributoCorrente.Aliquota.Value) / 1000, 2);
                    if (!ContributoCorrente.ImportoMassimo.IsNullOrZero() && risultato2 > ContributoCorrente.ImportoMassimo.Value)
                    {
                        risultato2 = ContributoCorrente.ImportoMassimo.Value;
                    }
                    if (!ContributoCorrente.ImportoMinimo.IsNullOrZero() && risultato2 < ContributoCorrente.ImportoMinimo.Value)
                    {
                        risultato2 = ContributoCorrente.ImportoMinimo.Value;
                    }
                }
            }
            // The fixed quota is added to both periods even when there is no rate or no base. The
            // net settlement is the settlement amount minus the anticipated amount.
            risultato = risultato.AggiungiValore(ContributoCorrente.QuotaFissa);
            risultato2 = risultato2.AggiungiValore(ContributoCorrente.QuotaFissa);
            Inail10smContributiCorrente.ImportoRegolazione = risultato;
            Inail10smContributiCorrente.ImportoRata = risultato2;
            Inail10smContributiCorrente.NettoRegolazione = Inail10smContributiCorrente.ImportoRegolazione.SottraiValore(Inail10smContributiCorrente.ImportoAnticipato);
        }

        /// <summary>
        /// Rebuilds ListaCalcoli and ListaF24 from the already loaded properties. It writes nothing
        /// back to the positions. With no employee positions loaded it leaves the previous lists in
        /// place.
        /// </summary>
        internal void CalcolaRiepilogo()
        {
            if (ListaPosizioniDipendenti == null)
                return;
            ListaCalcoli = new ObservableCollection<Riepilogo>();
            ListaF24 = new ObservableCollection<RiepilogoF24>();
            Riepilogo riepilogo = null;
            // One row per computed employee position, each total including its one-percent
            // additional charge. Positions with a null Calcolo do not appear.
            foreach (var item in ListaPosizioniDipendenti.Where(x => x.Calcolo != null))
            {
                riepilogo = new Riepilogo();
                riepilogo.Pat = item.Pat;
                if (item.VoceTariffa != null)
                    riepilogo.Codice = item.VoceTariffa.Value.ToString("0000");
                riepilogo.Descrizione = item.Descrizione;
                riepilogo.ImportoRegolazione = item.Calcolo.TotaleRegolazione;
                decimal numero;
                if (!item.Calcolo.AddizionaleRegolazione.IsNullOrZero())
                {
                    numero = item.Calcolo.AddizionaleRegolazione.Value;
                    riepilogo.ImportoRegolazione = riepilogo.ImportoRegolazione + numero;
                }
                riepilogo.ImportoRata = item.Calcolo.TotaleRata;
                if (!item.Calcolo.AddizionaleRata.IsNullOrZero())
                {
                    numero = item.Calcolo.AddizionaleRata.Value;
                    riepilogo.ImportoRata = riepilogo.ImportoRata + numero;
                }
                ListaCalcoli.Add(riepilogo);
            }
            // Every computed artisan is folded into a single total row, added only when at least
            // one artisan has a calculation.
            riepilogo = new Riepilogo();
            bool primavolta = false;
            foreach (var item in ListaPosizioniArtigiani.Where(x => x.Calcolo != null))
            {
                riepilogo.Descrizione = "TOTALE PREMIO ARTIGIANI";
                riepilogo.ImportoRegolazione = riepilogo.ImportoRegolazione.AggiungiValore(item.Calcolo.TotaleRegolazione);
                riepilogo.ImportoRata = riepilogo.ImportoRata.AggiungiValore(item.Calcolo.TotaleRata);
                primavolta = true;
            }
            if (primavolta)
                ListaCalcoli.Add(riepilogo);

            // The main payment line is the sum of all settlement and instalment amounts so far,
            // minus the advance. The contribution rows are added after this sum, so they never
            // enter the main line. Example: 1500 + 1200 - 1000 = 1700, with code 902024 for
            // AnnoCalcolo 2023.
            decimal totale = 0;
            var tot = ListaCalcoli.Select(x => x.ImportoRegolazione).Sum();
            var tot2 = ListaCalcoli.Select(x => x.ImportoRata).Sum();
            if (tot != null)
                totale += tot.Value;
            if (tot2 != null)
                totale += tot2.Value;
            if (DatiAnnuali.ImportoAnticipatoInail != null)
                totale -= DatiAnnuali.ImportoAnticipatoInail.Value;

            // A zero total produces no main line. A negative total is kept with its sign.
            if (totale != 0)
            {
                var f24 = new RiepilogoF24();
                f24.Codice = "90" + (AnnoCalcolo + 1).ToString("0000");
                f24.Importo = totale;
                if (DatiAnnuali.ImportoAnticipatoInail != null)
                    f24.Acconto = DatiAnnuali.ImportoAnticipatoInail.Value;
                ListaF24.Add(f24);
            }
            // Contribution rows use the net settlement and the instalment amount. A non-zero pair
            // is added to the payment line whose code matches CodiceF24, creating that line on
            // first use, so contributions sharing a code are summed together.
            foreach (var item in ListaPosizioniContributi.Where(x => x.Calcolo != null))
            {
                riepilogo = new Riepilogo();
                riepilogo.Pat = item.Pat;
                riepilogo.Codice = item.Sigla;
                riepilogo.Descrizione = item.Descrizione;
                riepilogo.ImportoRegolazione = item.Calcolo.NettoRegolazione;
                riepilogo.ImportoRata = item.Calcolo.ImportoRata;
                ListaCalcoli.Add(riepilogo);
                totale = 0;
                if (riepilogo.ImportoRegolazione != null)
                    totale += riepilogo.ImportoRegolazione.Value;
                if (riepilogo.ImportoRata != null)
                    totale += riepilogo.ImportoRata.Value;
                if (totale != 0 && !item.CodiceF24.IsNullOrZero())
                {
                    var codice = item.CodiceF24.ToString();
                    var elemento = ListaF24.FirstOrDefault(x => x.Codice == codice);
                    if (elemento == null)
                    {
                        elemento = new RiepilogoF24();
                        elemento.Codice = codice;
                        ListaF24.Add(elemento);
                    }
                    elemento.Importo += totale;
                }
            }
        }

        /// <summary>
        /// Stores ListaF24 and the annual data through the provider, only when the company has both
        /// office and number codes. Success or failure is reported by message.
        /// </summary>
        internal void AggiornaRiepilogo()
        {
            if (!AziendaCorrente.InailSede.HasValue || !AziendaCorrente.InailNumero.HasValue)
            {
                MessageBox.Show("Controllare il codice ditta di " + AziendaCorrente.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (provider.AggiornaRiepilogo(AziendaCorrente.Id, AnnoCalcolo, ListaF24, DatiAnnuali))
                MessageBox.Show("Registrazione effettuata");
            else
                MessageBox.Show("Errori nella registrazione! Controllare l'eventuale esistenza di deleghe da cancellare!");
        }

        /// <summary>
        /// Defaults to the format chosen by year: JSON from 2022 on, the fixed-width text file
        /// before that.
        /// </summary>
        internal void FileTelematico()
        {
            FileTelematico(false);
        }

        /// <summary>
        /// Builds the salary declaration file for one company or for every company of its studio.
        /// It loads each company's computed positions, validates codes, counts records and the
        /// control total, writes JSON or fixed-width text, zips it, and can print the list of
        /// positions included.
        /// </summary>
        internal void FileTelematico(bool swtxt)
        {
            bool solocorrente = false;
            var listaaziende = new ObservableCollection<Aziende>();
            // With a single company in the list there is no question. Otherwise Yes means only the
            // current company, No means every company of the current company's studio, and Cancel
            // stops. solocorrente is set only by Yes and later skips the printout prompt.
            if (ListaAziende.Count == 1)
            {
                StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                listaaziende.Add(AziendaCorrente);
            }
            else
            {
                var messa = MessageBox.Show("Singola azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                if (messa == MessageBoxResult.Cancel)
                    return;
                if (messa == MessageBoxResult.Yes)
                {
                    StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                    listaaziende.Add(AziendaCorrente);
                    solocorrente = true;
                }
                else
                {
                    StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                    listaaziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.IdStudio == studiocorrente.Id));
                }
            }
            bool errore = false;
            foreach (var item in listaaziende)
            {
                // Each company is loaded into the shared provider with the flag false, unlike the
                // screen load. Only positions with a Calcolo are kept, and a company with none is
                // marked by a null list so it is dropped later.
                provider.CaricaDatiAzienda(item.Id, AnnoCalcolo, false);
                item.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti().Where(x => x.Calcolo != null));
                if (item.ListaPosizioni.Count == 0)
                    item.ListaPosizioni = null;
                else
                {
                    item.DatiAnnuali = provider.GetDatiAnnuali();
                    // Companies excluded through swEsclusioneInail skip the code check. Every
                    // other company missing its office or number code gets a message. The loop
                    // continues, so all such companies are reported before the file step is
                    // abandoned.
                    if (item.DatiAnnuali.swEsclusioneInail != true && (!item.InailSede.HasValue || !item.InailNumero.HasValue))
                    {
                        MessageBox.Show("Controllare il codice ditta di " + item.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        errore = true;
                    }
                }
            }
            if (errore)
                return;
            // Keeps companies that have positions and are not excluded, ordered by their number.
            // An empty result ends the method silently.
            listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.ListaPosizioni != null && x.DatiAnnuali.swEsclusioneInail != true).OrderBy(o => o.InailNumero));
            if (listaaziende.Count == 0)
                return;
            int totalerecord = 0;
            int numerorecord = 0;
            int numerorecordsupplementari = 0;
            int? quadratura = 0;
            foreach (var item in listaaziende)
            {
                // Two positions fit on one salary sheet, so the record count is the positions
                // halved and rounded up: 5 positions need 3 records.
                var rr = item.ListaPosizioni.Count;
                var rrq = rr / 2;
                if (rr % 2 == 1) rrq++;
                numerorecord += rrq;
                foreach (var item2 in item.ListaPosizioni)
                {
                    var calcolo = item2.Calcolo;
                    // The control total adds, for every position, total and exempt wages, the
                    // listed category wages and every partly exempt amount of type P. The same sum
                    // per sheet is written as that sheet's control figure.
                    int? fogliosalari = calcolo.RetribuzioniComplessive + calcolo.RetribuzioniEsenti;
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniAutotrasportoRata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniPescaRegolazione);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniPescaRata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDirigentiRegolazione);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDirigentiRata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDisabili100Regolazione);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDisabili100Rata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDisabili50Regolazione);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniDisabili50Rata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniMaternitaRegolazione);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniMaternitaRata);
                    fogliosalari = fogliosalari.AggiungiValore(calcolo.RetribuzioniEdiliRegolazione);
                    foreach (var item3 in calcolo.ListaRetribuzioniEsenti.Where(x => x.Tipo == "P"))
                        fogliosalari = fogliosalari.AggiungiValore(item3.Importo);
                    quadratura = quadratura.AggiungiValore(fogliosalari);
                }
            }
            // One extra record for the summary header. The supplementary count is always zero
            // here.
            totalerecord = numerorecord + numerorecordsupplementari + 1;
            // Output folder on the shared network path, created on first use. An existing file of
            // the same name is deleted and rewritten.
            string nomedir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Inail";
            if (!Directory.Exists(nomedir))
                Directory.CreateDirectory(nomedir);
            string nomefile = string.Empty;
            string nomefilezip = string.Empty;
            // From 2022 on, unless text is forced, the declaration is an object graph serialized
            // with Newtonsoft.Json: one summary block followed by one sheet per pair of positions.
            if (AnnoCalcolo >= 2022 && !swtxt)
            {
                AutoliquidazioneInail.Model.Application application = new AutoliquidazioneInail.Model.Application();
                application.DatiSintetico = new DatiSintetico();
                application.DatiSintetico.TipoRecord = "010";
                application.DatiSintetico.AnnoCompetenza = AnnoCalcolo;
                application.DatiSintetico.TotaleRecordComplessivi = totalerecord;
                application.DatiSintetico.TotaleRecordRetributivi = numerorecord;
                application.DatiSintetico.TotaleRecordSupplementari = numerorecordsupplementari;
                application.DatiSintetico.TotaleQuadratura = quadratura.Value;
                // The "$" characters are stripped from names in the output, both for the studio
                // here and for each company below.
                application.DatiSintetico.NominativoRagionprineVane = StudioCorrente.Anagrafica.RagionprineVane.Replace("$", "");
                application.DatiSintetico.CodiceFiscale = StudioCorrente.Anagrafica.CodiceFiscale;
                application.DatiSintetico.Indirizzo = StudioCorrente.Anagrafica.IndirizzoLegale;
                string citta = string.Empty;
                string provincia = string.Empty;
                var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == StudioCorrente.Anagrafica.ComuneLegale);
                if (comune != null)
                {
                    citta = comune.Descrizione;
                    provincia = comune.CodiceAuto;
                }
                application.DatiSintetico.Citta = Libreria.FunzioniStringhe.PadLeft(citta, 20);
                application.DatiSintetico.CAP = StudioCorrente.Anagrafica.CapLegale;
                application.DatiSintetico.Provincia = provincia;
                application.DatiSintetico.IndicatoreFonte = "1";
                application.DatiSintetico.IndicatoreMetodo = "1";
                application.DatiSintetico.SoftwareUtilizzato = "ZENRELOR INFORMATICA SRL - GAE.NET";
                application.DatiSintetico.SedePresentazione = string.Empty;
                application.DatiSintetico.DataPresentazione = string.Empty;
                application.DatiSintetico.VersioneVsal = string.Empty;

                application.FogliSalari = new List<FoglioSalari>();
                FoglioSalari foglio = new FoglioSalari();
                // Sheet numbering restarts for each company, so a company never shares a sheet
                // with another.
                foreach (var item in listaaziende)
                {
                    int fa = 0;
                    int? taq = 0;
                    foreach (var item2 in item.ListaPosizioni)
                    {
                        int controcodice = 0;
                        var calcolo = item2.Calcolo;
                        fa++;
                        // Odd positions open a new sheet with the company header; even positions
                        // fill its second column. taq, the running control figure, restarts with
                        // each sheet.
                        if (fa % 2 == 1)
                        {
                            taq = 0;
                            foglio = new FoglioSalari();
                            controcodice = 0;
                            if (!item.InailControCodice.HasValue)
                                controcodice = 0;
                            else controcodice = item.InailControCodice.Value;
                            foglio.AnagraficaDitta = new AnagraficaDitta();
                            foglio.AnagraficaDitta.TipoRecord = "100";
                            foglio.AnagraficaDitta.AnnoCompetenza = AnnoCalcolo;
                            foglio.AnagraficaDitta.SedeInail = item.InailSede.Value.ToString("00000");
                            foglio.AnagraficaDitta.RagionprineVane = item.RagionprineVane.Replace("$", "");
                            foglio.AnagraficaDitta.CodiceDitta = item.InailNumero.Value;
                            foglio.AnagraficaDitta.ControcodiceDitta = controcodice.ToString("00");
                            foglio.AnagraficaDitta.CodiceFiscale = item.CodiceFiscale;
                            // The rateazione flag is written as R when true and W otherwise. The
                            // benefits indicator is S when true and a space otherwise.
                            var richiesta = item.DatiAnnuali.swRateazioneInail == true ? "R" : "W";
                            foglio.AnagraficaDitta.IndicatoreRichiestaRateazione = richiesta;
                            foglio.AnagraficaDitta.IndicatorePossessoBenefici296 = item.DatiAnnuali.swRequisitiL2962006 == true ? "S" : " ";
                            foglio.DatiFinali = new DatiFinali();
                            foglio.DatiEsterni = new DatiEsterni
                            {
                                NumeroProtocollo = string.Empty,
                                IndicatoreFonte = "2",
                                IndicatoreMetodo = "1",
                                SedePresentazione = null,
                                DataPresentazione = null,
                                VersioneVSAL = null,
                                SoftwareUtilizzato = "ZENRELOR INFORMATICA SRL - GAE.NET",
                            };
                            application.FogliSalari.Add(foglio);
                        }
                        DatiColonna datiColonna = new DatiColonna();
                        // Odd positions go in the first column and even positions in the second. A
                        // company with an odd count leaves the last sheet's second column unset.
                        if (fa % 2 == 1)
                            foglio.ColonnaUno = datiColonna;
                        else
                            foglio.ColonnaDue = datiColonna;
                        controcodice = 0;
                        if (!item2.ControCodice.HasValue)
                            controcodice = 0;
                        else controcodice = item2.ControCodice.Value;
                        datiColonna.CodicePat = item2.Numero.Value;
                        datiColonna.ControcodicePat = controcodice.ToString("00");
                        if (item2.Tipo == null || item2.VoceTariffa == null)
                            MessageBox.Show("Controllare la posizione " + item2.Numero.ToString() + " voce " + item2.VoceTariffa.ToString()
                                + "dell'azienda " + item.Codice.ToString() + " " + item.RagionprineVane);
                        // The JSON path always uses VoceTariffa. The 2018 substitution with
                        // VoceTariffa2000 happens only in the text file and the PDF forms.
                        short vt = item2.VoceTariffa.Value;
                        datiColonna.VoceDiTariffa = vt.ToString("0000");
                        datiColonna.GestioneInquadramento = item2.Tipo.Value.ToString("0");
                        if (calcolo.DataInizio.IsNullOrZero() || calcolo.DataFine.IsNullOrZero())
                            MessageBox.Show("Controllare il periodo della posizione " + item2.Numero.ToString() + " voce " + item2.VoceTariffa.ToString()
                                + "dell'azienda " + item.Codice.ToString() + " " + item.RagionprineVane);
                        datiColonna.DataDal = calcolo.DataInizio.Value.ToString("dd-MM-yyyy");
                        datiColonna.DataAl = calcolo.DataFine.Value.ToString("dd-MM-yyyy");
                        datiColonna.RetribuzioniTotaliA = calcolo.RetribuzioniComplessive;
                        // Zero exempt wages are written as null rather than 0.
                        datiColonna.QuoteParzialmenteEsentiB = calcolo.RetribuzioniEsenti == 0 ? null : (int?)calcolo.RetribuzioniEsenti;
                        datiColonna.ScontiRegolazione = new List<ScontiRegolazione>();
                        datiColonna.ScontiRata = new List<ScontiRata>();
                        datiColonna.QuoteParzialmenteEsenti = new List<QuoteParzialmenteEsenti>();
                        // A discount is listed with its code and its category wages only when the
                        // matching discount amount is non-zero. Settlement uses codes 1, 3, 6 and
                        // 7; instalment uses codes 3, 6 and 7.
                        if (!calcolo.ScontoEdiliRegolazione.IsNullOrZero())
                            datiColonna.ScontiRegolazione.Add(new ScontiRegolazione { CodiceScontoReg = "1", RetribuzioneScontoReg = calcolo.RetribuzioniEdiliRegolazione });
                        if (!calcolo.ScontoPescaRegolazione.IsNullOrZero())
                            datiColonna.ScontiRegolazione.Add(new ScontiRegolazione { CodiceScontoReg = "3", RetribuzioneScontoReg = calcolo.RetribuzioniPescaRegolazione });
                        if (!calcolo.ScontoDisabili50Regolazione.IsNullOrZero())
                            datiColonna.ScontiRegolazione.Add(new ScontiRegolazione { CodiceScontoReg = "6", RetribuzioneScontoReg = calcolo.RetribuzioniDisabili50Regolazione });
                        if (!calcolo.ScontoMaternitaRegolazione.IsNullOrZero())
                            datiColonna.ScontiRegolazione.Add(new ScontiRegolazione { CodiceScontoReg = "7", RetribuzioneScontoReg = calcolo.RetribuzioniMaternitaRegolazione });
                        if (!calcolo.ScontoPescaRata.IsNullOrZero())
                            datiColonna.ScontiRata.Add(new ScontiRata { CodiceScontoRat = "3", RetribuzioneScontoRat = calcolo.RetribuzioniPescaRata });
                        if (!calcolo.ScontoDisabili50Rata.IsNullOrZero())
                            datiColonna.ScontiRata.Add(new ScontiRata { CodiceScontoRat = "6", RetribuzioneScontoRat = calcolo.RetribuzioniDisabili50Rata });
                        if (!calcolo.ScontoMaternitaRata.IsNullOrZero())
                            datiColonna.ScontiRata.Add(new ScontiRata { CodiceScontoRat = "7", RetribuzioneScontoRat = calcolo.RetribuzioniMaternitaRata });
                        foreach (var item4 in calcolo.ListaRetribuzioniEsenti.Where(x => x.Tipo == "P"))
                        {
                            datiColonna.QuoteParzialmenteEsenti.Add(new QuoteParzialmenteEsenti { CodiceQuotaEsente = item4.Codice, RetribuzioneQuotaEsente = item4.Importo });
                            taq = taq.AggiungiValore(item4.Importo);
                        }
                        // Empty lists are set to null, so with Newtonsoft's default settings they
                        // serialize as null rather than as empty arrays.
                        if (datiColonna.ScontiRegolazione.Count() == 0)
                            datiColonna.ScontiRegolazione = null;
                        if (datiColonna.ScontiRata.Count() == 0)
                            datiColonna.ScontiRata = null;
                        if (datiColonna.QuoteParzialmenteEsenti.Count() == 0)
                            datiColonna.QuoteParzialmenteEsenti = null;
                        // The sheet control figure accumulates the same wage terms as the overall
                        // control total, plus the type P exempt amounts added above.
                        taq = taq + (calcolo.RetribuzioniComplessive + calcolo.RetribuzioniEsenti);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniAutotrasportoRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniPescaRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniPescaRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDirigentiRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDirigentiRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili100Regolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili100Rata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili50Regolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili50Rata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniMaternitaRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniMaternitaRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniEdiliRegolazione);
                        // Overwritten after every position, so the sheet ends up holding the total
                        // for both of its columns.
                        foglio.DatiFinali.QuadraturaPerFoglio = taq.ToInt();
                    }
                }
                // The JSON text goes to SALARI.JSON in the output folder, replacing any earlier
                // file.
                nomefile = nomedir + @"\SALARI.JSON";
                if (File.Exists(nomefile))
                    File.Delete(nomefile);
                var jsonString = Newtonsoft.Json.JsonConvert.SerializeObject(application);
                StreamWriter sw = new StreamWriter(nomefile);
                sw.Write(jsonString);
                sw.Close();
            }
            else
            {
                // crea il file
                nomefile = nomedir + @"\SALARI.DAT";
                if (File.Exists(nomefile))
                    File.Delete(nomefile);
                StreamWriter sw = new StreamWriter(nomefile);
                string riga = string.Empty;
                string sep = "|";
                // Summary header record: type 010, year, total, retributive and supplementary
                // record counts, a fixed zero block, and the control total as 14 digits. Fields
                // are separated by pipes and padded to fixed widths so every record ends up 2000
                // characters long.
                riga = sep + "010" + sep + AnnoCalcolo.ToString("0000");
                riga += sep + totalerecord.ToString("0000") + sep + numerorecord.ToString("000") + sep + numerorecordsupplementari.ToString("000");
                riga += sep + "000000" + sep + quadratura.Value.ToString("00000000000000");
                riga += sep + StudioCorrente.Anagrafica.RagionprineVane.Replace("$", "").PadRight(80);
                riga += sep + StudioCorrente.Anagrafica.CodiceFiscale.PadRight(16);
                riga += sep + StudioCorrente.Anagrafica.IndirizzoLegale.PadRight(55);
                string citta = string.Empty;
                string provincia = string.Empty;
                var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == StudioCorrente.Anagrafica.ComuneLegale);
                if (comune != null)
                {
                    citta = comune.Descrizione;
                    provincia = comune.CodiceAuto;
                }
                // The city is cut to 20 characters and right-padded. It stays blank when the
                // studio's legal municipality code is not in the list.
                int numerocaratteri = citta.Length < 20 ? citta.Length : 20;
                riga += sep + citta.Substring(0, numerocaratteri).PadRight(20);
                // The postcode is right-padded with zeros to five characters.
                riga += sep + StudioCorrente.Anagrafica.CapLegale.PadRight(5, '0');
                riga += sep + provincia.PadRight(2);
                riga += sep + "1";
                riga += sep + "1";
                riga += sep + "ZENRELOR INFORMATICA SRL - GAE.NET".PadRight(30);
                // The trailing filler, followed by ScriviRecord, completes the header to the
                // 2000-character record length.
                riga += sep + Libreria.FunzioniStringhe.PadRight(1735, ' ');
                ScriviRecord(sw, riga);
                foreach (var item in listaaziende)
                {
                    int fa = 0;
                    int? taq = 0;
                    riga = string.Empty;
                    foreach (var item2 in item.ListaPosizioni)
                    {
                        var calcolo = item2.Calcolo;
                        fa++;
                        // Starting the third, fifth and later positions first flushes the previous
                        // sheet. Passing fa - 1 (an even count) tells ScriviRec100 that both
                        // columns are filled.
                        if (fa % 2 == 1)
                        {
                            if (fa != 1)
                                ScriviRec100(sw, riga, taq, fa - 1);
                            taq = 0;
                            riga = IntestaRec100(item);
                        }
                        int controcodice = 0;
                        if (!item2.ControCodice.HasValue)
                            controcodice = 0;
                        else controcodice = item2.ControCodice.Value;
                        riga += sep + item2.Numero.Value.ToString("00000000");
                        riga += sep + controcodice.ToString("00");
                        if (item2.Tipo == null || item2.VoceTariffa == null)
                            MessageBox.Show("Controllare la posizione " + item2.Numero.ToString() + " voce " + item2.VoceTariffa.ToString()
                                + "dell'azienda " + item.Codice.ToString() + " " + item.RagionprineVane);
                        short vt = item2.VoceTariffa.Value;
                        // Only for AnnoCalcolo 2018, a non-zero VoceTariffa2000 replaces the
                        // tariff item. The same rule is used in CreaModelli.
                        if (!item2.VoceTariffa2000.IsNullOrZero() && AnnoCalcolo == 2018)
                            vt = item2.VoceTariffa2000.Value;
                        riga += sep + vt.ToString("0000") + sep + item2.Tipo.Value.ToString("0");
                        if (calcolo.DataInizio.IsNullOrZero() || calcolo.DataFine.IsNullOrZero())
                            MessageBox.Show("Controllare il periodo della posizione " + item2.Numero.ToString() + " voce " + item2.VoceTariffa.ToString()
                                + "dell'azienda " + item.Codice.ToString() + " " + item.RagionprineVane);
                        riga += sep + calcolo.DataInizio.Value.ToString("dd-MM-yyyy") +
                            sep + calcolo.DataFine.Value.ToString("dd-MM-yyyy");
                        // Wages are written as 13 zero-padded digits.
                        riga += sep + calcolo.RetribuzioniComplessive.ToString("0000000000000");  // p max 13
                        riga += sep + calcolo.RetribuzioniEsenti.ToString("0000000000000");  // p max 13
                        int conta = 0;
                        // Settlement discounts are written as code and wages pairs. The loop below
                        // fills up to three slots with code 0 and zero wages.
                        if (!calcolo.ScontoEdiliRegolazione.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "1" + sep + calcolo.RetribuzioniEdiliRegolazione.ToString("0000000000000");  // p max 13
                        }
                        if (!calcolo.ScontoPescaRegolazione.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "3" + sep + calcolo.RetribuzioniPescaRegolazione.ToString("0000000000000");  // p max 13
                        }
                        if (!calcolo.ScontoDisabili50Regolazione.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "6" + sep + calcolo.RetribuzioniDisabili50Regolazione.ToString("0000000000000");  // p max 13
                        }
                        if (!calcolo.ScontoMaternitaRegolazione.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "7" + sep + calcolo.RetribuzioniMaternitaRegolazione.ToString("0000000000000");  // p max 13
                        }
                        // Padding stops at three slots, so a position with all four settlement
                        // discounts writes four pairs.
                        if (conta < 3)
                        {
                            while (conta < 3)
                            {
                                conta++;
                                riga += sep + "0" + sep + "0000000000000";
                            }
                        }
                        // Instalment discounts follow the same slot pattern with codes 3, 6 and 7,
                        // padded to three.
                        conta = 0;
                        if (!calcolo.ScontoPescaRata.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "3" + sep + calcolo.RetribuzioniPescaRata.ToString("0000000000000");  // p max 13
                        }
                        if (!calcolo.ScontoDisabili50Rata.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "6" + sep + calcolo.RetribuzioniDisabili50Rata.ToString("0000000000000");  // p max 13
                        }
                        if (!calcolo.ScontoMaternitaRata.IsNullOrZero())
                        {
                            conta++;
                            riga += sep + "7" + sep + calcolo.RetribuzioniMaternitaRata.ToString("0000000000000");  // p max 13
                        }
                        if (conta < 3)
                        {
                            while (conta < 3)
                            {
                                conta++;
                                riga += sep + "0" + sep + "0000000000000";
                            }
                        }
                        conta = 0;
                        // Every partly exempt amount of type P takes one slot, padded with blank
                        // codes up to 26.
                        foreach (var item4 in calcolo.ListaRetribuzioniEsenti.Where(x => x.Tipo == "P"))
                        {
                            conta++;
                            riga += sep + item4.Codice.PadRight(1) + sep + item4.Importo.ToString("0000000000000");  // p max 13
                            taq = taq.AggiungiValore(item4.Importo);
                        }
                        if (conta < 26)
                        {
                            while (conta < 26)
                            {
                                conta++;
                                riga += sep + " " + sep + "0000000000000";
                            }
                        }
                        // The filler after each column keeps the second column and the sheet tail
                        // at fixed offsets.
                        riga += sep + Libreria.FunzioniStringhe.PadRight(218, ' ');

                        taq = taq + (calcolo.RetribuzioniComplessive + calcolo.RetribuzioniEsenti);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniAutotrasportoRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniPescaRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniPescaRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDirigentiRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDirigentiRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili100Regolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili100Rata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili50Regolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniDisabili50Rata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniMaternitaRegolazione);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniMaternitaRata);
                        taq = taq.AggiungiValore(calcolo.RetribuzioniEdiliRegolazione);
                    }
                    // Flushes the company's last sheet. An odd fa makes ScriviRec100 append an
                    // empty second column.
                    ScriviRec100(sw, riga, taq, fa);
                }
                sw.Close();
            }
            // Both formats are zipped into SALARI.ZIP next to the file they came from.
            nomefilezip = nomedir + @"\SALARI.ZIP";
            Libreria.Zip.CreaFileZip(nomefilezip, nomefile);
            MessageBox.Show("Fine creazione file", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // The printout of included positions is offered only when the file covers more than
            // the current company alone.
            if (!solocorrente)
            {
                var messag = MessageBox.Show("Vuoi l'elenco delle posizioni inserite nel file?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                if (messag == MessageBoxResult.Yes)
                {
                    var elenco = new ObservableCollection<Stampafiletelematico>();
                    foreach (var item in listaaziende)
                    {
                        foreach (var item2 in item.ListaPosizioni)
                        {
                            var calcolo = item2.Calcolo;
                            var elementoelenco = new Stampafiletelematico();
                            elementoelenco.CodiceAzienda = item.Codice;
                            elementoelenco.RagionprineVaneAzienda = item.RagionprineVane;
                            elementoelenco.CodiceDittaInail = item.InailNumero.ToString().PadLeft(9);
                            elementoelenco.Pat = item2.Pat;
                            elementoelenco.Voce = item2.VoceTariffa.ToString();
                            elementoelenco.RetribuzioniComplessive = calcolo.RetribuzioniComplessive;
                            elementoelenco.RetribuzioniEsenti = calcolo.RetribuzioniEsenti;
                            // Subject wages on the list are computed as total minus exempt, not
                            // read from the calculation.
                            elementoelenco.RetribuzioniSoggette = calcolo.RetribuzioniComplessive - calcolo.RetribuzioniEsenti;
                            elenco.Add(elementoelenco);
                        }
                    }
                    var listaparamstampa = new List<Main.ParametriReport>();
                    listaparamstampa.Add(new Main.ParametriReport { Nome = "Intestazione1", Valore = "Elenco posizioni inserite nel file telematico per l'anno " + AnnoCalcolo.ToString() });
                    var repo = new Main.ElsatixRepo("AutoliquidazioneInail", elenco, "ElencoFileTelematico.rdlc", listaparamstampa);
                    repo.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Closes a sheet record. When numfoglio is odd the second column is empty, so a blank
        /// column with zero codes and amounts is appended. Its layout matches the one written per
        /// position, so the tail always sits at the same offset.
        /// </summary>
        private void ScriviRec100(StreamWriter sw, string riga, int? totfoglio, int numfoglio)
        {
            string sep = "|";
            if (numfoglio % 2 == 1)
            {
                // Blank column: zero number and counter-code, zero item and type, blank dates,
                // zero wages, six zero discount slots and 26 empty exempt slots.
                riga += "|00000000|00|0000|0|          |          |0000000000000|0000000000000";
                riga += "|0|0000000000000|0|0000000000000|0|0000000000000|0|0000000000000|0|0000000000000|0|0000000000000";
                riga += "| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000" +
                    "| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000| |0000000000000";
                riga += sep + Libreria.FunzioniStringhe.PadRight(218, ' ');
            }
            // Sheet tail: filler, then the sheet control figure as "00000" plus 13 digits, and a
            // closing pipe.
            riga += sep + Libreria.FunzioniStringhe.PadRight(77, ' ') +
                    sep + "00000" + totfoglio.Value.ToString("0000000000000") + sep;
            ScriviRecord(sw, riga);
        }

        /// <summary>
        /// Builds the start of a sheet record for one company. It holds type 100, year, office
        /// code, name padded to 60, number as nine digits, counter-code, fiscal code, the R or W
        /// rateazione flag, the S benefits flag, two zero counters and filler. The name is padded
        /// here without stripping "$".
        /// </summary>
        private string IntestaRec100(Aziende item)
        {
            string r = string.Empty;
            string sep = "|";
            int controcodice = 0;
            if (!item.InailControCodice.HasValue)
                controcodice = 0;
            else controcodice = item.InailControCodice.Value;
            r += sep + "100" + sep + AnnoCalcolo.ToString("0000") + sep + item.InailSede.Value.ToString("00000") +
                sep + item.RagionprineVane.PadRight(60) + sep;
            r += item.InailNumero.Value.ToString("000000000") + sep + controcodice.ToString("00") + sep + item.CodiceFiscale.PadRight(16)
                + sep;
            var richiesta = item.DatiAnnuali.swRateazioneInail == true ? "R" : "W";
            r += richiesta.PadRight(1);
            r += sep + (item.DatiAnnuali.swRequisitiL2962006 == true ? "S" : " ");
            r += sep + "000" + sep + "000" + sep + Libreria.FunzioniStringhe.PadRight(81, ' ');
            return r;
        }

        /// <summary>
        /// A line shorter than 2000 characters is padded to 1998 and closed with "|$", giving
        /// exactly 2000. A line of 2000 or more gets no terminator and is passed as it is to the
        /// library padding.
        /// </summary>
        private void ScriviRecord(StreamWriter sw, string riga)
        {
            string sep = "|";
            if (riga.Length < 2000)
                riga = riga.PadRight(1998) + sep + "$";
            sw.WriteLine(Libreria.FunzioniStringhe.PadRight(riga, 2000));
            riga = string.Empty;
        }

        /// <summary>
        /// Fills the MOD1031 PDF form for one company or every company of the studio, two positions
        /// per page. Pages are merged into one file that is opened at the end.
        /// </summary>
        internal void CreaModelli()
        {
            var listaaziende = new ObservableCollection<Aziende>();
            MessageBoxResult messa = MessageBoxResult.Cancel;
            if (ListaAziende.Count == 1)
            {
                StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                listaaziende.Add(AziendaCorrente);
            }
            else
            {
                messa = MessageBox.Show("Singola azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                if (messa == MessageBoxResult.Cancel)
                    return;
                if (messa == MessageBoxResult.Yes)
                {
                    StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                    listaaziende.Add(AziendaCorrente);
                }
                else
                {
                    StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                    listaaziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.IdStudio == studiocorrente.Id));
                }
            }
            bool errore = false;
            foreach (var item in listaaziende)
            {
                provider.CaricaDatiAzienda(item.Id, AnnoCalcolo, false);
                item.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti().Where(x => x.Calcolo != null));
                if (item.ListaPosizioni.Count == 0)
                    item.ListaPosizioni = null;
                else
                {
                    item.DatiAnnuali = provider.GetDatiAnnuali();
                    // Unlike the file generation, the code check here has no exclusion flag. Every
                    // company with computed positions must have its office and number codes.
                    if (!item.InailSede.HasValue || !item.InailNumero.HasValue)
                    {
                        MessageBox.Show("Controllare il codice ditta di " + item.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        errore = true;
                    }
                }
            }
            if (errore)
                return;
            // ListaArtigiani is not loaded in this method, so the filter keeps a company either
            // for its positions or for artisans set by an earlier batch.
            listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.ListaPosizioni != null || x.ListaArtigiani != null).OrderBy(o => o.InailNumero));
            if (listaaziende.Count == 0)
                return;
            // Yes on the single-company question adds a subfolder for the company code and the
            // year after AnnoCalcolo.
            string OutputPath = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (messa == MessageBoxResult.Yes)
                OutputPath = OutputPath + @"\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + (AnnoCalcolo + 1).ToString();
            // Returns null when the save dialog is cancelled, which ends the method before any
            // page is built.
            string nomefile = Libreria.Varie.SalvaFile(OutputPath, "Mod1031", "PDF");
            if (nomefile == null)
                return;
            var mergePdf = new LibreriaPDF.MergePdf(nomefile);
            LibreriaPDF.ClonePdf newPdf = null;
            foreach (var itemaz in listaaziende)
            {
                int fa = 0;
                int lato2 = 0;
                int lato2q = 0;
                int controcodice = 0;
                foreach (var item in itemaz.ListaPosizioni.Where(x => x.Calcolo != null))
                {
                    var calcolo = item.Calcolo;
                    fa++;
                    // Each odd position starts a new page from the form template and writes the
                    // company header. The previous page, if any, is finished with its footer and
                    // added to the merge first.
                    if (fa % 2 == 1)
                    {
                        if (fa != 1)
                        {
                            StampaPiede(newPdf, itemaz, fa - 1);
                            mergePdf.AggiungiPdf(newPdf.StreamPdf());
                        }
                        newPdf = new LibreriaPDF.ClonePdf("MOD1031");
                        if (!itemaz.InailControCodice.HasValue)
                            controcodice = 0;
                        else controcodice = itemaz.InailControCodice.Value;
                        AggiungiTesto(newPdf, 6, 10, AnnoCalcolo.ToString("0000"), -2, 0, false);
                        AggiungiTesto(newPdf, 15, 10, itemaz.InailNumero.Value.ToString("000000000"), -3, 0, false);
                        AggiungiTesto(newPdf, 32, 10, controcodice.ToString("00"), 2, 0, false);
                        AggiungiTesto(newPdf, 38, 10, itemaz.CodiceFiscale, -2, 0, false, 2);
                        newPdf.AggiuntiTesto(6, 12, itemaz.RagionprineVane, 0, -2, false);
                        AggiungiTesto(newPdf, 45, 12, itemaz.InailSede.Value.ToString("00000"), 4, -2, false, 2);
                        lato2 = 0;
                        lato2q = 0;
                    }
                    else
                    {
                        // The second position on a page is shifted 32 columns right for the
                        // character-per-cell fields and 31 for the amount fields.
                        lato2 = 32;
                        lato2q = 31;
                    }
                    // A null silicosis flag is set to 0 on the position object itself, so the form
                    // prints 0.
                    if (!item.SwSilicosiAsbestosi.HasValue) item.SwSilicosiAsbestosi = 0;
                    if (!item.ControCodice.HasValue)
                        controcodice = 0;
                    else controcodice = item.ControCodice.Value;
                    AggiungiTesto(newPdf, lato2 + 6, 14, item.Numero.Value.ToString("00000000"), -3, -2, false);
                    AggiungiTesto(newPdf, lato2 + 19, 14, controcodice.ToString("00"), 0, -2, false);
                    short vt = item.VoceTariffa.Value;
                    if (!item.VoceTariffa2000.IsNullOrZero() && AnnoCalcolo == 2018)
                        vt = item.VoceTariffa2000.Value;
                    AggiungiTesto(newPdf, lato2 + 24, 14, vt.ToString("0000"), 0, -2, false);
                    AggiungiTesto(newPdf, lato2 + 7, 16, item.Tipo.Value.ToString("0"), 0, -4, false);
                    AggiungiTesto(newPdf, lato2 + 11, 16, item.SwSilicosiAsbestosi.Value.ToString("0"), 0, -4, false);
                    AggiungiTesto(newPdf, lato2 + 15, 16, calcolo.DataInizio.Value.Day.ToString("00"), -3, -4, false);
                    AggiungiTesto(newPdf, lato2 + 19, 16, calcolo.DataInizio.Value.Month.ToString("00"), -3, -4, false);
                    AggiungiTesto(newPdf, lato2 + 24, 16, calcolo.DataFine.Value.Day.ToString("00"), -3, -4, false);
                    AggiungiTesto(newPdf, lato2 + 28, 16, calcolo.DataFine.Value.Month.ToString("00"), -3, -4, false);
                    // Amounts are right-aligned in 13 characters before StringaAlternata. The
                    // format shows a single 0 for zero.
                    newPdf.AggiuntiTesto(lato2q + 8, 18, Libreria.FunzioniStringhe.StringaAlternata(calcolo.RetribuzioniComplessive.ToString("############0").PadLeft(13)), 0, -8, false);
                    newPdf.AggiuntiTesto(lato2q + 8, 21, Libreria.FunzioniStringhe.StringaAlternata(calcolo.RetribuzioniEsenti.ToString("############0").PadLeft(13)), 0, 0, false);
                    newPdf.AggiuntiTesto(lato2q + 8, 23, Libreria.FunzioniStringhe.StringaAlternata(calcolo.RetribuzioniEsposti.ToString("############0").PadLeft(13)), 0, -2, false);
                    // Settlement discounts are printed from form row 27, one row per discount
                    // present, each line lower than the one before by rigaf.
                    int riga = 27;
                    float rigas = 0;
                    float rigaf = -3;
                    if (!calcolo.ScontoEdiliRegolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "1", calcolo.RetribuzioniEdiliRegolazione);
                    if (!calcolo.ScontoPescaRegolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "3", calcolo.RetribuzioniPescaRegolazione);
                    if (!calcolo.ScontoDirigentiRegolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "4", calcolo.RetribuzioniDirigentiRegolazione);
                    if (!calcolo.ScontoDisabili100Regolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "5", calcolo.RetribuzioniDisabili100Regolazione);
                    if (!calcolo.ScontoDisabili50Regolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "6", calcolo.RetribuzioniDisabili50Regolazione);
                    if (!calcolo.ScontoMaternitaRegolazione.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "7", calcolo.RetribuzioniMaternitaRegolazione);
                    // Instalment discounts start at row 31 with an initial vertical offset of
                    // twice rigaf, that is -6.
                    riga = 31;
                    rigas = rigaf * 2;
                    if (!calcolo.ScontoAutotrasportoRata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "2", calcolo.RetribuzioniAutotrasportoRata);
                    if (!calcolo.ScontoPescaRata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "3", calcolo.RetribuzioniPescaRata);
                    if (!calcolo.ScontoDirigentiRata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "4", calcolo.RetribuzioniDirigentiRata);
                    if (!calcolo.ScontoDisabili100Rata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "5", calcolo.RetribuzioniDisabili100Rata);
                    if (!calcolo.ScontoDisabili50Rata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "6", calcolo.RetribuzioniDisabili50Rata);
                    if (!calcolo.ScontoMaternitaRata.IsNullOrZero())
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, "7", calcolo.RetribuzioniMaternitaRata);
                    // Type P exempt amounts start at row 36 with no offset; type T amounts start
                    // at row 45 shifted by -8.
                    riga = 36;
                    rigas = 0;
                    foreach (var item4 in calcolo.ListaRetribuzioniEsenti.Where(x => x.Tipo == "P"))
                    {
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, item4.Codice.PadRight(1), item4.Importo);
                    }
                    riga = 45;
                    rigas = -8;
                    foreach (var item4 in calcolo.ListaRetribuzioniEsenti.Where(x => x.Tipo == "T"))
                    {
                        StampaDettaglio(newPdf, ref riga, lato2q, ref rigas, rigaf, item4.Codice.PadRight(1), item4.Importo);
                    }
                }
                // Finishes the company's last page even when it holds a single position.
                StampaPiede(newPdf, itemaz, fa);
                mergePdf.AggiungiPdf(newPdf.StreamPdf());
            }
            mergePdf.MergeDocs();
            Libreria.Varie.ProcessStart(nomefile);
        }

        /// <summary>
        /// Uses a horizontal step of 3 between characters.
        /// </summary>
        internal void AggiungiTesto(LibreriaPDF.ClonePdf modulo, int colonna, int riga, string testo, float spostax, float spostay, bool swallineaadestra)
        {
            AggiungiTesto(modulo, colonna, riga, testo, spostax, spostay, swallineaadestra, 3);
        }

        /// <summary>
        /// Writes the text one character per form column, shifting each character further right by
        /// step. Example: "2023" at column 6 with spostax -2 and step 3 lands at columns 6, 7, 8
        /// and 9 with shifts -2, 1, 4 and 7. Null or empty text writes nothing.
        /// </summary>
        internal void AggiungiTesto(LibreriaPDF.ClonePdf modulo, int colonna, int riga, string testo, float spostax, float spostay, bool swallineaadestra, float step)
        {
            if (!string.IsNullOrEmpty(testo))
            {
                spostax -= step;
                colonna--;
                for (int i = 0; i < testo.Length; i++)
                {
                    spostax += step;
                    colonna++;
                    modulo.AggiuntiTesto(colonna, riga, testo.Substring(i, 1), spostax, spostay, swallineaadestra);
                }
            }
        }

        /// <summary>
        /// Writes one detail line, the amount at lato2 + 6 and its code at lato2 + 32. It then
        /// moves the caller's row down by one and its vertical offset by rigaf, so the next call
        /// prints on the following line.
        /// </summary>
        private void StampaDettaglio(LibreriaPDF.ClonePdf modulo, ref int riga, int lato2, ref float rigas, float rigaf, string codice, int valore)
        {
            modulo.AggiuntiTesto(lato2 + 6, riga, Libreria.FunzioniStringhe.StringaAlternata(valore.ToString("############0").PadLeft(13)), 0, rigas, false);
            modulo.AggiuntiTesto(lato2 + 32, riga, codice, 0, rigas, false);
            riga = riga + 1;
            rigas = rigas + rigaf;
        }

        /// <summary>
        /// The footer shows this page's number and the company's page count, both rounded up from
        /// positions: numfoglio 3 gives page 2, and 5 positions give 3 pages. Rateazione boxes are
        /// marked only when rateazione is not already confirmed; a null flag marks neither box.
        /// </summary>
        private void StampaPiede(LibreriaPDF.ClonePdf modulo, Aziende item, int numfoglio)
        {
            int fogliosalari = numfoglio / 2;
            if (numfoglio != fogliosalari * 2)
                fogliosalari++;
            modulo.AggiuntiTesto(58, 52, fogliosalari.ToString("##"), 0, 4, false);
            fogliosalari = item.ListaPosizioni.Count / 2;
            if (item.ListaPosizioni.Count != fogliosalari * 2)
                fogliosalari++;
            modulo.AggiuntiTesto(64, 52, fogliosalari.ToString("##"), 0, 4, false);
            if (item.DatiAnnuali.swConfermaRateazioneInail != true)
            {
                if (item.DatiAnnuali.swRateazioneInail == true)
                    modulo.AggiuntiTesto(21, 59, "XX", 2, 4, false);
                if (item.DatiAnnuali.swRateazioneInail == false)
                    modulo.AggiuntiTesto(25, 59, "XX", 2, 4, false);
            }
            if (item.DatiAnnuali.swRequisitiL2962006 == true)
                modulo.AggiuntiTesto(21, 61, "XX", 2, -4, false);
        }

        /// <summary>
        /// Prints the per-company communication of settlement and instalment amounts. A non-zero id
        /// skips the selection questions and exports that company's communication to PDF in its
        /// folder. A zero id asks for the selection as the other batch methods do and shows the
        /// report.
        /// </summary>
        public void StampaComunicazioni(int idaziendarichiamoesterno)
        {
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>();
            if (idaziendarichiamoesterno == 0)
            {
                if (ListaAziende.Count == 1)
                {
                    StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                    listaaziende.Add(AziendaCorrente);
                }
                else
                {
                    var messa = MessageBox.Show("Singola azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                    if (messa == MessageBoxResult.Cancel)
                        return;
                    if (messa == MessageBoxResult.Yes)
                    {
                        StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                        listaaziende.Add(AziendaCorrente);
                    }
                    else
                    {
                        StudioCorrente = ListaStudi.First(x => x.Id == AziendaCorrente.IdStudio);
                        listaaziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.IdStudio == studiocorrente.Id));
                    }
                }
            }
            else
            {
                // With an external id the company must be in ListaAziende, or First throws.
                var azienda = ListaAziende.First(x => x.Id == idaziendarichiamoesterno);
                StudioCorrente = ListaStudi.First(x => x.Id == azienda.IdStudio);
                listaaziende.Add(azienda);
            }
            // Employees and artisans are both loaded, keeping only entries with a Calcolo. Annual
            // data is read only for companies that have at least one of them.
            foreach (var item in listaaziende)
            {
                provider.CaricaDatiAzienda(item.Id, AnnoCalcolo, false);
                item.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti().Where(x => x.Calcolo != null));
                item.ListaArtigiani = new ObservableCollection<Aziendeinailartigiani>(provider.GetListaArtigiani().Where(x => x.Calcolo != null));
                if (item.ListaPosizioni.Count == 0)
                    item.ListaPosizioni = null;
                if (item.ListaArtigiani.Count == 0)
                    item.ListaArtigiani = null;
                if (item.ListaPosizioni != null || item.ListaArtigiani != null)
                    item.DatiAnnuali = provider.GetDatiAnnuali();
            }
            // Unlike the file generation, companies are ordered by name here.
            listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.ListaPosizioni != null || x.ListaArtigiani != null).OrderBy(o => o.RagionprineVane));
            if (listaaziende.Count == 0)
                return;
            int controcodice = 0;
            ListaComunicazioni = new ObservableCollection<Comunicazionedati>();
            bool primavolta;
            foreach (var item in listaaziende)
            {
                // Advance and rateizzo text appear only on the first row of each company, whether
                // that row is an employee position or an artisan.
                primavolta = false;
                if (item.ListaPosizioni != null)
                {
                    foreach (var item2 in item.ListaPosizioni.Where(x => x.Calcolo != null))
                    {
                        var el = new Comunicazionedati();
                        el.RagionprineVaneStudio = StudioCorrente.Anagrafica.RagionprineVane;
                        el.IndirizzoStudio = StudioCorrente.Anagrafica.IndirizzoLegaleCompleto;
                        el.LocalitaStudio = StudioCorrente.Anagrafica.DescrizioneComuneLegale;
                        if (!string.IsNullOrEmpty(StudioCorrente.Anagrafica.NumeroTelefono1))
                            el.TelefonoStudio = "Tel. " + StudioCorrente.Anagrafica.NumeroTelefono1;
                        el.Periodo = AnnoCalcolo.ToString("0000") + "/" + (AnnoCalcolo + 1).ToString("0000");
                        el.RagionprineVaneAzienda = item.RagionprineVane;
                        if (item2.Numero != null)
                        {
                            if (!item2.ControCodice.HasValue)
                                controcodice = 0;
                            else controcodice = item2.ControCodice.Value;
                            el.Pat = item2.Numero.Value.ToString("00000000") + "/" + controcodice.ToString("00");
                        }
                        if (item2.VoceTariffa != null)
                            el.Voce = item2.VoceTariffa.Value.ToString("0000");
                        // Employee amounts include the one-percent additional charge, as in the
                        // summary. Artisan amounts below are used as stored.
                        el.Regolazione = item2.Calcolo.TotaleRegolazione;
                        if (!item2.Calcolo.AddizionaleRegolazione.IsNullOrZero())
                            el.Regolazione += item2.Calcolo.AddizionaleRegolazione.Value;
                        el.Rata = item2.Calcolo.TotaleRata;
                        if (!item2.Calcolo.AddizionaleRata.IsNullOrZero())
                            el.Rata += item2.Calcolo.AddizionaleRata.Value;
                        if (!primavolta)
                        {
                            if (!item.DatiAnnuali.ImportoAnticipatoInail.IsNullOrZero())
                                el.Anticipo = item.DatiAnnuali.ImportoAnticipatoInail.Value;
                            if (item.DatiAnnuali.swRateazioneInail == true)
                                el.Rateizzo = "Il pagamento è stato rateizzato";
                            else el.Rateizzo = "Il pagamento non è stato rateizzato";
                            primavolta = true;
                        }
                        ListaComunicazioni.Add(el);
                    }
                }
                if (item.ListaArtigiani != null)
                {
                    foreach (var item2 in item.ListaArtigiani)
                    {
                        var el = new Comunicazionedati();
                        el.RagionprineVaneStudio = StudioCorrente.Anagrafica.RagionprineVane;
                        el.IndirizzoStudio = StudioCorrente.Anagrafica.IndirizzoLegaleCompleto;
                        el.LocalitaStudio = StudioCorrente.Anagrafica.DescrizioneComuneLegale;
                        if (!string.IsNullOrEmpty(StudioCorrente.Anagrafica.NumeroTelefono1))
                            el.TelefonoStudio = "Tel. " + StudioCorrente.Anagrafica.NumeroTelefono1;
                        el.Periodo = AnnoCalcolo.ToString("0000") + "/" + (AnnoCalcolo + 1).ToString("0000");
                        el.RagionprineVaneAzienda = item.RagionprineVane;
                        el.Pat = item2.Pat;
                        // The voce column shows the artisan's fiscal code, or the tariff item
                        // followed by the company name when the item is non-zero.
                        el.Voce = item2.CodiceFiscale;
                        if (!item2.VoceTariffa.IsNullOrZero())
                            el.Voce = item2.VoceTariffa.Value.ToString("0000") + " " + item.RagionprineVane;
                        el.Regolazione = item2.Calcolo.TotaleRegolazione;
                        el.Rata = item2.Calcolo.TotaleRata;
                        if (!primavolta)
                        {
                            if (!item.DatiAnnuali.ImportoAnticipatoInail.IsNullOrZero())
                                el.Anticipo = item.DatiAnnuali.ImportoAnticipatoInail.Value;
                            if (item.DatiAnnuali.swRateazioneInail == true)
                                el.Rateizzo = "Il pagamento è stato rateizzato";
                            else el.Rateizzo = "Il pagamento non è stato rateizzato";
                            primavolta = true;
                        }
                        ListaComunicazioni.Add(el);
                    }
                }
            }
            var listaparamstampa = new List<Main.ParametriReport>();
            listaparamstampa.Add(new Main.ParametriReport { Nome = "Intestazione1", Valore = StudioCorrente.Anagrafica.RagionprineVane });
            listaparamstampa.Add(new Main.ParametriReport { Nome = "Intestazione2", Valore = StudioCorrente.Anagrafica.IndirizzoLegaleCompleto });
            listaparamstampa.Add(new Main.ParametriReport { Nome = "Intestazione3", Valore = StudioCorrente.Anagrafica.DescrizioneComuneLegale });
            if (!string.IsNullOrEmpty(StudioCorrente.Anagrafica.NumeroTelefono1))
                listaparamstampa.Add(new Main.ParametriReport { Nome = "Intestazione4", Valore = StudioCorrente.Anagrafica.NumeroTelefono1 });
            listaparamstampa.Add(new Main.ParametriReport { Nome = "Periodo", Valore = AnnoCalcolo.ToString("0000") + "/" + (AnnoCalcolo + 1).ToString("0000") });
            // The external call writes a PDF named COMUNICAZIONEINAIL under the company's folder
            // for AnnoCalcolo and closes the report. Otherwise the report is shown in a dialog.
            if (idaziendarichiamoesterno != 0)
            {
                var repo = new Main.ElsatixRepo("AutoliquidazioneInail", ListaComunicazioni, "ComunicazioneDati.rdlc", listaparamstampa);
                repo.NomeExport = "COMUNICAZIONEINAIL";
                var azienda = ListaAziende.First(x => x.Id == idaziendarichiamoesterno);
                repo.PathExport = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\Azienda " + azienda.Codice.ToString("0000") + @"\" + AnnoCalcolo.ToString("0000");
                repo.ShowPDF();
                repo.Close();
            }
            else
            {
                var repo = new Main.ElsatixRepo("AutoliquidazioneInail", ListaComunicazioni, "ComunicazioneDati.rdlc", listaparamstampa);
                repo.ShowDialog();
            }
        }

        /// <summary>
        /// Opens the tariff-change page with the year's employees for the current company. The
        /// selection and any previously loaded payslips are cleared first.
        /// </summary>
        internal void CambioTariffa()
        {
            ListaDipendenti = provider.CaricaDipendentiCambio(AnnoCalcolo, AziendaCorrente.Id);
            DipendenteCorrente = null;
            ListaCedoliniCambio = null;
            InfoPage.VediPage<UCAutoliquidazioneInailCambioVoce>(ListaUC, this);
        }

        /// <summary>
        /// Loads the payslips of the selected employee's employment record; nothing happens without
        /// a selection.
        /// </summary>
        internal void CaricaCedoliniCambio()
        {
            if (DipendenteCorrente != null)
                ListaCedoliniCambio = provider.CaricaCedoliniCambio(AnnoCalcolo, DipendenteCorrente.IdRapporto);
        }

        /// <summary>
        /// Moves the loaded payslips to the chosen position through the provider, then clears the
        /// list so the change cannot be repeated on the same rows.
        /// </summary>
        internal void EseguiCambio()
        {
            provider.EseguiCambio(ListaCedoliniCambio, PosizioneCambioCorrente);
            ListaCedoliniCambio = null;
        }

        /// <summary>
        /// Recomputes the stored instalments for every company in ListaAziende, not only the
        /// current studio. Each company's main payment line is rebuilt as CalcolaRiepilogo does and
        /// passed to the provider, and any error text is written to a temporary file that is opened
        /// at the end. The wait cursor is restored on both exits.
        /// </summary>
        internal void RicalcoloRata()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<Aziende> listasolodetermina = new ObservableCollection<Aziende>(ListaAziende);
            foreach (var item in listasolodetermina)
            {
                provider.CaricaDatiAzienda(item.Id, AnnoCalcolo, false);
                item.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti().Where(x => x.Calcolo != null));
                item.ListaArtigiani = new ObservableCollection<Aziendeinailartigiani>(provider.GetListaArtigiani().Where(x => x.Calcolo != null));
                if (item.ListaPosizioni.Count == 0)
                    item.ListaPosizioni = null;
                if (item.ListaArtigiani.Count == 0)
                    item.ListaArtigiani = null;
                if (item.ListaPosizioni != null || item.ListaArtigiani != null)
                    item.DatiAnnuali = provider.GetDatiAnnuali();
            }
            listasolodetermina = new ObservableCollection<Aziende>(listasolodetermina.Where(x => x.ListaPosizioni != null || x.ListaArtigiani != null).OrderBy(o => o.RagionprineVane));
            if (listasolodetermina.Count == 0)
            {
                Mouse.OverrideCursor = Cursors.Arrow;
                return;
            }
            // The temporary file on the shared path is overwritten on each run.
            string nomefile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\temp.txt";
            StreamWriter sw = new StreamWriter(nomefile, false);
            foreach (var item in listasolodetermina)
            {
                ListaCalcoli = new ObservableCollection<Riepilogo>();
                // Only companies with employee positions are processed. A company with artisans
                // alone is loaded and then skipped here.
                if (item.ListaPosizioni != null)
                {
                    ListaF24 = new ObservableCollection<RiepilogoF24>();
                    ListaF24.Clear();
                    Riepilogo riepilogo1 = null;
                    foreach (var item2 in item.ListaPosizioni.Where(x => x.Calcolo != null))
                    {
                        riepilogo1 = new Riepilogo();
                        riepilogo1.Pat = item2.Pat;
                        if (item2.VoceTariffa != null)
                            riepilogo1.Codice = item2.VoceTariffa.Value.ToString("0000");
                        riepilogo1.Descrizione = item2.Descrizione;
                        riepilogo1.ImportoRegolazione = item2.Calcolo.TotaleRegolazione;
                        decimal numero;
                        if (!item2.Calcolo.AddizionaleRegolazione.IsNullOrZero())
                        {
                            numero = item2.Calcolo.AddizionaleRegolazione.Value;
                            riepilogo1.ImportoRegolazione = riepilogo1.ImportoRegolazione + numero;
                        }
                        riepilogo1.ImportoRata = item2.Calcolo.TotaleRata;
                        if (!item2.Calcolo.AddizionaleRata.IsNullOrZero())
                        {
                            numero = item2.Calcolo.AddizionaleRata.Value;
                            riepilogo1.ImportoRata = riepilogo1.ImportoRata + numero;
                        }
                        ListaCalcoli.Add(riepilogo1);
                    }
                    riepilogo1 = new Riepilogo();
                    bool primavolta = false;
                    if (item.ListaArtigiani != null)
                    {
                        foreach (var item2 in item.ListaArtigiani.Where(x => x.Calcolo != null))
                        {
                            riepilogo1.Descrizione = "TOTALE PREMIO ARTIGIANI";
                            riepilogo1.ImportoRegolazione = riepilogo1.ImportoRegolazione.AggiungiValore(item2.Calcolo.TotaleRegolazione);
                            riepilogo1.ImportoRata = riepilogo1.ImportoRata.AggiungiValore(item2.Calcolo.TotaleRata);
                            primavolta = true;
                        }
                    }
                    if (primavolta)
                        ListaCalcoli.Add(riepilogo1);

                    // The same total as in CalcolaRiepilogo, using the company's own annual data.
                    // Contribution lines are not built, so only the main line is passed on.
                    decimal totale = 0;
                    var tot = ListaCalcoli.Select(x => x.ImportoRegolazione).Sum();
                    var tot2 = ListaCalcoli.Select(x => x.ImportoRata).Sum();
                    if (tot != null)
                        totale += tot.Value;
                    if (tot2 != null)
                        totale += tot2.Value;
                    if (item.DatiAnnuali.ImportoAnticipatoInail != null)
                        totale -= item.DatiAnnuali.ImportoAnticipatoInail.Value;

                    if (totale != 0)
                    {
                        var f24 = new RiepilogoF24();
                        f24.Codice = "90" + (AnnoCalcolo + 1).ToString("0000");
                        f24.Importo = totale;
                        if (item.DatiAnnuali.ImportoAnticipatoInail != null)
                            f24.Acconto = item.DatiAnnuali.ImportoAnticipatoInail.Value;
                        ListaF24.Add(f24);
                    }
                    // A non-empty return from the provider is an error line for the temporary
                    // file.
                    string erroreric = provider.RicalcoloRate(item.Id, AnnoCalcolo, ListaF24, item.DatiAnnuali);
                    if (!string.IsNullOrEmpty(erroreric))
                        sw.WriteLine(erroreric);
                }
            }
            sw.Flush();
            sw.Close();
            Libreria.Varie.ProcessStart(nomefile);
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Prints the wage rows of the open position for AnnoCalcolo, headed by the company name
        /// and the PAT.
        /// </summary>
        internal void StampaRetribuzioni()
        {
            var listamedicistampa = new List<Main.ParametriReport>();
            listamedicistampa.Add(new Main.ParametriReport { Nome = "Intestazione1", Valore = AziendaCorrente.RagionprineVane });
            listamedicistampa.Add(new Main.ParametriReport { Nome = "Intestazione2", Valore = "Retribuzioni dell'anno " + AnnoCalcolo.ToString("0000") + " legate alla PAT: " + PosizioneCorrente.Pat });
            var repo = new Main.ElsatixRepo("AutoliquidazioneInail", Inail10smCorrente.ListaDipendenti, "Retribuzioni.rdlc", listamedicistampa);
            repo.ShowDialog();
        }

        /// <summary>
        /// Prints the detailed calculation of the current company: two rows per employee position
        /// (REG. and RATA) and two per artisan.
        /// </summary>
        internal void StampaCalcolo()
        {
            var lista = new ObservableCollection<Stampacalcolo>();
            var listaart = new ObservableCollection<Stampacalcoloartigiani>();
            Aziende item = AziendaCorrente;
            // osservalore is the same object as AziendaCorrente, so the load below overwrites the
            // current company's ListaPosizioni and ListaArtigiani. It also reloads the shared
            // provider without refreshing the bound lists.
            var osservalore = item;

            provider.CaricaDatiAzienda(osservalore.Id, AnnoCalcolo, false);
            osservalore.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti().Where(x => x.Calcolo != null));
            osservalore.ListaArtigiani = new ObservableCollection<Aziendeinailartigiani>(provider.GetListaArtigiani().Where(x => x.Calcolo != null));
            if (osservalore.ListaPosizioni.Count == 0)
                osservalore.ListaPosizioni = null;
            if (osservalore.ListaArtigiani.Count == 0)
                osservalore.ListaArtigiani = null;
            if (osservalore.ListaPosizioni != null || osservalore.ListaArtigiani != null)
                osservalore.DatiAnnuali = provider.GetDatiAnnuali();

            if (osservalore.ListaPosizioni != null)
            {
                foreach (var item2 in osservalore.ListaPosizioni.Where(x => x.Calcolo != null))
                {
                    var el = new Stampacalcolo();
                    if (item2.Numero != null)
                        el.Pat = item2.Numero.Value.ToString("00000000");
                    if (item2.VoceTariffa != null)
                        el.Voce = item2.VoceTariffa.Value.ToString("0000");

                    // The settlement row carries every category discount. The instalment row has
                    // no exempt or total wages and no building discount.
                    el.Tipo = "REG.";
                    el.RetribuzioniComplessive = item2.Calcolo.RetribuzioniComplessive;
                    el.RetribuzioniEsenti = item2.Calcolo.RetribuzioniEsenti;
                    el.RetribuzioniSoggette = item2.Calcolo.RetribuzioniRegolazione;
                    el.Tasso = item2.Calcolo.TassoRegolazione;
                    el.PremioLordo = item2.Calcolo.PremioRegolazione;
                    el.PremioSilicosi = item2.Calcolo.PremioSilicosiRegolazione;
                    el.PercentualeSconto = item2.Calcolo.PercentualeScontoRegolazione;
                    el.Sconto = item2.Calcolo.ScontoRegolazione;
                    el.RetribuzioniAutotrasporto = item2.Calcolo.RetribuzioniAutotrasportoRegolazione;
                    el.ScontoAutotrasporto = item2.Calcolo.ScontoAutotrasportoRegolazione;
                    el.RetribuzioniPesca = item2.Calcolo.RetribuzioniPescaRegolazione;
                    el.ScontoPesca = item2.Calcolo.ScontoPescaRegolazione;
                    el.RetribuzioniDisabili100 = item2.Calcolo.RetribuzioniDisabili100Regolazione;
                    el.ScontoDisabili100 = item2.Calcolo.ScontoDisabili100Regolazione;
                    el.RetribuzioniEdili = item2.Calcolo.RetribuzioniEdiliRegolazione;
                    el.ScontoEdili = item2.Calcolo.ScontoEdiliRegolazione;
                    el.RetribuzioniMaternita = item2.Calcolo.RetribuzioniMaternitaRegolazione;
                    el.ScontoMaternita = item2.Calcolo.ScontoMaternitaRegolazione;
                    el.ScontoArtigiani = item2.Calcolo.ScontoArtigianiRegolazione;
                    el.ScontoRiduzioneL1472013 = item2.Calcolo.ScontoRiduzioneL1472013Regolazione;
                    el.AddizionaleFondoAmianto = item2.Calcolo.AddizionaleFondoAmiantoRegolazione;
                    el.Totale = item2.Calcolo.TotaleRegolazione;
                    el.Addizionale = item2.Calcolo.AddizionaleRegolazione;

                    lista.Add(el);

                    el = new Stampacalcolo();
                    if (item2.Numero != null)
                        el.Pat = item2.Numero.Value.ToString("00000000");
                    if (item2.VoceTariffa != null)
                        el.Voce = item2.VoceTariffa.Value.ToString("0000");

                    el.Tipo = "RATA";
                    el.RetribuzioniSoggette = item2.Calcolo.RetribuzioniRata;
                    el.PremioLordo = item2.Calcolo.PremioRata;
                    el.PremioSilicosi = item2.Calcolo.PremioSilicosiRata;
                    el.PercentualeSconto = item2.Calcolo.PercentualeScontoRata;
                    el.Sconto = item2.Calcolo.ScontoRata;
                    el.RetribuzioniAutotrasporto = item2.Calcolo.RetribuzioniAutotrasportoRata;
                    el.ScontoAutotrasporto = item2.Calcolo.ScontoAutotrasportoRata;
                    el.RetribuzioniPesca = item2.Calcolo.RetribuzioniPescaRata;
                    el.ScontoPesca = item2.Calcolo.ScontoPescaRata;
                    el.RetribuzioniDisabili100 = item2.Calcolo.RetribuzioniDisabili100Rata;
                    el.ScontoDisabili100 = item2.Calcolo.ScontoDisabili100Rata;
                    el.RetribuzioniMaternita = item2.Calcolo.RetribuzioniMaternitaRata;
                    el.ScontoMaternita = item2.Calcolo.ScontoMaternitaRata;
                    el.ScontoArtigiani = item2.Calcolo.ScontoArtigianiRata;
                    el.ScontoRiduzioneL1472013 = item2.Calcolo.ScontoRiduzioneL1472013Rata;
                    el.AddizionaleFondoAmianto = item2.Calcolo.AddizionaleFondoAmiantoRata;
                    el.Totale = item2.Calcolo.TotaleRata;
                    el.Addizionale = item2.Calcolo.AddizionaleRata;
                    el.Tasso = item2.Calcolo.TassoRata;

                    lista.Add(el);
                }
            }
            if (osservalore.ListaArtigiani != null)
            {
                foreach (var item2 in osservalore.ListaArtigiani)
                {
                    var el = new Stampacalcoloartigiani();
                    el.Pat = item2.Pat;
                    if (item2.VoceTariffa != null)
                        el.Voce = item2.VoceTariffa.Value.ToString("0000");
                    el.Artigiano = item2.CodiceFiscale;

                    el.Tipo = "REG.";
                    el.PremioLordo = item2.Calcolo.PremioRegolazioneLordo;
                    el.ScontoArtigiani = item2.Calcolo.ScontoArtigianiRegolazione;
                    el.ScontoAutotrasporto = item2.Calcolo.ScontoAutotrasportoRegolazione;
                    el.ScontoRiduzioneL1472013 = item2.Calcolo.ScontoRiduzioneL1472013Regolazione;
                    el.Premio = item2.Calcolo.PremioRegolazione;
                    el.Addizionale = item2.Calcolo.AddizionaleRegolazione;
                    listaart.Add(el);

                    el = new Stampacalcoloartigiani();
                    el.Pat = item2.Pat;
                    if (item2.VoceTariffa != null)
                        el.Voce = item2.VoceTariffa.Value.ToString("0000");
                    el.Artigiano = item2.CodiceFiscale;

                    el.Tipo = "RATA";
                    el.PremioLordo = item2.Calcolo.PremioRataLordo;
                    el.ScontoArtigiani = item2.Calcolo.ScontoArtigianiRata;
                    el.ScontoRiduzioneL1472013 = item2.Calcolo.ScontoRiduzioneL1472013Rata;
                    el.Premio = item2.Calcolo.PremioRata;
                    el.Addizionale = item2.Calcolo.AddizionaleRata;
                    listaart.Add(el);
                }
            }
            // The report receives two datasets in this order: employee rows first, then artisan
            // rows.
            var lista2 = new List<object>();
            lista2.Add(lista);
            lista2.Add(listaart);
            var listamedicistampa = new List<Main.ParametriReport>();
            listamedicistampa.Add(new Main.ParametriReport { Nome = "Intestazione1", Valore = AziendaCorrente.RagionprineVane });
            listamedicistampa.Add(new Main.ParametriReport { Nome = "Intestazione2", Valore = "Stampa calcolo autoliquidazione dell'anno " + AnnoCalcolo.ToString("0000") });
            // The advance is passed as text and is 0 when null or zero.
            decimal che = 0;
            if (!osservalore.DatiAnnuali.ImportoAnticipatoInail.IsNullOrZero())
                che = osservalore.DatiAnnuali.ImportoAnticipatoInail.Value;
            listamedicistampa.Add(new Main.ParametriReport { Nome = "RataAnticipata", Valore = che.ToString() });
            var repo = new Main.ElsatixRepo("AutoliquidazioneInail", lista2, "StampaCalcolo.rdlc", listamedicistampa, true);
            repo.ShowDialog();
        }

        /// <summary>
        /// From AnnoCalcolo 2023 on, rebuilds every company's payment lines and compares them with
        /// the stored payment entries through the provider. Mismatches, and stored entries left
        /// with nothing computed, go to a text file opened at the end.
        /// </summary>
        internal void ControlloCalcolo()
        {
            if (AnnoCalcolo < 2023) return;
            var lista = new List<string>();
            var aziendalogin = AziendaCorrente.Id;
            var aziendastampata = 0;
            foreach (var item in ListaAziende.OrderBy(o => o.Codice))
            {
                provider.CaricaDatiAzienda(item.Id, AnnoCalcolo, false);
                // All positions are loaded here, computed or not. A company counts as having
                // positions even if none has a Calcolo.
                item.ListaPosizioni = new ObservableCollection<Aziendeinailposizioni>(provider.GetListaDipendenti());
                if (item.ListaPosizioni.Count == 0)
                    item.ListaPosizioni = null;
                else
                {
                    item.DatiAnnuali = provider.GetDatiAnnuali();
                    if (item.DatiAnnuali.swEsclusioneInail != true)
                    {
                        // The screen's bound properties and CalcolaRiepilogo serve as scratch
                        // space for each company. ListaF24 and DatiAnnuali then describe that
                        // company, which is why the logged company is reloaded at the end.
                        ListaPosizioniDipendenti = provider.GetListaDipendenti();
                        ListaPosizioniArtigiani = provider.GetListaArtigiani();
                        ListaPosizioniContributi = provider.GetListaContributi();
                        DatiAnnuali = provider.GetDatiAnnuali();
                        CalcolaRiepilogo();
                        int anno = AnnoCalcolo;
                        if (listaf24.Count() != 0)
                        {
                            foreach (var item2 in listaf24)
                            {
                                Libreria.Model.tributi tributo = null;
                                decimal[] importi = new decimal[4];
                                importi[0] = item2.Importo;
                                decimal importomaggiorato = 0;
                                int numerorate = 1;
                                // Only the main line is split, and only when rateazione is set;
                                // other lines make a single entry. Example: 1010 gives a base of
                                // 1000 and an uplift of 10, so each part is 250 plus 2.50. The
                                // first part is 252.50, and in 2023 the second is 250 + 2.32 +
                                // 2.50 = 254.82.
                                if (item2.Codice == "90" + (anno + 1).ToString("0000") && datiannuali.swRateazioneInail == true)
                                {
                                    numerorate = 4;
                                    importomaggiorato = Math.Round(item2.Importo / (decimal)1.01, 2);
                                    var importoaggiuntaprimaquota = item2.Importo - importomaggiorato;
                                    var importoorigianlemaggiorato = Math.Round(importomaggiorato / 4, 2);
                                    var percentualerata = (decimal)2.5;
                                    if (anno == 2023)
                                        percentualerata = (decimal)3.76;
                                    if (anno == 2024)
                                        percentualerata = (decimal)3.41;
                                    // For other years, the interest runs from 16 February of the
                                    // following year to each later due date at percentualerata per
                                    // year. With the default 2.5 and 89 days, 250 earns 1.52.
                                    DateTime dal = new DateTime(anno + 1, 2, 16);
                                    DateTime al = new DateTime(anno + 1, 5, 16);
                                    DateTime al2 = new DateTime(anno + 1, 8, 16);
                                    DateTime al3 = new DateTime(anno + 1, 11, 16);
                                    importoaggiuntaprimaquota = Math.Round(importoaggiuntaprimaquota / 4, 2);
                                    importi[0] = importoorigianlemaggiorato + importoaggiuntaprimaquota;
                                    importi[1] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * percentualerata / 100 * (al - dal).Days / 365, 2) + importoaggiuntaprimaquota;
                                    importi[2] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * percentualerata / 100 * (al2 - dal).Days / 365, 2) + importoaggiuntaprimaquota;
                                    importi[3] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * percentualerata / 100 * (al3 - dal).Days / 365, 2) + importoaggiuntaprimaquota;
                                    // For 2023 and 2024, fixed factors replace the day-count
                                    // interest for the last three parts.
                                    if (anno == 2023)
                                    {
                                        importi[1] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.0092712m, 2) + importoaggiuntaprimaquota;
                                        importi[2] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.01874849m, 2) + importoaggiuntaprimaquota;
                                        importi[3] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.02822575m, 2) + importoaggiuntaprimaquota;
                                    }
                                    if (anno == 2024)
                                    {
                                        importi[1] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.00822137m, 2) + importoaggiuntaprimaquota;
                                        importi[2] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.01681644m, 2) + importoaggiuntaprimaquota;
                                        importi[3] = importoorigianlemaggiorato + Math.Round(importoorigianlemaggiorato * 0.02541151m, 2) + importoaggiuntaprimaquota;
                                    }
                                }
                                for (int i = 0; i < numerorate; i++)
                                {
                                    importomaggiorato = importi[i];
                                    tributo = new Libreria.Model.tributi();
                                    tributo.IdAzienda = (short)item.Id;
                                    tributo.Anno = anno + 1;
                                    tributo.Tipo = "IN";
                                    tributo.Provenienza = "P";
                                    tributo.Codice = "P";
                                    // Each entry is keyed by company, following year, type IN and
                                    // the payment line's code. The matricola is the number plus a
                                    // two-digit counter-code, defaulting to 00.
                                    if (!item.InailSede.IsNullOrZero())
                                        tributo.SedeRegione = item.InailSede.Value.ToString("00000");
                                    if (!item.InailSede.IsNullOrZero())
                                        tributo.Matricola = item.InailNumero.Value.ToString("00000000");
                                    if (!item.InailControCodice.IsNullOrZero())
                                        tributo.Matricola += item.InailControCodice.Value.ToString("00");
                                    else tributo.Matricola += "00";
                                    // Parts fall in months 1, 4, 7 and 10, and for AnnoCalcolo
                                    // 2013 and 2018 every month is shifted three later.
                                    tributo.Mese = 1 + (i * 3);
                                    if (anno == 2013 || anno == 2018)
                                        tributo.Mese += 3;
                                    tributo.PeriodoDa = item2.Codice;
                                    // A negative amount is stored as a positive value with type C;
                                    // otherwise the amount is stored as is with type D.
                                    if (importomaggiorato < 0)
                                    {
                                        tributo.Importo = importomaggiorato * decimal.MinusOne;
                                        tributo.TipoImporto = "C";
                                    }
                                    else
                                    {
                                        tributo.Importo = importomaggiorato;
                                        tributo.TipoImporto = "D";
                                    }

                                    if (datiannuali.swDelegaInailSeparata == true)
                                        tributo.NumeroDelega = 99;
                                    // Each company is reported at most once, because
                                    // aziendastampata remembers the last company already listed.
                                    if (!provider.CheckTributo(tributo) && aziendastampata != item.Id)
                                    {
                                        lista.Add("Controllare l'azienda " + item.Codice.ToString() + " " + item.RagionprineVane + " per importi diversi");
                                        aziendastampata = item.Id;
                                    }
                                }
                            }
                        }
                        else
                        {
                            // With no payment lines computed but stored entries present for the
                            // following year, the company is reported as lacking a calculation.
                            if (provider.EsisteTributo(item.Id, AnnoCalcolo + 1) && aziendastampata != item.Id)
                            {
                                lista.Add("Controllare l'azienda " + item.Codice.ToString() + " " + item.RagionprineVane + " per mancanza totale calcolo");
                                aziendastampata = item.Id;
                            }
                        }
                    }
                }
            }
            // aziendastampata stays 0 only when nothing was reported.
            if (aziendastampata == 0)
                MessageBox.Show("Nessun problema rilevato!");
            else
            {
                // The error list is written to ErroriInail.txt in the current working directory,
                // replacing any earlier copy.
                string path = ".\\ErroriInail.txt";
                StreamWriter sw = new StreamWriter(path);
                foreach (var item in lista)
                    sw.WriteLine(item);
                sw.Flush();
                sw.Close();
                Libreria.Varie.ProcessStart(path);
            }
            // Restores the provider and the bound lists to the company that was current before the
            // scan. The summary on screen then matches AziendaCorrente again.
            provider.CaricaDatiAzienda(aziendalogin, AnnoCalcolo, false);
            ListaPosizioniDipendenti = provider.GetListaDipendenti();
            ListaPosizioniArtigiani = provider.GetListaArtigiani();
            ListaPosizioniContributi = provider.GetListaContributi();
            DatiAnnuali = provider.GetDatiAnnuali();
            CalcolaRiepilogo();
        }
    }
}
