/*
 * Drives the assistance-request screens. It keeps the licence's request list, opens the entry form
 * for a new request, submits it through the SOAP interventions service, and handles follow-up
 * actions on a selected request. ItemCorrente is the request being composed, while
 * RichiestaCorrente is the one chosen for follow-ups. Most service calls create their own client
 * inside a try block, turn any exception into an empty or failed result, and then abort the
 * client. Submitting validates the request, may ask for paid-service and urgency confirmations,
 * sends it, uploads any attachment on a background worker, and finally reloads the list and leaves
 * the form.
 */
using Libreria;
using LibreriaWS;
using LibreriaWS.WSInterventi;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.ServiceModel;
using System.Windows;
using System.Windows.Controls;

namespace RichiestaInterventi.VVModel
{
    public class RichiestaInterventiVVM : Libreria.ZENRELORModel
    {
        #region LISTA DELLE UC
        /// <summary>
        /// Not assigned in this class. It is passed unchanged to the InfoPage helpers, which push
        /// and pop the pages on it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        #endregion

        #region DICHIARAZIONE DELLE VARIABILI
        //Variabili d'appoggio
        private RichiestaInterventi.Model.Assistenza itemcorrente;
        private string descrizionetiporichiesta;
        private string percorsoallegato;
        /// <summary>
        /// Upload progress: updated from the uploader's progress event and set to 100 once the
        /// upload returns.
        /// </summary>
        private int percentualeftp;
        public RichiestaInterventi.Model.Assistenza ItemCorrente { get { return itemcorrente; } set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }        
        public string DescrizioneTipoRichiesta { get { return descrizionetiporichiesta; } set { descrizionetiporichiesta = value; OnPropertyChanged("DescrizioneTipoRichiesta"); } }
        public string PercorsoAllegato { get { return percorsoallegato; } set { percorsoallegato = value; OnPropertyChanged("PercorsoAllegato"); } }
        public int PercentualeFtp { get { return percentualeftp; } set { percentualeftp = value; OnPropertyChanged("PercentualeFtp"); } }
        /// <summary>
        /// Created anew for each accepted submission. It runs the attachment upload off the UI
        /// thread and leaves the form when the upload finishes.
        /// </summary>
        private BackgroundWorker _worker = null;

        //Variabili comuni pagina elenco richieste
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastato;
        /// <summary>
        /// Selected entry of ListaStato. Its Codice ("AP", "CR" or "TT") is sent to the service as
        /// the status filter every time requests are loaded.
        /// </summary>
        private Libreria.GestioneTabelle.Tabelle statofiltro;
        /// <summary>
        /// DataInizio and DataFine are not set in the constructor, so the constructor's first load
        /// sends DateTime's default value for both.
        /// </summary>
        private DateTime datainizio;
        private DateTime datafine;
        private ObservableCollection<RichiestaInterventi.Model.Assistenza> listarichieste;
        /// <summary>
        /// Maps a request's two-letter status code to its description. CaricaRichieste uses it for
        /// the list, and the form's status combo is loaded from it.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistato;        
        public ObservableCollection<RichiestaInterventi.Model.Assistenza> ListaRichieste { get { return listarichieste; } set { listarichieste = value; OnPropertyChanged("ListaRichieste"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStato { get { return listastato; } set { listastato = value; OnPropertyChanged("ListaStato"); } }
        public Libreria.GestioneTabelle.Tabelle StatoFiltro { get { return statofiltro; } set { statofiltro = value; OnPropertyChanged("StatoFiltro"); } }
        public DateTime DataInizio { get { return datainizio; } set { datainizio = value; OnPropertyChanged("DataInizio"); } }
        public DateTime DataFine { get { return datafine; } set { datafine = value; OnPropertyChanged("DataFine"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStato { get { return listatipistato; } set { listatipistato = value; OnPropertyChanged("ListaTipiStato"); } }

        //Variabili comuni pagina gestione richieste
        public ContextMenu popupMenu { get { return popupmenu; } set { popupmenu = value; OnPropertyChanged("popupMenu"); } }
        public RichiestaInterventi.Model.Assistenza RichiestaCorrente { get { return richiestacorrente; } set { richiestacorrente = value; OnPropertyChanged("RichiestaCorrente"); } }
        public ObservableCollection<RichiestaInterventi.Model.Interventi> ListaInterventi { get { return listainterventi; } set { listainterventi = value; OnPropertyChanged("ListaInterventi"); } }
        /// <summary>
        /// Starts true. InvioRichiesta clears it when a submission begins, and the cancel paths of
        /// the confirmations and EsciPageGestione set it back to true.
        /// </summary>
        public bool swInvio { get { return swinvio; } set { swinvio = value; OnPropertyChanged("swInvio"); } }
        public string InformazioniRichiesta { get { return informazionirichiesta; } set { informazionirichiesta = value; OnPropertyChanged("InformazioniRichiesta"); } }
        public string InformazioniUrgenza { get { return informazioniurgenza; } set { informazioniurgenza = value; OnPropertyChanged("InformazioniUrgenza"); } }
        public string IntestazioneLicenza { get; set; }
        private ContextMenu popupmenu=new ContextMenu();
        private RichiestaInterventi.Model.Assistenza richiestacorrente;
        private ObservableCollection<RichiestaInterventi.Model.Interventi> listainterventi = new ObservableCollection<RichiestaInterventi.Model.Interventi>();
        private bool swinvio=true;
        private string informazionirichiesta;
        private string informazioniurgenza;
        #endregion
        /// <summary>
        /// Both lookup lists and the default filter are built before the first load, because
        /// CaricaRichieste reads StatoFiltro for the filter and ListaTipiStato to translate status
        /// codes.
        /// </summary>
        public RichiestaInterventiVVM()
        {
            //Caricamento comboboxstato della pagina elenco
            ListaStato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AP", Descrizione = "APERTE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CR", Descrizione = "CHIUSE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TT", Descrizione = "TUTTE" });
            
            //Caricamento comboboxstato della maschera
            ListaTipiStato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The open state has a null code. CaricaRichieste looks up descriptions only for
            // non-empty statuses, so this entry is never matched there.
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "APERTA" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TN", Descrizione = "NON RISPONDE/OCCUPATO/ASSENTE" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "RD", Descrizione = "RITORNO DISPONIBILE" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "IL", Descrizione = "IN LAVORAZIONE" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AF", Descrizione = "ATTESA FAX" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AD", Descrizione = "ATTESA DATI" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AE", Descrizione = "ATTESA EMAIL" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "ID", Descrizione = "INVIO DOCUMENTAZIONE" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CA", Descrizione = "CONTATTARE AMMINISTRAZIONE" });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CR", Descrizione = "CHIUSA" });

            //Caricam,ento stato default
            StatoFiltro = ListaStato.First(x => x.Codice == "AP");

            //Caricamento richieste
            CaricaRichieste();

            //Aggiorno l'intestazione licenza
            IntestazioneLicenza = InfoGlobali.IntestazioneLicenza;
        }

        //Aggiunta di una richiesta
        internal void AggiungiRichiesta()
        {
            //Conto le richieste inoltrate
            int ctr = ListaRichieste.Where(x => x.Stato != "CR").Count();
            //Se sono pare 0, verifico se esistono richieste aperte
            if(ctr!=0)if(System.Windows.MessageBox.Show("Esistono altre richieste in corso! Confermi l'inserimento di una nuova richiesta?",
                                  InfoGlobali.TitoloMessaggio,System.Windows.MessageBoxButton.YesNo,System.Windows.MessageBoxImage.Warning,MessageBoxResult.No)==MessageBoxResult.No)return;

            //Verifico se il cliente è abilitato per interventi senza cadenza
            WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
            // The exemption check and the office-hours check below run outside any try block, so a
            // communication error leaves AggiungiRichiesta through the exception. An exempt
            // licence gets the administrative-block window instead of the form.
            bool swesenteabilitazione= client.GetAssistenzaCliente(Convert.ToInt32(InfoGlobali.LicenzaUso));
            //Se è abilitato vado ad aprire la maschera di blocco amministrativo
            if (swesenteabilitazione)
            {
                // The window receives this view model. The method returns whatever the dialog
                // outcome, so no request form opens on this path.
                WPFBloccoAmministrativo vb = new WPFBloccoAmministrativo(this);
                vb.ShowDialog();
                return;
            }

            //Verifico se la richiesta è all'interno dell'orario d'ufficio
            int ctrassist = client.CtrAssistenze(System.DateTime.Now,Convert.ToInt32(InfoGlobali.LicenzaUso));
            //Descrizione maschera conferma intervento
            switch(ctrassist)
            {
                // Each case stores a fixed text that InvioRichiesta later compares literally to
                // choose the urgency notice. A value other than 0, 1 or 2 leaves the previous text
                // in place.
                case 0:
                    //Orario d'ufficio
                    InformazioniRichiesta = "RICHIESTA IN ORARIO DI UFFICIO";
                    break;
                case 1:
                    //Fuori orario d'ufficio senza diritto ad assistenza estesa
                    InformazioniRichiesta = "RICHIESTA FUORI ORARIO DI UFFICIO SENZA DIRITTO ALL'ASSISTENZA ESTESA";
                    break;
                case 2:
                    //Fuori orario d'ufficio con diritto ad assistenza estesa
                    InformazioniRichiesta = "RICHIESTA FUORI ORARIO DI UFFICIO CON DIRITTO ALL'ASSISTENZA ESTESA";
                    break;
            }

            //Lancio la UC di dettaglio
            ItemCorrente = new RichiestaInterventi.Model.Assistenza();
            // The new request carries the licence, the user's module and the raw office-hours
            // result. InvioRichiesta needs that result to decide whether an urgent request becomes
            // paid.
            ItemCorrente.LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            ItemCorrente.IdModulo =(int)InfoGlobali.ModuloUtente;
            ItemCorrente.TipoConferma = ctrassist;
            // Attachment path and progress are cleared so nothing from an earlier submission
            // carries into the new form.
            PercorsoAllegato = string.Empty;
            PercentualeFtp = 0;            
            VediPageGestione();
        }

        //Metodo pubblico: torna alla pagina gestione
        public void EsciPageGestione()
        {
            //Aggiorno l'elenco delle richieste e sposto il focus sulla lista
            CaricaRichieste();
            //Esco dalla pagina
            Libreria.InfoPage.EsciPage(ListaUC);
            //Disabilito i pulsanti di invio
            swInvio = true;
        }

        //Metodo pubblico: vedi pagina gestione
        public void VediPageGestione()
        {
            //Chiamo la pagina
            Libreria.InfoPage.VediPage<UCRichiestaInterventiGestione>(ListaUC, this);
        }

        //Scelta dell'allegato
        internal void ScegliAllegato()
        {
            // On a null result the current path is kept. Otherwise only the first returned file
            // becomes the attachment.
            string[] risfile = Libreria.Varie.SceltaFile();
            if (risfile == null) return;

            PercorsoAllegato = risfile[0];
        }

        //Invio della richiesta di assistenza
        internal void InvioRichiesta()
        {
            //Blocco il pulsante di invio
            swInvio = false;

            //Verifico campi obbligatori
            if (String.IsNullOrEmpty(ItemCorrente.NomeContatto))
            {
                // Each failed check shows its message and returns before anything is sent.
                MessageBox.Show("Indicare il nome da contattare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (String.IsNullOrEmpty(ItemCorrente.Descrizione))
            {
                MessageBox.Show("Indicare la descrizione della richiesta", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // An empty path means no attachment. A path set to a file that no longer exists stops
            // the submission, and only an existing file marks the request as having attachments.
            if (!String.IsNullOrEmpty(PercorsoAllegato))
            {
                if(!File.Exists(PercorsoAllegato))
                {
                    MessageBox.Show("Allegato inesistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                ItemCorrente.swPresenzaAllegati = true;
            }

            //Non c'è verifica sul blocco amministrativo, ne sul check del diritto di assistenza
            //Indicazione data richiesta
            ItemCorrente.DataRichiesta = DateTime.Now;

            //Controllo della natura della richiesta fuori orario d'ufficio
            if (ItemCorrente.swUrgenza == true&&ItemCorrente.TipoConferma==1) ItemCorrente.swRichiestaAPagamento = true;
            // A request is paid either when the user marked it so, or when it is urgent and the
            // office-hours check returned 1. For example, swUrgenza true with TipoConferma 1 sets
            // swRichiestaAPagamento true, and this confirmation appears. Answering No, or getting
            // false from the proforma window, re-enables sending and stops.
            if(ItemCorrente.swRichiestaAPagamento==true)
            {
                MessageBoxResult risposta = MessageBox.Show("Confermi l'invio di una richiesta a pagamento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (risposta == MessageBoxResult.No)
                {
                    swInvio = true;
                    return;
                }

                //Parte la ricerca del cliente sullle bollette da emettere
                WPFFatturaProforma vf=new WPFFatturaProforma(this);
                vf.ShowDialog();
                if (vf.DialogResult == false)
                {
                    swInvio = true;
                    return;
                }
                // Acceptance of the paid service is logged only after both the question and the
                // proforma window have been passed.
                Libreria.Varie.RegistraLogOperazione("RichiestaInterventi", "Accettazione intervento a pagamento");
            }

            //Controllo che l'urgenza non sia una richiesta a pagamento
            switch (InformazioniRichiesta)
            {
                // Chosen by the exact text set in AggiungiRichiesta, so these literals must stay
                // identical to those assignments. In-hours requests match neither case and go
                // straight to sending.
                case "RICHIESTA FUORI ORARIO DI UFFICIO SENZA DIRITTO ALL'ASSISTENZA ESTESA":
                    // Outside hours without extended support, a request not already marked paid
                    // must pass the urgency notice, and the notice's TipoConferma "N" cancels.
                    if (ItemCorrente.swRichiestaAPagamento == null || ItemCorrente.swRichiestaAPagamento == false)
                    {
                        //Vado nella finestra specifica
                        WPFInformativaUrgente vurg=new WPFInformativaUrgente(this);
                        vurg.ShowDialog();
                        if(vurg.TipoConferma== "N")
                        {
                            swInvio = true;
                            return;
                        }
                    }
                    break;
                case "RICHIESTA FUORI ORARIO DI UFFICIO CON DIRITTO ALL'ASSISTENZA ESTESA":
                    // With extended support, the notice appears only when the user did not flag
                    // the request as urgent.
                    if (ItemCorrente.swUrgenza == null || ItemCorrente.swUrgenza == false)
                    {
                        //Vado nella finestra specifica
                        WPFInformativaUrgente vurg = new WPFInformativaUrgente(this);
                        vurg.ShowDialog();
                        if (vurg.TipoConferma == "N")
                        {
                            swInvio = true;
                            return;
                        }
                    }
                    break;
            }

            //Invio della richiesta
            bool swinserimento = true;
            bool? perassistenza = ItemCorrente.swRichiestaAPagamento;
            int idrichiesta = 0;
            WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                Assistenza a = new Assistenza();
                // The service-side Assistenza is filled from ItemCorrente before the call, since
                // that is the type the SOAP method accepts.
                GestioneDB.CopiaProprieta(ItemCorrente, a);
                //Determino il percorso del file
                string nomefile = null;
                // Only the file name, not the local path, goes with the request. The file itself
                // is uploaded afterwards under a name built from the returned id.
                if (!String.IsNullOrEmpty(PercorsoAllegato))
                    nomefile = Path.GetFileName(PercorsoAllegato);              
                //Verifica se chiedere conferma di assistenza a pagamento
                if (ItemCorrente.swRichiestaAPagamento == true)
                    idrichiesta = client.RichiestaInvioAssistenza(a,true,nomefile);
                else
                    idrichiesta = client.RichiestaInvioAssistenza(a,false, nomefile);

                // A returned id of 0 and any exception all end as a failed insert, and no message
                // is shown to the user.
                if (idrichiesta == 0)
                    swinserimento = false;

            }
            catch (FaultException)
            {
                swinserimento = false;
            }
            catch (Exception)
            {
                swinserimento = false;
            }
            // Each service call gets bridator own client, which is aborted once it has been used. A
            // fresh one is created before the later reload.
            client.Abort();

            // On success the form is left only when the worker's upload completes, so progress can
            // be displayed meanwhile. On failure the form is left at once. Either way,
            // EsciPageGestione reloads the request list, and this method continues with the email
            // and reload below without waiting for the worker.
            if (swinserimento)
            {
                _worker = new BackgroundWorker();
                _worker.DoWork += (s, args) => { InviaAllegato(idrichiesta); };
                _worker.RunWorkerCompleted += (s, args) =>
                {
                    EsciPageGestione();
                };
                _worker.RunWorkerAsync();
            }
            else
            {
                EsciPageGestione();
            }

            //Invio email di avviso ad Amministrazione di urgenza a pagamento
            if (swinserimento == true && ItemCorrente.swRichiestaAPagamento == true)
            {
                // Only an accepted paid request sends the notice email to administration, using
                // fixed sender and server settings.
                EmailMailKit.DatiEmail de = new EmailMailKit.DatiEmail();
                de.listadestinatari = new string[1];
                de.listadestinatari[0] = "amministrazione@azienda.example";
                de.emailmittente = "info@azienda.example";
                de.ServerSMTP = "mail.azienda.example";
                de.PortaSMTP = 2525;
                de.Username = "info@azienda.example";
                de.Password = "<SMTP_PASSWORD>";
                de.nomemittente = "Assistenza tecnica";
                de.oggetto = "Richiesta intervento";
                // The body names the licence holder and licence number taken from InfoGlobali.
                de.corpomessaggio = "Il cliente " + InfoGlobali.IntestazioneLicenza + " (licenza d'uso " + InfoGlobali.LicenzaUso + ")" + Environment.NewLine;
                de.corpomessaggio += "ha chiede un intervento con urgenza a pagamento" + Environment.NewLine;
                string risemail=EmailMailKit.EmailSent(de);
            }
            
            //Verifico se la richiesta è presente nella lista richieste (potrebbero esserci buchi)
            List<Assistenza> listaassistenza = new List<Assistenza>();
            // A new client is required because the previous one was aborted. The reload uses the
            // same filter as the list, and the result is then searched for the new id.
            client = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                listaassistenza = new List<Assistenza>(client.CaricaRichieste(InfoGlobali.LicenzaUso, DataInizio, DataFine, StatoFiltro.Codice));
            }
            catch (FaultException)
            {
                //Gestito internamente
            }
            catch (Exception)
            {
                //Gestito internamente
            }
            client.Abort();
            var rismessage=listaassistenza.FirstOrDefault(x => x.Id == idrichiesta);
        }

        //Metodo usato per inviare il file via ftp
        private void InviaAllegato(int idrichiesta)
        {   
            //Invio dell'allegato
            if(!string.IsNullOrEmpty(PercorsoAllegato))
            {
                // Runs on the worker thread and does nothing when no attachment was chosen.
                // Progress events update PercentualeFtp during the transfer, and 100 is set after
                // InvioFtp returns.
                GestioneFtp f = new GestioneFtp();
                f.CambioPercentuale += ftp_CambioPercentuale;
                FileInfo fi = new FileInfo(PercorsoAllegato);
                // Remote name is the request id padded to ten digits, a dash and the local file
                // name. For example, id 42 with "foto.jpg" gives "0000000042-foto.jpg", sent to
                // "allegati".
                string nomefile = idrichiesta.ToString("0000000000") + "-" + fi.Name;
                f.InvioFtp("allegati", PercorsoAllegato, nomefile);
                PercentualeFtp = 100;
            }            
        }

        //Gestione dell'evento di cambio percentuale
        void ftp_CambioPercentuale(object sender, EventArgs e)
        {
            // Casts sender to GestioneFtp, so this handler fits only that uploader's event. The
            // percentage passes through a byte conversion before being stored.
            PercentualeFtp = (byte)((GestioneFtp)sender).Percentuale;
        }

        //Caricamento delle richieste
        internal void CaricaRichieste()
        {
            //Per ragioni di performance recupero un'anagrafica ridotta, recuperando in un secondo rempo il dettaglio
            List<Assistenza> listaassistenza = new List<Assistenza>();
            // On any error the received list stays empty, so the screen shows no requests rather
            // than an error.
            WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                listaassistenza = new List<Assistenza>(client.CaricaRichieste(InfoGlobali.LicenzaUso,DataInizio, DataFine, StatoFiltro.Codice));
            }
            catch (FaultException)
            {
            }
            catch (Exception)
            {
            }
            client.Abort();            
            
            //Conversione
            ListaRichieste = new ObservableCollection<RichiestaInterventi.Model.Assistenza>();
            foreach (var item in listaassistenza)
            {
                // A new collection replaces the old one, and only id, contact, description, date
                // and status are copied. AggiungiRichiesta counts open requests from this reduced
                // list.
                RichiestaInterventi.Model.Assistenza a = new RichiestaInterventi.Model.Assistenza();
                a.Id = item.Id;
                a.NomeContatto = item.NomeContatto;
                a.Descrizione = item.Descrizione;
                a.DataRichiesta = item.DataRichiesta;
                a.Stato = item.Stato;
                // Every non-empty status code from the service must exist in ListaTipiStato,
                // otherwise First throws. This line is outside the try block. An empty or null
                // status leaves DescrizioneStato null.
                if (!String.IsNullOrEmpty(item.Stato)) a.DescrizioneStato = ListaTipiStato.First(x => x.Codice == item.Stato).Descrizione;
                ListaRichieste.Add(a);
            }            
        }

        //Creazione del menu contestuale
        internal ContextMenu CreaPopup(bool chiudipage)
        {
            // The single ContextMenu is reused, with its items rebuilt for the current selection
            // on each call. With no selection an empty menu is returned.
            popupMenu.Items.Clear();
            if (RichiestaCorrente != null)
            {
                // Send-documentation is offered only for the waiting statuses AF, AD and AE, and
                // return-available only for TN. The last three entries are offered for any
                // selected request.
                if ((RichiestaCorrente.Stato == "AF") || (RichiestaCorrente.Stato == "AD") || (RichiestaCorrente.Stato == "AE"))
                    popupMenu.Items.Add(CreaRigoPopup("Invio documentazione",chiudipage));
                if (RichiestaCorrente.Stato=="TN")
                    popupMenu.Items.Add(CreaRigoPopup("Ritorno disponibile", chiudipage));
                popupMenu.Items.Add(CreaRigoPopup("Sollecito",chiudipage));
                popupMenu.Items.Add(CreaRigoPopup("Integrazione", chiudipage));
                popupMenu.Items.Add(CreaRigoPopup("Annullamento", chiudipage));                
            }
            return popupMenu;
        }

        //Creazione di un rigo del menu contestuale
        private MenuItem CreaRigoPopup(string Content,bool chiudipage)
        {
            MenuItem item = new MenuItem();
            // The header text is the command key matched in EseguiComandoPopup, so the strings
            // here and there must stay identical. The chiudipage flag rides along in Tag.
            item.Header = Content;
            item.Click += new RoutedEventHandler(EseguiComandoPopup);
            item.Tag = chiudipage;
            return item;
        }

        //Evento di esecuzione del comando popup menu
        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            MenuItem item = (MenuItem)sender;
            switch (item.Header.ToString())
            {
                case "Invio documentazione":
                    // Send-documentation sets status "ID", return-available sets "RD", and
                    // cancellation closes the request with "CR".
                    InvioIntervento("Inviata documentazione","ID");
                    break;
                case "Ritorno disponibile":
                    InvioIntervento("Sono rientrato/a in ufficio", "RD");
                    break;
                case "Sollecito":
                    //Controllo sollecito prematuro
                    WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
                    // The service decides whether a reminder is allowed yet. An allowed reminder
                    // is sent with an empty status, like a free-text addition.
                    if (client.ControlloSollecito(RichiestaCorrente.Id))
                        InvioIntervento("Sollecito");
                    else
                        MessageBox.Show("Inoltro sollecito prematuro!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);                    
                    break;
                case "Integrazione":
                    // Accepts up to 100 characters. A null Valore counts as cancel and returns
                    // before the menu is closed and the lists reloaded.
                    Controlli.InputBox vin = new Controlli.InputBox("Descrizione integrativa",Controlli.TipoTexbox.TY_VarChar,100);
                    vin.ShowDialog();
                    if (vin.Valore == null) return;
                    InvioIntervento(vin.ValoreStringa);
                    break;
                case "Annullamento":
                    InvioIntervento("Annullamento da parte del cliente","CR");
                    break;
            }
            // After a command the menu closes, and both the request list and the selected
            // request's interventions reload so the new state is shown.
            popupMenu.IsOpen = false;
            CaricaRichieste();
            CaricaInterventi();
        }

        //Invio di un intervento di una richiesta
        private void InvioIntervento(string descrizione)
        {
            // Used for reminders and free-text additions. It passes an empty status string to the
            // two-argument overload.
            InvioIntervento(descrizione, "");
        }

        //Invio di un intervento di una richiesta
        private void InvioIntervento(string descrizione,string stato)
        {
            // Nothing is sent when no request is selected.
            if (RichiestaCorrente == null) return;
            
            WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                Interventi i = new Interventi();
                i.IdAssistenza = RichiestaCorrente.Id;
                i.DataIntervento = DateTime.Now;
                // Replace makes a single pass, so each pair of line breaks collapses to one. For
                // example, three consecutive breaks become two.
                descrizione = descrizione.Replace(Environment.NewLine + Environment.NewLine, Environment.NewLine);
                i.Descrizione = descrizione;
                // The intervention carries the current local time and the selected request's id.
                // Errors are swallowed, so a failed send shows no message.
                client.InvioIntervento(i, stato, null);
            }
            catch (FaultException)
            {
            }
            catch (Exception)
            {
            }
            client.Abort();
        }

        //Caricamento degli interventi
        internal void CaricaInterventi()
        {
            // Without a selected request the method returns before clearing, so the previous
            // interventions stay displayed.
            if (RichiestaCorrente == null) return;

            List<Interventi> listainterventi = new List<Interventi>();
            WSInterventiSoapClient client = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                listainterventi = new List<Interventi>(client.CaricaInterventi(RichiestaCorrente.Id));
            }
            catch (FaultException)
            {
            }
            catch (Exception)
            {
            }
            client.Abort();

            //Conversione
            ListaInterventi.Clear();
            // Unlike ListaRichieste, this collection is cleared and refilled in place. After a
            // service error it ends up empty.
            foreach (var item in listainterventi)
            {
                RichiestaInterventi.Model.Interventi i = new RichiestaInterventi.Model.Interventi();
                i.Id = item.Id;
                i.IdAssistenza = item.IdAssistenza;
                i.DataIntervento = item.DataIntervento;
                i.Descrizione = item.Descrizione;
                ListaInterventi.Add(i);
            }
        }
    }
}
