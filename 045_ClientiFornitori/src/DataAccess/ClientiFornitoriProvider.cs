/*
 * Loads and saves customer and supplier (clifor) records and the lookup lists their forms bind to.
 * Each method opens its own LibreriaDBContext, reads or changes rows, and maps them to model
 * objects, so no context or tracked entity lives past a call. Most lookup lists start with a blank
 * item, and saves copy the form object onto an entity with CopiaProprieta. Anagrafica rows are
 * saved through GestioneAnagraficaProvider before the rows that point to them, so their generated
 * Id can be used as the key. The constructor builds two lists shared by later calls: brush-name
 * colors, used to translate the stored color string, and comuni, used to build print locations.
 * The merge methods first point every listed reference from one record to another and only then
 * delete the old record.
 */
using ClientiFornitori.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Agenti = ClientiFornitori.Model.Agenti;
using Zone = ClientiFornitori.Model.Zone;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaMagazzino.DataAccess;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Windows;
using System.Windows.Media;

namespace ClientiFornitori.DataAccess
{
    public class ClientiFornitoriProvider
    {
        /// <summary>
        /// Color choices shown by the form: one Tabelle per public static property of the WPF
        /// Brushes class, with Descrizione set to the property name, plus an extra first entry. The
        /// clifor color column holds only that name, and both GetDatiClienteFornitore and Aggiorna
        /// find the entry by comparing Descrizione.
        /// </summary>
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        /// <summary>
        /// Comuni used by GetCliforStampa to turn a CodiceCatastale into CAP, name, province code
        /// and region and province ids. The constructor replaces this initial empty collection with
        /// RicercaComuneProvider.ListaComuni.
        /// </summary>
        ObservableCollection<Comuni> listacomuni = new ObservableCollection<Comuni>();

        public ClientiFornitoriProvider()
        {
            //Carico colori osservablecollection
            foreach (PropertyInfo prop in typeof(Brushes).GetProperties())
            {
                ListaColori.Add(new Tabelle { Descrizione = prop.Name });
            }
            
            // The extra entry is inserted at index 0, ahead of every brush name, so it is the
            // first choice in the form's color list.
            ListaColori.Insert(0, new Tabelle());

            listacomuni = RicercaComuneProvider.ListaComuni;
        }

        private void CaricaDati()
        {
         
        }

        /// <summary>
        /// Returns Visible when clifordestinazioni holds at least one row for any customer, and
        /// Hidden when the table is empty. No customer filter is applied, so the result only tells
        /// whether destinations exist anywhere in the database.
        /// </summary>
        internal Visibility PresenzaDestinazioni() 
        {
            Visibility visibility = Visibility.Hidden;

            using (var DCRemoto = new LibreriaDBContext())
            {
                var item = DCRemoto.clifordestinazioni.FirstOrDefault();
                if (item != null)    // Attivo pulsante dest.          
                    visibility = Visibility.Visible;
            }
            return visibility;
        }


        /// <summary>
        /// Reads every anagrafica Id and company name with a plain SQL command on the context's
        /// connection, bypassing entity tracking, and returns them in the order the database sends
        /// them.
        /// </summary>
        internal ObservableCollection<ListaAnagrafica> LeggiAnagrafica()
        {
            ObservableCollection<ListaAnagrafica> Lista = new ObservableCollection<ListaAnagrafica>();

            using (var DCRemoto = new LibreriaDBContext())
            {
                // Rows with null RagionprineVane are excluded so the string cast below never meets
                // DBNull.
                string sql = string.Format("select Id, RagionprineVane from anagrafica where RagionprineVane is not null");

                // The command is built from the raw DbConnection, so EF does not open the
                // connection itself; OpenConnection below must come before ExecuteReader.
                using (var command = DCRemoto.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    DCRemoto.Database.OpenConnection();

                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            ListaAnagrafica lApp = new ListaAnagrafica();
                            // The casts expect an integer Id column and a string name. The name
                            // cannot be null here because of the WHERE clause above.
                            lApp.Id = (Int32)result["Id"];
                            lApp.RagionprineVane = (String)result["RagionprineVane"];
                            Lista.Add(lApp);
                        }
                        result.Close();
                    }
                }
            }
            return Lista;
        }

        /// <summary>
        /// Builds the form model from a clifor row. CopiaProprieta copies the scalar properties,
        /// then the anagrafica and the 770 tax data are loaded by IdAnagrafica through
        /// GestioneAnagraficaProvider. Anagrafica770 stays null unless a 770 row is found with a
        /// non-zero IdAnagrafica; Aggiorna later uses that null test to decide whether 770 data
        /// must be written.
        /// </summary>
        private Clifor GetDatiClienteFornitore(clifor item)
        {
            Clifor clifor = new Clifor();
            item.CopiaProprieta(clifor);
            clifor.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);

            var a770 = GestioneAnagraficaProvider.GetAnagrafica770(item.IdAnagrafica);

            clifor.Anagrafica770 = null;

            if (a770 != null && a770.IdAnagrafica != 0)
            {
                clifor.Anagrafica770 = new ClientiFornitori.Model.Anagraficadati770();
                a770.CopiaProprieta(clifor.Anagrafica770);
            }
            // The row stores a brush name. The matching ListaColori entry is attached so the
            // form's color selector finds the same instance it lists. A name not found in the list
            // gives null.
            clifor.htlColoreTableau = ListaColori.FirstOrDefault(x => x.Descrizione == item.htlColoreTableau);            
            return clifor;
        }

        /// <summary>
        /// Returns the agent linked to idclifor through agenticlifor, taken from the caller's
        /// listaagenti. When no link row exists, a new empty Agenti is returned instead of null, so
        /// callers can bind it directly.
        /// </summary>
        internal Agenti GetAgente(int idclifor, ObservableCollection<Agenti> listaagenti)
        {
            var test = new Agenti();

            using (var DNROC = new LibreriaDBContext())
            {
                var agenteclifor = DNROC.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor);

                // First throws InvalidOperationException when no item in listaagenti has the
                // linked IdAgenti, so the list passed in must contain every agent that can be
                // linked.
                if (agenteclifor != null)
                    test = listaagenti.First(x => x.Id == agenteclifor.IdAgenti);
            
            }
            return test;
        }

        /// <summary>
        /// Inserts or updates one clifor from the form object, together with its anagrafica and
        /// optional 770 data, in one context. With nuovo true a new entity is created; otherwise
        /// the tracked row with itemdarec.Id is loaded and overwritten. On success the generated
        /// ids are written back into itemdarec, so the form keeps pointing at the saved row.
        /// </summary>
        public bool Aggiorna(Clifor itemdarec, bool nuovo)
        {
            using (var DCRemoto = new LibreriaDBContext())
            {
                clifor item = null;
                var myanagraficadati770 = new anagraficadati770();

                if (nuovo)
                    item = new clifor();
                else
                    item = DCRemoto.clifor.FirstOrDefault(z => z.Id == itemdarec.Id);

                // The bulk copy runs first, so the lines below can override copied values: the
                // anagrafica key, the color name and the zero-or-99 to null conversions.
                itemdarec.CopiaProprieta(item);

                // Salvo anagrafica
                item.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;

                //salvo elenco
                if (itemdarec.htlColoreTableau != null)
                    item.htlColoreTableau = ListaColori.FirstOrDefault(x => x.Descrizione == itemdarec.htlColoreTableau.Descrizione).Descrizione;

                // A zero in these four optional lookup ids means nothing is selected, and it is
                // stored as null. For example, htlTipoCliente 0 is saved as null, while 2 is saved
                // as 2.
                if (itemdarec.htlIdCtrHotel == 0)
                    item.htlIdCtrHotel = null;

                if (itemdarec.htlTipoCliente == 0)
                    item.htlTipoCliente = null;

                if (itemdarec.htlTipoRapporto == 0)
                    item.htlTipoRapporto = null;

                if (itemdarec.htlIdTipiIncassi == 0)
                    item.htlIdTipiIncassi = null;

                // A value of 99 in either closing-day field is stored as null; any other value is
                // kept as copied from the form.
                if (item.GiornoSettimanaChiusura == 99)
                    item.GiornoSettimanaChiusura = null;

                if (item.GiornoSettimanaChiusura02 == 99)
                    item.GiornoSettimanaChiusura02 = null;

                // Salvataggio db
                if (nuovo)
                    DCRemoto.clifor.Add(item);

                // The 770 row is loaded when the form already had one (non-zero IdAnagrafica),
                // otherwise a new one is added; bridator IdAnagrafica is set from the anagrafica just
                // saved, so a new customer gets the right key.
                if (itemdarec.Anagrafica770 != null)
                {
                    // The existing 770 row is looked up by itemdarec.IdAnagrafica, the clifor's
                    // own key, not by the 770 object's key. First throws if no row matches.
                    if (itemdarec.Anagrafica770.IdAnagrafica != 0)
                        myanagraficadati770 = DCRemoto.anagraficadati770.First(x => x.IdAnagrafica == itemdarec.IdAnagrafica);
                    else
                    {
                        myanagraficadati770 = new anagraficadati770();
                        DCRemoto.anagraficadati770.Add(myanagraficadati770);
                    }
                    // The 770 fields are assigned one by one instead of with CopiaProprieta, so a
                    // field added to the 770 model is saved only if a line is added here.
                    myanagraficadati770.IdAnagrafica = item.IdAnagrafica;
                    myanagraficadati770.RitenutaAcconto = itemdarec.Anagrafica770.RitenutaAcconto;
                    myanagraficadati770.BaseImponibile = itemdarec.Anagrafica770.BaseImponibile;
                    myanagraficadati770.CodiceTributo = itemdarec.Anagrafica770.CodiceTributo;
                    myanagraficadati770.IdCodiciIva = itemdarec.Anagrafica770.IdCodiciIva;

                    myanagraficadati770.ContributoCassaPrevidenza = itemdarec.Anagrafica770.ContributoCassaPrevidenza;
                    myanagraficadati770.Enasarco = itemdarec.Anagrafica770.Enasarco;
                    myanagraficadati770.CausalePagamento = itemdarec.Anagrafica770.CausalePagamento;
                    myanagraficadati770.CodiciIvaSpeseAnticipate = itemdarec.Anagrafica770.CodiciIvaSpeseAnticipate;
                    myanagraficadati770.BaseImponibileEnasarco = itemdarec.Anagrafica770.BaseImponibileEnasarco;
                    myanagraficadati770.TipoCassaPrevidenza = itemdarec.Anagrafica770.TipoCassaPrevidenza;
                    myanagraficadati770.MassimaleEnasarco = itemdarec.Anagrafica770.MassimaleEnasarco;
                    myanagraficadati770.ContributoCassaPrevidenza02 = itemdarec.Anagrafica770.ContributoCassaPrevidenza02;
                    myanagraficadati770.TipoCassaPrevidenza02 = itemdarec.Anagrafica770.TipoCassaPrevidenza02;
                }
                // One save writes the clifor and the 770 row together. The anagrafica was already
                // saved by PutAnagrafica before this point.
                var result = DCRemoto.Salvadati();

                if (result)
                {
                    // 30/12/2021 --> Reperisco l'id del cliente perchè se è nuovo adesso ne può esserci uno. 
                    // Senza avvisare la form che è stato creato, cliccando sull'avanti o sull'indietro del
                    // recordset viene aperta la stessa anagrafica due volte generando un errore.
                    itemdarec.Id = item.Id;
                    itemdarec.IdAnagrafica = item.IdAnagrafica;
                    itemdarec.Anagrafica.Id = item.IdAnagrafica;
                }
                // Returns the result of Salvadati. When it is false, itemdarec keeps the ids it
                // had before the call.
                return result;
            }
        }

        /// <summary>
        /// Saves the agent link of one clifor. If agente is null, or both its Id and IdClifor are
        /// zero, any existing link is removed. Otherwise a new agent row is created first when Id
        /// is zero and IdClifor is not, and then the agenticlifor link is created or re-pointed.
        /// Each step is saved on its own.
        /// </summary>
        public void AggiornaAgente(int idclifor, Agenti agente)
        {
            using (var DNROC = new LibreriaDBContext()) 
            {                
                // Example: agente with Id 0 and IdClifor 0 is treated as "no agent", so the link
                // row for idclifor is deleted if there is one. If there is none, nothing is saved.
                if (agente == null || (agente.Id == 0 && agente.IdClifor==0))
                {
                    var elemento = DNROC.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor);
                    if (elemento != null)
                    {
                        DNROC.Remove(elemento);
                        DNROC.Salvadati();
                    }
                }
                else                
                {                     

                    // Aggiorno anagrafica agente
                    if (agente != null && (agente.Id == 0 && agente.IdClifor != 0))                    
                    {
                        var nuovoagente = new agenti();
                        agente.CopiaProprieta(nuovoagente);                        
                        DNROC.agenti.Add(nuovoagente);

                        var resultado = DNROC.Salvadati();
                        agente.Id = nuovoagente.Id;
                    }                
                   
                    // Aggiorno riferimento agente
                    var aggiornaid = DNROC.agenticlifor.FirstOrDefault(x => x.IdClifor == idclifor);

                    // No link yet: a row joining idclifor to the agent is inserted and saved.
                    if (aggiornaid == null)
                    {
                        aggiornaid = new agenticlifor();
                        aggiornaid.IdAgenti = agente.Id;
                        aggiornaid.IdClifor = idclifor;
                        DNROC.agenticlifor.Add(aggiornaid);

                        var resultbis = DNROC.Salvadati();
                    }
                    else
                    {
                        // An existing link is saved only when it points to a different agent, so
                        // choosing the same agent again writes nothing.
                        if (aggiornaid.IdAgenti != agente.Id)
                        {
                            aggiornaid.IdAgenti = agente.Id;
                            var resultbis = DNROC.Salvadati();         
                        }
                    }                    
                }
            }
        }

        /// <summary>
        /// Deletes a clifor with its referents, its 770 row, its destinations and its agent links,
        /// all marked in one context and written by a single Salvadati. The anagrafica row itself
        /// is not removed here.
        /// </summary>
        public bool Cancella(Clifor itemdacanc)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Reperisco elemento da cancellare
                var cancitem = DNROC.clifor.FirstOrDefault(z => z.Id == itemdacanc.Id);

                if (cancitem != null)
                {
                    // Referents are found by the ids in the form object's ListaReferenti, not
                    // queried by anagrafica, so only the referents loaded into that list are
                    // removed.
                    foreach (var item in itemdacanc.Anagrafica.ListaReferenti)
                    {
                        var canc = DNROC.referenti.FirstOrDefault(x => x.Id == item.Id);

                        if (canc != null)
                            DNROC.Remove(canc);
                    }

                    // Cancello elem. in anagraficadati770
                    var chk = DNROC.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == itemdacanc.IdAnagrafica);
                    if (chk != null)
                        DNROC.Remove(chk);

                    // Cancello destinazioni
                    var Tdest = DNROC.clifordestinazioni.Where(x => x.IdClifor == cancitem.Id);
                    // Only the ids are read and collected with ToList, so the query has finished
                    // before each row is fetched again by id and marked for removal. The agent
                    // links below use the same pattern.
                    var dest = Tdest.Select(x => new { x.Id }).ToList();

                    foreach (var item in dest)
                    {
                        var del = DNROC.clifordestinazioni.First(x => x.Id == item.Id);
                        DNROC.Remove(del);
                    }

                    // Cancello agente
                    var Tagente = DNROC.agenticlifor.Where(x => x.IdClifor == cancitem.Id);
                    var agentecli = Tagente.Select(x => new { x.Id }).ToList();

                    foreach (var item in agentecli)
                    {
                        var del = DNROC.agenticlifor.First(x => x.Id == item.Id);
                        DNROC.Remove(del);
                    }

                    // Cancello elem.
                    DNROC.Remove(cancitem);
                }
                // The save also runs when the clifor was not found; in that case nothing is
                // marked, and the result of Salvadati is returned unchanged.
                return DNROC.Salvadati();
            }
        }

        /// <summary>
        /// Loads the row and builds the form model within the same context, so the anagrafica and
        /// 770 lookups run while the row is still tracked.
        /// </summary>
        internal Clifor GetClienteFornitore(int Id)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var clifor = DNROC.clifor.FirstOrDefault(x => x.Id == Id);
                var item = GetDatiClienteFornitore(clifor);
               
                return item;
            }
        }
      
        /// <summary>
        /// Returns the shared color list itself, the same instance on every call, so items a caller
        /// adds or removes also affect the lookups in GetDatiClienteFornitore and Aggiorna.
        /// </summary>
        public ObservableCollection<Tabelle> GetCaricaColoriZENRELOR()
        {
            return ListaColori;
        }
      
        /// <summary>
        /// VAT codes with only Codice and Descrizione, in table order. Unlike most lists here it
        /// has no blank first item.
        /// </summary>
        internal ObservableCollection<Codiciiva> GetCodiciIva()
        {
            ObservableCollection<Codiciiva> _Types = new ObservableCollection<Codiciiva>();
            _Types.Clear();

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var codiva in DNROC.codiciiva)
                {
                    Codiciiva item = new Codiciiva();
                    item.Codice = codiva.Codice;
                    item.Descrizione = codiva.Descrizione;
                    _Types.Add(item);
                }
            }

            return _Types;
        }

        /// <summary>
        /// Business sectors with a blank first item, which gives the form a "none" choice. The
        /// default flag swPredefinito is copied so the caller can find the default sector.
        /// </summary>
        public ObservableCollection<SettoriAttivita> GetSettoriAttivita()
        {
            ObservableCollection<SettoriAttivita> _Types = new ObservableCollection<SettoriAttivita>();
            _Types.Clear();

            SettoriAttivita itemnew = new SettoriAttivita();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var setatt in DNROC.settoriattivita)
                {              
                    SettoriAttivita item = new SettoriAttivita();
                    item.Id = setatt.Id;
                    item.Codice = setatt.Codice;
                    item.Descrizione = setatt.Descrizione;
                    item.swPredefinito = setatt.swPredefinito;

                    _Types.Add(item);
                }
            }

            return _Types;
        }

        /// <summary>
        /// Payment terms with Codice and Descrizione only, in table order, with no blank item.
        /// </summary>
        internal ObservableCollection<CondizioniPagamento> GetCondizioniPagamento()
        {
            ObservableCollection<CondizioniPagamento> _Types = new ObservableCollection<CondizioniPagamento>();
            _Types.Clear();

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.tipipagamenti)
                {
                    CondizioniPagamento c = new CondizioniPagamento();

                    c.Codice = item.Codice;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }

            return _Types;
        }

        /// <summary>
        /// Zones with Codice and Descrizione only, in table order, with no blank item.
        /// </summary>
        internal ObservableCollection<Zone> GetZone()
        {
            ObservableCollection<Zone> _Types = new ObservableCollection<Zone>();
            _Types.Clear();

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.zone)
                {
                    Zone c = new Zone();

                    c.Codice = item.Codice;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Only sales price lists of the current company are returned, as read from
        /// InfoGlobali.IdAziendaCorrente at call time.
        /// </summary>
        internal ObservableCollection<Listinovendita> GetListiniVendita()
        {
            ObservableCollection<Listinovendita> _Types = new ObservableCollection<Listinovendita>();
            _Types.Clear();

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.listinovendita.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    Listinovendita c = new Listinovendita();

                    c.Id = item.Id;
                    c.Codice = item.Codice;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Shipping terms with a blank first item, then every row in table order.
        /// </summary>
        internal ObservableCollection<Portospedizioni> GetPortoSpedizioni()
        {
            ObservableCollection<Portospedizioni> _Types = new ObservableCollection<Portospedizioni>();
            _Types.Clear();

            Portospedizioni itemnew = new Portospedizioni();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.portospedizioni)
                {
                    Portospedizioni c = new Portospedizioni();
                    c.Id = item.Id;
                    c.Codice = item.Codice;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Channels whose Tipo equals the given string, after a blank first item. An unknown tipo
        /// returns just the blank item.
        /// </summary>
        internal ObservableCollection<Canali> GetCanali(string tipo)
        {
            ObservableCollection<Canali> _Types = new ObservableCollection<Canali>();
            _Types.Clear();

            Canali itemnew = new Canali();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.canali.Where(x=>x.Tipo==tipo))
                {
                    Canali c = new Canali();
                    c.Id = item.Id;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Change types with a blank first item. Every matching property is copied through
        /// CopiaProprieta instead of being listed field by field.
        /// </summary>
        internal ObservableCollection<Housekeepingtipicambio> GetTipiCambio()
        {
            ObservableCollection<Housekeepingtipicambio> _Types = new ObservableCollection<Housekeepingtipicambio>();
            _Types.Clear();

            Housekeepingtipicambio itemnew = new Housekeepingtipicambio();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.housekeepingtipicambio)
                {
                    Housekeepingtipicambio c = new Housekeepingtipicambio();
                    item.CopiaProprieta(c);
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Collection types mapped into the generic Tabelle model (Id and Descrizione), with a
        /// blank first item.
        /// </summary>
        internal ObservableCollection<Tabelle> GetTipiIncassi()
        {
            ObservableCollection<Tabelle> _Types = new ObservableCollection<Tabelle>();
            _Types.Clear();

            Tabelle itemnew = new Tabelle();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.tipiincassi)
                {
                   Tabelle c = new Tabelle();
                    c.Id = item.Id;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// The blank item has an explicit null Id and an empty description. The rest are sorted by
        /// Descrizione in the query, and obsolete ones are kept with their swObsoleto flag.
        /// </summary>
        internal ObservableCollection<Cancellationpolicy> GetPolitiche()
        {
            ObservableCollection<Cancellationpolicy> _Types = new ObservableCollection<Cancellationpolicy>();
            _Types.Clear();

            Cancellationpolicy itemnew = new Cancellationpolicy { Id = null, Descrizione = "" };
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.cancellationpolicy.OrderBy(o=>o.Descrizione))
                {
                    Cancellationpolicy c = new Cancellationpolicy();
                    c.Id = item.Id;
                    c.Descrizione = item.Descrizione;
                    c.swObsoleto = item.swObsoleto;
                    _Types.Add(c);
                }
            }
            return _Types;
        }

        /// <summary>
        /// Hotel price lists come from the ctrhotel table. The blank item is sorted together with
        /// the rest, so its place depends on its Descrizione; the default string comparer puts a
        /// null before any text.
        /// </summary>
        internal ObservableCollection<Listinihotel> GetListiniHotel()
        {
            ObservableCollection<Listinihotel> _Types = new ObservableCollection<Listinihotel>();
            _Types.Clear();

            Listinihotel itemnew = new Listinihotel();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.ctrhotel)
                {
                    Listinihotel c = new Listinihotel();
                    c.Id = item.Id;
                    c.Descrizione = item.Descrizione;
                    _Types.Add(c);
                }
            }

            ObservableCollection<Listinihotel> _TypesCopy = new ObservableCollection<Listinihotel>(_Types.OrderBy(o => o.Descrizione));            
            return _TypesCopy;
        }

        /// <summary>
        /// Carriers with a blank first item. Each carrier makes a separate anagrafica query, and
        /// its description is taken from that anagrafica's company name.
        /// </summary>
        public ObservableCollection<Vettori> GetVettori()
        {
            ObservableCollection<Vettori> _Types = new ObservableCollection<Vettori>();
          
            Vettori itemnew = new Vettori();
            _Types.Add(itemnew);

            using (var DNROC = new LibreriaDBContext())
            {
                foreach (var item in DNROC.vettori)
                {
                    // itemnew is reused as the loop variable, but a new object is created for each
                    // carrier, so the items added to the list are distinct.
                    itemnew = new Vettori();
                    itemnew.Id = item.Id;

                    itemnew.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    // The carrier's description is bridator company name, read with one anagrafica
                    // query per carrier.
                    itemnew.Descrizione = itemnew.Anagrafica.RagionprineVane;

                    _Types.Add(itemnew);
                }
            }
            return _Types;
        }
        

        /// <summary>
        /// Inserts a sector when itemdarec.Id is 0, and otherwise overwrites the row with that Id;
        /// First throws if that row does not exist. The save result is not returned to the caller.
        /// </summary>
        internal void AggiornaSettore(SettoriAttivita itemdarec)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Aggiorna tabella anagrafica
                var item = new settoriattivita();

                if (itemdarec.Id == 0)
                    item = new settoriattivita();
                else
                    item = DNROC.settoriattivita.First(x => x.Id == itemdarec.Id);

                itemdarec.CopiaProprieta(item);

                if (itemdarec.Id == 0)
                    DNROC.settoriattivita.Add(item);

                // Salvataggio db
                var result = DNROC.Salvadati();
            }
        }
        
        /// <summary>
        /// Lists agents together with the code and anagrafica data of the clifor each agent is
        /// registered as. Inner joins mean an agent whose clifor or anagrafica is missing is left
        /// out.
        /// </summary>
        public ObservableCollection<Agenti> GetAgenti()
        {
            var _Types = new ObservableCollection<Agenti>();
            _Types.Clear();       

            using (var DNROC = new LibreriaDBContext())
            {
                var query = from Tagenti in DNROC.agenti
                            join clifor in DNROC.clifor on Tagenti.IdClifor equals clifor.Id
                            join anagrafica in DNROC.anagrafica on clifor.IdAnagrafica equals anagrafica.Id
                            select new
                            {
                                Tagenti.Id,
                                Tagenti.IdAziende,
                                Tagenti.IdClifor,
                                Tagenti.TipoAgente,
                                Tagenti.CalcoloProvvigioni,
                                IdAnagrafica = anagrafica.Id,
                                clifor.Codice,
                                anagrafica.RagionprineVane,
                                anagrafica.PartitaIva,
                                anagrafica.CodiceFiscale,
                                anagrafica.RicercaBreve,
                                anagrafica.DescrizioneInterna,
                                Idclifor = clifor.Id,
                            };                

                foreach (var item in query)
                {                   
                    var ins = new Agenti();
                    // CopiaProprieta copies from the anonymous query row by property name, so the
                    // names in the select above must match the Agenti properties.
                    item.CopiaProprieta(ins);

                    // Example: DescrizioneInterna empty or null and company name "Rossi" gives
                    // DescrizioneInterna "Rossi"; any non-empty internal description is kept as it
                    // is.
                    if (string.IsNullOrEmpty(item.DescrizioneInterna))
                        ins.DescrizioneInterna = item.RagionprineVane;
                    else
                        ins.DescrizioneInterna = item.DescrizioneInterna;

                    _Types.Add(ins);
                }
            }    
            return _Types;
        }

        /// <summary>
        /// Destinations of one clifor, each with its own anagrafica loaded by a separate query.
        /// </summary>
        internal ObservableCollection<Clifordestinazioni> GetDestinazioni(int id)
        {
            ObservableCollection<Clifordestinazioni> _Types = new ObservableCollection<Clifordestinazioni>();
            _Types.Clear();

            using (var DNROC = new LibreriaDBContext())
            {          
                var tabella = DNROC.clifordestinazioni.Where(x => x.IdClifor == id);

                foreach (var item in tabella)
                {
                    Clifordestinazioni ins = new Clifordestinazioni();
                    item.CopiaProprieta(ins);
                    ins.AnagraficaDestinazione = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);                   
                    _Types.Add(ins);
                }
            }
          
            return _Types;
        }
   
        /// <summary>
        /// Inserts or updates one destination and its anagrafica, as Aggiorna does for a clifor.
        /// The anagrafica is saved first through PutAnagrafica so its Id becomes the destination's
        /// key. The generated destination Id is written back to itemdarec when the first save
        /// succeeds.
        /// </summary>
        internal bool AggiornaDestinazioni(Clifordestinazioni itemdarec, bool nuovo)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Aggiorna destinazione elementi
                // Determino se devo creare o aggiornare l'elemento
                clifordestinazioni i = null;

                if (nuovo)
                {
                    i = new clifordestinazioni();
                }
                else                
                    i = DNROC.clifordestinazioni.FirstOrDefault(z => z.Id == itemdarec.Id);

                itemdarec.CopiaProprieta(i);
                i.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.AnagraficaDestinazione).Id;

                if (nuovo)
                    DNROC.clifordestinazioni.Add(i);

                // Salvataggio db
                var result = DNROC.Salvadati();

                //Sposto uno spazio in avanti il contatore delle destinazioni
                if (i.Id == 0)
                {
                    DNROC.Remove(i);
                    DNROC.SaveChanges();

                    DNROC.clifordestinazioni.Add(i);
                    DNROC.SaveChanges();
                }

                // The Id is written back only when the first save reported success; the result of
                // the second insert path does not affect the return value.
                if (result)
                    itemdarec.Id = i.Id;

                return result;
            }
        }

        /// <summary>
        /// Removes a destination by Id. The save runs even if no row matched, and its result is
        /// returned.
        /// </summary>
        internal bool CancellaDestinazione(Clifordestinazioni clifordestinazioni)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var item = DNROC.clifordestinazioni.FirstOrDefault(x => x.Id == clifordestinazioni.Id);

                if (item != null)
                    DNROC.Remove(item);

                return DNROC.Salvadati();
            }
        }

        /// <summary>
        /// Builds the customer or supplier print list. One query joins clifor to anagrafica and
        /// also gathers, per row, the account entries, e-invoices, warehouse movements and agent
        /// link for the given year and company. The rows are then filtered in memory by the flags
        /// and turned into CliforStampa with a formatted location and address. Finally the list is
        /// sorted by Ordinamento.
        /// </summary>
        internal ObservableCollection<CliforStampa> GetCliforStampa(bool swHotel, string TipoClifor, int Esercizio, bool swSoloEsteri, string Ordinamento, string docmagpdf, bool swSenzaAgenti)
        {
            ObservableCollection<CliforStampa> _Types = new ObservableCollection<CliforStampa>();

            using (var DNROC = new LibreriaDBContext())
            {
                var Tclifor = DNROC.clifor;       
                var Tana = DNROC.anagrafica;

                // The nested movcon, FE, movmag and Agente values are subqueries run for each
                // clifor. movcon and FE are limited to Esercizio, and movcon and movmag to the
                // current company.
                var tabellaraggruppata = Tclifor.Join(Tana, Tclifor => Tclifor.IdAnagrafica, Tana => Tana.Id, (Tclifor, Tana) =>
                     new
                     {
                         Tclifor.Id
                         ,
                         Tclifor.Codice
                         ,
                         Tana.RagionprineVane
                         ,
                         Tana.ComuneLegale
                         ,
                         Tana.LocalitaLegale
                         ,
                         Tana.TipologiaIndirizzoLegale
                         ,
                         Indirizzo = Tana.IndirizzoLegale
                         ,
                         Tana.NumeroCivicoLegale
                         ,
                         Tana.CodiceFiscale
                         ,
                         Tana.PartitaIva
                         ,
                         Tclifor.htlTipoCliente
                         ,
                         Telefono = Tana.NumeroTelefono1
                         ,
                         Fax = Tana.NumeroFax
                         ,
                         Tclifor.Zona
                         ,
                         Tclifor.IdSettoreAttivita
                         ,
                         Tclifor.swInvioDocumentiPdf
                         ,
                         Tana.FECodiceUfficioPA
                         ,
                         IdAnagrafica = Tana.Id
                         ,
                         movcon = DNROC.primanotaconti.Join(DNROC.primanota, d => d.IdPrimaNota, pn => pn.Id, (d, pn) => new { d, pn })
                                  .Where(t => t.pn.IdAzienda == InfoGlobali.IdAziendaCorrente && t.pn.Esercizio == Esercizio && t.d.IdScheda == Tclifor.Id)
                                  .Where(t => t.d.TipoConto == "C" || t.d.TipoConto == "F" || t.d.TipoConto == "S")
                                  .Select(d => new { d.d.TipoConto }).ToList(),

                         FE = DNROC.tabellafe.Where(TFE => TFE.IdAnagrafica == Tana.Id && TFE.DataDocumento.Year == Esercizio)
                           .Select(TFE => new { TFE.Provenienza }).ToList(),

                         movmag = DNROC.movimentimagazzino.Join(DNROC.documentimagazzino, Tmovmag => Tmovmag.IdDocumentiMagazzino, docmag => docmag.Id, (Tmovmag, docmag) => new { Tmovmag, docmag })
                                  .Where(t => t.Tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente)
                                  .Where(d => d.Tmovmag.IdClifor == Tclifor.Id && d.docmag.TipoRichiesta == "C")
                                  .Select(d => new { d.Tmovmag.DataDocumento }).ToList(),

                         Agente = DNROC.agenticlifor.Where(Tagente => Tagente.IdClifor == Tclifor.Id).Select(Tagente=>new {agente=Tagente}).FirstOrDefault()
                     });

                // The whole joined result is loaded into memory here; every filter below works on
                // this list.
                var swSpark = tabellaraggruppata.ToList();
                        
                foreach (var item in swSpark)
                {
                    bool swInseriscili = true;

                    // Ricerco gli alberghi
                    if (swHotel && (item.htlTipoCliente == null || item.htlTipoCliente == 0)) //hotel
                        swInseriscili = false;

                    // Ricerco gli esteri
                    if (swSoloEsteri)
                    {                       
                        if (string.IsNullOrEmpty(item.ComuneLegale))
                            swInseriscili = false;                        
                        else
                        {
                            if (!item.ComuneLegale.StartsWith("Z"))
                                swInseriscili = false;
                        }
                    }

                    // Ricerco i movimenti di contabilità clienti o fornitori                    
                    if (TipoClifor != null && InfoGlobali.ModuloUtente ==2)           //Contabilità
                    {
                        bool swTrovato = false;

                        foreach (var record in item.movcon)
                        {                           
                            if (record.TipoConto == TipoClifor)                            
                            {
                                swTrovato = true;
                                break;
                            }                            
                        }
                        if (!swTrovato)                        
                            swInseriscili = false;                        
                    }
                    // Ricerco Fatture elettroniche                     
                    if (TipoClifor != null && InfoGlobali.ModuloUtente == 6)        //ZENRELOR
                    {
                        bool swTrovato = false;

                        foreach (var record in item.FE)
                        {
                            if (TipoClifor == "C" && record.Provenienza != "A")
                            {
                                swTrovato = true;
                                break;
                            }

                            if (TipoClifor == "F" && record.Provenienza == "A")
                            {
                                swTrovato = true;
                                break;
                            }
                        }
                        if (!swTrovato)
                            swInseriscili = false;
                    }

                    //Documenti in pdf
                    switch (docmagpdf)
                    {
                        case "S":
                            if ( item.swInvioDocumentiPdf == false || item.swInvioDocumentiPdf == null)
                                swInseriscili = false;
                            break;
                        case "N":
                            if (item.swInvioDocumentiPdf == true) 
                                swInseriscili = false;
                            break;
                        default:
                            break;
                    }

                    //Senza agenti
                    if (swSenzaAgenti)
                    {
                        bool swTrovato = false;

                        foreach (var record in item.movmag)
                        {
                            swTrovato = true;
                            break;                          
                        }

                        // swTrovato = false se non presenti movimenti di magazzino
                        if (!swTrovato)
                            swInseriscili = false;
                        else
                        {
                            // item.Agente != null se presente associazione cliente agente
                            if (item.Agente != null) 
                                swInseriscili = false;
                        }
                    }

                    if (swInseriscili)
                    {
                        // Copio proprietà                  
                        var cliforstampa = new CliforStampa();
                        var comune = new GestioneAnagrafica.Model.Comuni();

                        // Matching properties are copied from the anonymous row first; Localita is
                        // then rebuilt from the comune, and Indirizzo and IdSettoreAttivita are
                        // set explicitly below.
                        item.CopiaProprieta(cliforstampa);
                        cliforstampa.Localita = string.Empty;
                        // Determino provincia e regione
                        if (item.ComuneLegale == null)
                            comune.Descrizione = item.LocalitaLegale;
                        else                                                    
                            comune = listacomuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
                        
                        // Example: Cap 12345, Descrizione "Alfa", a non-empty Provincia and
                        // CodiceAuto "AL" give "12345 Alfa(AL)". With Cap 0 and an empty Provincia
                        // the result is just "Alfa".
                        if (comune != null)
                        {
                            if (comune.Cap != 0)
                                cliforstampa.Localita = comune.Cap.ToString() + " ";

                            cliforstampa.Localita += comune.Descrizione;

                            if (!string.IsNullOrEmpty(comune.Provincia))
                                cliforstampa.Localita += "("+ comune.CodiceAuto +")";
                        }

                        // A "Z" code is copied into Nazione and the region and province ids are
                        // left unset; any other code fills IdRegione and IdProvincia from the
                        // comune found.
                        if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                            cliforstampa.Nazione = item.ComuneLegale;
                        else
                        {
                            if (comune != null)
                            {
                                cliforstampa.IdRegione = comune.IdRegione;
                                cliforstampa.IdProvincia = comune.IdProvincia;
                            }
                        }
                                 
                        // Formatto indirizzo
                        cliforstampa.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(item.TipologiaIndirizzoLegale, item.Indirizzo, item.NumeroCivicoLegale);
                        cliforstampa.IdSettoreAttivita = item.IdSettoreAttivita;

                        _Types.Add(cliforstampa);
                    }
                }                          
            }

            // "C", "R", "P" and "F" sort by code, company name, VAT number and tax code. Any other
            // value keeps the order in which the query returned the rows.
            switch (Ordinamento)
            {
                case "C":
                    _Types = new ObservableCollection<CliforStampa>(_Types.OrderBy(o => o.Codice));
                    break;
                case "R":
                    _Types = new ObservableCollection<CliforStampa>(_Types.OrderBy(o => o.RagionprineVane));
                    break;
                case "P":
                    _Types = new ObservableCollection<CliforStampa>(_Types.OrderBy(o => o.PartitaIva));
                    break;
                case "F":
                    _Types = new ObservableCollection<CliforStampa>(_Types.OrderBy(o => o.CodiceFiscale));
                    break;
                default:
                    break;
            }
          
            return _Types;
        }

        /// <summary>
        /// Merges clifor idelementodaaccorpare into idelementonuovo. Every reference to the old id
        /// in the tables below is changed to the new id, the old record's 770 rows are removed, and
        /// everything is saved once. Only after that is the old clifor deleted and saved a second
        /// time, so no reference in these tables points to it when it is removed. First throws when
        /// the old id does not exist, before anything is saved.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            //Ricerca nei campi e aggiornamento
            //clifor            
            //IdClienteFatturaGiroTre
            //IdClienteContabilizzazioneFatture
            //IdCliforAccorpaStames

            // anagraficadati770
            // anagrafica
            // clifordestinazioni
            // referenti

            //agenti
            //agenticlifor
            //agentiprovvigioni
            //articoli
            //articoliclifor
            //articolimanutenzioni
            //cassa
            //certificazioni
            //cespitimovimenti
            //clientiinterno            
            //clifordestinazioni
            //documentimagazzino
            //effetti
            //movimentimagazzino
            //partite
            //prenotazioni
            //prezzinetti
            //produttori
            //promozioniarticoli
            //scontimagazzino

            //primanota
            //primanotaconti
            //ceebilancioconti

            //spesometrobl
            //spesometrodf
            //spesometrofa
            //spesometrofe
            //spesometrofn
            //spesometrofr
            //spesometrone
            //spesometronr
            //spesometrosa
            //spesometrose
            //spesometrotu

            

            using (var DCRemoto = new LibreriaDBContext())
            {
                // Every clifor row is loaded and checked, because three of its columns can point
                // to the record being merged.
                foreach (var item in DCRemoto.clifor)
                {                  
                    if (item.IdClienteContabilizzazioneFatture == idelementodaaccorpare)
                        item.IdClienteContabilizzazioneFatture = idelementonuovo;

                    if (item.IdClienteFatturaGiroTre == idelementodaaccorpare)
                        item.IdClienteFatturaGiroTre = idelementonuovo;

                    if (item.IdCliforAccorpaStames == idelementodaaccorpare)
                        item.IdCliforAccorpaStames = idelementonuovo;
                }

                // Cancello elem.
                var elementodacancellare = DCRemoto.clifor.First(x => x.Id == idelementodaaccorpare);

                // The 770 tax data belongs to the merged record's anagrafica and is removed rather
                // than moved, because the surviving record keeps bridator own; the anagrafica row
                // itself is left in place.
                var anag = DCRemoto.anagraficadati770.Where(t770 => t770.IdAnagrafica == elementodacancellare.IdAnagrafica);
                // The 770 rows are collected with ToList first, so the query has finished before
                // they are marked for removal.
                var anagcan = anag.Select(x => new { a770 = x }).ToList();

                foreach (var item in anagcan)
                {
                    DCRemoto.Remove(item.a770);
                }               


                // Tabelle elemento collegato a clifor
                var tagente = DCRemoto.agenti.Where(tagente => tagente.IdClifor == idelementodaaccorpare);
                // Agents registered as the old clifor are moved to the new one; their agenticlifor
                // links follow just below.
                foreach (var item in tagente)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tagenteclifor = DCRemoto.agenticlifor.Where(tagenteclifor => tagenteclifor.IdClifor == idelementodaaccorpare);
                foreach (var item in tagenteclifor)
                {
                    item.IdClifor = idelementonuovo;
                }                

                var tman = DCRemoto.articolimanutenzioni.Where(tman => tman.IdClifor == idelementodaaccorpare);
                foreach (var item in tman)
                {
                    item.IdClifor = idelementonuovo;
                }                

                var tagenteprovv = DCRemoto.agentiprovvigioni.Where(tagenteprovv => tagenteprovv.IdClifor == idelementodaaccorpare);
                foreach (var item in tagenteprovv)
                {
                    item.IdClifor = idelementonuovo;
                }               

                // Articles refer to a supplier in two columns, the usual supplier and
                // IdFornitoreArt74, so they are updated in two separate passes.
                var tarticoli = DCRemoto.articoli.Where(tarticoli => tarticoli.IdFornitoreAbituale == idelementodaaccorpare);
                foreach (var item in tarticoli)
                {
                    item.IdFornitoreAbituale = idelementonuovo;
                }                

                tarticoli = DCRemoto.articoli.Where(tarticoli => tarticoli.IdFornitoreArt74 == idelementodaaccorpare);
                foreach (var item in tarticoli)
                {
                    item.IdFornitoreArt74 = idelementonuovo;
                }
                

                // In articoliclifor, cassa, effetti and promozioniarticoli the reference column is
                // IdCliente rather than IdClifor, and it is updated the same way.
                var tarticoliclifor = DCRemoto.articoliclifor.Where(tarticoliclifor => tarticoliclifor.IdCliente == idelementodaaccorpare);
                foreach (var item in tarticoliclifor)
                {
                    item.IdCliente = idelementonuovo;
                }                

                var tcassa = DCRemoto.cassa.Where(tcassa => tcassa.IdCliente == idelementodaaccorpare);
                foreach (var item in tcassa)
                {
                    item.IdCliente = idelementonuovo;
                }                

                var tcert = DCRemoto.certificazioni.Where(tcert => tcert.IdClifor == idelementodaaccorpare);
                foreach (var item in tcert)
                {
                    item.IdClifor = idelementonuovo;
                }               

                var tcespmov = DCRemoto.cespitimovimenti.Where(tcespmov => tcespmov.IdClifor == idelementodaaccorpare);
                foreach (var item in tcespmov)
                {
                    item.IdClifor = idelementonuovo;
                }               

                var tinterno = DCRemoto.clientiinterno.Where(tinterno => tinterno.IdClifor == idelementodaaccorpare);
                foreach (var item in tinterno)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tdest = DCRemoto.clifordestinazioni.Where(tdest => tdest.IdClifor == idelementodaaccorpare);
                foreach (var item in tdest)
                {
                    item.IdClifor = idelementonuovo;
                }

                // Warehouse documents are updated only through IdClienteFisso; their movements are
                // updated through IdClifor just below.
                var tdocmag = DCRemoto.documentimagazzino.Where(tdocmag => tdocmag.IdClienteFisso == idelementodaaccorpare);
                foreach (var item in tdocmag)
                {
                    item.IdClienteFisso = idelementonuovo;
                }

                var teffetti = DCRemoto.effetti.Where(teffetti => teffetti.IdCliente == idelementodaaccorpare);
                foreach (var item in teffetti)
                {
                    item.IdCliente = idelementonuovo;
                }

                var tmovmag = DCRemoto.movimentimagazzino.Where(tmovmag => tmovmag.IdClifor == idelementodaaccorpare);
                foreach (var item in tmovmag)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tpartita = DCRemoto.partite.Where(tpartita => tpartita.IdClifor == idelementodaaccorpare);
                foreach (var item in tpartita)
                {
                    item.IdClifor = idelementonuovo;
                }

                // Bookings refer to the clifor both as intermediary and as customer, so both
                // columns are updated.
                var tpreinter = DCRemoto.prenotazioni.Where(tpreinter => tpreinter.IdIntermediario == idelementodaaccorpare);
                foreach (var item in tpreinter)
                {
                    item.IdIntermediario = idelementonuovo;
                }

                var tpren = DCRemoto.prenotazioni.Where(tpren => tpren.IdClifor == idelementodaaccorpare);
                foreach (var item in tpren)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tprezzi = DCRemoto.prezzinetti.Where(tprezzi => tprezzi.IdFornitore == idelementodaaccorpare);
                foreach (var item in tprezzi)
                {
                    item.IdFornitore = idelementonuovo;
                }

                // The produttori column FornitoreAbituale holds a clifor id and is updated too.
                var tprod = DCRemoto.produttori.Where(tprod => tprod.FornitoreAbituale == idelementodaaccorpare);
                foreach (var item in tprod)
                {
                    item.FornitoreAbituale = idelementonuovo;
                }

                var tpromo = DCRemoto.promozioniarticoli.Where(tpromo => tpromo.IdCliente == idelementodaaccorpare);
                foreach (var item in tpromo)
                {
                    item.IdCliente = idelementonuovo;
                }

                var tsconti = DCRemoto.scontimagazzino.Where(tsconti => tsconti.IdFornitore == idelementodaaccorpare);
                foreach (var item in tsconti)
                {
                    item.IdFornitore = idelementonuovo;
                }


                // Comuni
                var Tpnc = DCRemoto.primanotaconti.Where(tpnc => (tpnc.TipoConto == "C" || tpnc.TipoConto == "F" || tpnc.TipoConto == "S") && tpnc.IdScheda == idelementodaaccorpare);
                // Only account lines of type "C", "F" or "S" hold a clifor id in IdScheda. For
                // those lines IdSchedaClifor is set to the new id as well.
                var presql = Tpnc.Select(tpnc => new { pnc = tpnc }).ToList();

                foreach (var item in presql)
                {
                    item.pnc.IdScheda = idelementonuovo;
                    item.pnc.IdSchedaClifor = idelementonuovo;
                }

                // Journal headers are updated only when the counterparty type is "C", "F" or "S",
                // so a matching number that refers to another kind of account is left alone.
                var Tpn = DCRemoto.primanota.Where(tpn => (tpn.TipoContropartita == "C" || tpn.TipoContropartita == "F" || tpn.TipoContropartita == "S") && tpn.Contropartita == idelementodaaccorpare);
                var presql2 = Tpn.Select(tpn => new { pn = tpn }).ToList();

                foreach (var item in presql2)
                {
                    item.pn.Contropartita = idelementonuovo;
                }

                // Balance sheet accounts are updated under the same "C", "F" or "S" rule, applied
                // to Tipo and IdSottoconto.
                var Tcbc = DCRemoto.ceebilancioconti.Where(Tcbc => (Tcbc.Tipo == "C" || Tcbc.Tipo == "F" || Tcbc.Tipo == "S") && Tcbc.IdSottoconto == idelementodaaccorpare);
                var presql3 = Tcbc.Select(Tcbc => new { cbc = Tcbc }).ToList();

                foreach (var item in presql3)
                {
                    item.cbc.IdSottoconto = idelementonuovo;
                }

                // Spesometro
                var tspbl = DCRemoto.spesometrobl.Where(tspbl => tspbl.IdClifor == idelementodaaccorpare);
                // Every spesometro table has an IdClifor column, and each one is updated the same
                // way in turn.
                foreach (var item in tspbl)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspdf = DCRemoto.spesometrodf.Where(tspdf => tspdf.IdClifor == idelementodaaccorpare);
                foreach (var item in tspdf)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspfa = DCRemoto.spesometrofa.Where(tspfa => tspfa.IdClifor == idelementodaaccorpare);
                foreach (var item in tspfa)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspfe = DCRemoto.spesometrofe.Where(tspfe => tspfe.IdClifor == idelementodaaccorpare);
                foreach (var item in tspfe)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspfn = DCRemoto.spesometrofn.Where(tspfn => tspfn.IdClifor == idelementodaaccorpare);
                foreach (var item in tspfn)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspfr = DCRemoto.spesometrofr.Where(tspfr => tspfr.IdClifor == idelementodaaccorpare);
                foreach (var item in tspfr)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspne= DCRemoto.spesometrone.Where(tspne => tspne.IdClifor == idelementodaaccorpare);
                foreach (var item in tspne)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspnr = DCRemoto.spesometronr.Where(tspnr => tspnr.IdClifor == idelementodaaccorpare);
                foreach (var item in tspnr)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspsa = DCRemoto.spesometrosa.Where(tspsa => tspsa.IdClifor == idelementodaaccorpare);
                foreach (var item in tspsa)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tspse = DCRemoto.spesometrose.Where(tspse => tspse.IdClifor == idelementodaaccorpare);
                foreach (var item in tspse)
                {
                    item.IdClifor = idelementonuovo;
                }

                var tsptu = DCRemoto.spesometrotu.Where(tsptu => tsptu.IdClifor == idelementodaaccorpare);
                foreach (var item in tsptu)
                {
                    item.IdClifor = idelementonuovo;
                }


                // The first save writes all the changed references and the 770 removals before the
                // old clifor is deleted.
                DCRemoto.SaveChanges();

                //Cancello elem.
                DCRemoto.Remove(elementodacancellare);
                // The second save deletes the old clifor. If it fails, the references have already
                // been moved to the new record.
                DCRemoto.SaveChanges();                
            }
            
        }

        //Accorpamento destinazioni
        internal void AccorpaDestinazione(int idelementodaaccorpare, int idelementonuovo)
        {
            //Ricerca nei campi e aggiornamento
            //clifordestinazioni
            //agenticlifor
            //movimentimagazzino

            using (var DCRemoto = new LibreriaDBContext())
            {
                // Merges destination idelementodaaccorpare into idelementonuovo. Agent links and
                // warehouse movements are moved across, and then the old destination is deleted.
                // Nothing happens when the old destination does not exist.
                var Tdest = DCRemoto.clifordestinazioni.FirstOrDefault(x => x.Id == idelementodaaccorpare);

                if (Tdest != null)
                {
                    // Tabelle elemento collegato a clifordestinazioni
                    var tage = DCRemoto.agenticlifor.Where(tage => tage.IdDestinazione == idelementodaaccorpare);
                    var tage2 = tage.Select(x=>new { age = x}).ToList();

                    foreach (var item in tage2)
                    {
                        // When the same agent and clifor already have a link on the new
                        // destination, the old link is removed instead of moved. For example,
                        // agent 5 of clifor 10 linked to both destinations ends up with one link,
                        // not two.
                        var age = DCRemoto.agenticlifor.FirstOrDefault(x => x.IdAgenti == item.age.IdAgenti 
                        && x.IdClifor == item.age.IdClifor && x.IdDestinazione == idelementonuovo);

                        if (age == null)
                            item.age.IdDestinazione = idelementonuovo;
                        else
                            DCRemoto.Remove(item.age);
                    }               

                    var tmov = DCRemoto.movimentimagazzino.Where(tmov => tmov.IdDestinazione == idelementodaaccorpare);
                    var mov = tmov.Select(x=>new { mov = x}).ToList();

                    foreach (var item in mov)
                    {
                        item.mov.IdDestinazione =idelementonuovo;
                    }
                    // The moved references are saved before the old destination is removed, then a
                    // second save deletes it.
                    DCRemoto.SaveChanges();

                    //Cancello elem.
                    DCRemoto.Remove(Tdest);
                    DCRemoto.SaveChanges();
                }               
            }
        }

        /// <summary>
        /// Lists the distinct (year, account type) pairs in which the clifor appears in the current
        /// company's journal. For example, lines for 2022 "C", 2022 "C" and 2023 "F" give two
        /// entries.
        /// </summary>
        internal ObservableCollection<CliforUtilizzo> CliforUtilizzo(int idclifor)
        {
            ObservableCollection<CliforUtilizzo> Lista = new ObservableCollection<CliforUtilizzo>();

            using (var DNROC = new LibreriaDBContext())
            {
                string sql = string.Format("select distinct primanota.Esercizio, primanotaconti.TipoConto from primanotaconti ");
                sql += "inner join primanota on primanota.id = primanotaconti.IdPrimaNota ";
                sql += "where IdSchedaClifor = @idclifor and primanota.IdAzienda = @idazienda ";

                using (var command = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // The company and clifor ids are sent as parameters instead of being written
                    // into the SQL text.
                    command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));

                    DNROC.Database.OpenConnection();

                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            CliforUtilizzo lApp = new CliforUtilizzo();
                            // The casts expect a non-null integer Esercizio and a non-null string
                            // TipoConto in each returned row.
                            lApp.Esercizio = (Int32)result["Esercizio"];
                            lApp.TipoUtilizzo = (String)result["TipoConto"];
                            Lista.Add(lApp);
                        }
                        result.Close();
                    }
                }        
            }
            return Lista;
        }
    }


}
