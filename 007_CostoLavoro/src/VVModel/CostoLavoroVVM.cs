/*
 * A WPF view-model that works out an hourly labour cost, either for one selected employee or for a
 * contract level and qualification, and prints it or lists it for many employees. The constructor
 * reads the working month and year, may ask for a company, loads the lookup lists and starts in
 * employee mode. Dipendente and Livello switch between the two modes. CalcoloCosto then fills
 * CostoLavoroCalcoloCorrente, pushes a result control onto ListaUC and, outside the construction
 * path, calls CalcoloTotali. The selections live in CostoLavoroCorrente and the figures in
 * CostoLavoroCalcoloCorrente. Several methods swap the month and year in InfoGlobali around
 * CalcolaMinimi calls and restore them afterwards.
 */
using Controlli.Command;
using CostoLavoro.DataAccess;
using CostoLavoro.Model;
using CostoLavoro.VVControl;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.FunzioniExcel;
using Libreria.GestioneTabelle;
using LibreriaPaghe.CalcolaMinimi;
using LibreriaPaghe.CalcolaMinimi.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;

namespace CostoLavoro.VVModel
{
    /// <summary>
    /// Every property setter below calls OnPropertyChanged with its own property name as a literal
    /// string, which this class inherits. Renaming a property without changing that string stops
    /// the bound controls from refreshing.
    /// </summary>
    public class CostoLavoroVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Navigation stack shared with InfoPage. VediPage receives it together with this
        /// view-model when a result control is shown, and Esci hands it to InfoPage.EsciPage to
        /// leave the result page.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();
        /// <summary>
        /// The only data source used here. Companies, activities, employees, contracts, levels,
        /// qualifications, construction-fund rows, contribution parameters and the rows for the
        /// third FNC export all come through it.
        /// </summary>
        private CostoLavoroProvider provider;

        /// <summary>
        /// All nine commands are created in the constructor, and only when the current company is
        /// found. Their can-execute delegates always return true. When no company is found they
        /// stay null and the page is closed instead.
        /// </summary>
        public DelegateCommand DipendenteCommand { get; private set; }
        public DelegateCommand LivelloCommand { get; private set; }
        public DelegateCommand CalcoloCommand { get; private set; }
        public DelegateCommand ElencoCommand { get; private set; }
        public DelegateCommand MinimiCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand RicalcoloCommand { get; private set; }

        #region Proprietà
        /// <summary>
        /// Enables the employee selection group. Dipendente and Livello always set it to the
        /// opposite of isEnabledGrpBoxLivello.
        /// </summary>
        private bool isenabledgrpboxdipendente;
        public bool isEnabledGrpBoxDipendente
        {
            get
            {
                return isenabledgrpboxdipendente;
            }
            set
            {
                isenabledgrpboxdipendente = value;
                OnPropertyChanged("isEnabledGrpBoxDipendente");
            }
        }

        /// <summary>
        /// Enables the level and qualification selection group. It is true only in level mode.
        /// </summary>
        private bool isenabledgrpboxlivello;
        public bool isEnabledGrpBoxLivello
        {
            get
            {
                return isenabledgrpboxlivello;
            }
            set
            {
                isenabledgrpboxlivello = value;
                OnPropertyChanged("isEnabledGrpBoxLivello");
            }
        }

        /// <summary>
        /// This flag also records the active mode. False means employee mode, because Dipendente
        /// disables its own button. Calcolo, CalcoloCosto and CalcoloTotali all choose their branch
        /// from this value, so it must stay in step with the group boxes.
        /// </summary>
        private bool isenabledbtndipendente;
        public bool isEnabledbtnDipendente
        {
            get
            {
                return isenabledbtndipendente;
            }
            set
            {
                isenabledbtndipendente = value;
                OnPropertyChanged("isEnabledbtnDipendente");
            }
        }

        /// <summary>
        /// Button that switches to level mode. Livello disables it while level mode is active.
        /// </summary>
        private bool isenabledbtnlivello;
        public bool isEnabledbtnLivello
        {
            get
            {
                return isenabledbtnlivello;
            }
            set
            {
                isenabledbtnlivello = value;
                OnPropertyChanged("isEnabledbtnLivello");
            }
        }

        /// <summary>
        /// Companies from provider.CaricaAziende. The constructor searches this list for
        /// InfoGlobali.IdAziendaCorrente to set the starting company.
        /// </summary>
        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// Activities of the selected company that are valid at the first day of the page month.
        /// CaricaAttivita refills it and selects the first entry.
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        /// <summary>
        /// Employees of the selected activity that CaricaDipendenti loaded for the page month.
        /// Elenco, ElencoFNC and both minimum-pay listings read from it without checking it, so an
        /// activity must have been loaded before they run.
        /// </summary>
        private ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get
            {
                return listadipendenti;
            }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        /// <summary>
        /// Holds the user's selections and switches: company, activity, employee or contract,
        /// level, qualification, province, the decontribution and FIS flags, and Irap. CalcoloCosto
        /// reads from it and sets its swEdilizia, which Stampa uses to pick the layout.
        /// </summary>
        private CostoLavoro.Model.CostoLavoro costolavorocorrente;
        public CostoLavoro.Model.CostoLavoro CostoLavoroCorrente
        {
            get
            {
                return costolavorocorrente;
            }
            set
            {
                costolavorocorrente = value;
                OnPropertyChanged("CostoLavoroCorrente");
            }
        }

        /// <summary>
        /// Month of the calculation, owned by this page. It starts from InfoGlobali but is separate
        /// from InfoGlobali.MeseCorrente, which is only set to this value for a while around
        /// CalcolaMinimi calls.
        /// </summary>
        private int mesecorrente;
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        /// <summary>
        /// Year of the calculation. The calendar walks read it through the field annocorrente,
        /// while the contribution and year-dependent rates read this property.
        /// </summary>
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        /// <summary>
        /// Contracts for the level-mode selection. In employee mode CalcoloCosto also uses it to
        /// find the employee's contract by IdContratto.
        /// </summary>
        private ObservableCollection<Contratti> listacontratti;
        public ObservableCollection<Contratti> ListaContratti
        {
            get
            {
                return listacontratti;
            }
            set
            {
                listacontratti = value;
                OnPropertyChanged("ListaContratti");
            }
        }

        /// <summary>
        /// Levels of the selected contract, filled by CaricaLivelli. Level-mode calculations pass
        /// the Id of the chosen level to CalcolaMinimi.
        /// </summary>
        private ObservableCollection<Tabelle> listalivelli;
        public ObservableCollection<Tabelle> ListaLivelli
        {
            get
            {
                return listalivelli;
            }
            set
            {
                listalivelli = value;
                OnPropertyChanged("ListaLivelli");
            }
        }

        /// <summary>
        /// Qualifications for the sector of the selected contract, filled by CaricaQualifiche. The
        /// chosen one supplies the contribution rates, the apprentice test and the construction
        /// code test in level mode.
        /// </summary>
        private ObservableCollection<Qualifiche> listaqualifiche;
        public ObservableCollection<Qualifiche> ListaQualifiche
        {
            get
            {
                return listaqualifiche;
            }
            set
            {
                listaqualifiche = value;
                OnPropertyChanged("ListaQualifiche");
            }
        }

        /// <summary>
        /// Provinces for the level-mode construction case. The entry with Id 0 is left out when the
        /// list is built.
        /// </summary>
        private ObservableCollection<GestioneAnagrafica.Model.Province> listaprovince;
        public ObservableCollection<GestioneAnagrafica.Model.Province> ListaProvince
        {
            get
            {
                return listaprovince;
            }
            set
            {
                listaprovince = value;
                OnPropertyChanged("ListaProvince");
            }
        }

        private bool btnisenabled;
        public bool btnIsEnabled
        {
            get
            {
                return btnisenabled;
            }
            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }
        }

        /// <summary>
        /// Result of the last calculation, bound by the result controls. CalcoloCosto replaces it
        /// with a new object on every run, and Elenco and ElencoFNC keep each of those objects on
        /// the employee they belong to. Esci sets it to null.
        /// </summary>
        private CostoLavoroCalcolo costolavorocalcolocorrente;
        public CostoLavoroCalcolo CostoLavoroCalcoloCorrente
        {
            get
            {
                return costolavorocalcolocorrente;
            }
            set
            {
                costolavorocalcolocorrente = value;
                OnPropertyChanged("CostoLavoroCalcoloCorrente");
            }
        }
        #endregion

        /// <summary>
        /// Set-up order matters. The month and year are read first, a company may be chosen, and
        /// then the company is looked up in the freshly loaded list. If the lookup fails the page
        /// closes and no command is created.
        /// </summary>
        public CostoLavoroVVM(CostoLavoroProvider provider)
        {
            this.provider = provider;

            // Copies the global working month and year into this page. After this, changes to
            // MeseCorrente or AnnoCorrente do not touch the global values.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;

            // A null or zero company id means no company is chosen yet, so the search dialog runs
            // before the list is loaded. That lets the lookup below find the company picked there.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                RicercaAziende();

            ListaAziende = this.provider.CaricaAziende();

            ListaProvince = new ObservableCollection<GestioneAnagrafica.Model.Province>(RicercaComuneProvider.GetProvince().Where(z => z.Id != 0));

            // The new Aziende is replaced at once by the lookup result. That result is null when
            // the global id matches no loaded company, for example when the search dialog was
            // cancelled.
            CostoLavoroCorrente = new CostoLavoro.Model.CostoLavoro();
            CostoLavoroCorrente.Azienda = new Aziende();
            CostoLavoroCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente);
            ListaContratti = this.provider.CaricaContratti();

            // A null company means nothing can be calculated, so the page is closed. The commands
            // then remain null.
            if (CostoLavoroCorrente.Azienda == null)
            {
                ChiudiPage();
            }
            else
            {
                DipendenteCommand = new DelegateCommand((o) => Dipendente(), (o) => true);
                LivelloCommand = new DelegateCommand((o) => Livello(), (o) => true);
                CalcoloCommand = new DelegateCommand((o) => Calcolo(), (o) => true);
                ElencoCommand = new DelegateCommand((o) => Elenco(), (o) => true);
                MinimiCommand = new DelegateCommand((o) => ElencoMinimi(), (o) => true);
                ChiudiCommand = new DelegateCommand((o) => ChiudiPage(), (o) => true);
                EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
                StampaCommand = new DelegateCommand((o) => Stampa(), (o) => true);
                RicalcoloCommand = new DelegateCommand((o) => Ricalcolo(), (o) => true);
                
                // Starts in employee mode, so isEnabledbtnDipendente is false before any
                // calculation.
                Dipendente();
            };
        }

        /// <summary>
        /// Opens the modal company search. If it is cancelled, which returns null, the global
        /// company is left as it was. Otherwise both the id and the name are stored globally for
        /// the constructor's lookup.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda wPFRicercaAzienda = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziende = wPFRicercaAzienda.ShowDialog();
            if (aziende == null)
                return;
            // The company id is narrowed to short for the global field. An id above 32767 would
            // not fit.
            InfoGlobali.IdAziendaCorrente = (short)aziende.Id;
            InfoGlobali.AziendaCorrente = aziende.RagionprineVane;
        }

        /// <summary>
        /// Loads the activities valid at the first day of the page month and selects the first one.
        /// Choosing that activity does not reload employees here, so CaricaDipendenti has to be
        /// called for ListaDipendenti to follow it.
        /// </summary>
        public void CaricaAttivita()
        {
            if (CostoLavoroCorrente.Azienda == null)
                return;

            // The month start is the reference date for validity, for example month 3 of the page
            // year gives day 1 of month 3. An out-of-range MeseCorrente makes this constructor
            // throw.
            DateTime dataselezione = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaAttivita = provider.CaricaAttivita(CostoLavoroCorrente.Azienda.Id, dataselezione);
            if (ListaAttivita != null && ListaAttivita.Count > 0)
                CostoLavoroCorrente.Attivita = ListaAttivita.First();
        }

        /// <summary>
        /// Fills ListaDipendenti for the selected activity, using the first day of the page month
        /// as the reference date. It does nothing while no activity is selected.
        /// </summary>
        public void CaricaDipendenti()
        {
            if (CostoLavoroCorrente.Attivita == null)
                return;

            DateTime dataselezione = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaDipendenti = provider.CaricaDipendenti(CostoLavoroCorrente.Attivita.Id, dataselezione);
        }

        /// <summary>
        /// Turns on employee mode. CalcoloCosto and CalcoloTotali later recognise that mode because
        /// isEnabledbtnDipendente is false.
        /// </summary>
        public void Dipendente()
        {
            // The two modes are exclusive. The button for the active mode is disabled, and only
            // bridator group box is enabled.
            isEnabledbtnDipendente = false;
            isEnabledbtnLivello = true;
            isEnabledGrpBoxDipendente = true;
            isEnabledGrpBoxLivello = false;
        }

        /// <summary>
        /// Turns on level mode. The calculation then works from the selected contract, level,
        /// qualification and optional province instead of an employee.
        /// </summary>
        private void Livello()
        {
            isEnabledbtnDipendente = true;
            isEnabledbtnLivello = false;
            isEnabledGrpBoxDipendente = false;
            isEnabledGrpBoxLivello = true;
        }

        /// <summary>
        /// Entry point of CalcoloCommand. In employee mode it refuses to run without an employee.
        /// In level mode it always goes on to CalcoloCosto, which then needs a contract, level and
        /// qualification.
        /// </summary>
        private void Calcolo()
        {
            if (CostoLavoroCorrente.Dipendente == null && !isEnabledbtnDipendente)
            {
                MessageBox.Show("Attenzione bisogna selezionare un dipendente", InfoGlobali.TitoloMessaggio);
            }
            else
            {
                // provider.GetParametriContributivi receives CostoLavoroCorrente, but only when an
                // activity is selected. CalcoloCosto and CalcoloTotali then copy the
                // swDecontribuzioneSUD, swFIS1, swFIS5, swFIS15 and Irap values from
                // CostoLavoroCorrente.
                if (CostoLavoroCorrente.Attivita != null)
                    provider.GetParametriContributivi(CostoLavoroCorrente);

                CalcoloCosto(true);
            }
        }

        /// <summary>
        /// Builds a new CostoLavoroCalcoloCorrente for the current mode. Each mode splits into a
        /// construction path and a standard path, chosen by the construction flag and a
        /// qualification code starting with O or A. swvisualizzazione is true for the interactive
        /// calculation and false for the batch lists, which only need the figures. An early return
        /// leaves a partly filled result and shows no page.
        /// </summary>
        private void CalcoloCosto(bool swvisualizzazione)
        {
            // Added to ContributiTotali when the employee or qualification has swVersamentoMarche
            // set. ContributiTotali is later used as a percentage of pay, so this adds 10 points
            // to it.
            int totalemarche = 10;
            Minimi retribuzione = new Minimi();

            // Cleared on every run and set back to true only by the construction paths. Stampa
            // therefore prints the layout of the last calculation.
            CostoLavoroCorrente.swEdilizia = false;
            if (!isEnabledbtnDipendente)
            {
                // A new object for each call. Elenco and ElencoFNC keep the reference on each
                // employee, so reusing one object would make every employee show the last figures.
                CostoLavoroCalcoloCorrente = new CostoLavoroCalcolo();

                CostoLavoroCalcoloCorrente.swDecontribuzioneSUD = CostoLavoroCorrente.swDecontribuzioneSUD;
                CostoLavoroCalcoloCorrente.swFIS1 = CostoLavoroCorrente.swFIS1;
                CostoLavoroCalcoloCorrente.swFIS5 = CostoLavoroCorrente.swFIS5;
                CostoLavoroCalcoloCorrente.swFIS15 = CostoLavoroCorrente.swFIS15;
                CostoLavoroCalcoloCorrente.Irap = CostoLavoroCorrente.Irap;

                int mese = InfoGlobali.MeseCorrente;
                int anno = InfoGlobali.AnnoCorrente;
                InfoGlobali.MeseCorrente = MeseCorrente;
                InfoGlobali.AnnoCorrente = AnnoCorrente;

                InfoGlobali.MeseCorrente = mese;
                InfoGlobali.AnnoCorrente = anno;

                // Employee mode needs a company, an activity and an employee. Their names and
                // descriptions are dereferenced here without checks.
                CostoLavoroCalcoloCorrente.Azienda = CostoLavoroCorrente.Azienda.RagionprineVane;
                CostoLavoroCalcoloCorrente.Attivita = CostoLavoroCorrente.Attivita.Descrizione;
                var dipendente = CostoLavoroCorrente.Dipendente;
                CostoLavoroCalcoloCorrente.Dipendente = dipendente.Nominativo;
                // If the employee's IdContratto matches no loaded contract, Contratto and Settore
                // stay unset and the calculation still goes on.
                var contratto = ListaContratti.FirstOrDefault(z => z.Id == dipendente.IdContratto);
                if (contratto != null)
                {
                    CostoLavoroCalcoloCorrente.Contratto = contratto.Codice.ToString() + "-" + contratto.Descrizione;
                    CostoLavoroCalcoloCorrente.Settore = contratto.DescrizioneSettore;
                }
                CostoLavoroCalcoloCorrente.Qualifica = dipendente.QualificaCodice + "-" + dipendente.QualificaDescrizione;
                CostoLavoroCalcoloCorrente.Livello = dipendente.Livello;
                CostoLavoroCalcoloCorrente.CodiceLivello = dipendente.CodiceLivello;
                CostoLavoroCalcoloCorrente.GiornoPatrono = dipendente.GiornoPatrono;
                CostoLavoroCalcoloCorrente.TassoInail = dipendente.TassoInail;
                // The exemption percentage lowers the accident-insurance rate. For example, rate
                // 30 with a 50 percent exemption gives 30 − 15.00 = 15.
                if (dipendente.TassoInail.IsNullOrZero() == false && dipendente.PercentualeEsenzioneInail.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.TassoInail = CostoLavoroCalcoloCorrente.TassoInail - Math.Round((CostoLavoroCalcoloCorrente.TassoInail.Value * dipendente.PercentualeEsenzioneInail.Value / 100), 2);
                }
                // For apprentices the rate becomes 0. This comes after the exemption, so it
                // overrides it.
                bool swapp = LibreriaPaghe.Varie.swApprendista(dipendente.QualificaAssicurativa);
                if (swapp)
                    CostoLavoroCalcoloCorrente.TassoInail = 0;
                CostoLavoroCalcoloCorrente.OreContratto = dipendente.OreContratto;
                CostoLavoroCalcoloCorrente.GiorniContratto = dipendente.GiorniContratto;
                CostoLavoroCalcoloCorrente.OreSettimanali = dipendente.OreSettimanali;
                // Part-time is stored as a percentage of the contract week, for example 20
                // part-time hours on a 40-hour week gives 50.00. OreSettimanali is then replaced
                // by the part-time hours, so the calendar walk below counts part-time hours.
                if (dipendente.OreParttime.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.PercParttime = Math.Round(dipendente.OreParttime.Value / dipendente.OreSettimanali!.Value * 100, 2);
                    CostoLavoroCalcoloCorrente.OreSettimanali = dipendente.OreParttime;
                }
                // Only "5" is kept as a five-day week. Any other value, including null, is treated
                // as a six-day week.
                CostoLavoroCalcoloCorrente.TipoOrarioSettimanale = "6";
                if (dipendente.TipoOrarioSettimanale == "5")
                    CostoLavoroCalcoloCorrente.TipoOrarioSettimanale = "5";
                int? prov = null;
                // For construction workers the province is the IdProvincia of the latest
                // construction-fund row whose Decorrenza is on or before the first of the page
                // month. With no such row, prov stays null and the minimum pay is worked out
                // without a province.
                if (dipendente.swEdilizia && (dipendente.QualificaCodice!.StartsWith("O") || dipendente.QualificaCodice!.StartsWith("A")))
                {
                    var iniziomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    var contribedil = CostoLavoroCorrente.Attivita.CassaEdileContributi!.Where(x => x.Decorrenza <= iniziomese).OrderBy(o => o.Decorrenza).LastOrDefault();
                    if (contribedil != null)
                        prov = contribedil.IdProvincia;
                }
                // Minimum pay comes from the employee's IdRapportoLavoroVarianti using the
                // Retributivo calculation type. Its monthly, daily and hourly values are copied
                // into the result.
                retribuzione = CalcolaMinimi.Calcola(CostoLavoroCorrente.Dipendente.IdRapportoLavoroVarianti, TipoCalcolo.Retributivo, prov);

                CostoLavoroCalcoloCorrente.RetribuzioneMensile = retribuzione.RetribuzioneMensile;
                CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = retribuzione.RetribuzioneGiornaliera;
                CostoLavoroCalcoloCorrente.RetribuzioneOraria = retribuzione.RetribuzioneOraria;
                // Only months beyond twelve are kept, for example 14 gives 2 and 13 gives 1.
                // Twelve or fewer gives 0, which the TFR formula in CalcoloTotali relies on being
                // non-null.
                CostoLavoroCalcoloCorrente.NumeroMensilita = 0;
                if (dipendente.NumeroMensilita > 12)
                    CostoLavoroCalcoloCorrente.NumeroMensilita = (byte?)(dipendente.NumeroMensilita - 12);
                CostoLavoroCalcoloCorrente.ContributiDipendente = dipendente.ContributiDipendente;
                CostoLavoroCalcoloCorrente.ContributiTotali = dipendente.ContributiTotali;
                // The INPS exemption lowers only the employer part. For example, totals 40,
                // employee 10 and a 50 percent exemption give a reduction of 15.00, so
                // ContributiTotali becomes 25.
                if (dipendente.PercentualeEsenzioneInps.IsNullOrZero() == false)
                {
                    decimal perc = Math.Round((dipendente.ContributiTotali!.Value - dipendente.ContributiDipendente!.Value) * dipendente.PercentualeEsenzioneInps!.Value / 100, 2);
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali! - perc;
                }

                CostoLavoroCalcoloCorrente.Accantonamento3112 = dipendente.Accantonamento3112;
                // ForzaSemestre above 15 adds the CIGS rates, both employee and total, and the
                // mobility rate, and above 50 it also adds the extra CIG rate. This applies only
                // when the employee contribution is non-zero, the employee is not an apprentice
                // and a CIGS employee rate exists.
                if (dipendente.ForzaSemestre.IsNullOrZero() == false)
                {
                    if (dipendente.ForzaSemestre > 15 && dipendente.ContributiDipendente != 0 && !swapp && dipendente.CtrCigStraordinariaDipendente.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.ContributiDipendente = CostoLavoroCalcoloCorrente.ContributiDipendente.AggiungiValore(dipendente.CtrCigStraordinariaDipendente);
                        CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali.AggiungiValore(dipendente.CtrCigStraordinaria);
                        CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali.AggiungiValore(dipendente.CtrMobilita);
                        if (dipendente.ForzaSemestre > 50)
                            CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali.AggiungiValore(dipendente.CtrCigOrdinariaAggiuntiva);
                    }
                }
                // For apprentices the total is set equal to the employee share. The employer
                // difference used by CalcoloTotali is then zero, apart from the 10 added next when
                // swVersamentoMarche is set.
                if (swapp)
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiDipendente;
                if (dipendente.swVersamentoMarche == true)
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali + (decimal)totalemarche;


                // Tratto edilizio
                if (dipendente.swEdilizia && (dipendente.QualificaCodice!.StartsWith("O") || dipendente.QualificaCodice!.StartsWith("A")))
                {
                    // Without construction-fund rows for the activity the method stops here,
                    // before any construction cost is computed and before a page is shown.
                    if (CostoLavoroCorrente.Attivita.CassaEdileContributi == null)
                        return;
                    // The construction view reads bridator own copy of the accident-insurance rate,
                    // taken after the exemption and apprentice adjustments above.
                    CostoLavoroCalcoloCorrente.TassoEdileInail = CostoLavoroCalcoloCorrente.TassoInail;
                    // Set only after the fund rows are confirmed, so Stampa picks the construction
                    // layout only for a calculation that reached this point.
                    CostoLavoroCorrente.swEdilizia = true;

                    var iniziomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    // This is the same lookup as for the province above: the latest row in effect
                    // at the first of the page month. If none exists the method returns.
                    var contribedil = CostoLavoroCorrente.Attivita.CassaEdileContributi.Where(x => x.Decorrenza <= iniziomese).OrderBy(o => o.Decorrenza).LastOrDefault();
                    if (contribedil == null)
                        return;
                    // Fixed per-hour amounts and percentages of the hourly pay. Math.Round on
                    // decimals rounds halves to even, so hourly pay 10.00 gives an accessory cost
                    // of 2.345, which becomes 2.34.
                    CostoLavoroCalcoloCorrente.CostoEdileMensaTrasporto = (decimal)0.44;
                    CostoLavoroCalcoloCorrente.CostoEdileAccessorio = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * (decimal)23.45 / 100), 2);
                    // Base for CostoEdileDL8290: the company total, minus the national and
                    // provincial company shares, plus the employee share. That sum is multiplied
                    // by 0.15 and the employee share is taken off. For example, 10 − 2 − 1 + 0.5 =
                    // 7.5, then 7.5 × 0.15 − 0.5 = 0.625.
                    decimal? imponibile = 0;
                    imponibile = imponibile.AggiungiValore(contribedil.CtrAziendaCtrTot);
                    imponibile = imponibile.SottraiValore(contribedil.CtrQuoteNazionaliAzienda);
                    imponibile = imponibile.SottraiValore(contribedil.CtrQuoteProvincialiAzienda);
                    imponibile = imponibile.AggiungiValore(contribedil.CtrCassaEdileDipendente);
                    // The cast needs CtrCassaEdileDipendente to be non-null, and it is subtracted
                    // after the scaling.
                    imponibile = imponibile.ToDecimal() * (decimal)0.15 - (decimal)contribedil.CtrCassaEdileDipendente!;
                    imponibile = Math.Round(imponibile.ToDecimal(), 4);
                    // Zero or null leaves CostoEdileDL8290 unset. Otherwise it is that percentage
                    // of the hourly pay, for example 10.00 × 0.625 / 100 = 0.0625, which rounds to
                    // 0.06.
                    if (imponibile.IsNullOrZero() == false)
                        CostoLavoroCalcoloCorrente.CostoEdileDL8290 = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * imponibile!.Value / 100), 2);
                    // Hourly pay divided by 7.68 and hourly pay times 3.98 percent. With 10.00
                    // these give 1.30 and 0.40.
                    CostoLavoroCalcoloCorrente.CostoEdileTFR = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value / (decimal)7.68), 2); ;
                    CostoLavoroCalcoloCorrente.CostoEdileMalattia = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * (decimal)3.98 / 100), 2); ;
                    // The accident-insurance rate is applied per thousand to the indirect-pay
                    // amounts of the result object. Those amounts are read after the fields above
                    // are set, and their values come from CostoLavoroCalcolo.
                    if (CostoLavoroCalcoloCorrente.TassoEdileInail.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.ContributiInail = Math.Round((CostoLavoroCalcoloCorrente.CostoRetribuzioneIndiretta!.Value * CostoLavoroCalcoloCorrente.TassoEdileInail!.Value / 1000), 2);
                        CostoLavoroCalcoloCorrente.CostoEdileInail = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * CostoLavoroCalcoloCorrente.TassoEdileInail!.Value / 1000), 2);
                    }
                    // Employer INPS percentage for the indirect pay: ContributiTotali minus
                    // ContributiDipendente minus PercentualeEsenzioneInps, each through
                    // AggiungiValore and SottraiValore.
                    decimal? contrib = 0;
                    contrib = contrib.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiTotali);
                    contrib = contrib.SottraiValore(CostoLavoroCalcoloCorrente.ContributiDipendente);
                    contrib = contrib.SottraiValore(CostoLavoroCalcoloCorrente.PercentualeEsenzioneInps);
                    CostoLavoroCalcoloCorrente.CostoEdileInps = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * contrib!.Value / 100), 2);
                    // The southern decontribution cuts (employer rate − 1) points by a share that
                    // depends on the year: 30 percent, 20 in 2026–2027 and 10 in 2028–2029. For
                    // example, totals 40 and employee 10 give 29, and on 5.00 at 30 percent the
                    // cut is 5 × 29 × 30 / 10000 = 0.435, which rounds to 0.44.
                    if (CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                    {
                        if (AnnoCorrente >= 2021 && CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                        {
                            decimal contr = (Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiTotali) - Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiDipendente) - 1);
                            decimal perc = 30;
                            if (AnnoCorrente >= 2026 && AnnoCorrente <= 2027)
                                perc = (decimal)20;
                            else if (AnnoCorrente >= 2028 && AnnoCorrente <= 2029)
                                perc = (decimal)10;
                            decimal taglio = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * contr * perc / 10000), 2);
                            CostoLavoroCalcoloCorrente.CostoEdileInps = CostoLavoroCalcoloCorrente.CostoEdileInps! - taglio;
                        }
                    }
                    // The construction-fund rate is the company total rate. Apprentices get 0.30
                    // more from 2009 onward.
                    decimal percentuale = contribedil.CtrAziendaCtrTot!.Value;
                    if (swapp && AnnoCorrente >= 2009)
                        percentuale = percentuale + (decimal)0.30;
                    CostoLavoroCalcoloCorrente.CostoEdileCassaEdile = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * percentuale / 100), 2);

                    CostoLavoroCalcoloCorrente.CostoEdileTuteScarpe = (decimal)0.04;

                    // The result's INAIL exemption percentage reduces ContributiInail, and
                    // apprentices then get 0 regardless.
                    if (CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.ContributiInail = CostoLavoroCalcoloCorrente.ContributiInail! - Math.Round((CostoLavoroCalcoloCorrente.ContributiInail!.Value * CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail!.Value / 100), 2);
                    }
                    if (swapp)
                        CostoLavoroCalcoloCorrente.ContributiInail = 0;
                    // IRAP here applies only to the construction indirect pay, and only when an
                    // Irap rate is set.
                    if (CostoLavoroCalcoloCorrente.Irap.IsNullOrZero() == false)
                        CostoLavoroCalcoloCorrente.CostoEdileIrap = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * CostoLavoroCalcoloCorrente.Irap!.Value / 100), 2);

                    // The construction page does not call CalcoloTotali, so none of the per-hour
                    // standard cost items are filled on this path.
                    if (swvisualizzazione)
                        InfoPage.VediPage<UCCostoLavoroDipendenteEdile>(ListaUC, this);
                }
                else
                {

                    // Leave hours start from the employee's values and are scaled for part-time
                    // further down.
                    CostoLavoroCalcoloCorrente.OreFerie = dipendente.OreFerie;
                    CostoLavoroCalcoloCorrente.OrePermessi = dipendente.OrePermessi;
                    CostoLavoroCalcoloCorrente.OreExFestivita = dipendente.OreExFestivita;

                    // Walks every day of the page year. A counted weekday adds OreSettimanali
                    // divided by 5 or 6, rounded to two decimals. For example, 40 hours on a
                    // six-day week add 6.67 per day, Monday to Saturday, while a five-day week
                    // adds 8.00 on Monday to Friday and skips Saturdays. So 313 counted days at
                    // 6.67 give 2087.71.
                    DateTime dataDal = new DateTime(annocorrente, 12, 31);
                    DateTime datalav = new DateTime(annocorrente, 1, 1);
                    decimal? oresettsuperxriferimento = null;
                    decimal oreinsettsuperxriferimento = CostoLavoroCalcoloCorrente.OreSettimanali!.Value;
                    // The string is "5" or "6" at this point, set just above, so the conversion
                    // yields the day divisor.
                    int settsuperxriferimento = Convert.ToInt16(CostoLavoroCalcoloCorrente.TipoOrarioSettimanale);
                    decimal? oresettfestxriferimento = null;
                    int festdomenica = 0;
                    while (datalav <= dataDal)
                    {
                        // A holiday on a counted day adds bridator hours to OreFestivitaGGLavorativi. A
                        // holiday on a Sunday is counted as a whole day in festdomenica and is
                        // costed later from the daily pay.
                        bool swfestivo = LibreriaPaghe.Varie.GiornoFestivo(datalav, CostoLavoroCorrente.Attivita.GiornoPatrono);
                        switch (datalav.DayOfWeek)
                        {
                            case DayOfWeek.Monday:
                            case DayOfWeek.Tuesday:
                            case DayOfWeek.Wednesday:
                            case DayOfWeek.Thursday:
                            case DayOfWeek.Friday:
                                oresettsuperxriferimento = oresettsuperxriferimento.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                if (swfestivo)
                                    oresettfestxriferimento = oresettfestxriferimento.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                break;
                            case DayOfWeek.Saturday:
                                if (settsuperxriferimento == 6)
                                {
                                    oresettsuperxriferimento = oresettsuperxriferimento.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                    if (swfestivo)
                                        oresettfestxriferimento = oresettfestxriferimento.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                }
                                break;
                            case DayOfWeek.Sunday:
                                if (swfestivo)
                                    festdomenica += 1;
                                break;
                        }
                        datalav = datalav.AddDays(1);
                    }
                    // The three yearly counts are written into the result only after the walk. The
                    // local accumulators start at null for every call.
                    CostoLavoroCalcoloCorrente.OreLavorabiliAnno = oresettsuperxriferimento;
                    CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = oresettfestxriferimento;
                    CostoLavoroCalcoloCorrente.FestivitaDomenica = festdomenica;
                    // Fixed base of 72 hours, before any part-time scaling.
                    CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = 72;

                    // With part-time, monthly and daily pay are raised to the full-time amount,
                    // for example 1000 at 50 percent becomes 2000.00. The hour quantities are
                    // scaled down, for example 160 leave hours become 80, rounded to whole hours
                    // and stored as short.
                    if (CostoLavoroCalcoloCorrente.PercParttime.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.RetribuzioneMensile = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value / CostoLavoroCalcoloCorrente.PercParttime!.Value * 100, 2);
                        CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera!.Value / CostoLavoroCalcoloCorrente.PercParttime!.Value * 100, 2);
                        if (CostoLavoroCalcoloCorrente.OreFerie.HasValue)
                            CostoLavoroCalcoloCorrente.OreFerie = (short)Math.Round(CostoLavoroCalcoloCorrente.OreFerie!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        if (CostoLavoroCalcoloCorrente.OrePermessi.HasValue)
                            CostoLavoroCalcoloCorrente.OrePermessi = (short)Math.Round(CostoLavoroCalcoloCorrente.OrePermessi!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        if (CostoLavoroCalcoloCorrente.OreExFestivita.HasValue)
                            CostoLavoroCalcoloCorrente.OreExFestivita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreExFestivita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                    }
                    // The totals need the hours, pay and rates set above, so they run last, before
                    // the page is shown.
                    CalcoloTotali();
                    if (swvisualizzazione)
                        InfoPage.VediPage<UCCostoLavoroDipendente>(ListaUC, this);
                }
            }
            else
            {
                // Level mode has no employee context, so company, activity and employee are
                // cleared. Elenco and ElencoFNC return at once while no company is set, so a
                // company must be chosen again before they work.
                CostoLavoroCorrente.Azienda = null;
                CostoLavoroCorrente.Attivita = null;
                CostoLavoroCorrente.Dipendente = null;
                CostoLavoroCalcoloCorrente = new CostoLavoroCalcolo();
                // The page month and year are put into InfoGlobali only for the duration of
                // CalcolaMinimi and are restored right after, so the rest of the program keeps its
                // own working period.
                int mese = InfoGlobali.MeseCorrente;
                int anno = InfoGlobali.AnnoCorrente;
                InfoGlobali.MeseCorrente = MeseCorrente;
                InfoGlobali.AnnoCorrente = AnnoCorrente;
                // Level mode needs a contract, a level and a qualification, all dereferenced
                // without checks. A province is optional for the minimum pay, but the construction
                // path below requires one.
                if (CostoLavoroCorrente.Provincia == null)
                    retribuzione = CalcolaMinimi.Calcola(CostoLavoroCorrente.Livello.Id, TipoCalcolo.Contratto);
                else
                    retribuzione = CalcolaMinimi.Calcola(CostoLavoroCorrente.Livello.Id, TipoCalcolo.Contratto, (int)CostoLavoroCorrente.Provincia.Id);
                InfoGlobali.MeseCorrente = mese;
                InfoGlobali.AnnoCorrente = anno;

                // No patron-saint day is known without an activity, so 0 is stored and the
                // calendar walk uses it.
                CostoLavoroCalcoloCorrente.GiornoPatrono = 0;
                CostoLavoroCalcoloCorrente.OreSettimanali = CostoLavoroCorrente.Contratto.OreSettimanali;
                CostoLavoroCalcoloCorrente.OreContratto = CostoLavoroCorrente.Contratto.OreContratto;
                CostoLavoroCalcoloCorrente.GiorniContratto = CostoLavoroCorrente.Contratto.GiorniContratto;
                CostoLavoroCalcoloCorrente.Qualifica = CostoLavoroCorrente.Qualifica.Codice + "-" + CostoLavoroCorrente.Qualifica.Descrizione;
                CostoLavoroCalcoloCorrente.Livello = CostoLavoroCorrente.Livello.Descrizione;
                CostoLavoroCalcoloCorrente.CodiceLivello = CostoLavoroCorrente.Livello.Codice;
                CostoLavoroCalcoloCorrente.Contratto = CostoLavoroCorrente.Contratto.Codice + "-" + CostoLavoroCorrente.Contratto.Descrizione;
                CostoLavoroCalcoloCorrente.Settore = CostoLavoroCorrente.Contratto.DescrizioneSettore;
                // TassoInail is written here only for apprentices, as 0, so for others the INAIL
                // cost in CalcoloTotali is skipped while the rate stays empty.
                bool swapp = LibreriaPaghe.Varie.swApprendista(CostoLavoroCorrente.Qualifica.QualificaAssicurativa);
                if (swapp)
                    CostoLavoroCalcoloCorrente.TassoInail = 0;
                // CalcoloTotali copies CostoLavoroCorrente.Irap over this value before using it,
                // so only the construction path keeps the 4.25 set here.
                CostoLavoroCalcoloCorrente.Irap = (decimal)4.25;
                CostoLavoroCalcoloCorrente.TipoOrarioSettimanale = "6";

                CostoLavoroCalcoloCorrente.RetribuzioneMensile = retribuzione.RetribuzioneMensile;
                CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = retribuzione.RetribuzioneGiornaliera;
                CostoLavoroCalcoloCorrente.RetribuzioneOraria = retribuzione.RetribuzioneOraria;
                CostoLavoroCalcoloCorrente.NumeroMensilita = 0;
                if (CostoLavoroCorrente.Contratto.NumeroMensilita > 12)
                    CostoLavoroCalcoloCorrente.NumeroMensilita = (byte?)(CostoLavoroCorrente.Contratto.NumeroMensilita - 12);
                // Contribution rates come from the qualification instead of an employee. The
                // exemption, apprentice and marche rules follow the same order as in employee
                // mode.
                CostoLavoroCalcoloCorrente.ContributiDipendente = CostoLavoroCorrente.Qualifica.ContributiDipendente;
                CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCorrente.Qualifica.ContributiTotali;
                if (CostoLavoroCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero() == false)
                {
                    decimal perc = Math.Round((CostoLavoroCorrente.Qualifica.ContributiTotali!.Value - CostoLavoroCorrente.Qualifica.ContributiDipendente!.Value) * CostoLavoroCorrente.Qualifica.PercentualeEsenzioneInps!.Value / 100, 2);
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali! - perc;
                }
                if (swapp)
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiDipendente;
                if (CostoLavoroCorrente.Qualifica.swVersamentoMarche == true)
                    CostoLavoroCalcoloCorrente.ContributiTotali = CostoLavoroCalcoloCorrente.ContributiTotali + (decimal)totalemarche;


                // Tratto edilizio
                if (CostoLavoroCorrente.Contratto.swEdilizia && (CostoLavoroCorrente.Qualifica.Codice.StartsWith("O") || CostoLavoroCorrente.Qualifica.Codice.StartsWith("A")))
                {
                    if (CostoLavoroCorrente.Provincia == null)
                    {
                        MessageBox.Show("Attenzione bisogna selezionare una provincia", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    CostoLavoroCorrente.swEdilizia = true;

                    var iniziomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    // Returns the fund row for that province at the first of the page month. If
                    // nothing is returned, the method stops without showing a page.
                    var contribedil = provider.CaricaCassaEdileContributi(CostoLavoroCorrente.Provincia.Id, iniziomese);
                    if (contribedil == null)
                        return;
                    CostoLavoroCalcoloCorrente.CostoEdileMensaTrasporto = (decimal)0.44;
                    CostoLavoroCalcoloCorrente.CostoEdileAccessorio = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * (decimal)23.45 / 100), 2);
                    decimal? imponibile = 0;
                    imponibile = imponibile.AggiungiValore(contribedil.CtrAziendaCtrTot);
                    imponibile = imponibile.SottraiValore(contribedil.CtrQuoteNazionaliAzienda);
                    imponibile = imponibile.SottraiValore(contribedil.CtrQuoteProvincialiAzienda);
                    imponibile = imponibile.AggiungiValore(contribedil.CtrCassaEdileDipendente);
                    imponibile = imponibile.ToDecimal() * (decimal)0.15 - (decimal)contribedil.CtrCassaEdileDipendente!;
                    imponibile = Math.Round(imponibile.ToDecimal(), 4);
                    if (imponibile.IsNullOrZero() == false)
                        CostoLavoroCalcoloCorrente.CostoEdileDL8290 = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * imponibile!.Value / 100), 2);
                    CostoLavoroCalcoloCorrente.CostoEdileTFR = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value / (decimal)7.68), 2); ;
                    CostoLavoroCalcoloCorrente.CostoEdileMalattia = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * (decimal)3.98 / 100), 2); ;
                    if (CostoLavoroCalcoloCorrente.TassoInail.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.ContributiInail = Math.Round((CostoLavoroCalcoloCorrente.CostoRetribuzioneIndiretta!.Value * CostoLavoroCalcoloCorrente.TassoInail!.Value / 1000), 2);
                        CostoLavoroCalcoloCorrente.CostoEdileInail = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * CostoLavoroCalcoloCorrente.TassoInail!.Value / 1000), 2);
                    }
                    // In level mode the INPS cost on the indirect pay uses totals minus employee
                    // share only. No decontribution cut is applied on this path.
                    CostoLavoroCalcoloCorrente.CostoEdileInps = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * (CostoLavoroCalcoloCorrente.ContributiTotali!.Value - CostoLavoroCalcoloCorrente.ContributiDipendente!.Value) / 100), 2);
                    decimal percentuale = contribedil.CtrAziendaCtrTot!.Value;
                    if (swapp && AnnoCorrente >= 2009)
                        percentuale = percentuale + (decimal)0.30;
                    CostoLavoroCalcoloCorrente.CostoEdileCassaEdile = Math.Round((CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value * percentuale / 100), 2);

                    CostoLavoroCalcoloCorrente.CostoEdileTuteScarpe = (decimal)0.04;

                    if (CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.ContributiInail = CostoLavoroCalcoloCorrente.ContributiInail! - Math.Round((CostoLavoroCalcoloCorrente.ContributiInail!.Value * CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail!.Value / 100), 2);
                    }
                    if (swapp)
                        CostoLavoroCalcoloCorrente.ContributiInail = 0;
                    if (CostoLavoroCalcoloCorrente.Irap.IsNullOrZero() == false)
                        CostoLavoroCalcoloCorrente.CostoEdileIrap = Math.Round((CostoLavoroCalcoloCorrente.CostoEdileRetribuzioneInDiretta!.Value * CostoLavoroCalcoloCorrente.Irap!.Value / 100), 2);

                    if (swvisualizzazione)
                        InfoPage.VediPage<UCCostoLavoroDipendenteEdile>(ListaUC, this);
                }
                else
                {

                    // Leave hours come from the contract, because no employee is selected.
                    CostoLavoroCalcoloCorrente.OreFerie = CostoLavoroCorrente.Contratto.OreFerie;
                    CostoLavoroCalcoloCorrente.OrePermessi = CostoLavoroCorrente.Contratto.OrePermessi;
                    CostoLavoroCalcoloCorrente.OreExFestivita = CostoLavoroCorrente.Contratto.OreExFestivita;

                    // This walk adds straight into the fields of the new result object, which
                    // start at their defaults. It uses the stored GiornoPatrono of 0, with the
                    // same per-day rule as in employee mode.
                    DateTime dataDal = new DateTime(annocorrente, 12, 31);
                    DateTime datalav = new DateTime(annocorrente, 1, 1);
                    decimal oreinsettsuperxriferimento = CostoLavoroCalcoloCorrente.OreSettimanali!.Value;
                    int settsuperxriferimento = Convert.ToInt16(CostoLavoroCalcoloCorrente.TipoOrarioSettimanale);
                    while (datalav <= dataDal)
                    {
                        bool swfestivo = LibreriaPaghe.Varie.GiornoFestivo(datalav, CostoLavoroCalcoloCorrente.GiornoPatrono);
                        switch (datalav.DayOfWeek)
                        {
                            case DayOfWeek.Monday:
                            case DayOfWeek.Tuesday:
                            case DayOfWeek.Wednesday:
                            case DayOfWeek.Thursday:
                            case DayOfWeek.Friday:
                                CostoLavoroCalcoloCorrente.OreLavorabiliAnno = CostoLavoroCalcoloCorrente.OreLavorabiliAnno.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                if (swfestivo)
                                    CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                break;
                            case DayOfWeek.Saturday:
                                if (settsuperxriferimento == 6)
                                {
                                    CostoLavoroCalcoloCorrente.OreLavorabiliAnno = CostoLavoroCalcoloCorrente.OreLavorabiliAnno.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                    if (swfestivo)
                                        CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                                }
                                break;
                            case DayOfWeek.Sunday:
                                if (swfestivo)
                                    CostoLavoroCalcoloCorrente.FestivitaDomenica += 1;
                                break;
                        }
                        datalav = datalav.AddDays(1);
                    }
                    CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = 72;

                    // Part-time scaling runs only if PercParttime is set on the result. This
                    // branch never sets it from the selections.
                    if (CostoLavoroCalcoloCorrente.PercParttime.IsNullOrZero() == false)
                    {
                        CostoLavoroCalcoloCorrente.RetribuzioneMensile = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value / CostoLavoroCalcoloCorrente.PercParttime!.Value * 100, 2);
                        CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera!.Value / CostoLavoroCalcoloCorrente.PercParttime!.Value * 100, 2); ;
                        CostoLavoroCalcoloCorrente.OreFerie = (short)Math.Round(CostoLavoroCalcoloCorrente.OreFerie!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        CostoLavoroCalcoloCorrente.OrePermessi = (short)Math.Round(CostoLavoroCalcoloCorrente.OrePermessi!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        CostoLavoroCalcoloCorrente.OreExFestivita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreExFestivita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                        CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                    }
                    CalcoloTotali();
                    if (swvisualizzazione)
                        InfoPage.VediPage<UCCostoLavoroDipendente>(ListaUC, this);
                }
            }
        }

        /// <summary>
        /// Entry point of RicalcoloCommand on the standard result page. It rebuilds hours and pay
        /// from the values currently in the result, so edits to RetribuzioneMensile, OreSettimanali
        /// or TipoOrarioSettimanale carry into the totals. Rates, contribution percentages and
        /// construction figures are not recomputed.
        /// </summary>
        private void Ricalcolo()
        {
            CalcoloOreLavorabili();
            CalcoloTotali();
        }

        /// <summary>
        /// Selects employee or contract figures by whether an employee is set, not by the mode
        /// flag. Leave hours are reloaded from their source before part-time scaling, so calling
        /// this twice does not scale them twice.
        /// </summary>
        private void CalcoloOreLavorabili()
        {
            if (CostoLavoroCorrente.Dipendente == null)
            {
                CostoLavoroCalcoloCorrente.OreFerie = CostoLavoroCorrente.Contratto.OreFerie;
                CostoLavoroCalcoloCorrente.OrePermessi = CostoLavoroCorrente.Contratto.OrePermessi;
                CostoLavoroCalcoloCorrente.OreExFestivita = CostoLavoroCorrente.Contratto.OreExFestivita;
            }
            else
            {
                CostoLavoroCalcoloCorrente.OreFerie = CostoLavoroCorrente.Dipendente.OreFerie;
                CostoLavoroCalcoloCorrente.OrePermessi = CostoLavoroCorrente.Dipendente.OrePermessi;
                CostoLavoroCalcoloCorrente.OreExFestivita = CostoLavoroCorrente.Dipendente.OreExFestivita;
            }

            // The accumulators are reset because the walk adds to them. Without this, each
            // recalculation would pile another year on top.
            CostoLavoroCalcoloCorrente.OreLavorabiliAnno = null;
            CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = null;
            CostoLavoroCalcoloCorrente.FestivitaDomenica = 0;
            DateTime dataDal = new DateTime(annocorrente, 12, 31);
            DateTime datalav = new DateTime(annocorrente, 1, 1);
            decimal oreinsettsuperxriferimento = CostoLavoroCalcoloCorrente.OreSettimanali!.Value;
            int settsuperxriferimento = Convert.ToInt16(CostoLavoroCalcoloCorrente.TipoOrarioSettimanale);
            while (datalav <= dataDal)
            {
                // The holiday test uses no patron day unless an employee is set. In that case the
                // activity's patron day is used, which requires an activity.
                bool swfestivo = LibreriaPaghe.Varie.GiornoFestivo(datalav, null);
                if (CostoLavoroCorrente.Dipendente != null)
                    swfestivo = LibreriaPaghe.Varie.GiornoFestivo(datalav, CostoLavoroCorrente.Attivita.GiornoPatrono);
                switch (datalav.DayOfWeek)
                {
                    case DayOfWeek.Monday:
                    case DayOfWeek.Tuesday:
                    case DayOfWeek.Wednesday:
                    case DayOfWeek.Thursday:
                    case DayOfWeek.Friday:
                        CostoLavoroCalcoloCorrente.OreLavorabiliAnno = CostoLavoroCalcoloCorrente.OreLavorabiliAnno.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                        if (swfestivo)
                            CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                        break;
                    case DayOfWeek.Saturday:
                        if (settsuperxriferimento == 6)
                        {
                            CostoLavoroCalcoloCorrente.OreLavorabiliAnno = CostoLavoroCalcoloCorrente.OreLavorabiliAnno.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                            if (swfestivo)
                                CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi = CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.AggiungiValore(Math.Round(oreinsettsuperxriferimento / settsuperxriferimento, 2));
                        }
                        break;
                    case DayOfWeek.Sunday:
                        if (swfestivo)
                            CostoLavoroCalcoloCorrente.FestivitaDomenica += 1;
                        break;
                }
                datalav = datalav.AddDays(1);
            }

            CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = 72;
            if (CostoLavoroCorrente.Dipendente == null)
            {
                // Hourly and daily pay are derived from the monthly pay, for example 2000 / 173
                // hours = 11.56 and 2000 / 26 days = 76.92. Contract hours and days must be
                // non-null and non-zero.
                CostoLavoroCalcoloCorrente.RetribuzioneOraria = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneMensile! / CostoLavoroCorrente.Contratto.OreContratto!.Value, 2);
                CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneMensile! / CostoLavoroCorrente.Contratto.GiorniContratto!.Value, 2);
            }
            else
            {
                CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneMensile! / CostoLavoroCorrente.Dipendente.GiorniContratto!.Value, 2);
                CostoLavoroCalcoloCorrente.RetribuzioneOraria = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneMensile! / CostoLavoroCorrente.Dipendente.OreContratto!.Value, 2);
            }

            // Part-time scales OreFerie unconditionally, so it must be set. Permits are scaled
            // only when non-zero, ex-holidays whenever present, and the 72 base hours always.
            if (CostoLavoroCalcoloCorrente.PercParttime.IsNullOrZero() == false)
            {
                CostoLavoroCalcoloCorrente.OreFerie = (short)Math.Round(CostoLavoroCalcoloCorrente.OreFerie!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                if (CostoLavoroCalcoloCorrente.OrePermessi.IsNullOrZero() == false)
                    CostoLavoroCalcoloCorrente.OrePermessi = (short)Math.Round(CostoLavoroCalcoloCorrente.OrePermessi!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                if (CostoLavoroCalcoloCorrente.OreExFestivita.HasValue)
                    CostoLavoroCalcoloCorrente.OreExFestivita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreExFestivita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
                CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita = (short)Math.Round(CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita!.Value * CostoLavoroCalcoloCorrente.PercParttime!.Value / 100, 0);
            }
        }

        /// <summary>
        /// Turns the hours and pay in the result into costs per hour actually worked. Each item is
        /// a total for the year divided by TotaleOreEffettivoLavoro, with a percentage of the
        /// hourly pay next to it. For example, hourly pay 10, 160 leave hours and 1600 worked hours
        /// give 1.00 per hour and 10.00 percent. TotaleOreEffettivoLavoro is read from the result
        /// object and must be non-null and non-zero.
        /// </summary>
        private void CalcoloTotali()
        {
            // The flags and Irap are copied again on every call, so a change made in the
            // parameters dialog, or after GetParametriContributivi, takes effect on the next
            // total.
            CostoLavoroCalcoloCorrente.swDecontribuzioneSUD = CostoLavoroCorrente.swDecontribuzioneSUD;
            CostoLavoroCalcoloCorrente.swFIS1 = CostoLavoroCorrente.swFIS1;
            CostoLavoroCalcoloCorrente.swFIS5 = CostoLavoroCorrente.swFIS5;
            CostoLavoroCalcoloCorrente.swFIS15 = CostoLavoroCorrente.swFIS15;
            CostoLavoroCalcoloCorrente.Irap = CostoLavoroCorrente.Irap;
            if (isEnabledbtnDipendente == false)
            {
                // Employee mode requires a selected employee, because the apprentice test reads
                // bridator insurance qualification.
                bool swapp = LibreriaPaghe.Varie.swApprendista(CostoLavoroCorrente.Dipendente!.QualificaAssicurativa);
                // Scale factor for items based on monthly or daily pay: 100 for full time,
                // otherwise the part-time percentage.
                decimal perc = 100;
                if (CostoLavoroCalcoloCorrente.PercParttime.IsNullOrZero() == false)
                    perc = CostoLavoroCalcoloCorrente.PercParttime!.Value;
                decimal orelav = CostoLavoroCalcoloCorrente.TotaleOreEffettivoLavoro!.Value;
                // In employee mode the hourly pay is recomputed from monthly pay and contract
                // hours whenever both are non-zero, for example 2000 / 173 = 11.56. This replaces
                // the minimum-pay hourly value.
                if (CostoLavoroCalcoloCorrente.RetribuzioneMensile.IsNullOrZero() == false && CostoLavoroCalcoloCorrente.OreContratto.IsNullOrZero() == false)
                    CostoLavoroCalcoloCorrente.RetribuzioneOraria = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneMensile! / CostoLavoroCalcoloCorrente.OreContratto!.Value, 2);
                decimal retribuzione = CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value;
                if (CostoLavoroCalcoloCorrente.OreFerie.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoFerie = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreFerie!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercFerie = Math.Round(CostoLavoroCalcoloCorrente.CostoFerie!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreExFestivita.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoExFestivita = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreExFestivita!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercExFestivita = Math.Round(CostoLavoroCalcoloCorrente.CostoExFestivita!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OrePermessi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoPermessi = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OrePermessi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercPermessi = Math.Round(CostoLavoroCalcoloCorrente.CostoPermessi!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita.IsNullOrZero() == false)
                {
                    // Sickness, injury and maternity hours are costed at 0.54 of the hourly pay.
                    // For example, 72 hours at 10.00 over 1600 worked hours give 0.24.
                    CostoLavoroCalcoloCorrente.CostoMalattiaInfortunioMaternita = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita!.Value * (decimal)0.54 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercMalattiaInfortunioMaternita = Math.Round(CostoLavoroCalcoloCorrente.CostoMalattiaInfortunioMaternita!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.FestivitaDomenica.IsNullOrZero() == false)
                {
                    // Sunday holidays are costed from the daily pay and the number of such days,
                    // then scaled by the part-time factor.
                    CostoLavoroCalcoloCorrente.CostoFestivitaDomenica = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera!.Value * CostoLavoroCalcoloCorrente.FestivitaDomenica! / orelav * perc / 100, 2);
                    CostoLavoroCalcoloCorrente.PercFestivitaDomenica = Math.Round(CostoLavoroCalcoloCorrente.CostoFestivitaDomenica!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoFestivitaGGLavorativi = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercFestivitaGGLavorativi = Math.Round(CostoLavoroCalcoloCorrente.CostoFestivitaGGLavorativi!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.NumeroMensilita.IsNullOrZero() == false)
                {
                    // Extra monthly payments: monthly pay × extra months × scale / worked hours.
                    // For example, 2000 × 2 × 100/100 / 1600 gives 2.50.
                    CostoLavoroCalcoloCorrente.CostoNumeroMensilita = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value * (decimal)CostoLavoroCalcoloCorrente.NumeroMensilita! * perc / 100 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercNumeroMensilita = Math.Round(CostoLavoroCalcoloCorrente.CostoNumeroMensilita!.Value * 100 / retribuzione, 2);
                }
                // Yearly severance accrual: monthly pay × (extra months + 12) × scale / 13.5,
                // spread over the worked hours. For example, 2000 × 14 / 13.5 / 1600 gives 1.30.
                // NumeroMensilita must be non-null.
                CostoLavoroCalcoloCorrente.CostoQuotaTFRAnno = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value * ((decimal)CostoLavoroCalcoloCorrente.NumeroMensilita!.Value + 12) * perc / 100 / (decimal)13.5 / orelav, 2);
                CostoLavoroCalcoloCorrente.PercQuotaTFRAnno = Math.Round(CostoLavoroCalcoloCorrente.CostoQuotaTFRAnno!.Value * 100 / retribuzione, 2);
                if (CostoLavoroCalcoloCorrente.Accantonamento3112.IsNullOrZero() == false)
                {
                    // Revaluation cost: 4 percent of Accantonamento3112, spread over the worked
                    // hours.
                    CostoLavoroCalcoloCorrente.CostoQuotaRivalAP = Math.Round(CostoLavoroCalcoloCorrente.Accantonamento3112!.Value * 4 / 100 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercQuotaRivalAP = Math.Round(CostoLavoroCalcoloCorrente.CostoQuotaRivalAP!.Value * 100 / retribuzione, 2);
                }
                // Annual pay is (hourly pay + CostoRetribuzioneIndiretta) × worked hours, rounded
                // to a whole amount. All contribution figures below are computed on it.
                CostoLavoroCalcoloCorrente.RetribuzioneAnnua = Math.Round(((decimal)CostoLavoroCalcoloCorrente.RetribuzioneOraria + (decimal)CostoLavoroCalcoloCorrente.CostoRetribuzioneIndiretta!) * orelav, 0);
                // Employer INPS is annual pay × (total − employee) percent. ToDecimal is used for
                // both operands here, while the level branch uses their values directly.
                CostoLavoroCalcoloCorrente.ContributiInps = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiTotali) - Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiDipendente)) / 100, 2);
                // FIS is added on annual pay by year and flag, and only the first set flag
                // applies, in the order FIS15, FIS5, FIS1. Up to 2021 the rates are 0.43 and 0.30,
                // with no FIS1. In 2022 they are 0.46, 0.37 and 0.10. From 2023 they are 0.53,
                // 0.53 and 0.33.
                if (AnnoCorrente <= 2021)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.43 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.30 / 100, 2);
                }
                else if (AnnoCorrente == 2022)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.46 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.37 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS1)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.10 / 100, 2);
                }
                else if (AnnoCorrente >= 2023)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.53 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.53 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS1)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.33 / 100, 2);
                }
                // The southern decontribution works as in the construction path: (employer rate −
                // 1) points times the yearly share, divided by 10000, this time on annual pay.
                if (AnnoCorrente >= 2021)
                {
                    if (CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                    {
                        decimal contr = (Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiTotali) - Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiDipendente) - 1);
                        decimal perc1 = 30;
                        if (AnnoCorrente >= 2026 && AnnoCorrente <= 2027)
                            perc1 = 20;
                        else if (AnnoCorrente >= 2028 && AnnoCorrente <= 2029)
                            perc1 = 10;
                        decimal taglio = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * contr * perc1 / 10000, 2);
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps! - taglio;
                    }
                }
                // INAIL is per thousand on annual pay, for example 30000 × 15 / 1000 = 450.00. The
                // exemption then reduces it, and apprentices are set to 0 last.
                if (CostoLavoroCalcoloCorrente.TassoInail.IsNullOrZero() == false)
                    CostoLavoroCalcoloCorrente.ContributiInail = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)CostoLavoroCalcoloCorrente.TassoInail! / 1000, 2);

                if (CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.ContributiInail = CostoLavoroCalcoloCorrente.ContributiInail! - Math.Round((CostoLavoroCalcoloCorrente.ContributiInail!.Value * CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail!.Value / 100), 2);
                }
                if (swapp)
                    CostoLavoroCalcoloCorrente.ContributiInail = 0;

                // Reset to 0 so that a missing Irap rate leaves no old value. In employee mode the
                // IRAP base is annual pay plus INPS plus the yearly severance accrual amount.
                CostoLavoroCalcoloCorrente.ContributiIrap = 0;
                if (CostoLavoroCalcoloCorrente.Irap.IsNullOrZero() == false)
                {
                    decimal? imponibileirap = CostoLavoroCalcoloCorrente.RetribuzioneAnnua.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiInps);
                    imponibileirap = imponibileirap.AggiungiValore(Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value * ((decimal)CostoLavoroCalcoloCorrente.NumeroMensilita!.Value + 12) * perc / 100 / (decimal)13.5, 2));
                    CostoLavoroCalcoloCorrente.ContributiIrap = Math.Round(imponibileirap!.Value * CostoLavoroCalcoloCorrente.Irap!.Value / 100, 2);
                }

                // INPS, INAIL and IRAP are added onto the current CostoContributi and then turned
                // into a cost per worked hour and its percentage of the hourly pay.
                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiInps);
                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiInail);
                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiIrap);
                if (CostoLavoroCalcoloCorrente.CostoContributi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoContributi = Math.Round(CostoLavoroCalcoloCorrente.CostoContributi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercContributi = Math.Round(CostoLavoroCalcoloCorrente.CostoContributi!.Value * 100 / retribuzione, 2);
                }
            }
            else
            {
                // Level mode needs a selected qualification for the apprentice test. The hourly
                // pay is used as stored, without recomputing it from monthly pay.
                bool swapp = LibreriaPaghe.Varie.swApprendista(CostoLavoroCorrente.Qualifica.QualificaAssicurativa);
                decimal perc = 100;
                if (CostoLavoroCalcoloCorrente.PercParttime.IsNullOrZero() == false)
                    perc = CostoLavoroCalcoloCorrente.PercParttime!.Value;
                decimal orelav = CostoLavoroCalcoloCorrente.TotaleOreEffettivoLavoro!.Value;
                decimal retribuzione = CostoLavoroCalcoloCorrente.RetribuzioneOraria!.Value;
                if (CostoLavoroCalcoloCorrente.OreFerie.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoFerie = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreFerie!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercFerie = Math.Round(CostoLavoroCalcoloCorrente.CostoFerie!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreExFestivita.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoExFestivita = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreExFestivita!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercExFestivita = Math.Round(CostoLavoroCalcoloCorrente.CostoExFestivita!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OrePermessi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoPermessi = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OrePermessi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercPermessi = Math.Round(CostoLavoroCalcoloCorrente.CostoPermessi!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoMalattiaInfortunioMaternita = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreMalattiaInfortunioMaternita!.Value * (decimal)0.54 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercMalattiaInfortunioMaternita = Math.Round(CostoLavoroCalcoloCorrente.CostoMalattiaInfortunioMaternita!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.FestivitaDomenica.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoFestivitaDomenica = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneGiornaliera!.Value * CostoLavoroCalcoloCorrente.FestivitaDomenica! / orelav * perc / 100, 2);
                    CostoLavoroCalcoloCorrente.PercFestivitaDomenica = Math.Round(CostoLavoroCalcoloCorrente.CostoFestivitaDomenica!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoFestivitaGGLavorativi = Math.Round(retribuzione * CostoLavoroCalcoloCorrente.OreFestivitaGGLavorativi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercFestivitaGGLavorativi = Math.Round(CostoLavoroCalcoloCorrente.CostoFestivitaGGLavorativi!.Value * 100 / retribuzione, 2);
                }
                if (CostoLavoroCalcoloCorrente.NumeroMensilita.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoNumeroMensilita = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value * (decimal)CostoLavoroCalcoloCorrente.NumeroMensilita! * perc / 100 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercNumeroMensilita = Math.Round(CostoLavoroCalcoloCorrente.CostoNumeroMensilita!.Value * 100 / retribuzione, 2);
                }
                CostoLavoroCalcoloCorrente.CostoQuotaTFRAnno = Math.Round(CostoLavoroCalcoloCorrente.RetribuzioneMensile!.Value * ((decimal)CostoLavoroCalcoloCorrente.NumeroMensilita!.Value + 12) * perc / 100 / (decimal)13.5 / orelav, 2);
                CostoLavoroCalcoloCorrente.PercQuotaTFRAnno = Math.Round(CostoLavoroCalcoloCorrente.CostoQuotaTFRAnno!.Value * 100 / retribuzione, 2);
                if (CostoLavoroCalcoloCorrente.Accantonamento3112.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoQuotaRivalAP = Math.Round(CostoLavoroCalcoloCorrente.Accantonamento3112!.Value * 4 / 100 / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercQuotaRivalAP = Math.Round(CostoLavoroCalcoloCorrente.CostoQuotaRivalAP!.Value * 100 / retribuzione, 2);
                }
                // Same annual pay, contribution, FIS and decontribution rules as employee mode.
                // Here the rates are dereferenced directly, so ContributiTotali and
                // ContributiDipendente must be non-null.
                CostoLavoroCalcoloCorrente.RetribuzioneAnnua = Math.Round(((decimal)CostoLavoroCalcoloCorrente.RetribuzioneOraria + (decimal)CostoLavoroCalcoloCorrente.CostoRetribuzioneIndiretta!) * orelav, 0);
                CostoLavoroCalcoloCorrente.ContributiInps = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (CostoLavoroCalcoloCorrente.ContributiTotali!.Value - CostoLavoroCalcoloCorrente.ContributiDipendente!.Value) / 100, 2);
                if (AnnoCorrente <= 2021)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.43 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.30 / 100, 2);
                }
                else if (AnnoCorrente == 2022)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.46 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.37 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS1)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.10 / 100, 2);
                }
                else if (AnnoCorrente >= 2023)
                {
                    if (CostoLavoroCalcoloCorrente.swFIS15)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.53 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS5)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.53 / 100, 2);
                    else if (CostoLavoroCalcoloCorrente.swFIS1)
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps + Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)0.33 / 100, 2);
                }
                if (AnnoCorrente >= 2021)
                {
                    if (CostoLavoroCalcoloCorrente.swDecontribuzioneSUD)
                    {
                        decimal contr = (Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiTotali) - Libreria.FunzioniNumeriche.ToDecimal(CostoLavoroCalcoloCorrente.ContributiDipendente) - 1);
                        decimal perc1 = 30;
                        if (AnnoCorrente >= 2026 && AnnoCorrente <= 2027)
                            perc1 = 20;
                        else if (AnnoCorrente >= 2028 && AnnoCorrente <= 2029)
                            perc1 = 10;
                        decimal taglio = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * contr * perc1 / 10000, 2);
                        CostoLavoroCalcoloCorrente.ContributiInps = CostoLavoroCalcoloCorrente.ContributiInps! - taglio;
                    }
                }
                if (CostoLavoroCalcoloCorrente.TassoInail.IsNullOrZero() == false)
                    CostoLavoroCalcoloCorrente.ContributiInail = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * (decimal)CostoLavoroCalcoloCorrente.TassoInail! / 1000, 2);

                if (CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.ContributiInail = CostoLavoroCalcoloCorrente.ContributiInail! - Math.Round((CostoLavoroCalcoloCorrente.ContributiInail!.Value * CostoLavoroCalcoloCorrente.PercentualeEsenzioneInail!.Value / 100), 2);
                }
                if (swapp)
                    CostoLavoroCalcoloCorrente.ContributiInail = 0;

                // In level mode the IRAP base is annual pay only, without INPS or the severance
                // accrual.
                CostoLavoroCalcoloCorrente.ContributiIrap = 0;
                if (CostoLavoroCalcoloCorrente.Irap.IsNullOrZero() == false)
                    CostoLavoroCalcoloCorrente.ContributiIrap = Math.Round((decimal)CostoLavoroCalcoloCorrente.RetribuzioneAnnua! * CostoLavoroCalcoloCorrente.Irap!.Value / 100, 2);

                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiInps);
                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiInail);
                CostoLavoroCalcoloCorrente.CostoContributi = CostoLavoroCalcoloCorrente.CostoContributi.AggiungiValore(CostoLavoroCalcoloCorrente.ContributiIrap);
                if (CostoLavoroCalcoloCorrente.CostoContributi.IsNullOrZero() == false)
                {
                    CostoLavoroCalcoloCorrente.CostoContributi = Math.Round(CostoLavoroCalcoloCorrente.CostoContributi!.Value / orelav, 2);
                    CostoLavoroCalcoloCorrente.PercContributi = Math.Round(CostoLavoroCalcoloCorrente.CostoContributi!.Value * 100 / retribuzione, 2);
                }
            }
        }

        /// <summary>
        /// Closes the page registered under the name "CostoLavoro". The constructor calls it when
        /// no company could be found.
        /// </summary>
        public void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("CostoLavoro");
        }


        /// <summary>
        /// Reloads the levels of the selected contract, selects the first one and then loads
        /// qualifications. A contract change therefore cascades down to the qualification.
        /// </summary>
        public void CaricaLivelli()
        {
            if (CostoLavoroCorrente.Contratto == null)
                return;
            ListaLivelli = provider.CaricaLivelli(CostoLavoroCorrente.Contratto.Id);
            if (ListaLivelli != null && ListaLivelli.Count > 0)
                CostoLavoroCorrente.Livello = ListaLivelli.FirstOrDefault();

            CaricaQualifiche();
        }

        /// <summary>
        /// Qualifications depend on the contract's sector and the first day of the page month, not
        /// on the level itself. The level check only stops the cascade when no level is selected.
        /// </summary>
        public void CaricaQualifiche()
        {
            if (CostoLavoroCorrente.Livello == null)
                return;

            DateTime dataselezione = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaQualifiche = provider.CaricaQualifiche(CostoLavoroCorrente.Contratto.IdSettore, dataselezione);
            if (ListaQualifiche != null && ListaQualifiche.Count > 0)
                CostoLavoroCorrente.Qualifica = ListaQualifiche.FirstOrDefault();
        }

        /// <summary>
        /// Drops the result before leaving, so the result page releases its figures.
        /// InfoPage.EsciPage then works on the same stack used when the page was shown.
        /// </summary>
        public void Esci()
        {
            CostoLavoroCalcoloCorrente = null;
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Prints the last result on one fixed page. It picks the construction or standard control
        /// from swEdilizia and builds a new instance bound to this view-model, so it shows the
        /// current figures. Buttons are hidden and backgrounds are set for printing before the
        /// document opens in a modal preview window.
        /// </summary>
        public void Stampa()
        {
            FixedDocument document = new FixedDocument();
            PageContent page = new PageContent();
            // Page size in device-independent units.
            FixedPage fixedpage = new FixedPage { Height = 1122.24, Width = 793.92 };

            if (CostoLavoroCorrente.swEdilizia == false)
            {
                UCCostoLavoroDipendente uccostolavorodipendente = new UCCostoLavoroDipendente(this);
                uccostolavorodipendente.Padding = new Thickness(15);
                uccostolavorodipendente.cmdRicalcolo.Visibility = Visibility.Collapsed;
                uccostolavorodipendente.cmdStampa.Visibility = Visibility.Collapsed;
                uccostolavorodipendente.cmdEsci.Visibility = Visibility.Collapsed;
                uccostolavorodipendente.txtBlockTitolo.Background = Brushes.LightGray;
                uccostolavorodipendente.grigliapiede.Background = Brushes.White;
                uccostolavorodipendente.gridcostoorario.Background = Brushes.White;
                fixedpage.Children.Add(uccostolavorodipendente);
            }
            else
            {
                UCCostoLavoroDipendenteEdile uccostolavorodipendenteedile = new UCCostoLavoroDipendenteEdile(this);
                uccostolavorodipendenteedile.Padding = new Thickness(15);
                uccostolavorodipendenteedile.cmdStampa.Visibility = Visibility.Collapsed;
                uccostolavorodipendenteedile.cmdEsci.Visibility = Visibility.Collapsed;
                uccostolavorodipendenteedile.txtBlockTitolo.Background = Brushes.LightGray;
                uccostolavorodipendenteedile.grpboxcostoorario.Background = Brushes.White;
                uccostolavorodipendenteedile.grid1.Background = Brushes.White;
                uccostolavorodipendenteedile.gridcorpo.Background = Brushes.White;
                fixedpage.Children.Add(uccostolavorodipendenteedile);
            }
            page.Child = fixedpage;
            document.Pages.Add(page);

            ElsatixXPS w2 = new ElsatixXPS(document);
            w2.ShowDialog();

        }

        /// <summary>
        /// Costs every employee still in service at the first of the page month and prints a list.
        /// The parameters dialog runs first. Only an explicit false cancels, so a null dialog
        /// result goes on.
        /// </summary>
        private void Elenco()
        {
            if (CostoLavoroCorrente.Azienda == null)
                return;
            if (CostoLavoroCorrente.Attivita != null)
                provider.GetParametriContributivi(CostoLavoroCorrente);

            var wPcostolavoroparametri = new WPFCostoLavoroParametri(this);
            bool? okflag = wPcostolavoroparametri.ShowDialog();
            if (okflag == false)
                return;

            DateTime datalimite = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // An employee is kept if not dismissed or dismissed on or after the first of the
            // month, for example someone dismissed mid-month is still listed. The copy is sorted
            // by name.
            ObservableCollection<Dipendenti> dipsinc = new ObservableCollection<Dipendenti>(ListaDipendenti.Where(x => x.DataLicenziamento >= datalimite || x.DataLicenziamento == null).OrderBy(o => o.Nominativo));
            foreach (var dip in dipsinc)
            {
                // Each pass points CostoLavoroCorrente at the employee and recalculates without
                // showing a page. The Clone result and the new result object are stored on the
                // employee. The last employee stays selected afterwards.
                CostoLavoroCorrente.Dipendente = dip;
                CalcoloCosto(false);
                dip.CostoLavoro = CostoLavoroCorrente.Clone() as CostoLavoro.Model.CostoLavoro;
                dip.CostoLavoroCalcolo = CostoLavoroCalcoloCorrente;
            }
            // Report columns are cleared first, so an employee without a result prints empty
            // cells. For construction workers the total column shows CostoEdileAltriOneri instead
            // of CostoTotaleOrario.
            foreach (var dip in dipsinc)
            {
                dip.Retribuzione = null;
                dip.CostoDiretto = null;
                dip.CostoTotale = null;
                if (dip.CostoLavoroCalcolo != null)
                {
                    dip.Retribuzione = dip.CostoLavoroCalcolo.RetribuzioneMensile;
                    dip.CostoDiretto = dip.CostoLavoroCalcolo.RetribuzioneOraria;
                    dip.CostoTotale = dip.CostoLavoroCalcolo.CostoTotaleOrario;
                    if (dip.swEdilizia && (dip.QualificaCodice!.StartsWith("O") || dip.QualificaCodice!.StartsWith("A")))
                        dip.CostoTotale = dip.CostoLavoroCalcolo.CostoEdileAltriOneri;
                }
            }
            // The report finds these values by the names Intestazione and Intestazione1. The
            // activity is appended only when one is selected.
            List<ParametriReport> param = new List<ParametriReport>();
            var par = new ParametriReport()
            {
                Nome = "Intestazione",
                Valore = "Elenco costo orario del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString()
            };
            param.Add(par);
            var par1 = new ParametriReport()
            {
                Nome = "Intestazione1",
                Valore = "Azienda " + CostoLavoroCorrente.Azienda.RagionprineVane,
            };
            if (CostoLavoroCorrente.Attivita != null)
                par1.Valore = par1.Valore + "  Attivita " + CostoLavoroCorrente.Attivita.Descrizione;
            param.Add(par1);

            ElsatixRepo print = new ElsatixRepo("CostoLavoro", dipsinc, "ElencoCostoLavoro.rdlc", param);
            print.ShowDialog();
        }

        /// <summary>
        /// Lists minimum-pay elements per employee. Yes, the default, covers the page month only,
        /// No switches to the whole-year list, and Cancel stops.
        /// </summary>
        private void ElencoMinimi()
        {
            var okflag = MessageBox.Show("Solo mese corrente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (okflag == MessageBoxResult.Cancel)
                return;
            if (okflag == MessageBoxResult.No)
            {
                ElencoMinimiAnno();
                return;
            }
            DateTime datalimite = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ObservableCollection<StampaMinimi> dipsinc = new ObservableCollection<StampaMinimi>();
            int mesesave = InfoGlobali.MeseCorrente;
            int annosave = InfoGlobali.AnnoCorrente;
            // InfoGlobali is switched to the page month for every CalcolaMinimi call in the loop
            // and restored afterwards. An exception inside the loop would leave it switched.
            InfoGlobali.MeseCorrente = MeseCorrente;
            InfoGlobali.AnnoCorrente = AnnoCorrente;
            foreach (var dip in ListaDipendenti.Where(x => x.DataLicenziamento >= datalimite || x.DataLicenziamento == null).OrderBy(o => o.Nominativo))
            {
                var retr = CalcolaMinimi.Calcola(dip.IdRapportoLavoroVarianti, TipoCalcolo.Retributivo);
                var minimi = new StampaMinimi { Progressivo = dip.Progressivo, Nominativo = dip.Nominativo, DataAssunzione = dip.DataAssunzione };
                int i = 1;
                // Elements are written by reflection into numbered properties, with i formatted as
                // two digits so that 1 becomes "01". If an employee has more elements than
                // StampaMinimi has numbered properties, GetProperty returns null and SetValue
                // throws.
                foreach (var el in retr.ElementiRetributivi)
                {
                    string elemento = provider.GetElementoRetributivo(el.Id);
                    minimi.GetType().GetProperty("IntestazioneElemento" + i.ToString("00")).SetValue(minimi, elemento);
                    minimi.GetType().GetProperty("ValoreElemento" + i.ToString("00")).SetValue(minimi, el.ValoreMensile);
                    i++;
                }

                dipsinc.Add(minimi);
            }

            InfoGlobali.MeseCorrente = mesesave;
            InfoGlobali.AnnoCorrente = annosave;

            List<ParametriReport> param = new List<ParametriReport>();
            var par = new ParametriReport()
            {
                Nome = "Intestazione",
                Valore = "Minimi tabellari del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString()
            };
            param.Add(par);
            var par1 = new ParametriReport()
            {
                Nome = "Intestazione1",
                Valore = "Azienda " + CostoLavoroCorrente.Azienda.RagionprineVane
            };
            if (CostoLavoroCorrente.Attivita != null)
                par1.Valore = par1.Valore + "  Attivita " + CostoLavoroCorrente.Attivita.Descrizione;
            param.Add(par1);
            ElsatixRepo print = new ElsatixRepo("CostoLavoro", dipsinc, "ElencoMinimi.rdlc", param);
            print.ShowDialog();
        }

        /// <summary>
        /// Builds one block per month of the page year, tagging each row with Mese and
        /// IdRapportoLavoro so the yearly report can group them. InfoGlobali is set to each month
        /// in turn and restored after the twelfth.
        /// </summary>
        private void ElencoMinimiAnno()
        {
            ObservableCollection<StampaMinimi> dipsinc = new ObservableCollection<StampaMinimi>();
            int mesesave = InfoGlobali.MeseCorrente;
            int annosave = InfoGlobali.AnnoCorrente;
            // One block per month. Each month applies bridator own employment filter, so an employee
            // dismissed mid-year disappears from the following months.
            for (int mese = 1; mese <= 12; mese++)
            {
                DateTime datalimite = new DateTime(AnnoCorrente, mese, 1);
                InfoGlobali.MeseCorrente = mese;
                InfoGlobali.AnnoCorrente = AnnoCorrente;
                foreach (var dip in ListaDipendenti.Where(x => x.DataLicenziamento >= datalimite || x.DataLicenziamento == null).OrderBy(o => o.Nominativo))
                {
                    var retr = CalcolaMinimi.Calcola(dip.IdRapportoLavoroVarianti, TipoCalcolo.Retributivo);
                    var minimi = new StampaMinimi { Progressivo = dip.Progressivo, Nominativo = dip.Nominativo, DataAssunzione = dip.DataAssunzione, IdRapportoLavoro = dip.IdRapportoLavoro, Mese = mese };
                    int i = 1;
                    foreach (var el in retr.ElementiRetributivi)
                    {
                        string elemento = provider.GetElementoRetributivo(el.Id);
                        minimi.GetType().GetProperty("IntestazioneElemento" + i.ToString("00")).SetValue(minimi, elemento);
                        minimi.GetType().GetProperty("ValoreElemento" + i.ToString("00")).SetValue(minimi, el.ValoreMensile);
                        i++;
                    }

                    dipsinc.Add(minimi);
                }
            }
            InfoGlobali.MeseCorrente = mesesave;
            InfoGlobali.AnnoCorrente = annosave;
            List<ParametriReport> param = new List<ParametriReport>();
            var par = new ParametriReport()
            {
                Nome = "Intestazione",
                Valore = "Minimi tabellari dell'anno " + AnnoCorrente.ToString()
            };
            param.Add(par);
            var par1 = new ParametriReport()
            {
                Nome = "Intestazione1",
                Valore = "Azienda " + CostoLavoroCorrente.Azienda.RagionprineVane
            };
            if (CostoLavoroCorrente.Attivita != null)
                par1.Valore = par1.Valore + "  Attivita " + CostoLavoroCorrente.Attivita.Descrizione;
            param.Add(par1);
            ElsatixRepo print = new ElsatixRepo("CostoLavoro", dipsinc, "ElencoMinimiAnno.rdlc", param);
            print.ShowDialog();
        }

        /// <summary>
        /// Like Elenco, but the total column holds the employer contribution per hour instead of
        /// the full hourly cost. tipoelenco 1 chooses ElencoFNC.rdlc and any other value
        /// ElencoFNC2.rdlc.
        /// </summary>
        internal void ElencoFNC(int tipoelenco)
        {
            if (CostoLavoroCorrente.Azienda == null)
                return;
            if (CostoLavoroCorrente.Attivita != null)
                provider.GetParametriContributivi(CostoLavoroCorrente);

            var wPcostolavoroparametri = new WPFCostoLavoroParametri(this);
            bool? okflag = wPcostolavoroparametri.ShowDialog();
            if (okflag == false)
                return;

            DateTime datalimite = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ObservableCollection<Dipendenti> dipsinc = new ObservableCollection<Dipendenti>(ListaDipendenti.Where(x => x.DataLicenziamento >= datalimite || x.DataLicenziamento == null).OrderBy(o => o.Nominativo));
            foreach (var dip in dipsinc)
            {
                CostoLavoroCorrente.Dipendente = dip;
                CalcoloCosto(false);
                dip.CostoLavoro = CostoLavoroCorrente.Clone() as CostoLavoro.Model.CostoLavoro;
                dip.CostoLavoroCalcolo = CostoLavoroCalcoloCorrente;
            }
            foreach (var dip in dipsinc)
            {
                dip.Retribuzione = null;
                dip.CostoDiretto = null;
                dip.CostoTotale = null;
                if (dip.CostoLavoroCalcolo != null)
                {
                    dip.Retribuzione = dip.CostoLavoroCalcolo.RetribuzioneMensile;
                    dip.CostoDiretto = dip.CostoLavoroCalcolo.RetribuzioneOraria;
                    // The employer rate is total minus employee and must be non-null. FIS points
                    // are then added with the same years and rates as CalcoloTotali, except that
                    // nothing is added up to 2021. For example, totals 40 and employee 10 with
                    // FIS15 from 2023 give 30.53.
                    decimal contr = dip.CostoLavoroCalcolo.ContributiTotali.SottraiValore(dip.CostoLavoroCalcolo.ContributiDipendente)!.Value;
                    if (AnnoCorrente == 2022)
                    {
                        if (dip.CostoLavoroCalcolo.swFIS15)
                            contr = contr + (decimal).46;
                        else if (dip.CostoLavoroCalcolo.swFIS5)
                            contr = contr + (decimal).37;
                        else if (dip.CostoLavoroCalcolo.swFIS1)
                            contr = contr + (decimal).10;
                    }
                    else if (AnnoCorrente >= 2023)
                    {
                        if (dip.CostoLavoroCalcolo.swFIS15)
                            contr = contr + (decimal).53;
                        else if (dip.CostoLavoroCalcolo.swFIS5)
                            contr = contr + (decimal).53;
                        else if (dip.CostoLavoroCalcolo.swFIS1)
                            contr = contr + (decimal).33;
                    }
                    // The contribution is applied to the hourly pay, for example 12.00 × 30.53 /
                    // 100 = 3.6636, which rounds to 3.66 before any decontribution cut.
                    decimal contrib = Libreria.FunzioniNumeriche.Arrotonda(dip.CostoLavoroCalcolo.RetribuzioneOraria!.Value * contr / 100, 2);
                    if (dip.CostoLavoroCalcolo.swDecontribuzioneSUD)
                    {
                        if (AnnoCorrente >= 2021)
                        {
                            if (dip.CostoLavoroCalcolo.swDecontribuzioneSUD)
                            {
                                // The decontribution cut uses the same (employer rate − 1) and
                                // yearly shares as CalcoloTotali, applied to the hourly pay. The
                                // FIS points added above are not part of it.
                                decimal contrdip = (Libreria.FunzioniNumeriche.ToDecimal(dip.CostoLavoroCalcolo.ContributiTotali) - Libreria.FunzioniNumeriche.ToDecimal(dip.CostoLavoroCalcolo.ContributiDipendente) - 1);
                                decimal perc1 = 30;
                                if (AnnoCorrente >= 2026 && AnnoCorrente <= 2027)
                                    perc1 = 20;
                                else if (AnnoCorrente >= 2028 && AnnoCorrente <= 2029)
                                    perc1 = 10;
                                decimal taglio = Math.Round(dip.CostoLavoroCalcolo.RetribuzioneOraria.Value * contrdip * perc1 / 10000, 2);
                                contrib = contrib - taglio;
                            }
                        }
                    }
                    // INAIL per hour uses the employee's own TassoInail per thousand, not the
                    // exemption- or apprentice-adjusted rate kept on the result.
                    if (dip.TassoInail.IsNullOrZero() == false)
                        dip.CostoINAIL = Math.Round(dip.CostoLavoroCalcolo.RetribuzioneOraria!.Value * dip.TassoInail!.Value / 1000, 2);

                    dip.CostoTotale = contrib;
                }
            }

            List<ParametriReport> param = new List<ParametriReport>();
            var par = new ParametriReport()
            {
                Nome = "Intestazione",
                Valore = "Elenco costo orario per Fondo Nuove Competenze"
            };
            param.Add(par);
            var par1 = new ParametriReport()
            {
                Nome = "Intestazione1",
                Valore = "Azienda " + CostoLavoroCorrente.Azienda.RagionprineVane + "   C.F. " + CostoLavoroCorrente.Azienda.CodiceFiscale
            };
            if (CostoLavoroCorrente.Attivita != null)
                par1.Valore = par1.Valore + "  Attivita " + CostoLavoroCorrente.Attivita.Descrizione;
            param.Add(par1);

            if (tipoelenco == 1)
            { 
                ElsatixRepo print = new ElsatixRepo("CostoLavoro", dipsinc, "ElencoFNC.rdlc", param);
                print.ShowDialog();
            }
            else
            {
                ElsatixRepo print = new ElsatixRepo("CostoLavoro", dipsinc, "ElencoFNC2.rdlc", param);
                print.ShowDialog();
            }
        }

        /// <summary>
        /// Exports the rows built by provider.CaricaFNC for the selected company, the activity if
        /// any, and the page month and year. No cost is calculated in this method.
        /// </summary>
        internal void ElencoFNC3()
        {
            if (CostoLavoroCorrente.Azienda == null)
                return;            
            bool swaggiuntive = false;
            // Extra monthly payments are included only when the user answers Yes. The default is
            // No.
            if (MessageBox.Show("Includi mens.aggiuntive?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                swaggiuntive = true;

            DateTime datalimite = new DateTime(AnnoCorrente, MeseCorrente, 1);
            var dipsinc = provider.CaricaFNC(CostoLavoroCorrente.Azienda, CostoLavoroCorrente.Attivita, AnnoCorrente, MeseCorrente, swaggiuntive);

            // The save location starts in the StampeExport folder of the shared folder on the
            // configured server. A null name means the save dialog was cancelled, and nothing is
            // written.
            string nomefile = Libreria.Varie.SalvaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "FNC", "xlsx");
            if (nomefile == null)
                return;

            // The rows are written to the chosen file, which is then opened with its associated
            // program.
            CsvSerializer.Serialize(nomefile, dipsinc);
            Libreria.Varie.ProcessStart(nomefile);
        }
    }
}
