/*
 * View-model of the protocol renumbering form: it holds the bound choices (company, activity,
 * year, register, sectional, flags, start number) and renumbers the VAT protocols of ledger
 * entries on a background worker. The constructor and ImpostaAzienda load companies and activities
 * and pick a year, and SceltaAttivita checks that the activity has yearly data for that year.
 * Rinumera starts the worker, whose RinumeraRegistriIva reads entries through the provider,
 * reassigns numbers via RinumeraProtocolli (or inline for the IP register), saves them and stores
 * the final counter. FineRinumeraRegistriIva reports the end, while progress fields are set from
 * the worker thread as each entry is handled.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita;
using RinumerazioneProtocolli.DataAccess;
using RinumerazioneProtocolli.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;


namespace RinumerazioneProtocolli.VVModel
{
    public class RinumerazioneProtocolliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls shown on the page; the page creates it and pushes the renumbering
        /// control as its first entry.
        /// </summary>
        public Stack<UserControl> ListaUC;
        RinumerazioneProtocolliProvider provider;
        /// <summary>
        /// Back-reference to the form, set by the form's constructor; it is still null while this
        /// view-model's constructor runs, hence the null checks before focusing.
        /// </summary>
        public UCRinumerazioneProtocolli UCRI;

        #region ProprietaBindate

        private bool swrinumera;
        /// <summary>
        /// Cleared when a renumbering starts and set back to true only when the run finishes
        /// without error.
        /// </summary>
        public bool swRinumera { get { return swrinumera; } set { swrinumera = value; OnPropertyChanged("swRinumera"); } }

        private int rinumeraesercizio;
        /// <summary>
        /// Any nonzero year also moves RinumeraDallaData to January 1 of that year, so changing the
        /// year resets the start date; zero leaves the date as it was.
        /// </summary>
        public int RinumeraEsercizio { get { return rinumeraesercizio; } set { rinumeraesercizio = value; OnPropertyChanged("RinumeraEsercizio");
                if (value != 0) RinumeraDallaData = new DateTime(RinumeraEsercizio, 1, 1); } }

        private string rinumeraregistroiva;
        public string RinumeraRegistroIva { get { return rinumeraregistroiva; } set { rinumeraregistroiva = value; OnPropertyChanged("RinumeraRegistroIva"); } }

        private int rinumerasezionale;
        public int RinumeraSezionale { get { return rinumerasezionale; } set { rinumerasezionale = value; OnPropertyChanged("RinumeraSezionale"); } }

        private bool swrinumerasezionalecee;
        public bool swRinumeraSezionaleCEE { get { return swrinumerasezionalecee; } set { swrinumerasezionalecee = value; OnPropertyChanged("swRinumeraSezionaleCEE"); } }

        private bool swunicosezionale;
        public bool swUnicoSezionale { get { return swunicosezionale; } set { swunicosezionale = value; OnPropertyChanged("swUnicoSezionale"); } }

        private int rinumeraprotocollopartenza;
        public int RinumeraProtocolloPartenza { get { return rinumeraprotocollopartenza; } set { rinumeraprotocollopartenza = value; OnPropertyChanged("RinumeraProtocolloPartenza"); } }

        private DateTime rinumeradalladata;
        public DateTime RinumeraDallaData { get { return rinumeradalladata; } set { rinumeradalladata = value; OnPropertyChanged("RinumeraDallaData"); } }

        private bool swrinumeradocumento;
        public bool swRinumeraDocumento { get { return swrinumeradocumento; } set { swrinumeradocumento = value; OnPropertyChanged("swRinumeraDocumento"); } }

        private bool swrinumerabis;
        public bool swRinumeraBis { get { return swrinumerabis; } set { swrinumerabis = value; OnPropertyChanged("swRinumeraBis"); } }

        private Aziende aziendacorrente;
        public Aziende AziendaCorrente { get { return aziendacorrente; } set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); } }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita { get { return listaattivita; } set { listaattivita = value; OnPropertyChanged("ListaAttivita"); } }

        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente { get { return attivitacorrente; } set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); } }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende { get { return listaaziende; } set { listaaziende = value; OnPropertyChanged("ListaAziende"); } }

        /// <summary>
        /// Fixed list of register codes filled in the constructor (A, C, V and IP); the property
        /// raises no change notification.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRegistriIva { get; set; }

        private ObservableCollection<Primanota> listaprimanota;
        public ObservableCollection<Primanota> ListaPrimaNota { get { return listaprimanota; } set { listaprimanota = value; OnPropertyChanged("ListaPrimaNota"); } }

        private DateTime dataregistrazione;
        public DateTime DataRegistrazione { get { return dataregistrazione; } set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); } }

        private int numeroregistrazione;
        public int NumeroRegistrazione { get { return numeroregistrazione; } set { numeroregistrazione = value; OnPropertyChanged("NumeroRegistrazione"); } }

        private string causaleregistrazione;
        public string CausaleRegistrazione { get { return causaleregistrazione; } set { causaleregistrazione = value; OnPropertyChanged("CausaleRegistrazione"); } }

        private string tempoesecuzione;
        public string TempoEsecuzione { get { return tempoesecuzione; } set { tempoesecuzione = value; OnPropertyChanged("TempoEsecuzione"); } }

        /// <summary>
        /// Number of entries read by a non-IP run, before any renumbering.
        /// </summary>
        private int numeropn;
        public int NumeroPN { get { return numeropn; } set { numeropn = value; OnPropertyChanged("NumeroPN"); } }

        public event PropertyChangedEventHandler PropertyChanged;

        #endregion

        public RinumerazioneProtocolliVVM(RinumerazioneProtocolliProvider provider)
        {
            this.provider = provider;

            ListaTipiRegistriIva = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiRegistriIva.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Registro acquisti" });
            ListaTipiRegistriIva.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Registro corrispettivi" });
            ListaTipiRegistriIva.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Registro vendite" });
            ListaTipiRegistriIva.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "IP", Descrizione = "Registro incassi/pagamenti" });

            // The current company comes from the global id, so that id must already be set when
            // this view-model is built; ImpostaAzienda below reads AziendaCorrente.Id.
            ListaAziende = RicercaAziendaProvider.GetAziende();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);

            // Defaults: purchases register, sectional 1, numbering from 1, bis numbers cleared,
            // renumbering enabled.
            swRinumera = true;
            RinumeraRegistroIva = "A";
            RinumeraSezionale = 1;
            swRinumeraSezionaleCEE = false;
            swUnicoSezionale = false;
            RinumeraProtocolloPartenza = 1;
            swRinumeraDocumento = false;
            swRinumeraBis = true;

            ImpostaAzienda();
        }

        /// <summary>
        /// Applies a company change: it publishes the company's id globally, loads its activities,
        /// picks the first one with a nonzero Id, sets the year from the company and checks that
        /// the activity has data for that year. The order matters because SceltaAttivita reads both
        /// AttivitaCorrente and RinumeraEsercizio.
        /// </summary>
        public void ImpostaAzienda()
        {
            Libreria.InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;

            ListaAttivita = provider.CaricaAttivita();

            LeggiAttivita();
            RinumeraEsercizio = CalcoloEsercizio();
            SceltaAttivita();
        }

        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita();
            // FirstOrDefault leaves AttivitaCorrente null when no activity has a nonzero Id.
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }

        /// <summary>
        /// Checks the chosen activity against RinumeraEsercizio. With a nonzero Id and no
        /// ListaEsercizi row for that year, it warns and resets the year to the company's; with an
        /// Id of zero it just resets the year. Either way the year box gets focus once the form is
        /// attached.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (AttivitaCorrente.Id != 0)
            {
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == RinumeraEsercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    RinumeraEsercizio = CalcoloEsercizio();
                    if (UCRI != null) UCRI.txtEsercizio.Focus();
                }
            }
            else
                RinumeraEsercizio = CalcoloEsercizio();
            if (UCRI != null) UCRI.txtEsercizio.Focus();
        }

        /// <summary>
        /// Returns the company's current fiscal year, or the calendar year of the machine clock
        /// when that value is null or zero.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year;
            else
                return (int)AziendaCorrente.EsercizioCorrente;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Entry point for the form's button; it only starts the background run and returns at
        /// once.
        /// </summary>
        internal void Rinumera()
        {
            InizioRinumera();
        }

        #region Dati multithread
        /// <summary>
        /// Disables further runs, then runs RinumeraRegistriIva on a BackgroundWorker.
        /// FineRinumeraRegistriIva is raised when the worker ends, through the synchronization
        /// context captured at start, here the UI thread.
        /// </summary>
        internal void InizioRinumera()
        {
            swRinumera = false;

            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += RinumeraRegistriIva;
            worker.RunWorkerCompleted += FineRinumeraRegistriIva;

            worker.RunWorkerAsync();
        }

        /// <summary>
        /// Worker body; both branches log the run parameters first. For registers A, C and V it
        /// reads the entries, renumbers them in memory, writes them back in one call and stores the
        /// final counter. For IP it numbers and saves the entries one by one.
        /// </summary>
        private void RinumeraRegistriIva(object sender, DoWorkEventArgs e)
        {
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();

            int ProtocolloPartenza;
            string CodiceNumero;

            if (RinumeraRegistroIva != "IP")
            {
                Libreria.Varie.RegistraLogOperazione("protocolloiva", "Azienda " + AziendaCorrente.RagionprineVane +
                    " - Esercizio " + RinumeraEsercizio.ToString("0000") +
                    " - Registro " + RinumeraRegistroIva +
                    " - Sezionale " + RinumeraSezionale.ToString() +
                    " - Sezionale CEE/Reverse charge " + swRinumeraSezionaleCEE.ToString() +
                    " - Sezionale unico " + swUnicoSezionale.ToString() +
                    " - Dalla data " + RinumeraDallaData.ToShortDateString() +
                    " - Computer " + Environment.MachineName);
                // The single-sectional and document-number options only apply to the sales
                // register, so they are switched off for every other register before reading.
                if (RinumeraRegistroIva != "V")
                {
                    swUnicoSezionale = false;
                    swRinumeraDocumento = false;
                }
                ListaPrimaNota = provider.LetturaPrimaNota(AttivitaCorrente.Id, RinumeraEsercizio, RinumeraRegistroIva, RinumeraSezionale, swRinumeraSezionaleCEE, swUnicoSezionale, RinumeraDallaData);
                // Plain sales renumbering orders the entries by registration date, then document
                // date, then document number, so the new numbers follow that order.
                if (RinumeraRegistroIva == "V" & swRinumeraSezionaleCEE == false & swUnicoSezionale == false & swRinumeraDocumento == false)
                    ListaPrimaNota = new ObservableCollection<Primanota>(ListaPrimaNota.OrderBy(d => d.DataRegistrazione).ThenBy(x => x.DataDocumento).ThenBy(n => n.NumeroDocumento));
                this.NumeroPN = ListaPrimaNota.Count();
                // The start number is passed minus one because the free-number search in
                // RinumeraProtocolli increments before testing: a start of 1 passes 0, and the
                // first candidate tried is 1.
                ProtocolloPartenza = RinumeraProtocolli(RinumeraProtocolloPartenza - 1);
                provider.AggiornaProtocolli(ListaPrimaNota);

                CodiceNumero = string.Empty;
                // Picks the counter code for the register; the IP register never reaches this
                // switch.
                switch (RinumeraRegistroIva)
                {
                    case "A":
                        CodiceNumero = "PROTA";
                        break;
                    case "V":
                        CodiceNumero = "PROTV";
                        break;
                    case "C":
                        CodiceNumero = "PROTC";
                        break;
                }
                // Stores the last number given as the register's counter for this company,
                // activity, year and sectional.
                Libreria.Varie.PutNumerazione(CodiceNumero, (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, RinumeraEsercizio, RinumeraSezionale, "", ProtocolloPartenza);
            }
            else
            {
                Libreria.Varie.RegistraLogOperazione("protocolloiva", "Azienda " + AziendaCorrente.RagionprineVane +
                    " - Esercizio " + RinumeraEsercizio.ToString("0000") +
                    " - Registro " + RinumeraRegistroIva +
                    " - Sezionale " + RinumeraSezionale.ToString() +
                    " - Sezionale CEE/Reverse charge " + swRinumeraSezionaleCEE.ToString() +
                    " - Sezionale unico " + swUnicoSezionale.ToString() +
                    " - Dalla data " + RinumeraDallaData.ToShortDateString() +
                    " - Computer " + Environment.MachineName);
                // IP entries are read from RinumeraDallaData to December 31 of the chosen year.
                ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPrimaNota = MovimentiContabili.GetListaPNIncassiPagamenti(RinumeraEsercizio, AttivitaCorrente.Id, RinumeraDallaData, new DateTime(RinumeraEsercizio, 12, 31));
                ProtocolloPartenza = RinumeraProtocolloPartenza - 1;
                foreach (LibreriaContabilita.Model.Primanota item in ListaPrimaNota)
                {
                    // Only entries that already carry a nonzero incassi/pagamenti protocol are
                    // renumbered, and the others are skipped. For example, a start of 1 with
                    // protocols 7, none and 9 gives 1, none and 2.
                    if (!(item.ProtocolloIncassiPagamenti).IsNullOrZero())
                    {
                        DataRegistrazione = item.DataRegistrazione;
                        NumeroRegistrazione = item.NumeroRegistrazione;
                        ProtocolloPartenza++;
                        item.ProtocolloIncassiPagamenti = ProtocolloPartenza;
                        MovimentiContabili.AggiornaPN(item);
                    }
                }
                // The IP counter is stored with sectional 0.
                Libreria.Varie.PutNumerazione("PROTIP", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, RinumeraEsercizio, 0, "", ProtocolloPartenza);
            }
            // Formats the elapsed time as hours, minutes and seconds, two digits each: 75 seconds
            // gives 00:01:15.
            TempoEsecuzione = (String.Format("{0:D2}:{1:D2}:{2:D2}", stopWatch.Elapsed.Hours, stopWatch.Elapsed.Minutes, stopWatch.Elapsed.Seconds));
            stopWatch.Stop();
        }

        /// <summary>
        /// The renumbering rule on ListaPrimaNota, from the number before the first one to give;
        /// returns the last number given, the register's new counter.
        /// </summary>
        internal int RinumeraProtocolli(int ProtocolloPartenza)
        {
            // Bis number carried over to the entry being numbered; null clears it.
            int? ProtocolloPartenzaBis = null;
            int numero, t;
            #region Primanote bloccate
            // The first pass clears the protocol of every unlocked entry (the CEE field in CEE
            // mode). This way the free-number search in the second pass only collides with locked
            // entries and with entries already renumbered.
            foreach (Primanota item in ListaPrimaNota)
            {
                DataRegistrazione = item.DataRegistrazione;
                NumeroRegistrazione = item.NumeroRegistrazione;
                CausaleRegistrazione = item.CodiceCausale;
                // With a single sectional, the CEE mode is chosen per entry: purchase entries with
                // a sezionaleCee go to the CEE protocol and all others to the ordinary one. The
                // shared flag is rewritten for each entry.
                if (swUnicoSezionale == true)
                { if (item.RegistroIVA == "A" && item.sezionaleCee != null) swRinumeraSezionaleCEE = true; else swRinumeraSezionaleCEE = false; }
                if (swRinumeraSezionaleCEE == false)
                {
                    if (item.swProtocolloBloccato != true)
                        item.ProtocolloIva = null;
                }
                else
                {
                    if (item.swProtocolloBloccato != true)
                        item.ProtocolloCEEIva = null;
                }
            }
            int progressivo = ProtocolloPartenza;
            #endregion

            #region Aggiornamento primanote nuove
            foreach (Primanota item in ListaPrimaNota)
            {
                // Saves the running counter so that a locked entry, which takes bridator own
                // number, does not move the sequence; it is restored at the end of the loop
                // body.
                progressivo = ProtocolloPartenza;
                DataRegistrazione = item.DataRegistrazione;
                NumeroRegistrazione = item.NumeroRegistrazione;
                CausaleRegistrazione = item.CodiceCausale;
                if (swUnicoSezionale == true)
                { if (item.RegistroIVA == "A" && item.sezionaleCee != null) swRinumeraSezionaleCEE = true; else swRinumeraSezionaleCEE = false; }
                if (swRinumeraSezionaleCEE == false)
                {
                    // The entry keeps its own bis number unless document numbering or
                    // swRinumeraBis clears it below.
                    ProtocolloPartenzaBis = item.ProtocolloIvaBis;
                    if (item.swProtocolloBloccato == true)
                    {
                        // A locked entry keeps its number, and the counter is put back after the
                        // branch.
                        ProtocolloPartenza = (int)item.ProtocolloIva;
                    }
                    else
                    {
                        if (swRinumeraDocumento == true)
                        {
                            // In document mode the protocol equals the leading number of the
                            // document number, for example "125/B" gives 125.
                            ProtocolloPartenza = EstraiNumero(item.NumeroDocumento);
                            ProtocolloPartenzaBis = null;
                        }
                        else
                        {
                            // Searches upward from the counter for the first number that no other
                            // entry of this register holds; numero is incremented before the test.
                            // For example, a counter of 4 with a locked entry on 5 tries 5, finds
                            // it taken and gives 6.
                            numero = ProtocolloPartenza;
                            bool trovato = false;
                            while (trovato == false)
                            {
                                t = numero++;
                                if (ListaPrimaNota.Where(x => x.ProtocolloIva == numero && x.Id != item.Id && x.RegistroIVA == RinumeraRegistroIva).Count() == 0)
                                    trovato = true;
                            }
                            ProtocolloPartenza = numero;
                        }
                    }
                    // With swRinumeraBis set, every bis number is cleared, including those of
                    // locked entries.
                    if (swRinumeraBis == true) ProtocolloPartenzaBis = null;
                    item.ProtocolloIva = ProtocolloPartenza;
                    item.ProtocolloIvaBis = ProtocolloPartenzaBis;
                }
                else
                {
                    ProtocolloPartenzaBis = item.ProtocolloCEEIvaBis;
                    if (item.swProtocolloBloccato == true)
                    {
                        ProtocolloPartenza = (int)item.ProtocolloCEEIva;
                    }
                    else
                    {
                        if (swRinumeraDocumento == true)
                        {
                            ProtocolloPartenza = EstraiNumero(item.NumeroDocumento);
                            ProtocolloPartenzaBis = null;
                        }
                        else
                        {
                            numero = ProtocolloPartenza;
                            bool trovato = false;
                            while (trovato == false)
                            {
                                t = numero++;
                                // Same upward search on the CEE protocol, but without the register
                                // filter.
                                if (ListaPrimaNota.Where(x => x.ProtocolloCEEIva == numero && x.Id != item.Id).Count() == 0)
                                    trovato = true;
                            }
                            ProtocolloPartenza = numero;
                        }
                    }
                    if (swRinumeraBis == true) ProtocolloPartenzaBis = null;
                    item.ProtocolloCEEIva = ProtocolloPartenza;
                    item.ProtocolloCEEIvaBis = ProtocolloPartenzaBis;
                }
                // After a locked entry the counter goes back to bridator value before that entry.
                if (item.swProtocolloBloccato == true) ProtocolloPartenza = progressivo;
            }
            #endregion
            // Returns the last number given to an unlocked entry. When the list is empty or every
            // entry is locked, it returns the start value unchanged.
            return ProtocolloPartenza;
        }

        /// <summary>
        /// Returns the integer formed by the leading digits of the trimmed string, stopping at the
        /// first non-digit: "0042/A" gives 42, "A42" gives 0, and null or blank gives 0.
        /// </summary>
        public int EstraiNumero(string numerostringa)
        {
            int numero = 0;
            if (!string.IsNullOrWhiteSpace(numerostringa))
            {
                string n = numerostringa.Trim();
                char[] c = n.ToCharArray();
                int l = n.Length;
                string s = string.Empty;
                bool fatto = false;
                int i = 0;
                while (!fatto)
                {
                    if (!Char.IsDigit(c[i]))
                        fatto = true;
                    else
                        s = s + c[i].ToString();
                    i++;
                    if (i == l) fatto = true;
                }
                if (!string.IsNullOrEmpty(s)) numero = Convert.ToInt32(s);
            }
            return numero;
        }

        /// <summary>
        /// Runs when the worker ends. An exception from the worker is rethrown here, leaving
        /// swRinumera false; otherwise runs are enabled again and the user is told the work is
        /// done.
        /// </summary>
        private void FineRinumeraRegistriIva(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null) // caso di errore, come un'eccezione non handled nel thread
                throw e.Error;
            else
            {
                swRinumera = true;
                MessageBox.Show("Rinumerazione terminata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        #endregion
    }
}
