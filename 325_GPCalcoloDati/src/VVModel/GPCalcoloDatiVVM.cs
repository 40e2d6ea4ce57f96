/*
 * Computes daily attendance records for the employees of one company over a date range and saves
 * them. The constructor loads companies, presence settings, schedule codes and shift tables.
 * CalcoloCommand asks for confirmation, loads absence justifications and starts a BackgroundWorker
 * whose bw_DoWork walks each eligible employee day by day. CalcoloGiornalieroDipendente chooses
 * the day's schedule and turns punches into calculated times, and CalcolaOreGiornata splits them
 * into worked, absence, overtime, night and holiday hours with presence-code rows. All steps share
 * one ParametriCalcoloCorrente, which is reset per day and often accessed by property name, so
 * they depend on running in sequence.
 */
using Controlli.Command;
using Libreria;
using GPCalcoloDati.DataAccess;
using GPCalcoloDati.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;


namespace GPCalcoloDati.VVModel
{
    /// <summary>
    /// View model for the calculation page. Every bindable property stores its value and then calls
    /// OnPropertyChanged with its own name. None of them compares the old and new values, so
    /// assigning the same value still notifies the view. The lookup lists are filled by the
    /// provider, and ListaGPCodiciOrario is briefly swapped during the alternative-schedule check.
    /// </summary>
    public class GPCalcoloDatiVVM : ZENRELORModel
    {
        /// <summary>
        /// Navigation stack used only by Esci, which hands it to InfoPage.EsciPage and then peeks
        /// at it. It is never assigned here, so the hosting code must set it before the exit
        /// command runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access passed to the constructor. Every load, and the single save at the end of
        /// bw_DoWork, goes through it.
        /// </summary>
        private GPCalcoloDatiProvider provider;

        /// <summary>
        /// All three commands are always executable because their can-execute predicate returns
        /// true. ChiudiCommand closes the page by name, EsciCommand leaves through the navigation
        /// stack, and CalcoloCommand starts the confirmation and the background calculation.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand CalcoloCommand { get; private set; }

        private int mesecorrente;
        /// <summary>
        /// Filled once in the constructor from InfoGlobali.MeseAnnoCorrente, together with
        /// AnnoCorrente. The day range of the calculation comes from DallaData and AllaData of
        /// GPCalcoloDatiCorrente instead.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private Aziende aziendacorrente;
        /// <summary>
        /// Setting the company reloads bridator employees. GPCalcoloDatiCorrente must already exist.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");

                // The company is copied into the shared header before the reload, so this reload
                // and the later loads in bw_DoWork all receive a header carrying the selected
                // company. A null value, which CaricaAzienda passes when no Id matches, is stored
                // and used the same way.
                GPCalcoloDatiCorrente.Azienda = value;
                ListaDipendenti=provider.CaricaDipendentiLista(GPCalcoloDatiCorrente);
            }
        }

        /// <summary>
        /// Company list loaded once in the constructor; CaricaAzienda selects from it by Id.
        /// </summary>
        private ObservableCollection<Aziende> laziende;
        public ObservableCollection<Aziende> LAziende
        {
            get { return laziende; }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        /// <summary>
        /// Presence settings rows loaded in the constructor. Only the row chosen as
        /// DGPresenzeCorrente is used by the calculation.
        /// </summary>
        private ObservableCollection<Dgpresenze> listadgpresenze;
        public ObservableCollection<Dgpresenze> ListaDGPresenze
        {
            get { return listadgpresenze; }
            set
            {
                listadgpresenze = value;
                OnPropertyChanged("ListaDGPresenze");
            }
        }

        /// <summary>
        /// Settings row consulted throughout the daily calculation. It supplies presence codes,
        /// read by property name through reflection, and flags such as swDomenicaOrdinario,
        /// swSabatoStraordinario and OreLimiteStraordinario. The calculation requires it to be
        /// non-null, so a company-wide row must exist.
        /// </summary>
        private Dgpresenze dgpresenzecorrente;
        public Dgpresenze DGPresenzeCorrente
        {
            get { return dgpresenzecorrente; }
            set
            {
                dgpresenzecorrente = value;
                OnPropertyChanged("DGPresenzeCorrente");
            }
        }

        /// <summary>
        /// Loaded by Calcolo for the whole months around the range. It is then searched per
        /// employee and day, with DataInizio and DataFine both inclusive.
        /// </summary>
        private ObservableCollection<Giustificativiassenze> listagiustificativiassenze;
        public ObservableCollection<Giustificativiassenze> ListaGiustificativiAssenze
        {
            get { return listagiustificativiassenze; }
            set
            {
                listagiustificativiassenze = value;
                OnPropertyChanged("ListaGiustificativiAssenze");
            }
        }

        /// <summary>
        /// Header holding Azienda, DallaData and AllaData. It is created in the constructor so that
        /// the AziendaCorrente setter, which writes into it, can run afterwards.
        /// </summary>
        private GPCalcoloDati.Model.GPCalcoloDati gpcalcolodaticorrente;
        public GPCalcoloDati.Model.GPCalcoloDati GPCalcoloDatiCorrente
        {
            get { return gpcalcolodaticorrente; }
            set
            {
                gpcalcolodaticorrente = value;
                OnPropertyChanged("GPCalcoloDatiCorrente");
            }
        }

        /// <summary>
        /// List bound to the view and reloaded whenever the company changes. bw_DoWork loads its
        /// own employee list through CaricaDipendenti, but looks up names in this list when it
        /// reports days with inconsistent times.
        /// </summary>
        private ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        /// <summary>
        /// All schedule codes, loaded once. CalcoloGiornalieroDipendente replaces this list with
        /// copies of the employee's alternative codes while VerificaOrariAlternativi runs, then
        /// puts the original back. bw_DoWork also reads it to restore each employee's own code
        /// after every day.
        /// </summary>
        private ObservableCollection<Gpcodiciorario> listagpcodiciorario;
        public ObservableCollection<Gpcodiciorario> ListaGPCodiciOrario
        {
            get { return listagpcodiciorario; }
            set
            {
                listagpcodiciorario = value;
                OnPropertyChanged("ListaGPCodiciOrario");
            }
        }

        private ObservableCollection<Gpturni> listagpturni;
        /// <summary>
        /// Shift table. Rows with IdGPTurni null act as shift heads. The rows whose IdGPTurni
        /// equals a head's Id form that head's cycle, and CalcoloGiornalieroDipendente picks one of
        /// them per day by Rigo.
        /// </summary>
        public ObservableCollection<Gpturni> ListaGPTurni

        {
            get { return listagpturni; }
            set
            {
                listagpturni = value;
                OnPropertyChanged("ListaGPTurni");
            }
        }

        private ParametriCalcolo parametricalcolocorrente;
        /// <summary>
        /// Working state for one employee-day: chosen schedule code, variant, raw and calculated
        /// punch times, flags and intermediate date-times. bw_DoWork creates it once per run and
        /// InizializzaGiornataParametriCalcoloCorrente clears the per-day fields. Most helpers read
        /// and write it directly instead of taking parameters.
        /// </summary>
        public ParametriCalcolo ParametriCalcoloCorrente
        {
            get { return parametricalcolocorrente; }
            set
            {
                parametricalcolocorrente = value;
                OnPropertyChanged("ParametriCalcoloCorrente");
            }
        }

        private string rigastato;
        /// <summary>
        /// Progress text written by the background calculation for each employee and day, and
        /// cleared at the end.
        /// </summary>
        public string RigaStato
        {
            get { return rigastato; }
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }


        /// <summary>
        /// The load order matters here. GPCalcoloDatiCorrente is created before any company can be
        /// selected, and ListaDGPresenze is loaded before DGPresenzeCorrente is picked from it.
        /// </summary>
        public GPCalcoloDatiVVM(GPCalcoloDatiProvider provider)
        {
            this.provider = provider;
            int mese;
            int anno;
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            LAziende = this.provider.CaricaAziende();
            GPCalcoloDatiCorrente = new GPCalcoloDati.Model.GPCalcoloDati();
            // No company has been selected yet at this point, so the getter returns null and the
            // header starts without a company. The AziendaCorrente setter fills it in later.
            GPCalcoloDatiCorrente.Azienda = AziendaCorrente;
            // Both ends default to the current date and time. bw_DoWork keeps the time part but
            // compares days through Date, so the last day is still included: a range from 10:00 on
            // the 1st to 09:00 on the 3rd visits the 1st, 2nd and 3rd.
            GPCalcoloDatiCorrente.DallaData = DateTime.Now;
            GPCalcoloDatiCorrente.AllaData = DateTime.Now;
            
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            CalcoloCommand= new DelegateCommand(o => Calcolo(), o => true);
            ListaDGPresenze = this.provider.CaricaDgpresenze();
            // The company-wide settings row is the one with no IdRapportiLavoro. FirstOrDefault
            // leaves DGPresenzeCorrente null when there is none.
            DGPresenzeCorrente = ListaDGPresenze.FirstOrDefault(z => z.IdRapportiLavoro == null);

            ListaGPCodiciOrario = this.provider.CaricaGPCodiciOrario();
            ListaGPTurni = this.provider.CaricaGPTurni();
        }
        /// <summary>
        /// Opens the company search dialog. When it returns a company, its Id, cast to short, and
        /// its name are stored in InfoGlobali; a null result changes nothing. AziendaCorrente is
        /// not touched here, so CaricaAzienda must still be called to select the company in this
        /// view model.
        /// </summary>
        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda frmazienda = new GestioneAnagrafica.WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende? result = frmazienda.ShowDialog();
            if (result == null) return;
            InfoGlobali.IdAziendaCorrente = (short)result.Id;
            InfoGlobali.AziendaCorrente = result.RagionprineVane;
        }
        /// <summary>
        /// Selects through the AziendaCorrente setter, so the employee list reloads. An Id not
        /// present in LAziende selects null.
        /// </summary>
        public void CaricaAzienda(Int16 idAzienda)
        {
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }
        /// <summary>
        /// Runs only after the user confirms. The default button is No, and any answer other than
        /// No continues.
        /// </summary>
        private void Calcolo()
        {
            if (MessageBox.Show("Confermi il calcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.No)
            {
                // The justification window is widened to whole months. DallaData 15 March and
                // AllaData 10 April give 1 March to 30 April, the end being the first of April
                // plus one month minus one day. The list is loaded here, before the worker starts,
                // so every run uses freshly read justifications.
                DateTime dallagiornogiustificativi = new DateTime(GPCalcoloDatiCorrente.DallaData.Year, GPCalcoloDatiCorrente.DallaData.Month, 1);
                DateTime allegiornogiustificativi = new DateTime(GPCalcoloDatiCorrente.AllaData.Year, GPCalcoloDatiCorrente.AllaData.Month, 1).AddMonths(1).AddDays(-1);
                ListaGiustificativiAssenze = provider.CaricaGiustificativiAssenze(dallagiornogiustificativi, allegiornogiustificativi);
                // An inverted range stops here with a warning, and no calculation runs.
                if (GPCalcoloDatiCorrente.DallaData > GPCalcoloDatiCorrente.AllaData)
                {
                    MessageBox.Show("Attenzione verificare le date", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
                // A new worker is created per run. bw_DoWork does the whole calculation on a
                // background thread, and bw_RunWorkerCompleted only shows the end message.
                BackgroundWorker worker = new BackgroundWorker();
                worker.DoWork += bw_DoWork;
                worker.RunWorkerCompleted += bw_RunWorkerCompleted;
                worker.RunWorkerAsync();

            }
        }
        /// <summary>
        /// Builds and saves the daily records for every eligible employee. Punches and employees
        /// are loaded once for the whole header. Each employee is checked, given a day range and a
        /// base schedule, and each day is passed to CalcoloGiornalieroDipendente. The collected
        /// records are then scanned for out-of-range times before one save call.
        /// </summary>
        void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            RigaStato = "Carico timbrature";
            ObservableCollection<Gptimbrature> listatimbrature = provider.CaricaGPTimbrature(GPCalcoloDatiCorrente);
            RigaStato = "Carico dipendenti";
            ObservableCollection<Dipendenti> listadipendenti = provider.CaricaDipendenti(GPCalcoloDatiCorrente);
            // Records for all employees and days accumulate here and are written in a single
            // AggiornaGPDatiGiornalieri call at the end.
            ObservableCollection<Gpdatigiornalieri> listaGPDatiGiornalieri = new ObservableCollection<Gpdatigiornalieri>();
            Boolean swcalcolo = true;
            ObservableCollection<Gpturni>? listaGPTurniDipendente = null;
            // Recreated for every run, so nothing from a previous calculation survives.
            // OraMezzanotte is 0 days, 23 h, 59 min, 59 s and 59 ms. The code compares times
            // against it as the last instant of a day, and steps from it to the next midnight by
            // removing 59 ms and adding one second.
            ParametriCalcoloCorrente = new ParametriCalcolo();
            ParametriCalcoloCorrente.OraMezzanotte = new TimeSpan(0, 23, 59, 59, 59);
            int idgpcodiciorario = 0;
            DateTime dallagiorno;
            DateTime allegiorno;
            foreach (Dipendenti recorddipendente in listadipendenti)
            {
                RigaStato = recorddipendente.RagionprineVane;
                // An employee is skipped when hired after the range ends or dismissed before it
                // starts. The same happens with IdentificativoPresenze 0, or with neither a
                // schedule code nor a shift.
                swcalcolo = true;
                if (recorddipendente.DataAssunzione > GPCalcoloDatiCorrente.AllaData.Date) swcalcolo = false;
                if (!recorddipendente.DataLicenziamento.IsNullOrZero() && recorddipendente.DataLicenziamento.Value < GPCalcoloDatiCorrente.DallaData.Date) swcalcolo = false;
                if (recorddipendente.IdentificativoPresenze == 0) swcalcolo = false;
                if (recorddipendente.IdGPCodiciOrario.IsNullOrZero() && recorddipendente.IdGPTurni.IsNullOrZero()) swcalcolo = false;
                // The range is narrowed to the employment period. With a range of 1–31 May and a
                // hiring date of 10 May, days run from 10 May; a dismissal on 20 May makes them
                // end on 20 May.
                dallagiorno = GPCalcoloDatiCorrente.DallaData;
                allegiorno = GPCalcoloDatiCorrente.AllaData;
                if (recorddipendente.DataAssunzione > dallagiorno) dallagiorno = recorddipendente.DataAssunzione;
                if (!recorddipendente.DataLicenziamento.IsNullOrZero() && recorddipendente.DataLicenziamento.Value < allegiorno) allegiorno = recorddipendente.DataLicenziamento.Value;

                if (!swcalcolo) continue;
                // A shift employee gets the cycle of the shift head whose Id matches IdGPTurni,
                // and the day's schedule code then comes from the cycle inside
                // CalcoloGiornalieroDipendente. Other employees get their fixed code here. When no
                // head matches, the cycle variable keeps whatever it held before.
                if (!recorddipendente.IdGPTurni.IsNullOrZero())
                {
                    Gpturni? gpturno = ListaGPTurni.FirstOrDefault(z => z.Id == recorddipendente.IdGPTurni && z.IdGPTurni == null);
                    if (gpturno != null)
                        listaGPTurniDipendente = new ObservableCollection<Gpturni>(ListaGPTurni.Where(z => z.IdGPTurni == gpturno.Id));
                }
                else
                    ParametriCalcoloCorrente.CodiceOrario = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == recorddipendente.IdGPCodiciOrario);
                // Remembers the employee's base code Id, or 0 when there is none. After each day
                // the code is reloaded from ListaGPCodiciOrario by this Id, because the daily
                // calculation may switch CodiceOrario to a shift row's code or an alternative
                // copy. When the Id is 0 or not found, the ?? keeps the current code.
                idgpcodiciorario = ParametriCalcoloCorrente.CodiceOrario?.Id ?? 0;
                // Stored for helpers that read ParametriCalcoloCorrente.Dipendente. These include
                // VerificaOrariAlternativi and the presence-code lookup, where an employee-level
                // code overrides the settings row.
                ParametriCalcoloCorrente.Dipendente = recorddipendente;
                // The loop variable keeps the time of day of DallaData or of the hiring date. Only
                // giorno.Date is passed on, so each record's DataOdierna is a midnight.
                for (DateTime giorno = dallagiorno; giorno.Date <= allegiorno; giorno = giorno.AddDays(1))
                {
                    // Only this badge's punches for this day are passed, ordered by DataEffettiva
                    // and then OraTimbratura. That order decides which punch becomes entry 1, exit
                    // 1, entry 2 and exit 2. The query runs against the full punch list for every
                    // day.
                    Gpdatigiornalieri? recorddg = CalcoloGiornalieroDipendente(recorddipendente, giorno.Date, listaGPTurniDipendente, listatimbrature.Where(z => z.Badge == recorddipendente.IdentificativoPresenze && z.DataTimbratura == giorno.Date).OrderBy(z => z.DataTimbratura).ThenBy(z => z.DataEffettiva).ThenBy(z => z.OraTimbratura));
                    // A null result means the day produces no record, as on a shift rest day
                    // without punches that is not a holiday.
                    if (recorddg != null) listaGPDatiGiornalieri.Add(recorddg);
                    ParametriCalcoloCorrente.CodiceOrario = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == idgpcodiciorario) ?? ParametriCalcoloCorrente.CodiceOrario;
                }
            }
            // Maps each employee to the first day found with an impossible time. Because the
            // employee is the key, at most one day per employee is removed and reported.
            Dictionary<int, DateTime> listadipendenticondatiincoerenti = new Dictionary<int, DateTime>();
            foreach (Gpdatigiornalieri record in listaGPDatiGiornalieri)
            {
                System.Reflection.PropertyInfo[] properties = record.GetType().GetProperties();
                foreach (System.Reflection.PropertyInfo z in properties)
                {
                    // Only nullable TimeSpan properties are checked, recognised by their runtime
                    // type name. Any value below zero or above 23:59:59 marks the day.
                    if (z.PropertyType.ToString() == "System.Nullable`1[System.TimeSpan]")
                    {
                        object o = z.GetValue(record, null);
                        if (o != null && (TimeSpan)o < TimeSpan.Zero)
                        {
                            if (!listadipendenticondatiincoerenti.ContainsKey(record.IdRapportiLavoro))
                                listadipendenticondatiincoerenti.Add(record.IdRapportiLavoro, record.DataOdierna);
                        }
                        if (o != null && (TimeSpan)o > new TimeSpan(23, 59, 59))
                        {
                            if (!listadipendenticondatiincoerenti.ContainsKey(record.IdRapportiLavoro))
                                listadipendenticondatiincoerenti.Add(record.IdRapportiLavoro, record.DataOdierna);
                        }
                    }
                }
            }
            if (listadipendenticondatiincoerenti.Count() > 0)
            {
                foreach (KeyValuePair<int, DateTime> record in listadipendenticondatiincoerenti)
                {
                    // The marked record is found again by relationship Id and date and removed, so
                    // it is not saved.
                    Gpdatigiornalieri? daeliminare = listaGPDatiGiornalieri.FirstOrDefault(z => z.IdRapportiLavoro == record.Key && z.DataOdierna == record.Value);
                    if (daeliminare != null)
                        listaGPDatiGiornalieri.Remove(daeliminare);
                }
                foreach (KeyValuePair<int, DateTime> record in listadipendenticondatiincoerenti)
                {
                    // The name comes from ListaDipendenti, the list bound to the view, not from
                    // the list loaded for this run.
                    MessageBox.Show("Verificare le presenze del dipendente " + ListaDipendenti.FirstOrDefault(z => z.IdRapportoLavoro == record.Key).RagionprineVane + Environment.NewLine + "per il giorno " + record.Value.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
            }
            // The save is skipped when no record is left.
            if (listaGPDatiGiornalieri.Count()>0)
                provider.AggiornaGPDatiGiornalieri(listaGPDatiGiornalieri);
            RigaStato = string.Empty;
        }
        /// <summary>
        /// Builds the record for one employee and day, or returns null for a shift rest day without
        /// punches that is not a holiday. It resets the shared parameters and resolves the shift
        /// row, the variant and the weekly rest rules. Days without work and holidays end early.
        /// Otherwise it fills the punch slots, picks or confirms the schedule code, applies
        /// tolerances and hands over to CalcolaOreGiornata.
        /// </summary>
        private Gpdatigiornalieri? CalcoloGiornalieroDipendente(Dipendenti record, DateTime giorno, ObservableCollection<Gpturni>? listaturni, IEnumerable<Gptimbrature> listatimbrature)
        {
            RigaStato = record.RagionprineVane + " " + giorno.ToShortDateString();
            // The reset must come before DataOdierna is set and before any flag below is computed.
            // It clears Uscita, swTimbra, swFestiva, the punch times and the justified hours left
            // over from the previous day.
            InizializzaGiornataParametriCalcoloCorrente();
            ParametriCalcoloCorrente.DataOdierna = giorno;
            if (!record.IdGPTurni.IsNullOrZero())
            {
                // Position in the shift cycle: days since TurnoDataInizio plus TurnoRigo, reduced
                // by the cycle length until it fits. With four rows, a start on 1 March and
                // TurnoRigo 1, 7 March gives 6 + 1 = 7, then 7 − 4 = 3, so the row with Rigo 3 is
                // used. TurnoDataInizio must be set for shift employees, because it is cast to
                // DateTime.
                Int32 lunghezzaturno = (giorno.Subtract((DateTime)record.TurnoDataInizio)).Days;
                if (!record.TurnoRigo.IsNullOrZero()) lunghezzaturno += record.TurnoRigo.Value;
                if (lunghezzaturno > listaturni.Count())
                    while (lunghezzaturno > listaturni.Count())
                        lunghezzaturno -= listaturni.Count();
                Gpturni turno = listaturni.FirstOrDefault(z => z.Rigo == lunghezzaturno);
                // A cycle row with a schedule code makes that code the day's schedule. A row
                // without one is a rest day: Uscita becomes 1 when the employee punched anyway and
                // 2 when not. Uscita 2 later returns null on non-holidays, and Uscita 1 marks the
                // record as an anomaly.
                if (!turno.IdCodiciOrario.IsNullOrZero())
                    ParametriCalcoloCorrente.CodiceOrario = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == turno.IdCodiciOrario);
                else
                {
                    // The punches passed in are already limited to this badge and day, so this
                    // lookup and the next one only test whether any punch exists.
                    Gptimbrature? timbruscita = listatimbrature.FirstOrDefault(z => z.Badge == record.IdentificativoPresenze && z.DataTimbratura == giorno);
                    if (timbruscita != null) ParametriCalcoloCorrente.Uscita = 1; else ParametriCalcoloCorrente.Uscita = 2;
                }
            }
            Gptimbrature? timbratura = listatimbrature.FirstOrDefault(z => z.Badge == record.IdentificativoPresenze && z.DataTimbratura == giorno);
            if (timbratura != null) ParametriCalcoloCorrente.swTimbra = true;
            // The variant valid on this date supplies the weekly pattern, rest day, patron day,
            // night window and overtime limits used below.
            ParametriCalcoloCorrente.DipendenteVariante = CercaDipendentiVarianti(record, giorno);
            // Decides whether punches are expected today. For "5", Saturday and Sunday need none.
            // For "6", the day whose DayOfWeek number equals GiornoRiposo needs none; Sunday is 0
            // and is the default when GiornoRiposo is null. For "A", any day for which
            // LibreriaPaghe.Varie.OreGiornaliere returns 0 needs none. Any other value keeps the
            // reset default: punches required.
            switch (ParametriCalcoloCorrente.DipendenteVariante.TipoOrarioSettimanale)
            {
                case "5":
                    if (giorno.DayOfWeek == DayOfWeek.Sunday || giorno.DayOfWeek == DayOfWeek.Saturday)
                        ParametriCalcoloCorrente.swRichiestaTimbratura = false;
                    break;
                case "6":
                    int giorniposo = 0;
                    if (ParametriCalcoloCorrente.DipendenteVariante.GiornoRiposo != null) giorniposo = (int)ParametriCalcoloCorrente.DipendenteVariante.GiornoRiposo;
                    if ((Int32)giorno.DayOfWeek == giorniposo) ParametriCalcoloCorrente.swRichiestaTimbratura = false;
                    break;
                case "A":
                    if (LibreriaPaghe.Varie.OreGiornaliere((dynamic)ParametriCalcoloCorrente.DipendenteVariante, giorno) == 0)
                        ParametriCalcoloCorrente.swRichiestaTimbratura = false;
                    break;
            }
            // Holiday status comes from LibreriaPaghe.Varie.GiornoFestivo, using the variant's
            // patron day.
            ParametriCalcoloCorrente.swFestiva = LibreriaPaghe.Varie.GiornoFestivo(giorno, ParametriCalcoloCorrente.DipendenteVariante.GiornoPatrono);
            if (ParametriCalcoloCorrente.Uscita == 2 && !ParametriCalcoloCorrente.swFestiva) return null;
            // A day with no punches required, no punches and no holiday yields a record without
            // schedule code. If the settings row has a weekly-rest code, the record gets a single
            // "G" detail with it and no hours. With swDomenicaOrdinario set, this shortcut is
            // skipped and the day goes through the full calculation.
            if (!ParametriCalcoloCorrente.swRichiestaTimbratura && !ParametriCalcoloCorrente.swTimbra && !ParametriCalcoloCorrente.swFestiva)
                if (!(DGPresenzeCorrente.swDomenicaOrdinario ?? false))
                {
                    Gpdatigiornalieri datigiornalieriorigine = new Gpdatigiornalieri();
                    datigiornalieriorigine.IdRapportiLavoro = record.IdRapportoLavoro;
                    datigiornalieriorigine.DataOdierna = giorno;
                    datigiornalieriorigine.swAnomalia = false;
                    datigiornalieriorigine.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Gpdatigiornalieridettaglio>();
                    if (!DGPresenzeCorrente.CodPresPerRiposoSettimanale.IsNullOrZero())
                        datigiornalieriorigine.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { Tipo = "G", IdPresenzeCodici = (Int32)DGPresenzeCorrente.CodPresPerRiposoSettimanale });
                    return datigiornalieriorigine;
                }
            // On Sunday with swDomenicaOrdinario, punches are treated as required whatever the
            // weekly pattern says.
            if ((Int32)giorno.DayOfWeek == 0 && (DGPresenzeCorrente.swDomenicaOrdinario ?? false))
            {
                ParametriCalcoloCorrente.swRichiestaTimbratura = true;
                Giustificativiassenze? giustificativoassenze = ListaGiustificativiAssenze.FirstOrDefault(z => z.IdRapportiLavoro == record.IdRapportoLavoro && z.DataInizio <= giorno && z.DataFine >= giorno);
                if (giustificativoassenze != null) ParametriCalcoloCorrente.swRichiestaTimbratura = true;
            }
            Gpdatigiornalieri datigiornalieri = new Gpdatigiornalieri();
            datigiornalieri.IdRapportiLavoro = record.IdRapportoLavoro;
            datigiornalieri.DataOdierna = giorno;
            datigiornalieri.swAnomalia = false;
            // The code Id is recorded except when Uscita is 1, a rest-shift day with punches. All
            // other days need CodiceOrario to be set at this point.
            if (ParametriCalcoloCorrente.Uscita != 1)
                datigiornalieri.IdGPCodiciOrario = ParametriCalcoloCorrente.CodiceOrario.Id;
            datigiornalieri.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Gpdatigiornalieridettaglio>();
            // A holiday without punches on a working day of the schedule ends here. With
            // swDomenicaOrdinario, a covering justification adds a "G" row with its whole hours,
            // or the schedule's OreLavorate when Ore is null or zero; 4.5 hours gives 4, because
            // the Int32 cast cuts the fraction. A justified holiday then gets a one-hour "M" row
            // with the not-enjoyed code, an unjustified one a "G" row with the enjoyed code and
            // the schedule's hours.
            if (ParametriCalcoloCorrente.swFestiva && !ParametriCalcoloCorrente.swTimbra && ParametriCalcoloCorrente.Uscita == 0)
            {
                ParametriCalcoloCorrente.swGiustificativoAssenze = false;
                if (DGPresenzeCorrente.swDomenicaOrdinario ?? false)
                {
                    Giustificativiassenze? giustificativoassenze = ListaGiustificativiAssenze.FirstOrDefault(z => z.IdRapportiLavoro == record.IdRapportoLavoro && z.DataInizio <= giorno && z.DataFine >= giorno);
                    if (giustificativoassenze != null)
                    {
                        Gpdatigiornalieridettaglio gpdatigiornalieridettaglio = new Gpdatigiornalieridettaglio();
                        gpdatigiornalieridettaglio.Tipo = "G";
                        gpdatigiornalieridettaglio.IdPresenzeCodici = giustificativoassenze.IdPresenzeCodici;
                        if (!giustificativoassenze.Ore.IsNullOrZero())
                            gpdatigiornalieridettaglio.Ore = new TimeSpan((Int32)giustificativoassenze.Ore.Value, 0, 0);
                        else
                            gpdatigiornalieridettaglio.Ore = (TimeSpan)ParametriCalcoloCorrente.CodiceOrario.OreLavorate;
                        ParametriCalcoloCorrente.swGiustificativoAssenze = true;
                        datigiornalieri.ListaGPDatiGiornalieriDettaglio.Add(gpdatigiornalieridettaglio);
                    }
                }
                if (ParametriCalcoloCorrente.swGiustificativoAssenze)
                {
                    if (!DGPresenzeCorrente.CodPresFestivitaNonGoduta.IsNullOrZero())
                        datigiornalieri.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { Tipo = "M", IdPresenzeCodici = (Int32)DGPresenzeCorrente.CodPresFestivitaNonGoduta, Ore = new TimeSpan(1, 0, 0) });
                }
                else
                {
                    if (!DGPresenzeCorrente.CodPresFestivitaGoduta.IsNullOrZero())
                        datigiornalieri.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { Tipo = "G", IdPresenzeCodici = (Int32)DGPresenzeCorrente.CodPresFestivitaGoduta, Ore = ParametriCalcoloCorrente.CodiceOrario.OreLavorate.Value });
                }
                return datigiornalieri;
            }
            // Uscita 2 exists only without punches, so every holiday reaching this point gets a
            // one-hour "M" row with the not-enjoyed code, except a rest-shift day without punches.
            // The day then continues through the normal calculation.
            if (ParametriCalcoloCorrente.swFestiva)
            {
                if (ParametriCalcoloCorrente.swTimbra || ParametriCalcoloCorrente.Uscita == 0 || (!ParametriCalcoloCorrente.swTimbra && ParametriCalcoloCorrente.Uscita == 1))
                {
                    if (!DGPresenzeCorrente.CodPresFestivitaNonGoduta.IsNullOrZero())
                        datigiornalieri.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { Tipo = "M", IdPresenzeCodici = (Int32)DGPresenzeCorrente.CodPresFestivitaNonGoduta, Ore = new TimeSpan(1, 0, 0) });
                }
                if (ParametriCalcoloCorrente.Uscita == 1 && !ParametriCalcoloCorrente.swTimbra && !(DGPresenzeCorrente.swDomenicaOrdinario ?? false))
                    return datigiornalieri;
            }
            // Every 4 November gets the same one-hour not-enjoyed row, whatever GiornoFestivo
            // returned. The row is added directly, not merged with rows already present.
            if (giorno.Month == 11 && giorno.Day == 4)
            {
                if (!DGPresenzeCorrente.CodPresFestivitaNonGoduta.IsNullOrZero())
                    datigiornalieri.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { Tipo = "M", IdPresenzeCodici = (Int32)DGPresenzeCorrente.CodPresFestivitaNonGoduta, Ore = new TimeSpan(1, 0, 0) });
            }
            // Punches on a shift rest day are not calculated. The record keeps any rows added
            // above and is flagged as an anomaly.
            if (ParametriCalcoloCorrente.Uscita == 1)
            {
                datigiornalieri.swAnomalia = true;
                return datigiornalieri;
            }
            // Punches fill the four slots by position. An empty or zero punch still uses up bridator
            // slot, and punches beyond the fourth are ignored.
            ParametriCalcoloCorrente.NumeroTimbratura = 1;
            foreach (Gptimbrature recordtimbratura in listatimbrature)
            {
                if (!recordtimbratura.OraTimbratura.IsNullOrZero())
                {
                    switch (ParametriCalcoloCorrente.NumeroTimbratura)
                    {
                        case 1:
                            ParametriCalcoloCorrente.OraIngressoTimbratura1 = recordtimbratura.OraTimbratura;
                            break;
                        case 2:
                            ParametriCalcoloCorrente.OraUscitaTimbratura1 = recordtimbratura.OraTimbratura;
                            break;
                        case 3:
                            ParametriCalcoloCorrente.OraIngressoTimbratura2 = recordtimbratura.OraTimbratura;
                            break;
                        case 4:
                            ParametriCalcoloCorrente.OraUscitaTimbratura2 = recordtimbratura.OraTimbratura;
                            break;
                    }
                }
                ParametriCalcoloCorrente.NumeroTimbratura++;
            }
            // Counts the filled slots. With three punches the count is 3, which the odd-count
            // tests in VerificaOrariAlternativi and CalcolaOreGiornata reject.
            if (ParametriCalcoloCorrente.OraIngressoTimbratura1 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
            if (ParametriCalcoloCorrente.OraUscitaTimbratura1 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
            if (ParametriCalcoloCorrente.OraIngressoTimbratura2 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
            if (ParametriCalcoloCorrente.OraUscitaTimbratura2 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
            
            // With alternative codes, the candidate list is replaced by copies of the current code
            // and of each listed code, all marked "T" so VerificaOrariAlternativi accepts them for
            // any worker type. Copying keeps the "T" mark off the shared objects. The original
            // list is restored afterwards, and bw_DoWork reloads the base code by Id after the
            // day.
            if (record.ListaCodiciOrariAlternativi != null && record.ListaCodiciOrariAlternativi.Count() > 0 )
            {
                ObservableCollection<Gpcodiciorario> Listatemporanea = ListaGPCodiciOrario;
                ListaGPCodiciOrario = new ObservableCollection<Gpcodiciorario>();
                Gpcodiciorario codiciorariocorrente = new Gpcodiciorario();
                Libreria.GestioneDB.CopiaProprieta(ParametriCalcoloCorrente.CodiceOrario, codiciorariocorrente);
                codiciorariocorrente.VerificaOrarioAlternativo = "T";
                ListaGPCodiciOrario.Add(codiciorariocorrente);
                foreach (DipendentiOrariAlternativi recorddoa in record.ListaCodiciOrariAlternativi)
                {
                    Gpcodiciorario? codiciorariotemp = Listatemporanea.FirstOrDefault(z => z.Id == recorddoa.IdGPCodiciOrario);
                    codiciorariocorrente = new Gpcodiciorario();
                    Libreria.GestioneDB.CopiaProprieta(codiciorariotemp, codiciorariocorrente);
                    codiciorariocorrente.VerificaOrarioAlternativo = "T";
                    ListaGPCodiciOrario.Add(codiciorariocorrente);
                }
                VerificaOrariAlternativi(datigiornalieri);
                ListaGPCodiciOrario = Listatemporanea;
            }
            else
                VerificaOrariAlternativi(datigiornalieri);
            // Tolerances and rounding run here only when OrarioAlternativo is empty or "N". For
            // "N", VerificaOrariAlternativi returns at once, so this is where the calculated times
            // get filled.
            if (string.IsNullOrEmpty(record.OrarioAlternativo) || record.OrarioAlternativo == "N") CalcolaTolleranzeArrotondamenti(ParametriCalcoloCorrente);
            datigiornalieri.IdGPCodiciOrario = ParametriCalcoloCorrente.CodiceOrario.Id;
            // When punches are not required, the code Id is cleared. CalcolaOreGiornata treats a
            // record without code and with an even punch count as a day on which all punched time
            // is overtime.
            if (!ParametriCalcoloCorrente.swRichiestaTimbratura)
                datigiornalieri.IdGPCodiciOrario = null;

            CalcolaOreGiornata(record, datigiornalieri);


            return datigiornalieri;
        }
        /// <summary>
        /// Fills the worked, absence, overtime, night and holiday hours of one record from the
        /// calculated times in ParametriCalcoloCorrente, then adds the matching detail rows.
        /// Justifications are applied first, and a fully justified day stops there. Otherwise the
        /// punch mode checks the punches and the record goes one of three ways: no schedule code,
        /// where all time is overtime; an anomaly; or the full comparison of punches with the
        /// schedule.
        /// </summary>
        public void CalcolaOreGiornata(Dipendenti recorddipendente, Gpdatigiornalieri recorddg)
        {
            // The raw and calculated times are copied onto the record first. Modes "P" and "N"
            // overwrite some of them with the schedule's times further down.
            recorddg.OraIngressoTimbratura1 = ParametriCalcoloCorrente.OraIngressoTimbratura1;
            recorddg.OraIngressoCalcolata1 = ParametriCalcoloCorrente.OraIngressoCalcolata1;
            recorddg.OraIngressoTimbratura2 = ParametriCalcoloCorrente.OraIngressoTimbratura2;
            recorddg.OraIngressoCalcolata2 = ParametriCalcoloCorrente.OraIngressoCalcolata2;
            recorddg.OraUscitaTimbratura1 = ParametriCalcoloCorrente.OraUscitaTimbratura1;
            recorddg.OraUscitaCalcolata1 = ParametriCalcoloCorrente.OraUscitaCalcolata1;
            recorddg.OraUscitaTimbratura2 = ParametriCalcoloCorrente.OraUscitaTimbratura2;
            recorddg.OraUscitaCalcolata2 = ParametriCalcoloCorrente.OraUscitaCalcolata2;
            // Justifications covering this date, with both ends inclusive.
            ObservableCollection<Giustificativiassenze> listagiustificativiassenzedipendente = new ObservableCollection<Giustificativiassenze>(ListaGiustificativiAssenze.Where(z => z.IdRapportiLavoro == recorddipendente.IdRapportoLavoro && z.DataFine >= recorddg.DataOdierna && z.DataInizio <= recorddg.DataOdierna));
            //Verifica giustificativo assenze
            if (listagiustificativiassenzedipendente.Count() > 0)
            {
                if (recorddg.ListaGPDatiGiornalieriDettaglio == null) recorddg.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Gpdatigiornalieridettaglio>();
                foreach (Giustificativiassenze recordgiustificativoassenza in listagiustificativiassenzedipendente)
                {
                    Gpdatigiornalieridettaglio gpdatigiornalieridettaglio = new Gpdatigiornalieridettaglio();
                    gpdatigiornalieridettaglio.Tipo = "G";
                    gpdatigiornalieridettaglio.IdPresenzeCodici = recordgiustificativoassenza.IdPresenzeCodici;
                    // Ore is read as hours, with the decimal part taken as minutes: 7.30 gives 7 h
                    // 30 min and 7.5 gives 7 h 50 min. A justification without hours counts the
                    // schedule's full OreLavorate.
                    if (!recordgiustificativoassenza.Ore.IsNullOrZero())
                    {
                        gpdatigiornalieridettaglio.Ore = TimeSpan.FromHours((Double)(Int32)recordgiustificativoassenza.Ore.Value);
                        if (recordgiustificativoassenza.Ore - (Decimal)((Int32)recordgiustificativoassenza.Ore) != 0)
                            gpdatigiornalieridettaglio.Ore += TimeSpan.FromMinutes((Double)(Int32)(((Decimal)recordgiustificativoassenza.Ore - (Decimal)((Int32)recordgiustificativoassenza.Ore)) * 100));
                    }
                    else
                        gpdatigiornalieridettaglio.Ore = (TimeSpan)ParametriCalcoloCorrente.CodiceOrario.OreLavorate;

                    recorddg.ListaGPDatiGiornalieriDettaglio.Add(gpdatigiornalieridettaglio);
                    // The sum feeds the full-day check below and the worked, absence and anomaly
                    // arithmetic further on.
                    ParametriCalcoloCorrente.OreGiustificativiAssenze = ParametriCalcoloCorrente.OreGiustificativiAssenze + gpdatigiornalieridettaglio.Ore;
                }
            }
            // When the justified hours reach the schedule's hours, no punch calculation is done.
            // The day is an anomaly if the employee also punched or if the justified hours exceed
            // the schedule, so 8 h justified on an 8 h schedule without punches stays clean.
            if (!ParametriCalcoloCorrente.OreGiustificativiAssenze.IsNullOrZero() && ParametriCalcoloCorrente.OreGiustificativiAssenze >= ParametriCalcoloCorrente.CodiceOrario.OreLavorate)
            {
                if (ParametriCalcoloCorrente.swTimbra) recorddg.swAnomalia = true;
                if (ParametriCalcoloCorrente.OreGiustificativiAssenze > ParametriCalcoloCorrente.CodiceOrario.OreLavorate) recorddg.swAnomalia = true;
            }
            else
            {
                // From here on, Uscita is reused as the flag for punches that cannot be
                // calculated.
                ParametriCalcoloCorrente.Uscita = 0;
                // Checks the punches against the employee's punch mode. "T" and "C" need a
                // non-zero, even count equal to the schedule's TotaleTimbrature, so two punches on
                // a four-punch schedule set Uscita to 1. "E" with punches flags more than one
                // calculated time. "P" with punches takes all times from the schedule. "E" and "P"
                // without punches are flagged. "N" always takes the schedule's times.
                switch (recorddipendente.Timbratura)
                {
                    case "T":
                    case "C":
                        if (ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri == 0 || ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri % 2 != 0 || ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri != ParametriCalcoloCorrente.CodiceOrario.TotaleTimbrature) ParametriCalcoloCorrente.Uscita = 1;
                        break;
                    case "E":
                    case "P":
                        if (ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri != 0)
                        {
                            int totaletimbrature = 0;
                            if (recorddipendente.Timbratura == "E")
                            {
                                if (!ParametriCalcoloCorrente.OraIngressoCalcolata1.IsNullOrZero()) totaletimbrature++;
                                if (!ParametriCalcoloCorrente.OraUscitaCalcolata1.IsNullOrZero()) totaletimbrature++;
                                if (!ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero()) totaletimbrature++;
                                if (!ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero()) totaletimbrature++;
                                if (totaletimbrature > 1)
                                    ParametriCalcoloCorrente.Uscita = 1;
                            }
                            else
                            {
                                recorddg.OraIngressoTimbratura1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                                recorddg.OraIngressoCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                                recorddg.OraUscitaTimbratura1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                                recorddg.OraUscitaCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                                recorddg.OraIngressoTimbratura2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                                recorddg.OraIngressoCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                                recorddg.OraUscitaTimbratura2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                                recorddg.OraUscitaCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                                ParametriCalcoloCorrente.OraIngressoCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                                ParametriCalcoloCorrente.OraUscitaCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                                ParametriCalcoloCorrente.OraIngressoCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                                ParametriCalcoloCorrente.OraUscitaCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                            }
                        }
                        else
                            ParametriCalcoloCorrente.Uscita = 1;
                        break;
                    case "N":
                        ParametriCalcoloCorrente.OraIngressoCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                        ParametriCalcoloCorrente.OraUscitaCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                        ParametriCalcoloCorrente.OraIngressoCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                        ParametriCalcoloCorrente.OraUscitaCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                        recorddg.OraIngressoCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                        recorddg.OraUscitaCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                        recorddg.OraIngressoCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                        recorddg.OraUscitaCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                        ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri = 0;
                        if (ParametriCalcoloCorrente.OraIngressoCalcolata1 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
                        if (ParametriCalcoloCorrente.OraIngressoCalcolata1 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
                        if (ParametriCalcoloCorrente.OraIngressoCalcolata2 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;
                        if (ParametriCalcoloCorrente.OraIngressoCalcolata2 != null) ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri++;

                        break;
                }
                //Verifica giorno festivo
                if (LibreriaPaghe.Varie.GiornoFestivo(recorddg.DataOdierna, ParametriCalcoloCorrente.DipendenteVariante.GiornoPatrono)) ParametriCalcoloCorrente.swFestiva = true;
                if (recorddg.DataOdierna.DayOfWeek == DayOfWeek.Sunday) ParametriCalcoloCorrente.swFestiva = true;
                // A record without schedule code, as on days when punches are not required, treats
                // all punched time as overtime when the punch count is even.
                if (recorddg.IdGPCodiciOrario == null && ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri % 2 == 0)

                {

                    //Calcola Ore lavorate prima timbratura
                    if (!ParametriCalcoloCorrente.OraIngressoCalcolata1.IsNullOrZero() && !ParametriCalcoloCorrente.OraUscitaCalcolata1.IsNullOrZero())
                    {
                        ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOdierna;
                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOdierna;
                        ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Add((TimeSpan)ParametriCalcoloCorrente.OraIngressoCalcolata1);
                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add((TimeSpan)ParametriCalcoloCorrente.OraUscitaCalcolata1);
                        // An exit earlier than bridator entry is moved to the next day, so overnight
                        // pairs give positive spans.
                        if (ParametriCalcoloCorrente.OraUscitaCalcolata1 < ParametriCalcoloCorrente.OraIngressoCalcolata1)
                            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.AddDays(1);
                        recorddg.OreLavorate = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata);
                    }
                    //Calcola Ore lavorate seconda timbratura
                    if (!ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero() && !ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero())
                    {
                        ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOdierna;
                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOdierna;
                        ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Add((TimeSpan)ParametriCalcoloCorrente.OraIngressoCalcolata2);
                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add((TimeSpan)ParametriCalcoloCorrente.OraUscitaCalcolata2);
                        if (ParametriCalcoloCorrente.OraUscitaCalcolata2 < ParametriCalcoloCorrente.OraIngressoCalcolata2)
                            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.AddDays(1);
                        recorddg.OreLavorate = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata);
                    }
                    // Zero or an odd number of punches leaves nothing to count.
                    if (ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri == 0 || ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri % 2 != 0) recorddg.OreLavorate = TimeSpan.Zero;
                    // All hours become overtime, holiday or ordinary, rounded by
                    // ArrotondamentoStraordinario, and OreLavorate is cleared. On Saturday, with
                    // swSabatoStraordinario and a Saturday limit, overtime above the limit goes to
                    // the Saturday fields. With 5 h, a 3 h limit and a Saturday code,
                    // OreStraordinarioSabato is 3 h, OreStraordinarioSabatoSuccessivo 2 h and
                    // ordinary overtime 0.
                    if (!recorddg.OreLavorate.IsNullOrZero())
                    {
                        if (recorddg.OreStraordinario.IsNullOrZero()) recorddg.OreStraordinario = TimeSpan.Zero;
                        if (recorddg.OreStraordinarioFestive.IsNullOrZero()) recorddg.OreStraordinarioFestive = TimeSpan.Zero;
                        if (ParametriCalcoloCorrente.swFestiva)
                            recorddg.OreStraordinarioFestive = ArrotondamentoStraordinario(recorddg.OreLavorate.Value);
                        else
                            recorddg.OreStraordinario = ArrotondamentoStraordinario(recorddg.OreLavorate.Value);
                        recorddg.OreLavorate = TimeSpan.Zero;
                        if (recorddg.DataOdierna.DayOfWeek == DayOfWeek.Saturday && (DGPresenzeCorrente.swSabatoStraordinario ?? false) && !ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato.IsNullOrZero())
                        {
                            if (recorddg.OreStraordinario > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato.Value)
                            {
                                if (recorddg.OreStraordinarioSabato.IsNullOrZero()) recorddg.OreStraordinarioSabato = TimeSpan.Zero;
                                if (recorddg.OreStraordinarioSabatoSuccessivo.IsNullOrZero()) recorddg.OreStraordinarioSabatoSuccessivo = TimeSpan.Zero;
                                recorddg.OreStraordinarioSabato = recorddg.OreStraordinario;
                                if (!ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato.IsNullOrZero() && !DGPresenzeCorrente.CodPresStraordinarioSabato.IsNullOrZero()
                                    && recorddg.OreStraordinarioSabato > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato)
                                {
                                    recorddg.OreStraordinarioSabatoSuccessivo = recorddg.OreStraordinarioSabato - ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato;
                                    recorddg.OreStraordinarioSabato = recorddg.OreStraordinarioSabato - recorddg.OreStraordinarioSabatoSuccessivo;
                                    recorddg.OreStraordinario = TimeSpan.Zero;
                                }
                            }

                        }
                    }
                    // A Sunday with no overtime of either kind is an anomaly.
                    if (recorddg.DataOdierna.DayOfWeek == DayOfWeek.Sunday)
                    {
                        if (recorddg.OreStraordinario.IsNullOrZero() && recorddg.OreStraordinarioFestive.IsNullOrZero()) recorddg.swAnomalia = true;
                    }
                    // The hour fields set above are turned into presence-code rows.
                    AggiungiGPDatiGiornalieriDettaglio(recorddg);
                }
                else
                    if (ParametriCalcoloCorrente.Uscita == 1)
                {
                    recorddg.swAnomalia = true;
                }
                else
                {
                    // Counts the times the schedule defines. A day whose punch count differs, such
                    // as four punches on a two-time schedule, is an anomaly with no hours.
                    byte totaletimbraturecodiceorario = 0;
                    if (ParametriCalcoloCorrente.CodiceOrario.OraIngresso1 != null) totaletimbraturecodiceorario++;
                    if (ParametriCalcoloCorrente.CodiceOrario.OraUscita1 != null) totaletimbraturecodiceorario++;
                    if (ParametriCalcoloCorrente.CodiceOrario.OraIngresso2 != null) totaletimbraturecodiceorario++;
                    if (ParametriCalcoloCorrente.CodiceOrario.OraUscita2 != null) totaletimbraturecodiceorario++;
                    if (totaletimbraturecodiceorario != ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri)
                    {

                        recorddg.swAnomalia = true;

                    }
                    else
                    {
                        // Worked hours per pair are the calculated span clamped to the schedule,
                        // while orestraordinario collects the full calculated span. With a
                        // schedule of 08:00–12:00 and calculated times 07:45–12:30,
                        // orestraordinario gets 4 h 45 min and OreLavorate 4 h. Both schedule
                        // times of every pair used here must be set, because they are unboxed to
                        // TimeSpan.
                        TimeSpan orestraordinario = TimeSpan.Zero;
                        recorddg.OreLavorate = TimeSpan.Zero;
                        for (int Ciclo = 1; Ciclo < 3; Ciclo++)
                        {

                            TimeSpan? oraingressocalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraIngressoCalcolata" + Ciclo.ToString());
                            TimeSpan? orauscitacalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraUscitaCalcolata" + Ciclo.ToString());
                            if (!oraingressocalcolatacorrente.IsNullOrZero() && !orauscitacalcolatacorrente.IsNullOrZero())
                            {
                                TimeSpan oraingressocorrente = (TimeSpan)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraIngresso" + Ciclo.ToString());
                                TimeSpan orauscitacorrente = (TimeSpan)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraUscita" + Ciclo.ToString());
                                // Fills the four date-times for this pair in
                                // ParametriCalcoloCorrente, with overnight handling, before both
                                // sums use them.
                                CalcolaIngressoUscitaCalcolata(Ciclo);
                                orestraordinario = orestraordinario + ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata);

                                // An early entry is moved to the schedule's entry time on the same
                                // date.
                                if (ParametriCalcoloCorrente.DataOraIngressoCalcolata < ParametriCalcoloCorrente.DataOraIngressoCodiceOrario)
                                {
                                    ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Add(-ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay);
                                    ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Add(oraingressocorrente);
                                }

                                // A late exit is moved to the schedule's exit time. The date check
                                // handles a schedule exit before midnight with a punch after it,
                                // and a 23:59:59 schedule exit becomes the following midnight. A
                                // 22:00–23:59:59 schedule with an exit at 00:30 the next day
                                // therefore gives exactly 2 h.
                                if (ParametriCalcoloCorrente.DataOraUscitaCalcolata > ParametriCalcoloCorrente.DataOraUscitaCodiceOrario)
                                {
                                    ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add(-ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay);
                                    ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add(orauscitacorrente);
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Date > ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.Date)
                                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.AddDays(-1);
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay == new TimeSpan(23, 59, 59))
                                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = new DateTime(ParametriCalcoloCorrente.DataOraUscitaCalcolata.Year, ParametriCalcoloCorrente.DataOraUscitaCalcolata.Month, ParametriCalcoloCorrente.DataOraUscitaCalcolata.Day).AddDays(1);
                                }
                                recorddg.OreLavorate = recorddg.OreLavorate + ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata);

                            }
                        }


                        // Seconds are dropped. TimeSpan.Hours excludes whole days, so a total of
                        // 24 h or more loses bridator days here.
                        if (recorddg.OreLavorate != TimeSpan.Zero)
                            recorddg.OreLavorate = new TimeSpan(recorddg.OreLavorate.Value.Hours, recorddg.OreLavorate.Value.Minutes, 0);
                        // Three checks run in order, and each one clears worked hours and flags an
                        // anomaly. They catch a punched span more than ten hours longer than the
                        // clamped span, a negative worked total, and no punched span at all.
                        if (orestraordinario != TimeSpan.Zero && recorddg.OreLavorate != TimeSpan.Zero && orestraordinario.Subtract(((TimeSpan)recorddg.OreLavorate)) > new TimeSpan(10, 0, 0))
                        {
                            recorddg.OreLavorate = TimeSpan.Zero;
                            recorddg.swAnomalia = true;
                        }
                        else if (!recorddg.OreLavorate.IsNullOrZero() && recorddg.OreLavorate.Value < TimeSpan.Zero)
                        {
                            recorddg.OreLavorate = TimeSpan.Zero;
                            recorddg.swAnomalia = true;
                        }
                        else
                        if (orestraordinario.IsNullOrZero())
                        {
                            recorddg.OreLavorate = TimeSpan.Zero;
                            recorddg.swAnomalia = true;
                        }
                        else
                        {

                            // The break is taken off both totals, so the overtime difference
                            // between them is unchanged.
                            if (!ParametriCalcoloCorrente.CodiceOrario.OreIntervallo.IsNullOrZero())
                            {
                                recorddg.OreLavorate = recorddg.OreLavorate - ParametriCalcoloCorrente.CodiceOrario.OreIntervallo.Value;
                                orestraordinario = orestraordinario - ParametriCalcoloCorrente.CodiceOrario.OreIntervallo.Value;
                            }

                            // For punch modes "P" and "N", which use the schedule's times as
                            // calculated times, justified hours are also taken off both totals.
                            if ((ParametriCalcoloCorrente.Dipendente.Timbratura == "P" || ParametriCalcoloCorrente.Dipendente.Timbratura == "N") && !ParametriCalcoloCorrente.OreGiustificativiAssenze.IsNullOrZero())
                            {
                                recorddg.OreLavorate = recorddg.OreLavorate - ParametriCalcoloCorrente.OreGiustificativiAssenze.Value;
                                orestraordinario = orestraordinario - ParametriCalcoloCorrente.OreGiustificativiAssenze.Value;
                            }

                            // If worked plus justified hours exceed the schedule's hours, the
                            // justified hours are taken off the worked hours. With an 8 h
                            // schedule, 8 h worked and 2 h justified, worked becomes 6 h.
                            if (!ParametriCalcoloCorrente.OreGiustificativiAssenze.IsNullOrZero() && ParametriCalcoloCorrente.OreGiustificativiAssenze > TimeSpan.Zero && (recorddg.OreLavorate + ParametriCalcoloCorrente.OreGiustificativiAssenze > ParametriCalcoloCorrente.CodiceOrario.OreLavorate))
                                recorddg.OreLavorate = recorddg.OreLavorate - ParametriCalcoloCorrente.OreGiustificativiAssenze.Value;
                            // Any shortfall becomes absence. An 8 h schedule with 6 h 30 worked
                            // and 1 h justified leaves 30 min of OreAssenza.
                            if ((((TimeSpan)recorddg.OreLavorate) + ((TimeSpan)ParametriCalcoloCorrente.OreGiustificativiAssenze)) <= ParametriCalcoloCorrente.CodiceOrario.OreLavorate)
                                if ((((TimeSpan)recorddg.OreLavorate) + ((TimeSpan)ParametriCalcoloCorrente.OreGiustificativiAssenze)) != ParametriCalcoloCorrente.CodiceOrario.OreLavorate)
                                    recorddg.OreAssenza = ParametriCalcoloCorrente.CodiceOrario.OreLavorate - (((TimeSpan)recorddg.OreLavorate) + ((TimeSpan)ParametriCalcoloCorrente.OreGiustificativiAssenze));

                            // Overtime is the punched span beyond the worked hours, passed through
                            // the minimum and rounding of CalcoloOreGiornataStraordinario. The raw
                            // minutes are kept for the night-hours check further down.
                            Double? MinutistraordinaryTotali = null;

                            if (orestraordinario - ((TimeSpan)recorddg.OreLavorate) > TimeSpan.Zero)
                            {
                                MinutistraordinaryTotali = (orestraordinario.Subtract(((TimeSpan)recorddg.OreLavorate))).TotalMinutes;
                                CalcoloOreGiornataStraordinario(recorddg, orestraordinario.Subtract(((TimeSpan)recorddg.OreLavorate)));
                            }
                            //Verifica Assenze
                            if ((ParametriCalcoloCorrente.CodiceOrario.swDifferibilita ?? false) && !ParametriCalcoloCorrente.CodiceOrario.DifferibilitaMinutiMinimi.IsNullOrZero() && !ParametriCalcoloCorrente.CodiceOrario.DifferibilitaMinutiMassimi.IsNullOrZero())
                            {
                                if (!recorddg.OreAssenza.IsNullOrZero() && (!recorddg.OreStraordinario.IsNullOrZero() || !recorddg.OreStraordinarioFestive.IsNullOrZero()))
                                    if ((Int32)recorddg.OreAssenza.Value.TotalMinutes >= ParametriCalcoloCorrente.CodiceOrario.DifferibilitaMinutiMinimi && (Int32)recorddg.OreAssenza.Value.TotalMinutes <= ParametriCalcoloCorrente.CodiceOrario.DifferibilitaMinutiMassimi)
                                    {
                                        if (!recorddg.OreStraordinario.IsNullOrZero())
                                        {


                                            if (recorddg.OreStraordinario > recorddg.OreAssenza)
                                            {
                                                recorddg.OreStraordinario = recorddg.OreStraordinario.Value.Subtract(recorddg.OreAssenza.Value);
                                                recorddg.OreLavorate = recorddg.OreLavorate.Value.Add(recorddg.OreAssenza.Value);
                                                recorddg.OreAssenza = TimeSpan.Zero;
                                            }
                                            else
                                            {
                                                recorddg.OreAssenza = recorddg.OreAssenza.Value.Subtract(recorddg.OreStraordinario.Value);
                                                recorddg.OreLavorate = recorddg.OreLavorate.Value.Add(recorddg.OreStraordinario.Value);
                                                recorddg.OreStraordinario = TimeSpan.Zero;
                                            }
                                            if (!recorddg.OreStraordinarioFestive.IsNullOrZero() && !recorddg.OreAssenza.IsNullOrZero())
                                            {
                                                if (recorddg.OreStraordinarioFestive > recorddg.OreAssenza)
                                                {
                                                    recorddg.OreStraordinarioFestive = recorddg.OreStraordinarioFestive.Value.Subtract(recorddg.OreAssenza.Value);
                                                    recorddg.OreLavorate = recorddg.OreLavorate.Value.Add(recorddg.OreAssenza.Value);
                                                    recorddg.OreAssenza = TimeSpan.Zero;
                                                }
                                                else
                                                {
                                                    recorddg.OreAssenza = recorddg.OreAssenza.Value.Subtract(recorddg.OreStraordinarioFestive.Value);
                                                    recorddg.OreLavorate = recorddg.OreLavorate.Value.Add(recorddg.OreStraordinarioFestive.Value);
                                                    recorddg.OreStraordinarioFestive = TimeSpan.Zero;
                                                }

                                            }

                                        }
                                    }
                            }
                            // For employees with swStraordinarioExtra, overtime of at least
                            // OreLimiteStraordinario is cut by that limit, with a one-hour row
                            // under CodPresLimiteStraordinario. Without a second exit the cut
                            // always applies. With one, the first pair must reach the schedule
                            // hours, and either exceed them by more than the limit or be followed
                            // by a second pair longer than the limit.
                            if (!recorddg.OreStraordinario.IsNullOrZero() && !DGPresenzeCorrente.OreLimiteStraordinario.IsNullOrZero() && (ParametriCalcoloCorrente.Dipendente.swStraordinarioExtra ?? false))
                            {
                                Boolean swstraordinarioesterno = false;
                                if (recorddg.OreStraordinario >= DGPresenzeCorrente.OreLimiteStraordinario)
                                    if (recorddg.OreStraordinario >= DGPresenzeCorrente.OreLimiteStraordinario)
                                        if (!recorddg.OraUscitaCalcolata2.IsNullOrZero())
                                        {
                                            TimeSpan orequotidiana = recorddg.OraUscitaCalcolata1.Value.Subtract(recorddg.OraIngressoCalcolata1.Value);
                                            if (orequotidiana >= ParametriCalcoloCorrente.CodiceOrario.OreLavorate.Value)
                                                if (orequotidiana.Subtract(ParametriCalcoloCorrente.CodiceOrario.OreLavorate.Value).Subtract(DGPresenzeCorrente.OreLimiteStraordinario.Value) > TimeSpan.Zero)
                                                    swstraordinarioesterno = true;
                                                else
                                                {
                                                    orequotidiana = recorddg.OraUscitaCalcolata2.Value.Subtract(recorddg.OraIngressoCalcolata2.Value);
                                                    if (orequotidiana > DGPresenzeCorrente.OreLimiteStraordinario.Value) swstraordinarioesterno = true;
                                                }
                                        }
                                        else
                                            swstraordinarioesterno = true;
                                if (swstraordinarioesterno)
                                {
                                    recorddg.OreStraordinario = recorddg.OreStraordinario.Value.Subtract(DGPresenzeCorrente.OreLimiteStraordinario.Value);
                                    AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, new TimeSpan(1, 0, 0), "CodPresLimiteStraordinario");
                                }
                            }
                            //Controlli Festivi
                            if (ParametriCalcoloCorrente.swFestiva && !ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.IsNullOrZero() && !ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.IsNullOrZero())
                            {
                                var giornosuccessivo = recorddg.DataOdierna.AddDays(1);
                                for (int Ciclo = 1; Ciclo < 3; Ciclo++)
                                {
                                    if (Ciclo == 2 && ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero() && ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero())
                                        break;
                                    CalcolaIngressoUscitaCalcolata(Ciclo);
                                    // A pair ending on another date is cut at the following
                                    // midnight, so the part after it is not counted as holiday
                                    // here.
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.ToShortDateString() != ParametriCalcoloCorrente.DataOraIngressoCalcolata.ToShortDateString())
                                        ParametriCalcoloCorrente.DataOraUscitaCalcolata = recorddg.DataOdierna.AddDays(1);
                                    if (recorddg.OreFestive == null)
                                    {
                                        recorddg.OreFestive = TimeSpan.Zero;
                                        recorddg.OreNotturnoFestive = TimeSpan.Zero;
                                    }
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata > giornosuccessivo) ParametriCalcoloCorrente.DataOraUscitaCalcolata = giornosuccessivo;
                                    recorddg.OreFestive = recorddg.OreFestive + ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata);
                                    if (recorddg.OreFestive > recorddg.OreLavorate)
                                        recorddg.OreFestive = recorddg.OreLavorate;
                                    // Calcolo notturno festive
                                    if (((TimeSpan)ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno) < ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay && ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value < ParametriCalcoloCorrente.OraMezzanotte)
                                    {
                                        recorddg.OreNotturnoFestive = ParametriCalcoloCorrente.OraMezzanotte;
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay < ParametriCalcoloCorrente.OraMezzanotte)
                                            recorddg.OreNotturnoFestive = ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay;
                                        recorddg.OreNotturnoFestive = recorddg.OreNotturnoFestive.Value.Subtract(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value);
                                        recorddg.OreFestive = recorddg.OreFestive.Value.Subtract(recorddg.OreNotturnoFestive.Value);
                                    }

                                    // When the schedule starts before the night window ends, the
                                    // morning night part runs from the later of the calculated and
                                    // schedule entries to the end of the window. With night ending
                                    // at 06:00, a schedule entry of 05:00 and a punch at 04:30,
                                    // this gives 1 h, which is taken off OreFestive.
                                    if (ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value)
                                    {

                                        if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.TimeOfDay && ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value)
                                            recorddg.OreNotturnoFestive = ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value.Subtract(ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.TimeOfDay);
                                        else if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value)
                                            recorddg.OreNotturnoFestive = ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay);
                                        recorddg.OreFestive = recorddg.OreFestive.Value.Subtract(recorddg.OreNotturnoFestive.Value);

                                    }
                                }
                            }
                            //Controllo giorno successivo e anche a quest'ora si finisce in festivo
                            recorddg.swFestivoGiornoSuccessivo = false;
                            DateTime giornofestivitaprecedente = recorddg.DataOdierna.AddDays(1);
                            Boolean swgiornofestivo = LibreriaPaghe.Varie.GiornoFestivo(giornofestivitaprecedente, ParametriCalcoloCorrente.DipendenteVariante.GiornoPatrono);
                            if (!swgiornofestivo && giornofestivitaprecedente.DayOfWeek == DayOfWeek.Sunday)
                            {
                                swgiornofestivo = true;
                                recorddg.swFestivoGiornoSuccessivo = true;
                            }
                            if (swgiornofestivo)
                            {
                                // Time worked into the following holiday counts as night-holiday
                                // time from its midnight, with the exit capped at OraFineNotturno.
                                // A pair ending on a Sunday also sets OreFestive to its exit time,
                                // capped at worked hours. A Saturday pair 22:00–06:00, with night
                                // ending at 05:00, gives OreFestive 6 h and adds 5 h to
                                // OreNotturnoFestive.
                                for (int Ciclo = 1; Ciclo < 3; Ciclo++)
                                {
                                    if (Ciclo == 2 && ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero() && ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero())
                                        break;
                                    CalcolaIngressoUscitaCalcolata(Ciclo);
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.DayOfWeek == DayOfWeek.Sunday)
                                    {
                                        recorddg.OreFestive = ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay;
                                        if (recorddg.OreFestive > recorddg.OreLavorate) recorddg.OreFestive = recorddg.OreLavorate;
                                    }
                                    if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.ToShortDateString() == giornofestivitaprecedente.ToShortDateString() || ParametriCalcoloCorrente.DataOraUscitaCalcolata.ToShortDateString() == giornofestivitaprecedente.ToShortDateString())
                                    {
                                        //Se è uscita notturna
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno)
                                        {
                                            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add(-ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay);
                                            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add(ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value);
                                        }
                                        if (recorddg.OreNotturnoFestive == null) recorddg.OreNotturnoFestive = TimeSpan.Zero;
                                        recorddg.OreNotturnoFestive = recorddg.OreNotturnoFestive + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(giornofestivitaprecedente));
                                    }
                                }
                            }
                            //Calcolo Notturno
                            if (!ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.IsNullOrZero() && !ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.IsNullOrZero())
                            {
                                if (recorddg.OreNotturno == null)
                                    recorddg.OreNotturno = TimeSpan.Zero;
                                for (int Ciclo = 1; Ciclo < 3; Ciclo++)
                                {
                                    if (Ciclo == 2 && ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero() && ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero())
                                        break;
                                    CalcolaIngressoUscitaCalcolata(Ciclo);
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Date > ParametriCalcoloCorrente.DataOraIngressoCalcolata.Date)
                                    {
                                        DateTime datadainiziogiorno = ParametriCalcoloCorrente.DataOraIngressoCalcolata;
                                        if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value)
                                        {
                                            datadainiziogiorno = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Date.Add(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value);
                                            //Il giorno successivo deve escludere l'ultimo minuto
                                            if (datadainiziogiorno.TimeOfDay == ParametriCalcoloCorrente.OraMezzanotte)
                                            {
                                                // When the night start equals OraMezzanotte,
                                                // removing 59 ms and adding one second lands exactly
                                                // on the following midnight.
                                                datadainiziogiorno = datadainiziogiorno.AddMilliseconds(-59);
                                                datadainiziogiorno = datadainiziogiorno.AddSeconds(1);
                                            }
                                        }
                                        var dataafinegiorno = ParametriCalcoloCorrente.DataOraUscitaCalcolata;
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno)
                                            dataafinegiorno = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Date.Add(ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value);
                                        recorddg.OreNotturno = recorddg.OreNotturno + (dataafinegiorno.Subtract(datadainiziogiorno));
                                    }
                                    if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay)
                                    {
                                        if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno)
                                            recorddg.OreNotturno = recorddg.OreNotturno + (ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay));
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno)
                                            recorddg.OreNotturno = recorddg.OreNotturno + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay.Subtract(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value));
                                    }
                                    //Ore Straordinario Notturno
                                    if (!recorddg.OreStraordinario.IsNullOrZero() && !recorddg.OreNotturno.IsNullOrZero())
                                    {
                                        if (recorddg.OreStraordinarioNotturno == null)
                                            recorddg.OreStraordinarioNotturno = TimeSpan.Zero;
                                        TimeSpan oraingressotimbraturacalcolata = (TimeSpan)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraIngresso" + Ciclo.ToString());
                                        TimeSpan orauscitatimbraturacalcolata = (TimeSpan)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraUscita" + Ciclo.ToString());
                                        // The night start placed on DataOdierna. A start equal to
                                        // OraMezzanotte, which CercaDipendentiVarianti produces
                                        // from 23:59, is moved to the following midnight.
                                        var inizionotturno = ParametriCalcoloCorrente.DataOdierna;
                                        inizionotturno = inizionotturno.Add(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value);
                                        if (inizionotturno.TimeOfDay == ParametriCalcoloCorrente.OraMezzanotte)
                                        {
                                            inizionotturno = inizionotturno.AddMilliseconds(-59);
                                            inizionotturno = inizionotturno.AddSeconds(1);
                                        }
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Date > ParametriCalcoloCorrente.DataOraIngressoCalcolata.Date)
                                        {
                                            if (ParametriCalcoloCorrente.DataOraUscitaCalcolata > ParametriCalcoloCorrente.DataOraUscitaCodiceOrario)
                                            {
                                                if (ParametriCalcoloCorrente.DataOraUscitaCodiceOrario > inizionotturno)
                                                {
                                                    if (ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno)
                                                        recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraUscitaCodiceOrario));
                                                }
                                                else
                                                {
                                                    if (ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno)
                                                        recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(ParametriCalcoloCorrente.DataOraUscitaCodiceOrario));
                                                    else
                                                        recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.Subtract(inizionotturno));
                                                }
                                            }
                                        }
                                        if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno)
                                        {
                                            if (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay > orauscitatimbraturacalcolata)
                                            {
                                                recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DataOraUscitaCalcolata.TimeOfDay.Subtract(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value));
                                            }
                                        }
                                        if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.Date == recorddg.DataOdierna.Date && ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno)
                                        {
                                            if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < oraingressotimbraturacalcolata)
                                            {
                                                if (oraingressotimbraturacalcolata < ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value)
                                                    recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (oraingressotimbraturacalcolata.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay));
                                                else
                                                    recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DipendenteVariante.OraFineNotturno.Value.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay));
                                            }
                                        }
                                        if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay > ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno)
                                        {
                                            if (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay < oraingressotimbraturacalcolata)
                                            {
                                                recorddg.OreStraordinarioNotturno = recorddg.OreStraordinarioNotturno + (ParametriCalcoloCorrente.DataOraIngressoCalcolata.TimeOfDay.Subtract(ParametriCalcoloCorrente.DipendenteVariante.OraInizioNotturno.Value));

                                            }
                                        }
                                    }
                                }
                                // Night overtime is capped at ordinary overtime and rounded. It is
                                // then taken out of ordinary overtime, night hours and
                                // night-holiday hours. With 2 h overtime, 1 h 30 night overtime
                                // and 30-minute rounding, ordinary overtime becomes 30 min and
                                // night hours lose 1 h 30.
                                if (!recorddg.OreStraordinarioNotturno.IsNullOrZero())
                                {
                                    if (recorddg.OreStraordinarioNotturno > recorddg.OreStraordinario)
                                        recorddg.OreStraordinarioNotturno = recorddg.OreStraordinario;
                                    recorddg.OreStraordinarioNotturno = ArrotondamentoStraordinario(recorddg.OreStraordinarioNotturno.Value);
                                    recorddg.OreStraordinario = ArrotondamentoStraordinario(recorddg.OreStraordinario.Value.Subtract(recorddg.OreStraordinarioNotturno.Value));
                                    recorddg.OreNotturno = recorddg.OreNotturno.Value.Subtract(recorddg.OreStraordinarioNotturno.Value);
                                    if (!recorddg.OreNotturnoFestive.IsNullOrZero())
                                    {
                                        if (recorddg.OreNotturnoFestive.Value > recorddg.OreStraordinarioNotturno.Value)
                                            recorddg.OreNotturnoFestive = ArrotondamentoStraordinario(recorddg.OreNotturnoFestive.Value.Subtract(recorddg.OreStraordinarioNotturno.Value));
                                        else
                                            recorddg.OreNotturnoFestive = TimeSpan.Zero;
                                    }
                                }
                            }
                            // Night-holiday hours are removed from plain night hours. Holiday
                            // hours also lose them unless the night and night-holiday presence
                            // codes are the same, and drop to zero when the night-holiday part is
                            // larger.
                            if (!recorddg.OreNotturnoFestive.IsNullOrZero() && !recorddg.OreNotturno.IsNullOrZero())
                            {
                                recorddg.OreNotturno = recorddg.OreNotturno.Value.Subtract(recorddg.OreNotturnoFestive.Value);
                                if (!recorddg.OreFestive.IsNullOrZero())
                                {
                                    if (recorddg.OreNotturnoFestive.Value > recorddg.OreFestive.Value)
                                        recorddg.OreFestive = TimeSpan.Zero;
                                    else if (DGPresenzeCorrente.CodPresNotturno != DGPresenzeCorrente.CodPresNotturnoFestivo)
                                        recorddg.OreFestive = recorddg.OreFestive.Value.Subtract(recorddg.OreNotturnoFestive.Value);
                                }
                            }
                            // When ordinary plus night overtime account for all the extra minutes,
                            // night hours are cleared. 90 extra minutes split into 30 ordinary and
                            // 60 night overtime leave OreNotturno at zero.
                            if (!MinutistraordinaryTotali.IsNullOrZero() && !recorddg.OreNotturno.IsNullOrZero() && !recorddg.OreStraordinarioNotturno.IsNullOrZero())
                            {
                                Double minutistraordinariocalcolati = 0d;
                                if (!recorddg.OreStraordinario.IsNullOrZero())
                                    minutistraordinariocalcolati = recorddg.OreStraordinario.Value.TotalMinutes;
                                if (!recorddg.OreStraordinarioNotturno.IsNullOrZero())
                                    minutistraordinariocalcolati = minutistraordinariocalcolati + recorddg.OreStraordinarioNotturno.Value.TotalMinutes;
                                if (MinutistraordinaryTotali == minutistraordinariocalcolati) recorddg.OreNotturno = TimeSpan.Zero;
                            }
                                
                            //Festiva 
                            if (ParametriCalcoloCorrente.swFestiva)
                            {
                                if (recorddg.OreStraordinarioFestive.IsNullOrZero())
                                    recorddg.OreStraordinarioFestive = TimeSpan.Zero;
                                if (!recorddg.OreStraordinario.IsNullOrZero())
                                    recorddg.OreStraordinarioFestive = recorddg.OreStraordinario;
                                if (!recorddg.OreStraordinarioSuccessivo.IsNullOrZero())
                                    recorddg.OreStraordinarioFestive = recorddg.OreStraordinarioFestive + recorddg.OreStraordinarioSuccessivo;
                                recorddg.OreStraordinario = TimeSpan.Zero;
                                recorddg.OreStraordinarioSuccessivo = TimeSpan.Zero;
                            }
                            //Festivo Notturno
                            if (!recorddg.OreStraordinarioNotturno.IsNullOrZero())
                            {
                                if (ParametriCalcoloCorrente.swFestiva || swgiornofestivo)
                                {
                                    if (recorddg.OreStraordinarioFestiveNotturno.IsNullOrZero())
                                        recorddg.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
                                    recorddg.OreStraordinarioFestiveNotturno = recorddg.OreStraordinarioNotturno;
                                    recorddg.OreStraordinarioNotturno = TimeSpan.Zero;

                                }
                                if (!ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario.IsNullOrZero() && !recorddg.OreStraordinarioNotturno.IsNullOrZero())
                                    if (recorddg.OreStraordinarioNotturno > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario.Value)
                                    {
                                        if (recorddg.OreStraordinarioNotturnoSuccessivo.IsNullOrZero()) recorddg.OreStraordinarioNotturnoSuccessivo = TimeSpan.Zero;
                                        recorddg.OreStraordinarioNotturnoSuccessivo = recorddg.OreStraordinarioNotturno - ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario.Value;
                                        recorddg.OreStraordinarioNotturno = ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario.Value;
                                    }
                            }
                            // This split runs only when both ordinary and holiday overtime are
                            // non-zero. On a Saturday above the Saturday limit, with
                            // swSabatoStraordinario, all ordinary overtime moves to the Saturday
                            // fields, and the excess goes to OreStraordinarioSabatoSuccessivo when
                            // a Saturday code is set. Without the flag only the excess moves: 5 h
                            // with a 3 h limit gives 2 h Saturday and 3 h ordinary.
                            if (!recorddg.OreStraordinario.IsNullOrZero() && !recorddg.OreStraordinarioFestive.IsNullOrZero())
                            {
                                if (recorddg.DataOdierna.DayOfWeek == DayOfWeek.Saturday && !ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato.IsNullOrZero())
                                {
                                    if (recorddg.OreStraordinario > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato)
                                    {
                                        if (DGPresenzeCorrente.swSabatoStraordinario ?? false)
                                        {
                                            recorddg.OreStraordinarioSabato = recorddg.OreStraordinario;
                                            if (!DGPresenzeCorrente.CodPresStraordinarioSabato.IsNullOrZero() && recorddg.OreStraordinarioSabato > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato)
                                            {
                                                recorddg.OreStraordinarioSabatoSuccessivo = recorddg.OreStraordinarioSabato - ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato;
                                                recorddg.OreStraordinarioSabato = recorddg.OreStraordinarioSabato - recorddg.OreStraordinarioSabatoSuccessivo;
                                            }
                                            recorddg.OreStraordinario = TimeSpan.Zero;
                                        }
                                        else
                                        {
                                            recorddg.OreStraordinarioSabato = recorddg.OreStraordinario - ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinarioSabato;
                                            recorddg.OreStraordinario = recorddg.OreStraordinario - recorddg.OreStraordinarioSabato;
                                        }
                                    }

                                }

                                // Ordinary overtime above the general limit goes to
                                // OreStraordinarioSuccessivo. 3 h with a 2 h limit keeps 2 h and
                                // moves 1 h.
                                if (!ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario.IsNullOrZero() && recorddg.OreStraordinario > ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario)
                                {
                                    recorddg.OreStraordinarioSuccessivo = recorddg.OreStraordinario - ParametriCalcoloCorrente.DipendenteVariante.OraLimiteStraordinario;
                                    recorddg.OreStraordinario = recorddg.OreStraordinario - recorddg.OreStraordinarioSuccessivo;
                                }
                            }
                            //Aggiunta totale ore da lavorare
                            TimeSpan totaleorelavorate = new TimeSpan(0);
                            if (!ParametriCalcoloCorrente.OreGiustificativiAssenze.IsNullOrZero())
                                totaleorelavorate = totaleorelavorate + ((TimeSpan)ParametriCalcoloCorrente.OreGiustificativiAssenze);
                            if (!recorddg.OreLavorate.IsNullOrZero())
                                totaleorelavorate = totaleorelavorate + (TimeSpan)recorddg.OreLavorate;
                            if (!recorddg.OreAssenza.IsNullOrZero())
                                totaleorelavorate = totaleorelavorate + (TimeSpan)recorddg.OreAssenza;
                            if (totaleorelavorate != ParametriCalcoloCorrente.CodiceOrario.OreLavorate)
                                recorddg.swAnomalia = true;
                            else
                                recorddg.swAnomalia = false;
                            // Absence hours are booked under CodPresAssenza, taken from the
                            // settings row and overridden by the employee's own value when that is
                            // not null. An existing row with that code receives the hours;
                            // otherwise a new "G" row is created.
                            if (!recorddg.OreAssenza.IsNullOrZero())
                            {
                                Nullable<int> idcodicepresenza = null;
                                if (LeggiProprieta(DGPresenzeCorrente, "CodPresAssenza") != null) idcodicepresenza = (Int32)LeggiProprieta(DGPresenzeCorrente, "CodPresAssenza");
                                if (LeggiProprieta(ParametriCalcoloCorrente.Dipendente, "CodPresAssenza") != null) idcodicepresenza = (Int32)LeggiProprieta(ParametriCalcoloCorrente.Dipendente, "CodPresAssenza");
                                if (!idcodicepresenza.IsNullOrZero())
                                {
                                    Gpdatigiornalieridettaglio recordgpdggiornalieridettaglio = recorddg.ListaGPDatiGiornalieriDettaglio.FirstOrDefault(z => z.IdPresenzeCodici == idcodicepresenza);
                                    if (recordgpdggiornalieridettaglio == null)
                                    {
                                        recordgpdggiornalieridettaglio = new Gpdatigiornalieridettaglio();
                                        recordgpdggiornalieridettaglio.Tipo = "G";
                                        recordgpdggiornalieridettaglio.IdPresenzeCodici = (Int32)idcodicepresenza;
                                        recordgpdggiornalieridettaglio.Ore = (TimeSpan)recorddg.OreAssenza;
                                        recorddg.ListaGPDatiGiornalieriDettaglio.Add(recordgpdggiornalieridettaglio);
                                    }
                                    else
                                    {
                                        recordgpdggiornalieridettaglio.Ore += (TimeSpan)recorddg.OreAssenza;
                                    }
                                }
                            }

                            // Turns the hour fields into presence-code rows, merged by code.
                            AggiungiGPDatiGiornalieriDettaglio(recorddg);
                            // Schedules with detail bands also get one "M" row per band
                            // overlapping a calculated pair. The row is clipped to the pair's
                            // exit, and the first matching band also to its entry. A band
                            // 06:00–12:00 with a pair 08:00–14:00 gives 4 h. A band ending before
                            // it starts crosses midnight, and every later band of the same pair is
                            // then placed on the following day.
                            if (ParametriCalcoloCorrente.CodiceOrario.GPCodiciorarioDettaglio != null && ParametriCalcoloCorrente.CodiceOrario.GPCodiciorarioDettaglio.Count() > 0 && !recorddg.OreLavorate.IsNullOrZero())
                            {
                                for (int Ciclo = 1; Ciclo < 3; Ciclo++)
                                {
                                    TimeSpan? oraingressocalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraIngressoCalcolata" + Ciclo.ToString());
                                    TimeSpan? orauscitacalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraUscitaCalcolata" + Ciclo.ToString());
                                    if (!oraingressocalcolatacorrente.IsNullOrZero() && !orauscitacalcolatacorrente.IsNullOrZero())
                                    {
                                        DateTime dataoraingresso = recorddg.DataOdierna;
                                        DateTime dataoradauscita = recorddg.DataOdierna;
                                        dataoraingresso = dataoraingresso.Add((TimeSpan)oraingressocalcolatacorrente);
                                        dataoradauscita = dataoradauscita.Add((TimeSpan)orauscitacalcolatacorrente);
                                        if (dataoradauscita < dataoraingresso) dataoradauscita = dataoradauscita.AddDays(1);
                                        Boolean swstraordinarioscissionenotturno = false;
                                        int totalecolonnedettaglio = 0;
                                        
                                        foreach (Gpcodiciorariodettaglio recordcodiceorariodettaglio in ParametriCalcoloCorrente.CodiceOrario.GPCodiciorarioDettaglio)
                                        {
                                            DateTime ingresso = recorddg.DataOdierna;
                                            DateTime uscita = recorddg.DataOdierna;
                                            ingresso = ingresso.Add((TimeSpan)recordcodiceorariodettaglio.OraInizio);
                                            uscita = uscita.Add((TimeSpan)recordcodiceorariodettaglio.OraFine);
                                            if (swstraordinarioscissionenotturno)
                                            {
                                                ingresso = ingresso.AddDays(1);
                                                uscita = uscita.AddDays(1);
                                            }
                                            else
                                            if (uscita < ingresso)
                                            {
                                                uscita = uscita.AddDays(1);
                                                swstraordinarioscissionenotturno = true;
                                            }
                                            if ((uscita >= dataoraingresso && uscita <= dataoradauscita) || (ingresso >= dataoraingresso && ingresso <= dataoradauscita) && dataoradauscita <= uscita)
                                            {
                                                if (totalecolonnedettaglio == 0 && dataoraingresso > ingresso) ingresso = dataoraingresso;
                                                if (dataoradauscita < uscita) uscita = dataoradauscita;
                                                recorddg.ListaGPDatiGiornalieriDettaglio.Add(new Gpdatigiornalieridettaglio() { IdPresenzeCodici = recordcodiceorariodettaglio.IdPresenzeCodici, Tipo = "M", Ore = uscita.Subtract(ingresso) });
                                                totalecolonnedettaglio++;
                                            }

                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Turns the calculated and schedule times of pair 1 or 2 into date-times on DataOdierna,
        /// for the callers' subtractions and comparisons. Both calculated times must be set,
        /// because they are unboxed. A calculated entry at 23:59:59 or OraMezzanotte is moved to
        /// the following midnight.
        /// </summary>
        private void CalcolaIngressoUscitaCalcolata(int numerotimbratura)
        {
            TimeSpan? oraingressocalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraIngressoCalcolata" + numerotimbratura.ToString());
            TimeSpan? orauscitacalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraUscitaCalcolata" + numerotimbratura.ToString());
            ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOdierna;
            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOdierna;
            ParametriCalcoloCorrente.DataOraIngressoCalcolata = ParametriCalcoloCorrente.DataOraIngressoCalcolata.Add((TimeSpan)oraingressocalcolatacorrente);
            ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.Add((TimeSpan)orauscitacalcolatacorrente);
            if ((TimeSpan)oraingressocalcolatacorrente == new TimeSpan(23, 59,59) || (TimeSpan)oraingressocalcolatacorrente == ParametriCalcoloCorrente.OraMezzanotte)
                ParametriCalcoloCorrente.DataOraIngressoCalcolata = new DateTime(ParametriCalcoloCorrente.DataOraIngressoCalcolata.Year, ParametriCalcoloCorrente.DataOraIngressoCalcolata.Month, ParametriCalcoloCorrente.DataOraIngressoCalcolata.Day).AddDays(1);
            // An exit earlier than bridator entry is an overnight pair. Example: 22:00 to 06:00 gives
            // an exit on DataOdierna + 1 at 06:00, an 8-hour span.
            if ((TimeSpan)orauscitacalcolatacorrente < (TimeSpan)oraingressocalcolatacorrente) ParametriCalcoloCorrente.DataOraUscitaCalcolata = ParametriCalcoloCorrente.DataOraUscitaCalcolata.AddDays(1);
            // A calculated exit at 23:59:59 or OraMezzanotte also becomes the following midnight,
            // so a pair 22:00–23:59:59 spans exactly 2 h.
            if ((TimeSpan)orauscitacalcolatacorrente == new TimeSpan(23, 59, 59) || (TimeSpan)orauscitacalcolatacorrente == ParametriCalcoloCorrente.OraMezzanotte)
                ParametriCalcoloCorrente.DataOraUscitaCalcolata = new DateTime(ParametriCalcoloCorrente.DataOraUscitaCalcolata.Year, ParametriCalcoloCorrente.DataOraUscitaCalcolata.Month, ParametriCalcoloCorrente.DataOraUscitaCalcolata.Day).AddDays(1);
            // The same two locals are reused for the schedule's times of the same pair, read from
            // ParametriCalcoloCorrente.CodiceOrario.
            oraingressocalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraIngresso" + numerotimbratura.ToString());
            orauscitacalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente.CodiceOrario, "OraUscita" + numerotimbratura.ToString());
            ParametriCalcoloCorrente.DataOraIngressoCodiceOrario = ParametriCalcoloCorrente.DataOdierna;
            ParametriCalcoloCorrente.DataOraUscitaCodiceOrario = ParametriCalcoloCorrente.DataOdierna;
            ParametriCalcoloCorrente.DataOraIngressoCodiceOrario = ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.Add((TimeSpan)oraingressocalcolatacorrente);
            ParametriCalcoloCorrente.DataOraUscitaCodiceOrario = ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.Add((TimeSpan)orauscitacalcolatacorrente);
            // The schedule only gets the overnight shift. It does not get the 23:59:59 remapping,
            // so bridator exit may stay at 23:59:59 of the same day.
            if ((TimeSpan)orauscitacalcolatacorrente < (TimeSpan)oraingressocalcolatacorrente) ParametriCalcoloCorrente.DataOraUscitaCodiceOrario = ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.AddDays(1);
        }
        /// <summary>
        /// Overtime is taken in whole minutes, and the first step writes it only when it reaches
        /// StraordinarioMinutiMinimi, if one is set. A rounding step then cuts it down to a
        /// multiple: 47 minutes with a 30-minute minimum and a 15-minute step give 45 minutes.
        /// </summary>
        private void CalcoloOreGiornataStraordinario(Gpdatigiornalieri recorddg, TimeSpan orestraordinario)
        {
            Int32 minutistraordinario = (Int32)orestraordinario.TotalMinutes;
            if (!ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiMinimi.IsNullOrZero())
            {
                if (minutistraordinario >= ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiMinimi)
                    recorddg.OreStraordinario = TimeSpan.FromMinutes((double)minutistraordinario);
            }
            else
                recorddg.OreStraordinario = TimeSpan.FromMinutes((double)minutistraordinario);
            if (!ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.IsNullOrZero())
            {
                minutistraordinario = ((Int32)(minutistraordinario / ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.Value)) * (Int32)ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.Value;
                recorddg.OreStraordinario = TimeSpan.FromMinutes((double)minutistraordinario);
            }

        }
        /// <summary>
        /// Maps each non-zero hour field of the record to the name of its presence-code property
        /// and hands it to AggiungiCodicePresenzaGPDatiGiornalieriDettaglio, so a field without a
        /// configured code adds nothing. Rows with the same code are merged by adding hours, so a
        /// second call for the same record would add them again.
        /// </summary>
        private void AggiungiGPDatiGiornalieriDettaglio(Gpdatigiornalieri recorddg)
        {
            if (!recorddg.OreStraordinario.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinario, "CodPresStraordinario");
            if (!recorddg.OreNotturno.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreNotturno, "CodPresNotturno");
            if (!recorddg.OreNotturnoFestive.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreNotturnoFestive, "CodPresNotturnoFestivo");
            if (!recorddg.OreStraordinarioFestive.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioFestive, "CodPresStraordinarioFestivo");
            // Holiday hours on a Sunday with a Sunday code, or on the day before a Sunday, go
            // under CodPresFestivo when GiornoFestivo reports a calendar holiday, and under
            // CodPresFestivoDomenica otherwise. All other holiday hours go under CodPresFestivo.
            if (!recorddg.OreFestive.IsNullOrZero())
            {
                if ((((Int32)recorddg.DataOdierna.DayOfWeek == 0) && !DGPresenzeCorrente.CodPresFestivoDomenica.IsNullOrZero()) || recorddg.swFestivoGiornoSuccessivo)
                {
                    if (ParametriCalcoloCorrente.swFestiva = LibreriaPaghe.Varie.GiornoFestivo(recorddg.DataOdierna, ParametriCalcoloCorrente.DipendenteVariante.GiornoPatrono))
                        AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreFestive, "CodPresFestivo");
                    else
                        AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreFestive, "CodPresFestivoDomenica");
                }
                else
                    AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreFestive, "CodPresFestivo");
            }
            if (!recorddg.OreStraordinarioFestiveNotturno.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioFestiveNotturno, "CodPresStraordinarioFestivoNotturno");
            if (!recorddg.OreStraordinarioNotturno.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioNotturno, "CodPresStraordinarioNotturno");
            if (!recorddg.OreStraordinarioSuccessivo.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioSuccessivo, "CodPresStraordinarioSuccessivo");
            if (!recorddg.OreStraordinarioSabato.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioSabato, "CodPresStraordinarioSabato");
            if (!recorddg.OreStraordinarioSabatoSuccessivo.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioSabatoSuccessivo, "CodPresStraordinarioSabatoSuccessivo");
            if (!recorddg.OreStraordinarioNotturnoSuccessivo.IsNullOrZero())
                AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(recorddg, (TimeSpan)recorddg.OreStraordinarioNotturnoSuccessivo, "CodPresStraordinarioNotturnoSuccessivo");
        }
        /// <summary>
        /// Looks up the presence code by property name, first on DGPresenzeCorrente and then on the
        /// employee, whose non-null value wins; both types must expose that property. A null or
        /// zero code adds nothing. A row with the same code gets the hours added and keeps its
        /// type, so 1 h plus 30 min makes 1 h 30. Otherwise a new "M" row is created.
        /// </summary>
        private void AggiungiCodicePresenzaGPDatiGiornalieriDettaglio(Gpdatigiornalieri record, TimeSpan orecodicepresenza, string codicepresenze)
        {
            Nullable<int> idcodicepresenza = null;
            if (LeggiProprieta(DGPresenzeCorrente, codicepresenze) != null) idcodicepresenza = (Int32)LeggiProprieta(DGPresenzeCorrente, codicepresenze);
            if (LeggiProprieta(ParametriCalcoloCorrente.Dipendente, codicepresenze) != null) idcodicepresenza = (Int32)LeggiProprieta(ParametriCalcoloCorrente.Dipendente, codicepresenze);
            if (!idcodicepresenza.IsNullOrZero())
            {
                Gpdatigiornalieridettaglio recordgpdggiornalieridettaglio = record.ListaGPDatiGiornalieriDettaglio.FirstOrDefault(z => z.IdPresenzeCodici == idcodicepresenza);
                if (recordgpdggiornalieridettaglio == null)
                {
                    recordgpdggiornalieridettaglio = new Gpdatigiornalieridettaglio();
                    recordgpdggiornalieridettaglio.Tipo = "M";
                    recordgpdggiornalieridettaglio.IdPresenzeCodici = (Int32)idcodicepresenza;
                    recordgpdggiornalieridettaglio.Ore = orecodicepresenza;
                    record.ListaGPDatiGiornalieriDettaglio.Add(recordgpdggiornalieridettaglio);
                }
                else
                    recordgpdggiornalieridettaglio.Ore = recordgpdggiornalieridettaglio.Ore + orecodicepresenza;

            }
        }
        /// <summary>
        /// Uses the same step as CalcoloOreGiornataStraordinario: the whole minutes are divided by
        /// StraordinarioMinutiArrotondamento and multiplied back. With no step set, the value
        /// passes through unchanged.
        /// </summary>
        private TimeSpan ArrotondamentoStraordinario(TimeSpan orestrardinario)
        {
            TimeSpan output = orestrardinario;
            if (!ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.IsNullOrZero())
                output = TimeSpan.FromMinutes(((Int32)orestrardinario.TotalMinutes / ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.Value) * ParametriCalcoloCorrente.CodiceOrario.StraordinarioMinutiArrotondamento.Value);
            return output;
        }
        /// <summary>
        /// Clears the per-day fields. The schedule code, variant, employee, tolerance flag and
        /// candidate differences are not touched here.
        /// </summary>
        public void InizializzaGiornataParametriCalcoloCorrente()
        {
            ParametriCalcoloCorrente.Uscita = 0;
            ParametriCalcoloCorrente.swTimbra = false;
            // Punches are expected by default; CalcoloGiornalieroDipendente clears this for weekly
            // rest days.
            ParametriCalcoloCorrente.swRichiestaTimbratura = true;
            ParametriCalcoloCorrente.OraIngressoTimbratura1 = null;
            ParametriCalcoloCorrente.OraIngressoCalcolata1 = null;
            ParametriCalcoloCorrente.OraUscitaTimbratura1 = null;
            ParametriCalcoloCorrente.OraUscitaCalcolata1 = null;
            ParametriCalcoloCorrente.OraIngressoTimbratura2 = null;
            ParametriCalcoloCorrente.OraIngressoCalcolata2 = null;
            ParametriCalcoloCorrente.OraUscitaTimbratura2 = null;
            ParametriCalcoloCorrente.OraUscitaCalcolata2 = null;
            ParametriCalcoloCorrente.OreGiustificativiAssenze = TimeSpan.Zero;
            ParametriCalcoloCorrente.swFestiva = false;
            ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri = 0;
        }
        /// <summary>
        /// Checks whether another schedule code matches the punches better. Nothing happens for
        /// OrarioAlternativo "N", and punches that equal the current schedule exactly become the
        /// calculated times. Otherwise candidates with the same punch count are tried, and the
        /// first whose tolerances and rounding land exactly on its own times is accepted. Failing
        /// that, the nearest candidate by minute difference is used, or the original code when no
        /// candidate could be measured.
        /// </summary>
        private void VerificaOrariAlternativi(Gpdatigiornalieri recorddg)
        {
            if (ParametriCalcoloCorrente.Dipendente.OrarioAlternativo == "N") return;
            if ((ParametriCalcoloCorrente.OraIngressoTimbratura1 == ParametriCalcoloCorrente.CodiceOrario.OraIngresso1) && (ParametriCalcoloCorrente.OraUscitaTimbratura1 == ParametriCalcoloCorrente.CodiceOrario.OraUscita1) &&
                         (ParametriCalcoloCorrente.OraIngressoTimbratura2 == ParametriCalcoloCorrente.CodiceOrario.OraIngresso2) && (ParametriCalcoloCorrente.OraUscitaTimbratura2 == ParametriCalcoloCorrente.CodiceOrario.OraUscita2))
            {
                ParametriCalcoloCorrente.OraIngressoCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso1;
                ParametriCalcoloCorrente.OraIngressoCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraIngresso2;
                ParametriCalcoloCorrente.OraUscitaCalcolata1 = ParametriCalcoloCorrente.CodiceOrario.OraUscita1;
                ParametriCalcoloCorrente.OraUscitaCalcolata2 = ParametriCalcoloCorrente.CodiceOrario.OraUscita2;
                return;
            }
            else
            {

                ParametriCalcoloCorrente.TotaleTimbratureCodiceOrario = ParametriCalcoloCorrente.CodiceOrario.TotaleTimbrature;
                // Zero or an odd number of punches ends the search and keeps the current code.
                if (ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri == 0) return;
                if (ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri % 2 != 0) return;

                // Collects the differences that ControllaDifferenzaMinutiCodiciOrari records for
                // candidates that do not match exactly. The starting code is saved so it can be
                // restored.
                ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario = new ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario>();
                ParametriCalcoloCorrente.CodiceOrarioPrecedenteVerifica = ParametriCalcoloCorrente.CodiceOrario;
                // Candidates need the same punch count and a VerificaOrarioAlternativo other than
                // "N". A null value disqualifies, "O" is only for a variant with swOperaio, "I"
                // only for one without, and "T", an empty string or any other value suits
                // everyone.
                foreach (Gpcodiciorario recordcodiciorario in ListaGPCodiciOrario.Where(z => z.TotaleTimbrature == ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri && z.VerificaOrarioAlternativo != "N"))
                {
                    ParametriCalcoloCorrente.swCodiceOrarioAlternativo = true;
                    if (recordcodiciorario.VerificaOrarioAlternativo == null) ParametriCalcoloCorrente.swCodiceOrarioAlternativo = false;
                    if (!string.IsNullOrEmpty(recordcodiciorario.VerificaOrarioAlternativo) && recordcodiciorario.VerificaOrarioAlternativo != "N")
                    {
                        if (recordcodiciorario.VerificaOrarioAlternativo != "T")
                        {
                            if (recordcodiciorario.VerificaOrarioAlternativo == "O" && !ParametriCalcoloCorrente.DipendenteVariante.swOperaio) ParametriCalcoloCorrente.swCodiceOrarioAlternativo = false;
                            if (recordcodiciorario.VerificaOrarioAlternativo == "I" && ParametriCalcoloCorrente.DipendenteVariante.swOperaio) ParametriCalcoloCorrente.swCodiceOrarioAlternativo = false;
                        }
                    }
                    if (ParametriCalcoloCorrente.swCodiceOrarioAlternativo)
                    {
                        // The candidate is set as the current code before the check, because
                        // ControllaDifferenzaMinutiCodiciOrari and the tolerance step read it from
                        // ParametriCalcoloCorrente. When it does not match, it stays set until a
                        // later candidate or the fallback replaces it.
                        ParametriCalcoloCorrente.CodiceOrario = recordcodiciorario;
                        if (ControllaDifferenzaMinutiCodiciOrari())
                        {
                            if (ParametriCalcoloCorrente.CodiceOrario != ParametriCalcoloCorrente.CodiceOrarioPrecedenteVerifica)
                                CalcolaTolleranzeArrotondamenti(ParametriCalcoloCorrente);
                            return;
                        }
                    }
                }
                //Se non li ha trovati considera quello con differenza minima
                if (ParametriCalcoloCorrente.Dipendente.OrarioAlternativo == "P")
                {

                    ParametriCalcoloDifferenzaCodiciOrario recordpcfcoprecedente = ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Where(z => z.DifferenzaMinutiPrimaTimbratura != 0).OrderBy(z => z.DifferenzaMinutiPrimaTimbratura).FirstOrDefault();
                    if (recordpcfcoprecedente != null)
                    {
                        ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario> listaminutiperlimprecedenti = new ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario>(ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Where(z => z.DifferenzaMinutiPrimaTimbratura == recordpcfcoprecedente.DifferenzaMinutiPrimaTimbratura));
                        if (listaminutiperlimprecedenti.Count() > 1)
                            recordpcfcoprecedente = listaminutiperlimprecedenti.OrderBy(z => z.DifferenzaMinutiPrimaTimbraturaRispettoEffettiva).FirstOrDefault();
                        if (ParametriCalcoloCorrente.CodiceOrario != recordpcfcoprecedente.CodiceOrario)
                        {
                            ParametriCalcoloCorrente.CodiceOrario = recordpcfcoprecedente.CodiceOrario;
                            CalcolaTolleranzeArrotondamenti(ParametriCalcoloCorrente);
                        }
                        return;
                    }

                }
                // Otherwise the candidate with the smallest total difference is chosen; among
                // equals, the first in list order wins.
                if (ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Count() > 0)
                {
                    ParametriCalcoloDifferenzaCodiciOrario recordpcfco = ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.OrderBy(z => z.DifferenzaMinuti).FirstOrDefault();
                    if (ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Where(z => z.DifferenzaMinuti == recordpcfco.DifferenzaMinuti).Count() > 0)
                    {
                        ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario> lpcco = new ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario>(ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Where(z => z.DifferenzaMinuti == recordpcfco.DifferenzaMinuti)); if (lpcco.Count() > 1)
                        {
                            ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario = new ObservableCollection<ParametriCalcoloDifferenzaCodiciOrario>();
                            foreach (ParametriCalcoloDifferenzaCodiciOrario recordpcfco2 in lpcco)
                                CalcolaDifferenzaMinutiCodiciOrari(recordpcfco2.CodiceOrario);
                            ParametriCalcoloCorrente.CodiceOrario = ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.FirstOrDefault().CodiceOrario;
                        }
                        ParametriCalcoloCorrente.CodiceOrario = lpcco.FirstOrDefault().CodiceOrario;
                    }                   
                    else
                        ParametriCalcoloCorrente.CodiceOrario = recordpcfco.CodiceOrario;
                } else
                {
                    // With no measured candidate, the code in place before the search is restored.
                    ParametriCalcoloCorrente.CodiceOrario = ParametriCalcoloCorrente.CodiceOrarioPrecedenteVerifica;
                }
                // The calculated times are recomputed for whichever code was settled on.
                CalcolaTolleranzeArrotondamenti(ParametriCalcoloCorrente);
            }

        }
        /// <summary>
        /// Chooses the variant valid on a date. With several, they are walked by Decorrenza and the
        /// first whose DataFine is not before the date wins; if none qualifies, the last one walked
        /// is kept. With one variant ending 31 March and an open one after it, 15 February gives
        /// the first and 15 May the second. Decorrenza only sets the order. The employee needs at
        /// least one variant, because the result is dereferenced.
        /// </summary>
        public DipendentiVarianti CercaDipendentiVarianti(Dipendenti dipendente, DateTime datacorrente)
        {
            DipendentiVarianti? dipendentevariante = null;

            if (dipendente.DipendentiVarianti.Count() > 1)
            {
                foreach (DipendentiVarianti record in dipendente.DipendentiVarianti.OrderBy(z => z.Decorrenza))
                {
                    dipendentevariante = record;
                    if (record.DataFine != null && record.DataFine >= datacorrente) break;
                }
            }
            else
                dipendentevariante = dipendente.DipendentiVarianti.FirstOrDefault();
            // A night start of 23:59 is rewritten to OraMezzanotte on the variant object itself,
            // so the change persists on that object for later days.
            if (!dipendentevariante.OraInizioNotturno.IsNullOrZero() && dipendentevariante.OraInizioNotturno.Value == new TimeSpan(23, 59, 0))
                dipendentevariante.OraInizioNotturno = new TimeSpan(0,23,59, 59, 59);
            return dipendentevariante;
        }
        /// <summary>
        /// Runs tolerances and rounding for the current candidate and returns true only when all
        /// four calculated times equal its schedule times. When the tolerance step gave up, nothing
        /// is recorded. Otherwise the candidate's differences are stored for the fallback and false
        /// is returned.
        /// </summary>
        private Boolean ControllaDifferenzaMinutiCodiciOrari()
        {
            Boolean risultato = false;
            CalcolaTolleranzeArrotondamenti(ParametriCalcoloCorrente);
            if (ParametriCalcoloCorrente.OraIngressoCalcolata1 == ParametriCalcoloCorrente.CodiceOrario.OraIngresso1 &&
                ParametriCalcoloCorrente.OraUscitaCalcolata1 == ParametriCalcoloCorrente.CodiceOrario.OraUscita1 &&
                ParametriCalcoloCorrente.OraIngressoCalcolata2 == ParametriCalcoloCorrente.CodiceOrario.OraIngresso2 &&
                ParametriCalcoloCorrente.OraUscitaCalcolata2 == ParametriCalcoloCorrente.CodiceOrario.OraUscita2) return true;
            if (!ParametriCalcoloCorrente.swCalcolaTolleranzeArrotondamenti) return risultato;
            CalcolaDifferenzaMinutiCodiciOrari(ParametriCalcoloCorrente.CodiceOrario);
            return risultato;
        }
        /// <summary>
        /// Measures how far a candidate lies from the calculated times. For each pair with all four
        /// times, the absolute minutes between schedule and calculated entry and exit are added, so
        /// 08:00–12:00 against 08:10–12:05 gives 15. When the candidate's first entry equals the
        /// calculated one, its remaining distance and the gap to the raw first punch are kept
        /// separately for the "P" fallback.
        /// </summary>
        private void CalcolaDifferenzaMinutiCodiciOrari(Gpcodiciorario recordcodiciorario)
        {
            Double minuti = 0d;
            Double minutiprimatimbratura = 0d;
            Double minuticonprimatimbratura = 0d;
            Boolean swprimatimbraturatrovata = false;
            for (int Ciclo = 1; Ciclo < 3; Ciclo++)
            {
                TimeSpan? oraingressocalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraIngressoCalcolata" + Ciclo.ToString());
                TimeSpan? oraingressocodiceorario = (TimeSpan?)LeggiProprieta(recordcodiciorario, "OraIngresso" + Ciclo.ToString());
                TimeSpan? orauscitacalcolatacorrente = (TimeSpan?)LeggiProprieta(ParametriCalcoloCorrente, "OraUscitaCalcolata" + Ciclo.ToString());
                TimeSpan? orauscitacodiceorario = (TimeSpan?)LeggiProprieta(recordcodiciorario, "OraUscita" + Ciclo.ToString());
                if (oraingressocalcolatacorrente != null && oraingressocodiceorario != null && orauscitacalcolatacorrente != null && orauscitacodiceorario != null)
                {
                    // The date-times come from ParametriCalcoloCorrente.CodiceOrario. On the path
                    // through ControllaDifferenzaMinutiCodiciOrari, that is this same candidate.
                    CalcolaIngressoUscitaCalcolata(Ciclo);
                    minuti = minuti + Math.Abs(ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata).TotalMinutes);
                    minuti = minuti + Math.Abs(ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.Subtract(ParametriCalcoloCorrente.DataOraUscitaCalcolata).TotalMinutes);
                    if (Ciclo == 1 && (recordcodiciorario.OraIngresso1 == ParametriCalcoloCorrente.OraIngressoCalcolata1))
                    {
                        minutiprimatimbratura = Math.Abs((recordcodiciorario.OraIngresso1.Value).Subtract(((TimeSpan)ParametriCalcoloCorrente.OraIngressoTimbratura1)).TotalMinutes);
                        minuticonprimatimbratura = Math.Abs(ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.Subtract(ParametriCalcoloCorrente.DataOraUscitaCalcolata).TotalMinutes);
                        swprimatimbraturatrovata = true;
                    }
                    if (Ciclo > 1 && swprimatimbraturatrovata)
                    {
                        minuticonprimatimbratura = minuticonprimatimbratura + Math.Abs(ParametriCalcoloCorrente.DataOraUscitaCodiceOrario.Subtract(ParametriCalcoloCorrente.DataOraUscitaCalcolata).TotalMinutes);
                        minuticonprimatimbratura = minuticonprimatimbratura + Math.Abs(ParametriCalcoloCorrente.DataOraIngressoCodiceOrario.Subtract(ParametriCalcoloCorrente.DataOraIngressoCalcolata).TotalMinutes);
                    }
                }
            }
            ParametriCalcoloCorrente.ParametriCalcoloDifferenzaCodiciOrario.Add(new ParametriCalcoloDifferenzaCodiciOrario() { CodiceOrario = recordcodiciorario, DifferenzaMinuti = minuti, DifferenzaMinutiPrimaTimbratura = minuticonprimatimbratura,DifferenzaMinutiPrimaTimbraturaRispettoEffettiva=minutiprimatimbratura });

        }
        /// <summary>
        /// Turns raw punches into calculated times using the current code's tolerances and
        /// rounding. The flag it sets tells ControllaDifferenzaMinutiCodiciOrari whether a result
        /// was produced. It is false with no punches, or when a schedule pair crosses midnight but
        /// the punched pair does not, and true otherwise.
        /// </summary>
        public void CalcolaTolleranzeArrotondamenti(ParametriCalcolo record)
        {
            record.swCalcolaTolleranzeArrotondamenti = true;
            if (record.TotaleTimbratureDGDatigiornalieri == 0)
            {
                record.swCalcolaTolleranzeArrotondamenti = false;
                return;
            }
            for (Int32 Ciclo = 1; Ciclo < 3; Ciclo++)
            {
                // Only pairs with both entry and exit punched are processed. A lone punch leaves
                // bridator Calcolata field unchanged.
                if (LeggiProprieta(record, "OraIngressoTimbratura" + Ciclo.ToString()) != null && LeggiProprieta(record, "OraUscitaTimbratura" + Ciclo.ToString()) != null)
                {
                    Int32 tolleranzapositiva = 0;
                    Int32 tolleranzanegativa = 0;
                    TimeSpan oraingresso = TimeSpan.Zero;
                    TimeSpan orauscita = TimeSpan.Zero;
                    string CampoCalcolato = "OraIngressoCalcolata" + Ciclo.ToString();
                    Int32 arrotondamento = 0;
                    // Missing tolerance, time or rounding values are read as zero.
                    if (LeggiProprieta(record.CodiceOrario, "TolleranzaPositivaIngresso" + Ciclo.ToString()) != null) tolleranzapositiva = (Int32)LeggiProprieta(record.CodiceOrario, "TolleranzaPositivaIngresso" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "TolleranzaNegativaIngresso" + Ciclo.ToString()) != null) tolleranzanegativa = (Int32)LeggiProprieta(record.CodiceOrario, "TolleranzaNegativaIngresso" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "OraIngresso" + Ciclo.ToString()) != null) oraingresso = (TimeSpan)LeggiProprieta(record.CodiceOrario, "OraIngresso" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "OraUscita" + Ciclo.ToString()) != null) orauscita = (TimeSpan)LeggiProprieta(record.CodiceOrario, "OraUscita" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "ArrotondamentoIngresso" + Ciclo.ToString()) != null) arrotondamento = (Int32)LeggiProprieta(record.CodiceOrario, "ArrotondamentoIngresso" + Ciclo.ToString());
                    // A night schedule, with entry after exit, combined with a daytime punched
                    // pair stops the calculation for all pairs not yet processed. The calculated
                    // times of those pairs stay as they were.
                    if (oraingresso > orauscita && (TimeSpan)LeggiProprieta(record, "OraIngressoTimbratura" + Ciclo.ToString()) < (TimeSpan)LeggiProprieta(record, "OraUscitaTimbratura" + Ciclo.ToString()))
                    {
                        record.swCalcolaTolleranzeArrotondamenti = false;
                        return;
                    }
                    DateTime dataoracodiceorario = record.DataOdierna;
                    DateTime dataoratimbratura = record.DataOdierna;
                    dataoracodiceorario = dataoracodiceorario.Add(oraingresso);
                    dataoratimbratura = dataoratimbratura.Add((TimeSpan)LeggiProprieta(record, "OraIngressoTimbratura" + Ciclo.ToString()));
                    VerificaTolleranzeArrotondamenti(record, dataoratimbratura, dataoracodiceorario, CampoCalcolato, tolleranzapositiva, tolleranzanegativa, arrotondamento, "I");

                    //Uscita
                    tolleranzapositiva = 0;
                    tolleranzanegativa = 0;
                    arrotondamento = 0;
                    CampoCalcolato = "OraUscitaCalcolata" + Ciclo.ToString();
                    if (LeggiProprieta(record.CodiceOrario, "TolleranzaPositivaUscita" + Ciclo.ToString()) != null) tolleranzapositiva = (Int32)LeggiProprieta(record.CodiceOrario, "TolleranzaPositivaUscita" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "TolleranzaNegativaUscita" + Ciclo.ToString()) != null) tolleranzanegativa = (Int32)LeggiProprieta(record.CodiceOrario, "TolleranzaNegativaUscita" + Ciclo.ToString());
                    if (LeggiProprieta(record.CodiceOrario, "ArrotondamentoUscita" + Ciclo.ToString()) != null) arrotondamento = (Int32)LeggiProprieta(record.CodiceOrario, "ArrotondamentoUscita" + Ciclo.ToString());
                    dataoracodiceorario = record.DataOdierna;
                    dataoratimbratura = record.DataOdierna;
                    // An exit before its entry is moved to the next day, independently for the
                    // schedule and the punch. A schedule of 22:00–06:00 with punches 21:55–06:10
                    // compares 06:00 and 06:10, both on the following date.
                    if (orauscita < oraingresso) dataoracodiceorario=dataoracodiceorario.AddDays(1);
                    dataoracodiceorario = dataoracodiceorario.Add(orauscita);
                    if ((TimeSpan)LeggiProprieta(record, "OraUscitaTimbratura" + Ciclo.ToString()) < (TimeSpan)LeggiProprieta(record, "OraIngressoTimbratura" + Ciclo.ToString())) dataoratimbratura = dataoratimbratura.AddDays(1);
                    dataoratimbratura = dataoratimbratura.Add((TimeSpan)LeggiProprieta(record, "OraUscitaTimbratura" + Ciclo.ToString()));
                    VerificaTolleranzeArrotondamenti(record, dataoratimbratura, dataoracodiceorario, CampoCalcolato, tolleranzapositiva, tolleranzanegativa, arrotondamento, "U");
                }
            }
        }
        /// <summary>
        /// Writes one calculated time, starting from the punch. Within the positive tolerance for a
        /// late punch, or the negative one for an early punch, the schedule time is written
        /// instead. Otherwise, when a rounding step is set and the times differ, the time is
        /// rounded in steps from the schedule time. This uses either swArrotondamentoPerDifetto or
        /// the nearest step, with corrections that push an entry later and an exit earlier when
        /// rounding lands on the wrong side of the punch.
        /// </summary>
        private void VerificaTolleranzeArrotondamenti(ParametriCalcolo record, DateTime dataoratimbratura, DateTime dataoracodiceorario, string campooracalcolata, int? tolleranzapositiva, int? tolleranzanegativa, int? arrotondamento, string tipo)
        {
            Boolean swtolleranza = false;
            // With a schedule entry of 08:00 and a 5-minute positive tolerance, a punch at 08:04
            // becomes 08:00. A punch at 08:07 stays 08:07 and goes on to rounding.
            if (dataoratimbratura > dataoracodiceorario)
            {
                ScriviProprieta(record, campooracalcolata, dataoratimbratura.TimeOfDay);
                if (!(tolleranzapositiva.IsNullOrZero()))
                    if ((dataoratimbratura - dataoracodiceorario).TotalMinutes <= tolleranzapositiva.Value)
                    {
                        ScriviProprieta(record, campooracalcolata, dataoracodiceorario.TimeOfDay);
                        swtolleranza = true;
                    }
            }
            else
            {
                ScriviProprieta(record, campooracalcolata, dataoratimbratura.TimeOfDay);
                if (!(tolleranzanegativa.IsNullOrZero()))
                    if ((dataoracodiceorario - dataoratimbratura).TotalMinutes <= tolleranzanegativa.Value)
                    {
                        ScriviProprieta(record, campooracalcolata, dataoracodiceorario.TimeOfDay);
                        swtolleranza = true;
                    }
            }
            if (!(arrotondamento.IsNullOrZero()) && dataoratimbratura.TimeOfDay != dataoracodiceorario.TimeOfDay && !swtolleranza)
            {

                // Rounds by whole steps from the schedule time. For a late entry, and for any
                // exit, a partial step rounds the count up, and an exit that would pass its punch
                // goes back one step. With 15-minute steps and a schedule of 08:00–17:00, entry
                // 08:07 gives 08:15, entry 07:50 gives 08:00, exit 16:50 gives 16:45 and exit
                // 17:20 gives 17:15.
                if (record.CodiceOrario.swArrotondamentoPerDifetto ?? false)
                {
                    Double minuti = dataoratimbratura.Subtract(dataoracodiceorario).TotalMinutes;
                    if (dataoratimbratura < dataoracodiceorario) minuti = dataoracodiceorario.Subtract(dataoratimbratura).TotalMinutes;
                    Double risultato = minuti / arrotondamento.Value;
                    int risultatearrotondamento = (Int32)(minuti / arrotondamento.Value);
                    if (risultatearrotondamento != risultato)
                    {
                        if (tipo == "I")
                        { if (dataoratimbratura > dataoracodiceorario) risultatearrotondamento++; }
                        else
                            risultatearrotondamento++;
                    }
                    int minutirisultatearrotondamento = risultatearrotondamento * arrotondamento.Value;
                    if (tipo == "U")
                    {
                        DateTime orauscitatemp = dataoracodiceorario;
                        if (dataoratimbratura < dataoracodiceorario)
                            orauscitatemp = orauscitatemp.Add(-TimeSpan.FromMinutes((double)minutirisultatearrotondamento));
                        else
                            orauscitatemp = orauscitatemp.Add(TimeSpan.FromMinutes((double)minutirisultatearrotondamento));
                        if (orauscitatemp > dataoratimbratura)
                            minutirisultatearrotondamento = (risultatearrotondamento - 1) * arrotondamento.Value;
                    }
                    if (minutirisultatearrotondamento == 0)
                    {
                        ScriviProprieta(record, campooracalcolata, dataoracodiceorario.TimeOfDay);
                    }
                    else
                    {
                        // Moving back from the schedule time wraps below midnight onto the
                        // previous evening. A 23:59:59 schedule time is first lifted to the full
                        // day, so the steps count from midnight.
                        if (dataoratimbratura < dataoracodiceorario)
                        {
                            TimeSpan oraufficiotemp = dataoracodiceorario.TimeOfDay;
                            if (dataoracodiceorario.TimeOfDay == new TimeSpan(23, 59, 59)) oraufficiotemp += new TimeSpan(0, 0, 1);
                            oraufficiotemp = oraufficiotemp - TimeSpan.FromMinutes((double)minutirisultatearrotondamento);
                            if (oraufficiotemp < TimeSpan.Zero) oraufficiotemp = ParametriCalcoloCorrente.OraMezzanotte+ new TimeSpan(0, 0, 1) + oraufficiotemp;
                            ScriviProprieta(record, campooracalcolata, oraufficiotemp);
                        }
                        else
                        {
                            // Moving forward past OraMezzanotte wraps into the early hours, and an
                            // exact midnight is written as OraMezzanotte.
                            TimeSpan oraufficiotemp = dataoracodiceorario.TimeOfDay + TimeSpan.FromMinutes((double)minutirisultatearrotondamento);
                            if (oraufficiotemp > ParametriCalcoloCorrente.OraMezzanotte)
                            {
                                oraufficiotemp = dataoracodiceorario.TimeOfDay + TimeSpan.FromMinutes((double)minutirisultatearrotondamento) - TimeSpan.FromMinutes(1440);
                                if (oraufficiotemp==TimeSpan.Zero) oraufficiotemp = ParametriCalcoloCorrente.OraMezzanotte;
                            }
                                
                            if (dataoracodiceorario.TimeOfDay == new TimeSpan(23, 59, 59) && oraufficiotemp != new TimeSpan(23, 59, 59)) oraufficiotemp += new TimeSpan(0, 0, 1);
                            ScriviProprieta(record, campooracalcolata, oraufficiotemp);
                        }
                    }
                }
                else
                {
                    // Nearest-step rounding on minutes since midnight. A schedule time of 23:59:59
                    // or later counts as 1440, and a punch on a later date is shifted by 1440.
                    // Math.Round picks the nearest step; an entry that ends up earlier than its
                    // punch then moves one step later, and an exit later than its punch one step
                    // earlier. With 15-minute steps, schedule 08:00 and a punch at 08:07: 7/15
                    // rounds to 0, 480 is below 487, so the result is 495, which is 08:15.
                    Double minutitimbratura = dataoratimbratura.TimeOfDay.TotalMinutes;
                    Double minuticodiceorario = dataoracodiceorario.TimeOfDay.TotalMinutes;
                    if (minuticodiceorario > 1439) minuticodiceorario = 1440;
                    if (dataoratimbratura.Date > dataoracodiceorario.Date) minutitimbratura = minutitimbratura + 1440;
                    double minuti = minutitimbratura - minuticodiceorario;
                    double divisioneminuti = Math.Round(minuti / arrotondamento.Value, 0);
                    int minutirisultato = (Int32)divisioneminuti * arrotondamento.Value;
                    minutirisultato=minutirisultato+(Int32)minuticodiceorario;
                    if (tipo=="I" && minutirisultato < minutitimbratura) minutirisultato = minutirisultato + arrotondamento.Value;
                    if (tipo == "U" && minutirisultato > minutitimbratura) minutirisultato = minutirisultato - arrotondamento.Value;
                    // Results are folded back into one day. Zero and 1440 are both written as
                    // 23:59:59, which CalcolaIngressoUscitaCalcolata turns into the following
                    // midnight.
                    if (minutirisultato > 1440) minutirisultato = minutirisultato - 1440;
                    if (minutirisultato < 0) minutirisultato = 0;
                    if (minutirisultato == 0 || minutirisultato==1440) 
                        ScriviProprieta(record, campooracalcolata, new TimeSpan(23, 59, 59));
                    else
                        ScriviProprieta(record, campooracalcolata, TimeSpan.FromMinutes(minutirisultato));
                }

            }
        }
        /// <summary>
        /// Sets a property by exact name through reflection. A misspelt name gives a null
        /// PropertyInfo and a NullReferenceException.
        /// </summary>
        private void ScriviProprieta(object oggetto, string campo, TimeSpan? valore)
        {
            oggetto.GetType().GetProperty(campo).SetValue(oggetto, valore);
        }
        /// <summary>
        /// Reads a property by exact name; value types come back boxed. Callers cast the result, so
        /// casting a null result to TimeSpan or Int32 throws.
        /// </summary>
        private object LeggiProprieta(object oggetto, string campo)
        {
            return oggetto.GetType().GetProperty(campo).GetValue(oggetto);
        }
        /// <summary>
        /// Runs when the worker ends, whether or not bw_DoWork finished normally, and only shows
        /// the end message.
        /// </summary>
        void bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            MessageBox.Show("Fine calcolo ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        }
        /// <summary>
        /// Reloads the employee list for the current header, with the same call the AziendaCorrente
        /// setter makes.
        /// </summary>
        public void CaricaDipendenti()
        {
            ListaDipendenti = provider.CaricaDipendentiLista(GPCalcoloDatiCorrente);
        }


        /// <summary>
        /// Hands the navigation stack to InfoPage.EsciPage and then peeks at its top. Stack.Peek
        /// throws InvalidOperationException if the stack is empty by then.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            UserControl? view = ListaUC.Peek();
        }
        private void ChiudiPage()
        {
            // Closes the page registered under the name "GPCalcoloDati" through InfoGlobali.
            InfoGlobali.ChiudiPagina("GPCalcoloDati");
        }
    }
}
