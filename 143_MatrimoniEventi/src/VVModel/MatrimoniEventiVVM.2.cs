/*
 * Handles postponing a wedding or event and provides the bound state and tab handling for the
 * events view-model. To postpone, the current event is cloned with its notes, charges and deposits
 * into a new record on the chosen date. A note is logged on the original, which is then saved with
 * state "CA", and a postponement PDF form can be filled and filed among the event's documents.
 * Most properties raise OnPropertyChanged so the WPF views refresh, and the EventoCorrente setter
 * also recomputes which buttons are visible. CambioPannello builds the control for the selected
 * tab and loads its data, and later calls such as NuovoAcconto and TornaAdAcconti reuse the tab it
 * stored.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.UC;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaFormulario.DataAccess;
using LibreriaHotel.Model;
using LibreriaPDF;
using LibreriaStampe;
using MatrimoniEventi.DataAccess;
using MatrimoniEventi.Model;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace MatrimoniEventi.VVModel
{
   public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        #region Attributi

        /// <summary>
        /// Both dialog fields are cleared first so the values from an earlier postponement do not
        /// reappear. The dialog gets this view-model, and afterwards the method reads datarinvio
        /// and motivorinvio, so those are the values it must fill.
        /// </summary>
        internal void RinvioEvento()
        {
            DataRinvio = null;
            MotivoRinvio = string.Empty;
            WpfRinivio wpf = new WpfRinivio(this);
            wpf.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // The method continues only when the dialog returns true and a date was chosen.
            // Cancelling, or confirming without a date, leaves everything unchanged.
            if (wpf.ShowDialog() && datarinvio.HasValue)
            {

                if (datarinvio.HasValue)
                {
                    // The clone becomes the postponed event. IdEventoOrigine links it back to the
                    // original, and Id is set to 0 so the copy does not carry the original's key
                    // when it is saved.
                    MatrimoniEventi.Model.MatrimoniEventi nuovomatrimonio = EventoCorrente.Clone() as MatrimoniEventi.Model.MatrimoniEventi;
                    nuovomatrimonio.TipoEvento = eventocorrente.TipoEvento;
                    nuovomatrimonio.IdEventoOrigine = EventoCorrente.Id;
                    nuovomatrimonio.Id = 0;
                    // The copy gets bridator own notes collection instead of sharing the original's.
                    // Notes added later to either event then stay separate.
                    nuovomatrimonio.ListaAnnotazioni = new System.Collections.ObjectModel.ObservableCollection<MatrimoniEventi.Model.MatrimoniAnnotazioni>();

                    if (eventocorrente.ListaAnnotazioni != null)
                        foreach (MatrimoniEventi.Model.MatrimoniAnnotazioni item in eventocorrente.ListaAnnotazioni)
                        {
                            // Each note is cloned with its Id cleared so it is saved as a row of
                            // the new event. The charge and deposit loops below do the same; when
                            // either list is null, the copy keeps whatever Clone gave it.
                            MatrimoniEventi.Model.MatrimoniAnnotazioni app = item.Clone() as MatrimoniEventi.Model.MatrimoniAnnotazioni;
                            app.Id = 0;
                            nuovomatrimonio.ListaAnnotazioni.Add(app);
                        }

                    if (eventocorrente.Addebiti != null)
                    {
                        nuovomatrimonio.Addebiti = new System.Collections.ObjectModel.ObservableCollection<MatrimoniEventi.Model.Matrimoniaddebiti>();
                        foreach (MatrimoniEventi.Model.Matrimoniaddebiti item in eventocorrente.Addebiti)
                        {
                            MatrimoniEventi.Model.Matrimoniaddebiti app = item.Clone() as MatrimoniEventi.Model.Matrimoniaddebiti;
                            app.Id = 0;
                            nuovomatrimonio.Addebiti.Add(app);
                        }
                    }


                    if (eventocorrente.Acconti != null)
                    {
                        nuovomatrimonio.Acconti = new System.Collections.ObjectModel.ObservableCollection<MatrimoniEventi.Model.MatrimoniAcconti>();
                        foreach (MatrimoniAcconti item in eventocorrente.Acconti)
                        {
                            MatrimoniAcconti app = item.Clone() as MatrimoniAcconti;
                            app.Id = 0;
                            nuovomatrimonio.Acconti.Add(app);
                        }
                    }

                    // The new date is applied only after all copying is done. If the user then
                    // answers No, the method returns and nothing has been saved.
                    nuovomatrimonio.DataEvento = datarinvio.Value;
                    MessageBoxResult dialog = MessageBox.Show("Confermi il rinvio dell'evento in data " + datarinvio.Value.ToString("dd/MM/yyyy") + " ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (dialog == MessageBoxResult.No) return;
                    // The steps run in a fixed order. The new event is saved first, then a note is
                    // added to the original, then the original is saved with state "CA". If that
                    // last save fails, the method stops before the booking move and the printout,
                    // but the new event and the note already exist.
                    provider.AggiornaEvento(nuovomatrimonio);
                    MatrimoniAnnotazioni annotazione = new MatrimoniAnnotazioni();
                    annotazione.IdEvento = EventoCorrente.Id;
                    // Both dates use dd/MM/yyyy, and " Motivo: " plus the reason is appended only
                    // when the reason is not blank.
                    annotazione.Nota = "Evento fissato il " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy") + " rinviato il " + datarinvio.Value.ToString("dd/MM/yyyy");
                    if (!String.IsNullOrWhiteSpace(motivorinvio))
                        annotazione.Nota = annotazione.Nota + " Motivo: "+MotivoRinvio;
                    AggiornaNota(annotazione);

                    eventocorrente.Stato = "CA";
                    if (!AggiornaEvento()) return;
                    // Only for licence code "933" and event type "MA" is the linked booking also
                    // moved to the new date.
                    if (InfoGlobali.LicenzaUso=="933" && EventoCorrente.TipoEvento == "MA")
                    {
                        provider.RinviaPrenotazione(EventoCorrente, datarinvio.Value);
                    }




                    // The form template name is "RINVIO" followed by the licence code, so each
                    // licence can have bridator own layout.
                    ClonePdf doc = new ClonePdf("RINVIO"+Libreria.InfoGlobali.LicenzaUso);
                    if (doc != null)
                    {
                        // Printing is optional. Answering No ends the postponement after the saves
                        // above.
                        dialog = MessageBox.Show("Vuoi la stampa del modulo di rinvio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (dialog == MessageBoxResult.Yes)
                        {
                            // The temporary file receives the merged PDF, and it is later opened
                            // and filed as the event's document.
                            string tempfile = System.IO.Path.GetTempFileName();
                            MergePdf mergepdf = new MergePdf(tempfile);
                            Anagrafica entity =null;
                            Anagrafica entity2 = null;
                            if (eventocorrente.IdCommittente1.HasValue)
                                 entity = GestioneAnagraficaProvider.GetAnagrafica(eventocorrente.IdCommittente1.Value);
                            if (eventocorrente.IdCommittente2.HasValue)
                                 entity2 = GestioneAnagraficaProvider.GetAnagrafica(eventocorrente.IdCommittente2.Value);
                            // Each AggiuntiTesto call writes one value from the first client's
                            // record at a fixed position on the template, so a change to the
                            // template layout means changing these numbers.
                            doc.AggiuntiTesto(22, 20, entity.RagionprineVane, 0, 0, false);
                            
                            if (!string.IsNullOrEmpty(entity.LuogoNascita))
                            {
                                // The birth place is resolved to a municipality. Its name and the
                                // CodiceAuto of its province are written only when the lookup
                                // finds it.
                                Comuni comunenascita = RicercaComuneProvider.GetComune(entity.LuogoNascita);
                                if (comunenascita != null)
                                {
                                    doc.AggiuntiTesto(17, 22, comunenascita.Descrizione, 0, 4, false);
                                    Province prov = RicercaComuneProvider.GetProvince().Where(x => x.Id == comunenascita.IdProvincia).FirstOrDefault();
                                    doc.AggiuntiTesto(51, 22, prov.CodiceAuto, 0, 4, false);
                                }
                            }
                            if (entity.DataNascita != null)
                                doc.AggiuntiTesto(57, 22, entity.DataNascita.Value.ToString("dd  MM  yyyy"), 0, 4, false);

                            if (!string.IsNullOrEmpty(entity.ComuneLegale))
                            {
                                // The legal residence follows the same lookup pattern as the birth
                                // place, on the next row of the form.
                                Comuni comunedomicilio = RicercaComuneProvider.GetComune(entity.ComuneLegale);
                                if (comunedomicilio != null)
                                {
                                    doc.AggiuntiTesto(17, 24, comunedomicilio.Descrizione, 0, 4, false);
                                    Province prov = RicercaComuneProvider.GetProvince().Where(x => x.Id == comunedomicilio.IdProvincia).FirstOrDefault();
                                    doc.AggiuntiTesto(65, 24, prov.CodiceAuto, 0, 4, false);
                                }
                            }
                            doc.AggiuntiTesto(14, 26, entity.IndirizzoLegale, 0, 4, false);
                            doc.AggiuntiTesto(62, 26, entity.NumeroCivicoLegale, 0, 4, false);
                            doc.AggiuntiTesto(18, 27, entity.CodiceFiscale, 0, -3, false);
                            doc.AggiuntiTesto(58, 36, EventoCorrente.DataEvento.ToString("dd  MM  yyyy"), 0, 2, false);
                            // Today's date is written twice at different positions. The second
                            // call relies on the method's default values for the remaining
                            // arguments.
                            doc.AggiuntiTesto(15, 46, DateTime.Now.ToString("dd/MM/yyyy"), 0, -3, false);

              
                            doc.AggiuntiTesto(8, 64, DateTime.Now.ToString("dd/MM/yyyy"));

                            // The filled form is the only input, so the merged file holds just
                            // this one form.
                            mergepdf.AggiungiPdf(doc.StreamPdf());
                            mergepdf.MergeDocs();
           

                            StreamReader reader = new StreamReader(tempfile);
                            // The file is stored as a document of the current event with prefix
                            // "GM". The result of AggiungiDocumento is handed to
                            // Varie.ProcessStart.
                            WPFGestioneDocumenti.Documenti doc1 = new WPFGestioneDocumenti.Documenti();
                            doc1.Id = EventoCorrente.Id;
                            doc1.Prefisso = "GM";
                            WPFGestioneDocumenti dc1 = new WPFGestioneDocumenti(doc1);
                            Stream my_stream = new FileStream(tempfile, FileMode.Open, FileAccess.Read);
                            Varie.ProcessStart(dc1.AggiungiDocumento(doc1, my_stream, ".pdf"));
                          
                        }
                    }
                }
            }
        }

        /// <summary>
        /// The balance is computed on every read, starting from 0: charges minus deposits minus
        /// discount. The FunzioniNumeriche helpers take nullable values. For example, charges of
        /// 5000, deposits of 1500 and a discount of 200 give 3300. The property raises no change
        /// notice of its own.
        /// </summary>
        public decimal? DaSaldare
        { 
            get
            {
                decimal? res = 0;
                res = FunzioniNumeriche.AggiungiValore(res, TotaleAddebiti);
                res = FunzioniNumeriche.SottraiValore(res, TotaleAcconti);
                res = FunzioniNumeriche.SottraiValore(res, eventocorrente.Sconto);
                return res;
            }
        }

        #region DatiGeneraliStorico


        /// <summary>
        /// Setting this also notifies VisualStorico, so anything bound to it refreshes when
        /// comparison mode is switched on or off.
        /// </summary>
        public bool swConfronto
        {
            get { return swconfronto; }
            set { swconfronto = value; OnPropertyChanged("swConfronto"); OnPropertyChanged("VisualStorico"); }
        }
        public string DescrizioneBtnConfronto
        {
            get { return descrizionebtnconfronto; }
            set { descrizionebtnconfronto = value; OnPropertyChanged("DescrizioneBtnConfronto"); }
        }
        /// <summary>
        /// Filled from the provider when the "Storico Operazioni" tab is opened.
        /// </summary>
        public ObservableCollection<StoricoMatrimoni> Storico
        {
            get { return storico; }
            set { storico = value; OnPropertyChanged("Storico"); }
        }
        /// <summary>
        /// ItemStorico and ItemAttuale are the two versions that CambiaStorico switches
        /// EventoCorrente between.
        /// </summary>
        public MatrimoniEventi.Model.MatrimoniEventi ItemStorico
        {
            get { return itemstorico; }
            set { itemstorico = value; OnPropertyChanged("ItemStorico"); }
        }
        public MatrimoniEventi.Model.MatrimoniEventi ItemAttuale
        {
            get { return itemattuale; }
            set { itemattuale = value; OnPropertyChanged("ItemAttuale"); }
        }
        #endregion
        #region note


        public MatrimoniAnnotazioni AnnotazioneCorrente
        {
            get { return annotazionecorrente; }
            set { annotazionecorrente = value; OnPropertyChanged("AnnotazioneCorrente"); }
        }

        #endregion

        #region Menu
        public ObservableCollection<MatrimoniEventi.Model.Menu> ListaMenu
        {
            get { return listamenu; }
            set { listamenu = value; OnPropertyChanged("ListaMenu"); }
        }


        public MatrimoniEventi.Model.Menu MenuCorrente
        {
            get { return menucorrente; }
            set { menucorrente = value; OnPropertyChanged("MenuCorrente"); }
        }

        #endregion
        public Obvitix DatiGeneraliHotel { get; set; }
        #region TipiAcconti
        public ObservableCollection<Tabelle> ListaTipiAcconto
        {
            get { return listatipiacconto; }
            set { listatipiacconto = value; OnPropertyChanged("ListaTipiAcconto"); }
        }
        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get { return listatipiincasso; }
            set { listatipiincasso = value; OnPropertyChanged("ListaTipiIncasso"); }
        }
        /// <summary>
        /// CambioPannello sets this value. NuovoAcconto and TornaAdAcconti replace its content, so
        /// a tab must have been selected before they run.
        /// </summary>
        public TabItem TabItemCorrente { get; set; }
        public MatrimoniAcconti AccontoCorrente
        {
            get { return accontocorrente; }
            set { accontocorrente = value; OnPropertyChanged("AccontoCorrente"); }
        }
        public bool swAbilitaAddebiti
        {
            get { return swabilitaaddebiti; }
            set { swabilitaaddebiti = value; OnPropertyChanged("swAbilitaAddebiti"); }
        }
        public bool swAbilitaNota
        {
            get { return swabilitanota; }
            set { swabilitanota = value; OnPropertyChanged("swAbilitaNota"); }
        }


        /// <summary>
        /// The current event is saved before the deposit is created, and the deposit is tied to
        /// EventoCorrente.Id. The invoice text uses the event type's description, or "evento" when
        /// the type is not found. Because of the trailing space plus " del", the text reads
        /// "Acconto per &lt;type&gt;  del &lt;date&gt;" with two spaces.
        /// </summary>
        internal void NuovoAcconto()
        {
            provider.AggiornaEvento(EventoCorrente);
            AccontoCorrente = new MatrimoniAcconti();
            AccontoCorrente.IdEvento = EventoCorrente.Id;
        
            Tabelle tipoaddebito = TipiEventi.Where(x => x.Codice == EventoCorrente.TipoEvento).FirstOrDefault();
            string testoaddebito = tipoaddebito != null ? tipoaddebito.Descrizione : "evento";
            StringBuilder testofattura = new StringBuilder("Acconto per " + testoaddebito + " ");
           
            testofattura.Append(" del " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy"));
        
            AccontoCorrente.TestoDocumento = testofattura.ToString();
            // The handler is attached to this particular deposit, so each new deposit gets its own
            // subscription.
            AccontoCorrente.OnFatturaAccontoEvent += AccontoCorrente_OnFatturaAccontoEvent;
            // The PDF and e-mail options are reset and the recipients reloaded for the event
            // before the editing control replaces the tab content.
            swPdf = false;
            EmailPdf =string.Empty;
            ListaIntestatari = provider.GetIntestatari(EventoCorrente.Id);
           
            UCMatrimoniAccontiGestione x = new UCMatrimoniAccontiGestione(this);
            TabItemCorrente.Content = x;
            
        }

        /// <summary>
        /// Runs when the current deposit raises OnFatturaAccontoEvent. Only for licence code "658",
        /// and only when both clients are set, it appends to the invoice text a new line with the
        /// co-holder notice and the second client's name, surname and fiscal code. A missing record
        /// adds nothing.
        /// </summary>
        private void AccontoCorrente_OnFatturaAccontoEvent()
        {

            if(InfoGlobali.LicenzaUso == "658")
            {
                if(EventoCorrente.IdCommittente1.HasValue && EventoCorrente.IdCommittente2.HasValue)
                {
                    Anagrafica a = GestioneAnagraficaProvider.GetAnagrafica(EventoCorrente.IdCommittente2.Value);
                    if(a != null)
                    {
                        AccontoCorrente.TestoDocumento += Environment.NewLine + "Fattura cointestata (Risoluzione numero 87/E del 5 Luglio 2017 Agenzia delle Entrate)  Dati del cointestatario: ";
                        AccontoCorrente.TestoDocumento += a.Nome + " " + a.Cognome + " " + a.CodiceFiscale;
                    }

                    
                }
            }
            
        }

        /// <summary>
        /// The event is reloaded from the provider, which drops whatever version the comparison was
        /// showing, and the rooms for its structure are reloaded. The reloaded object is a new
        /// instance, so the charges handler has to be attached again before comparison mode is
        /// turned off.
        /// </summary>
        internal void ChiudiStorico()
        {
            EventoCorrente = provider.GetEvento(EventoCorrente.Id) as MatrimoniEventi.Model.MatrimoniEventi;
            Sale = provider.GetSale(EventoCorrente.IdStruttura);
            EventoCorrente.OnCambioParametriAddebiti += EventoCorrente_OnCambioParametriAddebiti;
            swConfronto = false;

        }

        /// <summary>
        /// The switch is decided by reference: if the current event is the history item, the
        /// current version is restored, and otherwise the history item is shown. The button label
        /// always names the other view. A wait cursor covers the swap.
        /// </summary>
        internal void CambiaStorico()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            if (EventoCorrente == ItemStorico)
            {               
                EventoCorrente = ItemAttuale;
                DescrizioneBtnConfronto = "Storico";
            }
            else
            {               
                EventoCorrente = ItemStorico;
                DescrizioneBtnConfronto = "Corrente";
                
            }
            OnPropertyChanged("EventoCorrente");
            Mouse.OverrideCursor = Cursors.Arrow;
        }
      
        public Matrimoniaddebiti AddebitoCorrente
        { 
            get { return addebitocorrente; }
            set { addebitocorrente = value; OnPropertyChanged("AddebitoCorrente"); }
        }
        public ObservableCollection<Tabelle> Stati
        {
            get { return stati; }
            set { stati = value; OnPropertyChanged("Stati"); }
        }
        public string StatoFiltro
        {
          
            get { return statofiltro; }
            set { statofiltro = value; OnPropertyChanged("StatoFiltro"); }
        }


        public ObservableCollection<Tabelle> StatiFiltro
        { 
            get { return statifiltro; }
            set { statifiltro = value; OnPropertyChanged("StatiFiltro"); }
        }

        public ObservableCollection<Tabelle> TipiEventi
        {
            get { return tipieventi; }
            set
            {
                tipieventi = value;
                OnPropertyChanged("TipiEventi");
            }
        }

        public ObservableCollection<Tabelle> TipiEventiFiltro
        {
            get { return tipieventifiltro; }
            set { tipieventifiltro = value; OnPropertyChanged("TipiEventiFiltro"); }
        }

        public Tabelle TipoEventoFiltro
        {
            get { return tipoeventofiltro; }
            set { tipoeventofiltro = value; OnPropertyChanged("TipoEventoFiltro"); }
        }

        public string ReferenteFiltro
        {
            get { return referentefiltro; }
            set { referentefiltro = value; OnPropertyChanged("ReferenteFiltro"); }
        }



        /// <summary>
        /// Computed on every read. It is true when there is no event, no charge list or an empty
        /// list, and false as soon as any charge exists. It raises no notification.
        /// </summary>
        public bool swAbilitaSala
        {

            get { 
                    return EventoCorrente == null || EventoCorrente.Addebiti == null || (EventoCorrente.Addebiti != null && EventoCorrente.Addebiti.Count == 0); 
            }

        }
        public bool swAbilitaDettaglio
        {
            get { return swabilitadettaglio; }
            set { swabilitadettaglio = value; OnPropertyChanged("swAbilitaDettaglio"); }
        }

        #region comandi
        public DelegateCommand NuovoRigoCommand
        {
            get;
            private set;
        }
        public DelegateCommand ConvertiInAccontoCommand
        {
            get;
            private set;
        }
        public DelegateCommand CancellaRigoCommand
        {
            get;
            private set;
        }
        public DelegateCommand AggiornaRigoCommand
        {
            get;
            private set;
        }
        public DelegateCommand AggiornaAccontoCommand
        {
            get;
            private set;
        }
        public DelegateCommand RistampaAccontoCommand
        {
            get;
            private set;
        }
        public DelegateCommand CancellaAccontoCommand
        {
            get;
            private set;
        }
        public DelegateCommand AggiornaEventoCommand
        {
            get;
            private set;
        }
      
        public DelegateCommand CancellaEventoCommand
        {
            get;
            private set;
        }
        public DelegateCommand RipristinaEventoCommand
        {
            get;
            private set;
        }
        public DelegateCommand NuovoAddebitoCommand
        {
            get;
            private set;
        }
        public DelegateCommand CancellaAddebitoCommand
        {
            get;
            private set;
        }
        public DelegateCommand AggiornaAddebitoCommand
        {
            get;
            private set;
        }
        public DelegateCommand CancellaAnnotazioneCommand
        {
            get;
            private set;
        }
        public DelegateCommand AggiornaAnnotazioneCommand
        {
            get;
            private set;
        }
        public DelegateCommand NuovaAnnotazioneCommand
        {
            get;
            private set;
        }

        #endregion
        /// <summary>
        /// If the new start date is later than AllaData, AllaData moves to the last day of the
        /// start date's month: a start in a 30-day month gives an end on day 30, and a start in
        /// February of a leap year gives day 29. When either date is null the comparison is false,
        /// so AllaData is left alone.
        /// </summary>
        public DateTime? DallaData
        {
            get { return dalladata; }
            set
            {
                dalladata = value;
                if (dalladata > AllaData)
                {
                    var firstDayOfMonth = new DateTime(dalladata.Value.Year, dalladata.Value.Month, 1);
                    AllaData = firstDayOfMonth.AddMonths(1).AddDays(-1);
                }
                OnPropertyChanged("DallaData");
            }
        }
        public DateTime? AllaData
        {
            get { return alladata; }
            set { alladata = value; OnPropertyChanged("AllaData"); }
        }
        /// <summary>
        /// The tab is matched by its header text, so each header must equal one of these strings
        /// exactly. Any other header keeps its current content but still becomes TabItemCorrente.
        /// The menu, notes and history tabs load their data from the provider before showing the
        /// control.
        /// </summary>
        internal void CambioPannello(TabItem tabitem)
        {
            TabItemCorrente = tabitem;
            string s = tabitem.Header.ToString();

            switch (s)
            {
                case "Addebiti":
                    UCMatrimoniAddebiti x = new UCMatrimoniAddebiti(this);
                    tabitem.Content = x;
                    break;
                case "Conti/Acconti":
                    UCMatrimoniAcconti x1 = new UCMatrimoniAcconti(this);
                    tabitem.Content = x1;
                    break;
                case "Menu":
                    UCMatrimoniMenuOLD x2 = new UCMatrimoniMenuOLD(this);
                    ListaMenu = provider.GetMenu();
                    this.EventoCorrente.ListaMenuEvento = provider.GetMenuEvento(EventoCorrente.Id);
                    tabitem.Content = x2;
                    break;
                case "Note Contratto":
                    UCMatrimoniAnnotazioni x3 = new UCMatrimoniAnnotazioni(this);
                    this.EventoCorrente.ListaAnnotazioni = provider.GetAnnotazioni(EventoCorrente.Id);
                    tabitem.Content = x3;
                    break;
                case "Storico Operazioni":
                    UCMatrimoniStorico x4 = new UCMatrimoniStorico(this);
                    this.Storico = provider.GetStorico(EventoCorrente.Id);
                    tabitem.Content = x4;
                    break;
            }
        }
        /// <summary>
        /// Puts the deposit list back into the stored tab, for example after the deposit editor is
        /// closed.
        /// </summary>
        public void TornaAdAcconti()
        {
            UCMatrimoniAcconti x1 = new UCMatrimoniAcconti(this);
            TabItemCorrente.Content = x1;
        }
        public ObservableCollection<MatrimoniEventi.Model.MatrimoniEventi> Eventi
        {
            get { return eventi; }
            set { eventi = value; OnPropertyChanged("Eventi"); }
        }
        /// <summary>
        /// When swVisibile is false, the Ripristina button is shown for any state other than "CA"
        /// and the Cancella button for "CA". When swVisibile is true, both are hidden. The state is
        /// read without a null check, and checkSwVisible and checkdatirinvio run after the change
        /// notice.
        /// </summary>
        public MatrimoniEventi.Model.MatrimoniEventi EventoCorrente
        {
            get { return eventocorrente; }
            set { eventocorrente = value;
                if (!swVisibile)
                {
                    if (eventocorrente.Stato != "CA")
                    {
                        swRipristinaVisible = Visibility.Visible;
                        swCancellaVisible = Visibility.Collapsed;


                    }

                    else
                    {
                        swRipristinaVisible = Visibility.Collapsed;
                        swCancellaVisible = Visibility.Visible;
                    }
                }
                else
                {
                    swRipristinaVisible = Visibility.Collapsed;
                    swCancellaVisible = Visibility.Collapsed;
                }


                OnPropertyChanged("EventoCorrente");
                checkSwVisible();
                checkdatirinvio();

            }
        }

        /// <summary>
        /// With no room given, every service is loaded; otherwise only the services for that room
        /// are loaded.
        /// </summary>
        internal void CaricaServizi(int? idsala)
        {
            if(!idsala.HasValue)
                Servizi = provider.GetServizi();
            else
                Servizi = provider.GetServizi(idsala.Value);
        }

        public ObservableCollection<Servizi> Servizi
        {
            get { return servizi; }
            set { servizi = value; OnPropertyChanged("Servizi"); }
        }

        /// <summary>
        /// The new event starts with state "CO" and the charges handler attached before the page
        /// switches to the editing control, so the control sees an event that is already set up.
        /// </summary>
        internal void NuovoEvento()
        {
           EventoCorrente =  new MatrimoniEventi.Model.MatrimoniEventi();
            EventoCorrente.Stato = "CO";
            EventoCorrente.OnCambioParametriAddebiti += EventoCorrente_OnCambioParametriAddebiti;
            InfoPage.CambiaPage<UCMatrimoniEventiGestione>(ListaUC,this);
        }

        #endregion

       #endregion

    }
}
