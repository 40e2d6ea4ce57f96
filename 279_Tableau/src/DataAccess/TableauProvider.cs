/*
 * Reads and writes the hotel reception database for the tableau screen. The constructor fills
 * in-memory lists of room typologies and structures once. Every other method opens its own
 * short-lived LibreriaDBContext, does one query or update, and disposes it, so no context is
 * shared between calls. The daily-movement methods turn booked resources into Movimenti rows for
 * arrivals, departures, stays and channel-manager changes, and GetListaAttivita does the same for
 * scheduled activities. Other methods insert, update or delete hotel messages, flag a room to be
 * redone, check a booking lock, delete selected charges together with their notes, and send a
 * check-in to an external service while logging the request and the response to a shared folder.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Enumerazioni;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaHotel.Varie;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using Tableau.Model;
using Movimenti = Tableau.Model.Movimenti;



namespace Tableau.DataAccess
{
    /// <summary>
    /// Classe che esegue le operazioni di tutti i giorni sul db e prepara i dati per il tableau
    /// </summary>
    public class TableauProvider
    {
        private string stringaconnessionedb;
        private ObservableCollection<StrutturaRicettiva> listastrutture;
        private ObservableCollection<Risorsa> listacamere;
        private ObservableCollection<Tipologierisorse> listatipologie;
        /// <summary>
        /// The public setters let a caller swap a whole list. caricadatiiniziali fills the list
        /// through these properties but later reads the backing field, and both refer to the same
        /// object.
        /// </summary>
        public ObservableCollection<StrutturaRicettiva> ListaStrutture { get => listastrutture; set => listastrutture = value; }
        public ObservableCollection<Risorsa> ListaCamere { get => listacamere; set => listacamere = value; }
        public ObservableCollection<Tipologierisorse> ListaTipologie { get => listatipologie; set => listatipologie = value; }

        /// <summary>
        /// Filled once, by the field initializer, when the provider is constructed.
        /// </summary>
        private LibreriaHotel.Model.Obvitix obvitix = VarieHotel.GetObviTix();


        /// <summary>
        /// Costruttore: carica le tipologie delle camere e le strutture
        /// </summary>
        public TableauProvider()
        {
            // Loads the lists before any caller can read them. If the database read fails, the
            // constructor throws.
            caricadatiiniziali();
        }

        

        /// <summary>
        /// Implementazione del costruttore
        /// </summary>
        private void caricadatiiniziali()
        {
            // New collections are created on every call, so running the load again replaces the
            // lists rather than appending to them.
            ListaTipologie = new ObservableCollection<Tipologierisorse>();

            //Carico le strutture 
            ListaStrutture = new ObservableCollection<StrutturaRicettiva>();
            // The typology read and the structure read share this single context.
            using (var DBRicezione = new LibreriaDBContext())
            {
                //Popolo la lista delle tipologie con le sole camere
                foreach (var tipologia in DBRicezione.tipologierisorse.Where(x => x.Tipo == "C"))
                {
                    // Tipo "C" keeps only room typologies. Only Id, Codice and Descrizione are
                    // copied into new objects, so the list no longer depends on the disposed
                    // context.
                    ListaTipologie.Add(new Tipologierisorse { Id = tipologia.Id, Codice = tipologia.Codice, Descrizione = tipologia.Descrizione });
                }

                //Popolo la lista delle strutture
                foreach (var s in DBRicezione.strutturericettive)
                {
                    // Only Id, Descrizione and Ordine are copied for each structure.
                    ListaStrutture.Add(new StrutturaRicettiva { Id = s.Id, Descrizione = s.Descrizione, Ordine = s.Ordine });
                }

                //Se ci sono più hotel creo un elemento TUTTE con id =0 per rappresentare la situazione di tutti gli hotel
                if (listastrutture.Count() > 1) listastrutture.Insert(0, new StrutturaRicettiva { Id = 0, Descrizione = "TUTTE" });                
            }
        }

        /// <summary>
        /// Ritorna l'id della camera dato il codice
        /// </summary>
        private int GetIdCamera(string codicerisorsa)
        {
            using (var DBRicezione = new LibreriaDBContext())
            {
                // First throws InvalidOperationException if no resource has this code. If several
                // resources share a code, the first one the database returns wins.
                var idrisorsa = DBRicezione.risorse.First(x => x.Codice == codicerisorsa).Id;
                return idrisorsa;
            }
        }

        /// <summary>
        /// Ritorna il codice della risorsa
        /// </summary>
        /// <param name="idrisorsa">id della risorsa</param>
        /// <returns>codice della camera</returns>

        private string getcodicerisorsa(int idrisorsa)
        {
            using (var DBRicezione = new LibreriaDBContext())
            {
                // Same behaviour as GetIdCamera: an unknown id throws, because First is used
                // instead of FirstOrDefault.
                var codice = DBRicezione.risorse.First(x => x.Id == idrisorsa).Codice;
                return codice;
            }
        }

        /// <summary>
        /// Restituisce i dati generali dell'hotel
        /// </summary>
        /// <returns>DG Hotel</returns>

        public Obvitix DatiGeneraliHotel()
        {
            // Reads the general hotel data again through VarieHotel on every call.
            return VarieHotel.GetObviTix();
        }

        internal ObservableCollection<Tipologierisorse> GetTipologie()
        {
            // Returns the provider's own instance, so any change the caller makes is visible to
            // later callers.
            return ListaTipologie;
        }

       

        /// <summary>
        /// Dato un messaggio lo aggiorna o lo inserisce sul db
        /// </summary>
        /// <param name="item">messaggio da inserire o modificare</param>
        public void AggiornaMessaggio(Messaggihotel item)
        {
            using (var DBRicezione = new LibreriaDBContext())
            {
                // An id that matches nothing, for example one not yet saved, leads to an insert
                // instead of an update.
                var messaggioOriginale = DBRicezione.messaggihotel.FirstOrDefault(x => x.Id == item.Id);
                if (messaggioOriginale == null)
                {
                    messaggioOriginale = new messaggihotel();
                    // The link to the booking component is set only when a new row is created. An
                    // update leaves the existing link untouched.
                    messaggioOriginale.IdPrenotazioniComponenti = item.IdPrenotazioniComponenti;
                    DBRicezione.messaggihotel.Add(messaggioOriginale);

                }
                // Only the message text is copied from item. It is set after the insert branch so
                // that it applies to new rows and existing rows alike.
                messaggioOriginale.Messaggio = item.Messaggio;
                GestioneDB.Salvadati(DBRicezione);
            }
        }

        public void CancellaMessaggio(int idmessaggio)
        {
            using (var DBRicezione = new LibreriaDBContext())
            {
                var messaggioOriginale = DBRicezione.messaggihotel.FirstOrDefault(x => x.Id == idmessaggio);
                // An unknown id makes the method do nothing, and no save is attempted.
                if (messaggioOriginale != null)
                {
                    DBRicezione.messaggihotel.Remove(messaggioOriginale);
                    GestioneDB.Salvadati(DBRicezione);
                }
            }
        }


        /// <summary>
        /// Segna la risorsa come da rifare se vero altrimenti no
        /// </summary>
        /// <param name="idrisorsa">id della risorsa</param>
        /// <param name="darifare">nuovo stato per la risorsa</param>
        internal void DaRifare(int idrisorsa, bool darifare)
        {
            using (var DBRicezione = new LibreriaDBContext())
            {
                var risorsaoriginale = DBRicezione.risorse.FirstOrDefault(x => x.Id == idrisorsa);
                
                // An unknown resource id is ignored silently, and nothing is saved.
                if (risorsaoriginale != null)
                {
                    risorsaoriginale.swDaRifare = darifare;
                    GestioneDB.Salvadati(DBRicezione);
                }
            }
        }

        

        /// <summary>
        /// Aggiorna lo storico ad una prenotazione
        /// </summary>
        /// <param name="idPrenotazione">Id prenotazione da aggiornare in storico</param>
        private void aggiornastorico(int idPrenotazione)
        {
            LibreriaHotelProvider.AggiornaStorico(idPrenotazione);
        }

       

        /// <summary>
        /// Restituisce se una prenotazione è aperta o meno sulla base del lock
        /// </summary>

        internal bool ControlloPrenotazioneAperta(int idprenotazione)
        {
            var cr = false;
            using (var dataContext = new LibreriaDBContext())
            {
                // The code treats a non-zero result as "locked". It shows the lock details in a
                // message box and returns true, so callers must read true as "the booking is
                // already open and must not be edited".
                if (Lock.IsLocked("Prenotazioni", idprenotazione) != 0)
                {
                    MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio,MessageBoxButton.OK);
                    cr = true;
                }
            }
            return cr;
        }

        /// <summary>
        /// Cancella una lista di addebiti con check a vero nella finestra degli addebiti senza prenotazione
        /// </summary>
        /// <param name="listaAnomalieAddebiti">Lista con info sulla selezione dell'addebito</param>
        internal void CancellaAddebitiAnomalie(ObservableCollection<Tableau.Model.Anomalie> listaAnomalieAddebiti)
        {
            using (var dataContext = new LibreriaDBContext())
            {
                // Only rows the user ticked (Selezione == true) are processed. Unticked rows are
                // left alone.
                foreach (var item in listaAnomalieAddebiti.Where(x => x.Selezione == true))
                {
                    // First throws if a ticked charge no longer exists. That stops the loop before
                    // SaveChanges, so nothing from the batch is deleted.
                    var addebitodatogliere = dataContext.addebiti.First(x => x.Id == item.Id);
                    //Devo prima cancellare eventuali note di questo addebito
                    var notedatogliere = dataContext.addebitiannotazioni.Where(note => note.IdAddebiti == item.Id);
                    // The notes are removed along with the charge because they point to it through
                    // IdAddebiti.
                    foreach (var nota in notedatogliere) dataContext.addebitiannotazioni.Remove(nota);
                    dataContext.addebiti.Remove(addebitodatogliere);
                }
                // A single SaveChanges commits every removal in the loop together.
                dataContext.SaveChanges();
            }
        }

        #region Movimentazioni del Giorno

        /// <summary>
        /// Metodo che restituisce la lista delle persone che arrivano oggi
        /// </summary>
        /// <param name="dataCorrente">Data di riferimento</param>
        /// <returns>Lista di persone del giorno</returns>
        internal ObservableCollection<Tableau.Model.Movimenti> GetListaArriviMovimenti(int idstruttura, DateTime dataCorrente)
        {
            ObservableCollection<Movimenti> listapersoneinarrivo = new ObservableCollection<Movimenti>();
            using (var DBRicezione = new LibreriaDBContext())
            {
                // Keeps room resources of the given structure whose booking is not in state CA or
                // CC and whose detail arrives on the date. The resource must either have no start
                // date or start on the arrival day, so a room taken over mid-stay does not appear
                // as an arrival. NumeroOspitiCheckin counts the linked components already marked
                // present.
                var query = from Tpr in DBRicezione.prenotazionirisorse
                            where Tpr.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA" && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CC" &&
                                              Tpr.risorse.tipologierisorse.Tipo == "C" && Tpr.prenotazionidettaglio.DataArrivo == dataCorrente && (Tpr.DataInizio == null || Tpr.DataInizio == Tpr.prenotazionidettaglio.DataArrivo)
                            select new { Camera = Tpr.risorse.Codice, Prenotato = Tpr.prenotazionidettaglio.prenotazioni.Descrizione, Nomecomponente = Tpr.prenotazionicomponentirisorse.First().prenotazionicomponenti.anagrafica.RagionprineVane, DataPartenza = Tpr.prenotazionidettaglio.DataPartenza, NumeroOspiti = Tpr.NumeroOspiti, NumeroOspitiCheckin = Tpr.prenotazionicomponentirisorse.Count(x=>x.prenotazionicomponenti.swPresente==true) };
                foreach (var item in query)
                {
                    Movimenti riga = new Movimenti();
                    riga.Camera = item.Camera;
                    riga.Prenotato = item.Prenotato;
                    // When the first linked component has a non-empty name, it replaces the
                    // booking description as the displayed name.
                    if (!string.IsNullOrEmpty(item.Nomecomponente)) riga.Prenotato = item.Nomecomponente;
                    riga.DataPartenza = item.DataPartenza;
                    riga.NumeroOspiti = item.NumeroOspiti;
                    riga.NumeroOspitiAzione = item.NumeroOspitiCheckin;
                    listapersoneinarrivo.Add(riga);
                }
            }
            // Rows are sorted by room code as strings, so for example "10" comes before "9".
            ObservableCollection<Movimenti> listapersoneinarrivocamera = new ObservableCollection<Movimenti>(listapersoneinarrivo.OrderBy(o => o.Camera));
            return listapersoneinarrivocamera;
        }

        /// <summary>
        /// Ritorna la lista delle partenze di oggi
        /// </summary>
        /// <param name="idstruttura">Struttura di riferimento</param>
        /// <param name="dataCorrente">Data di riferimento</param>
        /// <returns>Lista partenze</returns>
        internal ObservableCollection<Movimenti> GetListaPartenzeMovimenti(int idstruttura, DateTime dataCorrente)
        {
            ObservableCollection<Movimenti> listapersoneinpartenza = new ObservableCollection<Movimenti>();
            using (var DBRicezione = new LibreriaDBContext())
            {
                // A departure must leave on the date, and its resource must either be open-ended
                // or end the night before departure. For example, with DataPartenza on the 15th,
                // DataFine must be the 14th. NumeroOspitiCheckout counts the components whose
                // swPresente is false.
                var query = from Tpr in DBRicezione.prenotazionirisorse
                            where Tpr.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA" && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CC" &&
                                              Tpr.risorse.tipologierisorse.Tipo == "C" && Tpr.prenotazionidettaglio.DataPartenza == dataCorrente && (Tpr.DataFine == null || Tpr.DataFine == Tpr.prenotazionidettaglio.DataPartenza.AddDays(-1))
                            select new { Camera = Tpr.risorse.Codice, Prenotato = Tpr.prenotazionidettaglio.prenotazioni.Descrizione, Nomecomponente = Tpr.prenotazionicomponentirisorse.First().prenotazionicomponenti.anagrafica.RagionprineVane, DataArrivo = Tpr.prenotazionidettaglio.DataArrivo, NumeroOspiti = Tpr.NumeroOspiti, NumeroOspitiCheckout = Tpr.prenotazionicomponentirisorse.Count(x=>x.prenotazionicomponenti.swPresente==false) };
                foreach (var item in query)
                {
                    Movimenti riga = new Movimenti();
                    riga.Camera = item.Camera;
                    riga.Prenotato = item.Prenotato;
                    // As with arrivals, the guest name takes precedence over the booking
                    // description.
                    if (!string.IsNullOrEmpty(item.Nomecomponente)) riga.Prenotato = item.Nomecomponente;
                    riga.DataArrivo = item.DataArrivo;
                    riga.NumeroOspiti = item.NumeroOspiti;
                    riga.NumeroOspitiAzione = item.NumeroOspitiCheckout;
                    listapersoneinpartenza.Add(riga);
                }
            }
            // Same ordering by room code as the arrivals list.
            ObservableCollection<Movimenti> listapersoneinpartenzacamera = new ObservableCollection<Movimenti>(listapersoneinpartenza.OrderBy(o => o.Camera));

            return listapersoneinpartenzacamera;
        }

        /// <summary>
        /// Ritorna la lista delle presenze del giorno ma escludendo le partenze e gli arrivi di oggi
        /// </summary>
        /// <param name="idstruttura">Struttura di riferimento</param>
        /// <param name="dataCorrente">data di riferimento</param>
        /// <returns>Lista presenze</returns>
        internal ObservableCollection<Movimenti> GetListaOspitiMovimenti(int idstruttura, DateTime dataCorrente)
        {
            ObservableCollection<Movimenti> listaospitiinarrivodomani = new ObservableCollection<Movimenti>();
            using (var DBRicezione = new LibreriaDBContext())
            {
                // A stay matches when DataArrivo <= date < DataPartenza. A booking from day 10 to
                // day 12 therefore matches on days 10 and 11 but not on day 12. The resource
                // window must also contain the date at both ends, where set. NumeroOspitiCheckin
                // here counts components whose swPresente has any non-null value.
                var query = from Tpr in DBRicezione.prenotazionirisorse
                            where Tpr.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA" && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CC" &&
                                              Tpr.risorse.tipologierisorse.Tipo == "C" && Tpr.prenotazionidettaglio.DataArrivo <= dataCorrente && Tpr.prenotazionidettaglio.DataPartenza > dataCorrente && (Tpr.DataInizio == null || Tpr.DataInizio <= dataCorrente) && (Tpr.DataFine == null || Tpr.DataFine >= dataCorrente)
                            select new { Camera = Tpr.risorse.Codice, Prenotato = Tpr.prenotazionidettaglio.prenotazioni.Descrizione, Nomecomponente = Tpr.prenotazionicomponentirisorse.First().prenotazionicomponenti.anagrafica.RagionprineVane, DataArrivo = Tpr.prenotazionidettaglio.DataArrivo, DataPartenza = Tpr.prenotazionidettaglio.DataPartenza, NumeroOspiti = Tpr.NumeroOspiti, NumeroOspitiCheckin = Tpr.prenotazionicomponentirisorse.Count(x=>x.prenotazionicomponenti.swPresente != null) };
                foreach (var item in query)
                {
                    Movimenti riga = new Movimenti();
                    riga.Camera = item.Camera;
                    riga.Prenotato = item.Prenotato;
                    // The displayed name follows the same rule as in the arrivals and departures
                    // lists.
                    if (!string.IsNullOrEmpty(item.Nomecomponente)) riga.Prenotato = item.Nomecomponente;
                    riga.DataArrivo = item.DataArrivo;
                    riga.DataPartenza = item.DataPartenza;
                    riga.NumeroOspiti = item.NumeroOspiti;
                    riga.NumeroOspitiAzione = item.NumeroOspitiCheckin;
                    listaospitiinarrivodomani.Add(riga);
                }
            }
            // Sorted by room code like the other movement lists.
            ObservableCollection<Movimenti> listaospitiinarrivodomanicamera = new ObservableCollection<Movimenti>(listaospitiinarrivodomani.OrderBy(o => o.Camera));
            return listaospitiinarrivodomanicamera;
        }

        /// <summary>
        /// Restituisce la lista delle prenotazioni create tramite BE di oggi
        /// </summary>
        /// <param name="idstruttura">Struttura di riferimento</param>
        /// <param name="dataCorrente">data di riferimento</param>
        /// <returns>Restituisce la lista delle prenotazioni create tramite BE di oggi</returns>
        internal ObservableCollection<Movimenti> GetListaMovimentiWeb(int idstruttura, DateTime dataCorrente)
        {
            ObservableCollection<Movimenti> listaprenotazioniwebinserite = new ObservableCollection<Movimenti>();
            using (var DBRicezione = new LibreriaDBContext())
            {
                //Per prima cosa estraggo le prenotazioni inserite o cancellate da channel manager oggi
                // non si può discriminare se inserita o modificata perchè il trigger mette lo stato ma non le annotazioni
                var query = from Tsp in DBRicezione.storicoprenotazioni
                            where Tsp.DataModifica.Date == dataCorrente && Tsp.Utente == "CHANNELMANAGER"
                            select new { storico = Tsp, prenotazione = Tsp.prenotazioni, swacconti = Tsp.prenotazioni.cassaacconti.FirstOrDefault() != null ? true : false };
                // The rows are materialised first, and the structure filter then runs in memory.
                // An idstruttura of 0 keeps every structure.
                var prenotazioni = query.ToList();
                if (idstruttura!=0) prenotazioni = prenotazioni.Where(x => x.prenotazione.IdStrutturaRicettiva == idstruttura).ToList();
                foreach (var item in prenotazioni)
                {
                    Movimenti riga = new Movimenti();
                    // DataArrivo holds the modification timestamp here. The final sort uses it.
                    riga.DataArrivo = item.storico.DataModifica;
                    // Builds the row text step by step. For example, a booking in state CA whose
                    // annotation is MODIFICATA starts with "Cancellata Modificata prenotazione ".
                    // The description, progressivo and the start and end dates follow.
                    riga.Riga = item.prenotazione.Stato == "CA" ? "Cancellata " : "Inserita ";
                    //.Annotazioni=="MODIFICATA" vuol dire che è stata una modifica e non opera il trigger dello stato
                    if (item.storico.Annotazioni == "MODIFICATA") riga.Riga += "Modificata ";
                    riga.Riga += "prenotazione " + item.prenotazione.Descrizione + " progressivo nr. " + item.prenotazione.Progressivo.ToString() + " " + item.prenotazione.DataInizio.ToShortDateString() + " " + item.prenotazione.DataFine.ToShortDateString();
                    // The deposit warning is appended only to cancelled bookings.
                    if (item.prenotazione.Stato == "CA" && item.swacconti) riga.Riga += " PRESENZA DI ACCONTI ASSOCIATI!!!";
                    if (item.storico.Annotazioni == "UNMAPPED") riga.Riga += " UNMAPPED ATTENZIONE ASSEGNARE MANUALMENTE LA TIPOLOGIA";
                    // When Progressivo is 0, the whole text built above is discarded and the raw
                    // history annotation is shown instead.
                    if (item.prenotazione.Progressivo == 0) riga.Riga = item.storico.Annotazioni;
                    listaprenotazioniwebinserite.Add(riga);
                }

            }
            // Newest changes come first.
            ObservableCollection<Movimenti> listaprenotazioniwebinseritece = new ObservableCollection<Movimenti>(listaprenotazioniwebinserite.OrderByDescending(o => o.DataArrivo));
            return listaprenotazioniwebinseritece;
        }

        #endregion Movimentazione del Giorno

        /// <summary>
        /// Funzione per checkin della URW
        /// </summary>
        /// <param name="dato">dati del checkin da inviare</param>
        private void CheckinURW(CheckinURW dato)
        {
            // The export folder is a UNC path under the configured server and shared folder. It is
            // created when missing.
            string cartellaesportazione = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\URW\\";
            if (!Directory.Exists(cartellaesportazione)) Directory.CreateDirectory(cartellaesportazione);
            List < CheckinURW > listacerca = new List<CheckinURW> { dato };
            // The service receives a JSON array, even though it holds only one check-in.
            string json = JsonConvert.SerializeObject(listacerca);
            // The request is written to disk before it is sent, so it is kept even if the send
            // fails.
            using (StreamWriter sw = new StreamWriter(cartellaesportazione + "checkin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
            {
                sw.Write(json);
                sw.Flush();
            }
            // Blocks the calling thread until the asynchronous send completes. A failure surfaces
            // as an AggregateException from Result.
            string risposta = Task.Run(async () => await Sender.URWSendRequest("", "Checkin", json)).Result;
            //Salvo la risposta
            using (StreamWriter sw = new StreamWriter(cartellaesportazione + "respcheckin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
            {
                sw.Write(risposta);
                sw.Flush();
            }
            // Parsed as dynamic, so reading esito or errori on JSON without those fields is
            // resolved only at run time.
            dynamic obj = JsonConvert.DeserializeObject(risposta);


            // A response that yields no JSON value is reported and ends the method.
            if (obj == null)
            {
                MessageBox.Show("Impossibile deserializzare " + risposta);
                return;
            }

            // Only an esito of "NOK" is reported to the user. Any other value ends the method
            // silently.
            if (obj.esito == "NOK")
            {
                MessageBox.Show("Errore CHECKIN URW : " + obj.errori);
            }

        }


        /// <summary>
        /// Ritorna se esiste il dato dell'interfacciamento della struttura
        /// </summary>
        /// <param name="id">Struttura da leggere</param>
        /// <param name="tipo">Tipo di interfacciamento</param>
        /// <returns>Dati interfacciamento</returns>
        internal StrutturericettiveInterfacciamenti GetInterfacciamento(int? id,string tipo)
        {
            StrutturericettiveInterfacciamenti interf=null;
            using (var dataContext = new LibreriaDBContext())
            {
                // Returns the first match for this structure and type, or nothing. A null id
                // matches only rows whose IdStruttura is null.
                var dbinterf = dataContext.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == id && strutturericettiveinterfacciamenti.Tipo==tipo).FirstOrDefault();
                if (dbinterf!=null)
                {
                    interf = new StrutturericettiveInterfacciamenti();
                    // The values are copied into a new object that lives on after the context is
                    // disposed. The method returns null when no row matched.
                    GestioneDB.CopiaProprieta(dbinterf, interf);
                }
            }
            return interf;
        }

        /// <summary>
        /// Restituisce la lista delle attività di oggi
        /// </summary>
        /// <param name="idstruttura">Struttura di riferimento</param>
        /// <param name="dataCorrente">data di riferimento</param>
        /// <returns>Lista delle attività di oggi</returns>
        internal ObservableCollection<PrenotazioniAttivita> GetListaAttivita(int idstruttura, DateTime dataCorrente)
        {
            ObservableCollection<PrenotazioniAttivita> listaprenotazioneattivita = new ObservableCollection<PrenotazioniAttivita>();
            List <PrenotazioniAttivita> result;
            using (var dataContext = new LibreriaDBContext())
            {
                // Lambda
                result = dataContext.prenotazioniattivita.Where(Tatt => ((idstruttura == 0) || (Tatt.prenotazioni.IdStrutturaRicettiva == idstruttura)) && (Tatt.Data.Date == dataCorrente.Date)).OrderBy(Tatt => Tatt.Ora).Select(Tatt => new PrenotazioniAttivita { Ora = Tatt.Ora.ToString().Substring(0, 5), Camera = Tatt.prenotazionirisorse == null ? Tatt.prenotazioni.prenotazionidettaglio.First().prenotazionirisorse.First().risorse.Codice : Tatt.prenotazionirisorse.risorse.Codice, Descrizione = Tatt.Descrizione}).ToList();
                listaprenotazioneattivita = new ObservableCollection<PrenotazioniAttivita>(result);
            }
            return listaprenotazioneattivita;
        }
    }
}
