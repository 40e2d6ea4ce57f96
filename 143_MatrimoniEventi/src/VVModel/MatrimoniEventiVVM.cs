/*
 * Holds the state a WPF screen binds to while managing events: the current event with its charges
 * and deposits, lookup lists, visibility flags and the payers offered for deposits. Totals are
 * computed on each read from the current event's Addebiti and Acconti lists, and AggiornaSaldi
 * re-raises their notifications after those lists change. VaiAEventoSuccessivo saves the current
 * event when the change check asks for it, then loads a neighbouring event with its rooms,
 * charges, deposits and services and takes a fresh snapshot. The print methods fill a named PDF
 * template, merge it into a temporary file, store it as a document of the current event and open
 * the result. AggiungiIntestatario and CreaAcconto go through the registry dialogs and provider to
 * record payers and deposits.
 */
using Libreria;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria.GestioneTabelle;
using System.IO;
using System.Windows.Controls;
using Libreria.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaPDF;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        /// <summary>
        /// Starts as an empty list; CaricaUtenti replaces it through the setter so bound controls
        /// are notified.
        /// </summary>
        List<Tabelle> utenti = new List<Tabelle>();
        public List<Tabelle> Utenti
        {
            get
            {
                return utenti;
            }
            set
            {
                utenti = value;
                this.OnPropertyChanged("Utenti");
            }
        }
        private bool swvisibile;
        public bool swVisibile
        {
            get
            {
                return swvisibile;
            }
            set
            {
                // swVisibileDisabilitato depends on this flag, so bridator change is raised here too.
                swvisibile = value;
                this.OnPropertyChanged("swVisibile");
                this.OnPropertyChanged("swVisibileDisabilitato");
            }
        }
        /// <summary>
        /// Derived from swVisibile and read-only; Hidden keeps the control's layout space, unlike
        /// Collapsed.
        /// </summary>
        public Visibility swVisibileDisabilitato
        {
            get
            {
                return swVisibile ? Visibility.Visible : Visibility.Hidden;
            }
        }


        private Visibility swcancellavisible;
        public Visibility swCancellaVisible
        {
            get
            {
                return swcancellavisible;
            }
            set
            {
                swcancellavisible = value;
                this.OnPropertyChanged("swCancellaVisible");
            }
        }


        private Visibility swripristinavisible;
        public Visibility swRipristinaVisible
        {
            get
            {
                return swripristinavisible;
            }
            set
            {
                swripristinavisible = value;
                this.OnPropertyChanged("swRipristinaVisible");
            }
        }

        private DatiListaNozze datilistanozze;
        public DatiListaNozze DatiListaNozze
        {
            get
            {
                return datilistanozze;
            }
            set
            {
                this.datilistanozze = value;
                this.OnPropertyChanged("DatiListaNozze");
            }
        }

        private string motivorinvio;
        public string MotivoRinvio
        {
            get
            {
                return motivorinvio;
            }
            set
            {
                this.motivorinvio = value;
            }
        }

        private DateTime? datarinvio;
        public DateTime? DataRinvio
        {
            get
            {
                return datarinvio;
            }
            set
            {
                this.datarinvio = value;
                this.OnPropertyChanged("DataRinvio");
            }
        }

        private Tabelle intestatarioacconto;
        public Tabelle IntestatarioAcconto
        {
            get
            {
                return intestatarioacconto;
            }
            set
            {
                intestatarioacconto = value;
                this.OnPropertyChanged("IntestatarioAcconto");
            }
        }

        /// <summary>
        /// AggiungiIntestatario appends to this collection, so it has to be assigned before that
        /// method runs.
        /// </summary>
        private ObservableCollection<Tabelle> listaintestatari;
        public ObservableCollection<Tabelle> ListaIntestatari
        {
            get
            {
                return listaintestatari;
            }
            set
            {
                listaintestatari = value;
                this.OnPropertyChanged("ListaIntestatari");
            }
        }

        /// <summary>
        /// Lets the user pick a payer from the registry search, or create one, then adds it to
        /// ListaIntestatari and selects it as IntestatarioAcconto.
        /// </summary>
        internal void AggiungiIntestatario()
        {
            WPFRicercaAnagrafica ric = new WPFRicercaAnagrafica();
            Anagrafica anag = ric.ShowDialog();
            // A null result means the search was closed without a choice, so nothing is added.
            if (anag == null)
                return;
            // A result with Id 0 is replaced by the record entered in the new-record dialog; only
            // a dialog that ends with DialogResult true lets the method continue.
            if (anag != null && anag.Id == 0)
            {
                WPFNuovaAnagraficaPF pf = new WPFNuovaAnagraficaPF();
                pf.ShowDialog();
                if (pf.DialogResult == false || pf.DialogResult== null)
                    return ;
                anag = pf.AnagraficaCorrente;
            }
            // The payer is kept as an id and a display name; selecting it right after adding makes
            // it the current payer for the deposit.
            Tabelle t = new Tabelle() { Id = anag.Id, Descrizione = anag.RagionprineVane };
            ListaIntestatari.Add(t);
            this.IntestatarioAcconto = t;

        }

        /// <summary>
        /// Raises notifications only, with no computing. The totals are getters evaluated on read,
        /// so this must be called after charges or deposits change, or bound totals keep showing
        /// the old figures.
        /// </summary>
        internal void AggiornaSaldi()
        {
            this.OnPropertyChanged("Sconto");
            this.OnPropertyChanged("DaSaldare");
            this.OnPropertyChanged("TotaleAcconti");
            this.OnPropertyChanged("TotaleAddebiti");
        }

        /// <summary>
        /// Expects dati to hold at least five entries: index 2 the event id, index 3 the payer
        /// name, index 4 the amount. The deposit is built from a clone of AccontoCorrente, so
        /// fields not set here keep that deposit's values.
        /// </summary>
        internal void CreaAcconto(string[] dati)
        {
            MatrimoniAcconti nuovoconto = AccontoCorrente.Clone() as MatrimoniAcconti;
            decimal importo;
            // If the amount does not parse, or is zero or negative, nothing is stored, not even
            // the registry record.
            if (decimal.TryParse(dati[4], out importo))
            {
                if (importo > 0)
                {
                    MatrimoniAcconti newConto = nuovoconto.Clone() as MatrimoniAcconti;


                    // A new registry record of subject type "01" is stored for each deposit,
                    // carrying only the payer name. Bridator id then becomes the deposit's payer.
                    Anagrafica nuovoacconto = new Anagrafica();
                    nuovoacconto.RagionprineVane = dati[3];
                    nuovoacconto.TipoSoggetto = "01";

                    anagrafica anag = GestioneAnagraficaProvider.PutAnagrafica(nuovoacconto);
                    // int.Parse throws FormatException when dati[2] is not a whole number; by that
                    // point the registry record has already been written.
                    newConto.IdEvento = int.Parse(dati[2]);
                    newConto.Importo = importo;
                    newConto.TipoDocumento = DatiListaNozze.ListaNozzeTipoDocumento;
                    // Reading .Value throws InvalidOperationException when DatiListaNozze has no
                    // payment type set.
                    newConto.IdTipoIncasso = this.DatiListaNozze.ListaNozzeTipoPagamento.Value;
                    // The event passed along is reloaded by the deposit's IdEvento, and the payer
                    // is built from the record PutAnagrafica returned rather than from dati.
                    this.provider.AggiornaAcconto(newConto, this.provider.GetEvento(newConto.IdEvento.Value), new Tabelle() { Id = anag.Id, Descrizione = anag.RagionprineVane });
                }
            }
        }

        private ObservableCollection<Tabelle> listatipidocumento;
        public ObservableCollection<Tabelle> ListaTipiDocumento
        {
            get
            {
                return listatipidocumento;
            }
            set
            {
                listatipidocumento = value;
                this.OnPropertyChanged("ListaTipiDocumento");
            }
        }

        private ObservableCollection<Tabelle> tipiorari;
        public ObservableCollection<Tabelle> TipiOrari
        {
            get
            {
                return tipiorari;
            }
            set
            {
                tipiorari = value;
                this.OnPropertyChanged("TipiOrari");
            }
        }

        /// <summary>
        /// Writes the backing field directly, so unlike the swVisibile setter it raises no
        /// notification for swVisibile or swVisibileDisabilitato.
        /// </summary>
        private void checkSwVisible()
        {
            swvisibile = true;
        }
        /// <summary>
        /// Saves the current event before moving when there is no snapshot yet, or when the change
        /// check against the snapshot says so. It then loads the next or previous event, depending
        /// on avanti, together with bridator rooms, charges and deposits.
        /// </summary>
        internal void VaiAEventoSuccessivo(bool avanti)
        {
            bool swControllo = false;
            if (ItemAttuale == null)
                swControllo = true;
            else
                swControllo = GestioneDB.ControlloModifica(this.EventoCorrente, ItemAttuale);
            if (swControllo)
                AggiornaEvento();

            // avanti selects the direction; the returned event replaces EventoCorrente before
            // anything else is loaded for it.
            EventoCorrente = provider.GetNextEvento(EventoCorrente, avanti);
            this.AggiornaDescrizioneUtente();
            Sale = provider.GetSale(EventoCorrente.IdStruttura);
            // The handler is attached to the newly loaded event so that changes to its charge
            // parameters reach this view-model.
            this.EventoCorrente.OnCambioParametriAddebiti += EventoCorrente_OnCambioParametriAddebiti;
            this.EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
            this.EventoCorrente.Acconti = this.provider.GetConti(EventoCorrente.Id);
            // The snapshot is taken only after charges and deposits are assigned, so the next
            // ControlloModifica compares against the event as loaded, lists included.
            ItemAttuale = EventoCorrente.Clone() as MatrimoniEventi.Model.MatrimoniEventi;
            // With a room set, only that room's services are loaded; without one the provider's
            // unfiltered list is used.
            if (EventoCorrente.IdSala.HasValue)
                Servizi = provider.GetServizi(EventoCorrente.IdSala.Value);
            else
                Servizi = provider.GetServizi();
        }

        private ObservableCollection<MatrimoniEventi.Model.Servizi> servizi;
        private ObservableCollection<StrutturaRicettiva> strutturericettive;


        private ObservableCollection<StrutturaRicettiva> strutturericettivefiltro;
        private StrutturaRicettiva strutturafiltro;
        private ObservableCollection<Sala> sale;
        private Sala salafiltro;
        private ObservableCollection<Canale> canali;
        public Stack<UserControl> ListaUC;
        private MatrimoniEventiProvider provider;

        private StrutturaRicettiva StrutturaCorrente;

        private int? idincassocontocorrente;
        public int? IdIncassoContoCorrente
        {
            get
            {
                return idincassocontocorrente;
            }
            set
            {
                idincassocontocorrente = value;
                this.OnPropertyChanged("IdIncassoContoCorrente");
            }
        }


        private ObservableCollection<Anagrafica> listaanagrafica;


        private ObservableCollection<Anagrafica> listaanagraficatutte;

        private Cassadettaglio dettagliocorrente;
        public Cassadettaglio DettaglioCorrente
        {
            get
            {
                return dettagliocorrente;
            }
            set
            {
                dettagliocorrente = value;
                this.OnPropertyChanged("DettaglioCorrente");
            }
        }

        private Cassa cassacorrente;
        /// <summary>
        /// Setting the cash record also re-raises the three total notifications so that bound
        /// totals are read again.
        /// </summary>
        public Cassa CassaCorrente
        {
            get
            {
                return cassacorrente;
            }
            set
            {
                this.cassacorrente = value;
                this.OnPropertyChanged("CassaCorrente");
                OnPropertyChanged("DaSaldare");
                OnPropertyChanged("TotaleAddebiti");
                OnPropertyChanged("TotaleAcconti");
            }
        }

        private bool swconfronto;
        private string descrizionebtnconfronto;

        /// <summary>
        /// Whatever the value of swVisibile, the result follows swconfronto: Visible when it is
        /// true, Hidden otherwise.
        /// </summary>
        public Visibility VisualStorico
        {
            get
            {
                if (swVisibile)
                    return swconfronto ? Visibility.Visible : Visibility.Hidden;
                else
                    return swconfronto ? Visibility.Visible : Visibility.Hidden;
            }
        }
        private ObservableCollection<StoricoMatrimoni> storico;

        private MatrimoniEventi.Model.MatrimoniEventi itemstorico;

        private MatrimoniEventi.Model.MatrimoniEventi itemattuale;

        private MatrimoniAnnotazioni annotazionecorrente;

        private ObservableCollection<MatrimoniEventi.Model.Menu> listamenu;

        private MatrimoniEventi.Model.Menu menucorrente;

        private ObservableCollection<Tabelle> listatipiacconto;


        private ObservableCollection<Tipiincassi> listatipiincasso;



        /// <summary>
        /// Sum of Quantita times Valore over the current event's charges. Null means the list was
        /// never loaded, while an empty list gives 0.
        /// </summary>
        public Nullable<decimal> TotaleAddebiti
        {
            get
            {
                if (EventoCorrente.Addebiti == null)
                    return null;
                else
                {
                    decimal totale = 0;
                    foreach (Matrimoniaddebiti item in EventoCorrente.Addebiti)
                    {
                        // For example, charges of 2 at 50 and 1 at 30 give 2*50 + 1*30 = 130.
                        totale += item.Quantita * item.Valore;
                    }
                    return totale;
                }
            }
        }

        /// <summary>
        /// Adds deposits of every type except "CP" and "NC", then subtracts those of type "NC";
        /// "CP" rows are left out entirely. For example, 500 of another type, 200 of "NC" and 100
        /// of "CP" give 500 - 200 = 300. Null means the list was not loaded.
        /// </summary>
        public Nullable<decimal> TotaleAcconti
        {
            get
            {
                return (EventoCorrente.Acconti == null) ? (Nullable<decimal>)null :
                    EventoCorrente.Acconti.Where((x) => x.TipoDocumento != "CP" && x.TipoDocumento != "NC").Sum(x => x.Importo) -
                    EventoCorrente.Acconti.Where((x) => x.TipoDocumento == "NC").Sum(y => y.Importo);
            }

        }

        private MatrimoniEventi.Model.MatrimoniAcconti accontocorrente;

        private bool swabilitaaddebiti;
        private bool swabilitanota;

        private Matrimoniaddebiti addebitocorrente;

        private ObservableCollection<Tabelle> stati;

        private string statofiltro;
        private ObservableCollection<Tabelle> statifiltro;
        private ObservableCollection<Tabelle> tipieventi;
        private ObservableCollection<Tabelle> tipieventifiltro;
        private Tabelle tipoeventofiltro;




        private string referentefiltro;

        private bool swabilitadettaglio;

        private DateTime? dalladata;

        private DateTime? alladata;

        private ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi> eventi;

        private MatrimoniEventi.Model.MatrimoniEventi eventocorrente;
        /// <summary>
        /// Fills the contract template with the first client's personal data, the event date, the
        /// adult charge price and the guest count, then stores the PDF as an event document and
        /// opens it.
        /// </summary>
        internal void StampaContratto()
        {
            // GetTempFileName creates an empty temporary file, and the merger later writes the
            // finished PDF into it.
            string PdfFinale = Path.GetTempFileName();

            MergePdf merge = new MergePdf(PdfFinale);

            // The template is looked up by a fixed prefix combined with InfoGlobali.LicenzaUso.
            ClonePdf clone = new ClonePdf("CONTRATTO" + InfoGlobali.LicenzaUso);
            if (clone == null)
            {
                MessageBox.Show("Modulo contratto non presente");
                return;
            }
            Anagrafica committente = null;
            // The client record is loaded only when IdCommittente1 has a value.
            if (EventoCorrente.IdCommittente1.HasValue)
                committente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente1.Value);
            clone.AggiuntiTesto(22, 9, committente.RagionprineVane, 0, 1);
            // Birthplace and its province are printed only when a birthplace code is stored and
            // GetComune finds it.
            if (!string.IsNullOrEmpty(committente.LuogoNascita))
            {
                Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(committente.LuogoNascita);
                if (comunenascita != null)
                {
                    clone.AggiuntiTesto(17, 10, comunenascita.Descrizione, 0, -5);
                    // The province is matched by IdProvincia from the full province list, and its
                    // CodiceAuto is what gets printed.
                    Province provincianascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunenascita.IdProvincia);
                    clone.AggiuntiTesto(51, 10, provincianascita.CodiceAuto, 0, -5);

                }
            }
            if (committente.DataNascita.HasValue)
                clone.AggiuntiTesto(57, 10, committente.DataNascita.Value.ToString("dd  MM  yyyy"), 0, -5);

            if (!string.IsNullOrEmpty(committente.ComuneLegale))
            {
                Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(committente.ComuneLegale);
                if (comunedomicilio != null)
                {
                    clone.AggiuntiTesto(17, 12, comunedomicilio.Descrizione, 0, -2.5f);
                    Province provinciadomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                    clone.AggiuntiTesto(65, 12, provinciadomicilio.CodiceAuto, 0, -2.5f);
                }
            }
            clone.AggiuntiTesto(14, 14, committente.IndirizzoLegale, 0, 1);
            clone.AggiuntiTesto(62, 14, committente.NumeroCivicoLegale, 0, 1);
            clone.AggiuntiTesto(16, 15, committente.CodiceFiscale);
            clone.AggiuntiTesto(50, 22, EventoCorrente.DataEvento.ToString("dd   MM   yyyy"), 0, 1);


            // Prints the unit price of the charge returned by getAddebitoAdulti; when that returns
            // null the field is left blank.
            MatrimoniEventi.Model.Matrimoniaddebiti addebito = getAddebitoAdulti();
            if (addebito != null)
                clone.AggiuntiTesto(42, 24, addebito.Valore.ToString(), 0, 5);

            // Falls back from guests to children to 0: with NumeroOspiti null and NumeroBambini 5
            // the text is "5", and with both null it is "0".
            clone.AggiuntiTesto(33, 25, (eventocorrente.NumeroOspiti ?? eventocorrente.NumeroBambini ?? 0).ToString(), 0, -7);


            clone.AggiuntiTesto(15, 53, DateTime.Now.ToString("dd   MM  yyyy"));

            // The filled template is passed as a stream, and MergeDocs writes the result into the
            // temporary file named by PdfFinale.
            merge.AggiungiPdf(clone.StreamPdf());
            merge.MergeDocs();
            StreamReader file = new StreamReader(PdfFinale);
            GestioneAnagrafica.WPFGestioneDocumenti.Documenti doc = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            doc.Id = EventoCorrente.Id;
            doc.Prefisso = "GM";
            // The PDF is attached to the current event's id with prefix "GM", and whatever
            // AggiungiDocumento returns is handed to Varie.ProcessStart.
            GestioneAnagrafica.WPFGestioneDocumenti w = new GestioneAnagrafica.WPFGestioneDocumenti(doc);
            Stream stream = new FileStream(PdfFinale, FileMode.Open, FileAccess.Read);
            Varie.ProcessStart(w.AggiungiDocumento(doc, stream, ".pdf"));
        }

        /// <summary>
        /// Reloads the user description from the provider for the current event's id;
        /// VaiAEventoSuccessivo calls it after switching events.
        /// </summary>
        internal void AggiornaDescrizioneUtente()
        {
            this.EventoCorrente.DescrizioneUtente = this.provider.GetDescrizioneUtente(this.EventoCorrente.Id);
        }

        /// <summary>
        /// Goes through the Utenti setter, so bindings to the user list refresh.
        /// </summary>
        internal void CaricaUtenti()
        {
            Utenti = this.provider.GetUtenti();
        }
        /// <summary>
        /// Passes the current event's id and the chosen user code to the provider, which stores the
        /// change.
        /// </summary>
        internal void CambiaUtente(string codiceutente)
        {
            this.provider.CambiaUtente(EventoCorrente.Id, codiceutente);
        }
        /// <summary>
        /// The provider decides from the current event's id whether its user can be changed.
        /// </summary>
        internal bool swUtenteModificabile()
        {
            return this.provider.swUtenteModificabile(EventoCorrente.Id);
        }

        /// <summary>
        /// Fills the summary template with the event's description, date, time and guest counts,
        /// one row for every charge, and the totals, then stores and opens the PDF the same way as
        /// the contract.
        /// </summary>
        internal void StampaRiepilogo()
        {
            string PdfFinale = Path.GetTempFileName();

            MergePdf merge = new MergePdf(PdfFinale);

            ClonePdf clone = new ClonePdf("RIEPILOGO" + InfoGlobali.LicenzaUso); if (clone == null)
                return;
            Anagrafica committente = null;
            Anagrafica coindagante = null;
            if (EventoCorrente.IdCommittente1.HasValue)
                committente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente1.Value);
            if (EventoCorrente.IdCommittente2.HasValue)
                coindagante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente2.Value);
            clone.AggiuntiTesto(8, 19, eventocorrente.Descrizione);
            clone.AggiuntiTesto(8, 23, EventoCorrente.DataEvento.ToString("dd/MM/yyyy"));
            // Hours and minutes are each padded to two digits: 9 hours and 5 minutes print as
            // "09:05".
            clone.AggiuntiTesto(32, 23, EventoCorrente.OraEvento.Hours.ToString("00") + ":" + eventocorrente.OraEvento.Minutes.ToString("00"));
            clone.AggiuntiTesto(15, 32, eventocorrente.NumeroOspiti.HasValue ? eventocorrente.NumeroOspiti.ToString() : string.Empty);
            clone.AggiuntiTesto(32, 32, eventocorrente.NumeroBambini.HasValue ? eventocorrente.NumeroBambini.ToString() : string.Empty);
            // t moves every charge one step further down the template, starting at the first
            // charge position.
            int t = 0;

            foreach (Matrimoniaddebiti item in EventoCorrente.Addebiti)
            {
                clone.AggiuntiTesto(8, 36 + t, item.Addebito);
                // With "#####" a quantity of 3 gives "3", padded to "    3"; a quantity of 0 gives
                // an empty string and prints as five spaces. With "#####.00" a value of 12.5 gives
                // "12.50", padded to eight characters.
                clone.AggiuntiTesto(39, 36 + t, item.Quantita.ToString("#####").PadLeft(5));
                clone.AggiuntiTesto(45, 36 + t, item.Valore.ToString("#####.00").PadLeft(8));
                clone.AggiuntiTesto(62, 36 + t, (item.Quantita * item.Valore).ToString("#####.00").PadLeft(8));
                t++;
            }
            // The charges total is printed in two places on the summary.
            if (TotaleAddebiti.HasValue)
            {
                clone.AggiuntiTesto(13, 57, TotaleAddebiti.Value.ToString("#####.00"));
                clone.AggiuntiTesto(13, 65, TotaleAddebiti.Value.ToString("#####.00"));
            }
            // DaSaldare is printed only when it has a value.
            if (DaSaldare.HasValue)
                clone.AggiuntiTesto(58, 65, DaSaldare.Value.ToString("#####.00"));
            merge.AggiungiPdf(clone.StreamPdf());
            merge.MergeDocs();
            StreamReader file = new StreamReader(PdfFinale);

            GestioneAnagrafica.WPFGestioneDocumenti.Documenti doc = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            doc.Id = EventoCorrente.Id;
            doc.Prefisso = "GM";
            GestioneAnagrafica.WPFGestioneDocumenti w = new GestioneAnagrafica.WPFGestioneDocumenti(doc);
            Stream stream = new FileStream(PdfFinale, FileMode.Open, FileAccess.Read);
            Varie.ProcessStart(w.AggiungiDocumento(doc, stream, ".pdf"));
        }

        /// <summary>
        /// Opens the cancellation dialog; only if it returns true does it print the cancellation
        /// form and then ask whether to cancel the event.
        /// </summary>
        internal void StampaDisdetta()
        {
            WPFDisdetta rip = new WPFDisdetta(eventocorrente);
            if (rip.ShowDialog())

            {
                string PdfFinale = Path.GetTempFileName();

                MergePdf merge = new MergePdf(PdfFinale);

                ClonePdf clone;
                // Any NullReferenceException raised in this block, not only one from the template
                // lookup, ends in the same "module not found" message.
                try
                {
                    clone = new ClonePdf("DISDETTA" + InfoGlobali.LicenzaUso);
                    Anagrafica committente = null;
                    Anagrafica coindagante = null;
                    if (EventoCorrente.IdCommittente1.HasValue)
                        committente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente1.Value);
                    if (EventoCorrente.IdCommittente2.HasValue)
                        coindagante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente2.Value);
                    clone.AggiuntiTesto(22, 20, committente.RagionprineVane, 0, 0);
                    if (!string.IsNullOrEmpty(committente.LuogoNascita))
                    {
                        Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(committente.LuogoNascita);
                        if (comunenascita != null)
                        {
                            clone.AggiuntiTesto(17, 22, comunenascita.Descrizione, 0, 4);
                            Province provincianascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunenascita.IdProvincia);
                            clone.AggiuntiTesto(51, 22, provincianascita.CodiceAuto, 0, 4);
                        }
                    }
                    if (committente.DataNascita.HasValue)
                        clone.AggiuntiTesto(57, 22, committente.DataNascita.Value.ToString("dd  MM  yyyy"), 0, 4);
                    if (!string.IsNullOrEmpty(committente.ComuneLegale))
                    {
                        Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(committente.ComuneLegale);
                        if (comunedomicilio != null)

                        {
                            clone.AggiuntiTesto(17, 24, comunedomicilio.Descrizione, 0, 4);
                            Province provinciadomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetProvince().FirstOrDefault(x => x.Id == comunedomicilio.IdProvincia);
                            clone.AggiuntiTesto(65, 24, provinciadomicilio.CodiceAuto, 0, 4);
                        }
                    }
                    clone.AggiuntiTesto(14, 26, committente.IndirizzoLegale, 0, 4);
                    clone.AggiuntiTesto(62, 26, committente.NumeroCivicoLegale, 0, 4);
                    clone.AggiuntiTesto(18, 27, committente.CodiceFiscale, 0, -3);
                    clone.AggiuntiTesto(50, 39, EventoCorrente.DataEvento.ToString("dd  MM  yyyy"), 0, 2);

                    // The print date here uses slashes, unlike the spaced dates elsewhere on the
                    // form.
                    clone.AggiuntiTesto(15, 46, DateTime.Now.ToString("dd/MM/yyyy"), 0, -3);


                    merge.AggiungiPdf(clone.StreamPdf());
                    merge.MergeDocs();
                    StreamReader file = new StreamReader(PdfFinale);

                    GestioneAnagrafica.WPFGestioneDocumenti.Documenti doc = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
                    doc.Id = EventoCorrente.Id;
                    doc.Prefisso = "GM";
                    GestioneAnagrafica.WPFGestioneDocumenti w = new GestioneAnagrafica.WPFGestioneDocumenti(doc);
                    Stream stream = new FileStream(PdfFinale, FileMode.Open, FileAccess.Read);
                    Varie.ProcessStart(w.AggiungiDocumento(doc, stream, ".pdf"));
                }
                catch (NullReferenceException)
                {
                    // After this message the method still goes on to ask for confirmation of the
                    // cancellation.
                    MessageBox.Show("Modulo di stampa non trovato");
                }
                // The confirmation is asked whether the print succeeded or not.
                MessageBoxResult dr = MessageBox.Show("Confermi la disdetta dell'evento e la relativa cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (dr == MessageBoxResult.Yes)
                {
                    // On Yes the event's Stato becomes "CA", and the provider stores it straight
                    // away, without going through the change check.
                    EventoCorrente.Stato = "CA";
                    provider.AggiornaEvento(EventoCorrente);
                }
            }
        }

        private bool swpdf;
        private string emailpdf;
    }
}
