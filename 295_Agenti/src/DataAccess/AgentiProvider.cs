/*
 * Reads and writes agents, their customer links, sub-agents and commission rules, plus the lookup
 * lists used to edit them. Each method opens and disposes its own LibreriaDBContext, copies
 * database entities into Agenti.Model objects, and returns them in ObservableCollections that are
 * usually sorted in memory. LeggiAgente builds a whole agent by calling GetAgentiCliente,
 * GetSubAgenti and GetProvvigioni, and each of these opens a separate context. The Aggiorna
 * methods share one pattern: Id 0 inserts, any other Id loads and overwrites the row, and after
 * the save the entity's Id is written back onto the caller's object. Only GetAgenti, GetArticoli,
 * GetSubAgenti and GetProvvigioni filter on InfoGlobali.IdAziendaCorrente.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Agenti.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;
using Produttori = Agenti.Model.Produttori;
using Articoli = Agenti.Model.Articoli;
using Agenticlifor = Agenti.Model.Agenticlifor;
using ClientiFornitori = Agenti.Model.ClientiFornitori;

namespace Agenti.DataAccess
{
    public partial class AgentiProvider
    {
        /// <summary>
        /// The constructor does nothing; the methods shown keep no fields and share no context, so
        /// they can be called in any order.
        /// </summary>
        public AgentiProvider()
        {
            
        }

        private void CaricaDati()
        {
        }
        /// <summary>
        /// The agents of the current company, each with the code and name of its registry record,
        /// sorted by name.
        /// </summary>
        public ObservableCollection<ListaAgenti> GetAgenti()
        {
            // The context lives only for this call; ToList runs the query before it is disposed.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Reading clifor.Codice and clifor.anagrafica.RagionprineVane inside Select lets
                // EF translate the navigations into joins, so no Include is needed and only these
                // four columns come back.
                var query = db.agenti.Where(a => a.IdAziende == InfoGlobali.IdAziendaCorrente)
                    .Select(a => new ListaAgenti { Id = a.Id, Codice = a.clifor.Codice, RagionprineVane = a.clifor.anagrafica.RagionprineVane, Idclifor = a.IdClifor }).ToList();
                // Sorting happens in memory after ToList; agents named "Rossi" and "Bianchi" come
                // back as Bianchi, Rossi.
                return new ObservableCollection<ListaAgenti>(query.OrderBy(o => o.RagionprineVane));
            }
        }

        /// <summary>
        /// The customers linked to an agent, with the name of the customer and of its destination.
        /// </summary>
        internal ObservableCollection<Agenticlifor> GetAgentiCliente(int idagente)
        {
            // Not filtered by company: every link row with this agent id is returned, whatever its
            // customer.
            ObservableCollection<Agenticlifor> outarray = new ObservableCollection<Agenticlifor>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The anonymous projection pulls both the customer's name and the destination's
                // name in one query; Destinazione is read through clifordestinazioni.anagrafica,
                // not through the customer.
                var query = db.agenticlifor.Where(x => x.IdAgenti == idagente)
                    .Select(x => new { x.Id, x.IdAgenti, x.IdClifor, x.IdDestinazione, x.clifor.anagrafica.RagionprineVane, Destinazione = x.clifordestinazioni.anagrafica.RagionprineVane }).ToList();
                // Rows are sorted by customer name in memory, then copied field by field into the
                // model type.
                foreach (var row in query.OrderBy(o => o.RagionprineVane))
                    outarray.Add(new Agenticlifor { Id = row.Id, IdAgenti = row.IdAgenti, IdClifor = row.IdClifor, IdDestinazione = row.IdDestinazione, RagionprineVane = row.RagionprineVane, Destinazione = row.Destinazione });
                return outarray;
            }
        }
        /// <summary>
        /// Every customer and supplier is returned, with no company filter; the code reads as the
        /// editor's list of selectable clifor records.
        /// </summary>
        public ObservableCollection<Agenti.Model.ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<Agenti.Model.ClientiFornitori> outarray = new ObservableCollection<Agenti.Model.ClientiFornitori>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Inner join on IdAnagrafica, so a clifor row with no matching anagrafica row is
                // left out of the result.
                var query = db.clifor.Join(db.anagrafica, Tclifor => Tclifor.IdAnagrafica, Tana => Tana.Id, (Tclifor, Tana) => new
                {
                   Tclifor.Id,
                   Tana.RagionprineVane,
                   Tclifor.Codice,
                   Tana.CodiceFiscale,
                   Tana.PartitaIva,
                   Tana.DescrizioneInterna,
                   Tana.RicercaBreve,

                });

                // The query is not materialized first; rows are read from the database while this
                // loop runs inside the open context.
                foreach (var row in query)
                {
                    ClientiFornitori riga = new ClientiFornitori();
                    riga.Id= row.Id;
                    riga.RagionprineVane= row.RagionprineVane;
                    riga.Codice= row.Codice;
                    riga.CodiceFiscale = row.CodiceFiscale;
                    riga.PartitaIva= row.PartitaIva;
                    // DescrizioneInterna falls back to the company name when it is null or empty;
                    // a row named "Alfa" with an empty internal description yields
                    // DescrizioneInterna "Alfa".
                    if (string.IsNullOrEmpty(row.DescrizioneInterna)) riga.DescrizioneInterna = row.RagionprineVane; else riga.DescrizioneInterna= row.DescrizioneInterna;
                    riga.RicercaBreve= row.RicercaBreve;
                    outarray.Add(riga);
                }
                // The final collection is a new, name-sorted copy of the one just filled.
                ObservableCollection<ClientiFornitori> oarray = new ObservableCollection<ClientiFornitori>(outarray.OrderBy(x => x.RagionprineVane));
                return oarray;
            }
        }

        internal ObservableCollection<Listinovendita> GetListini()
        {
            ObservableCollection<Listinovendita> outarray = new ObservableCollection<Listinovendita>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // This first instance is replaced on every iteration; a new object per row keeps
                // each entry in the collection distinct.
                Listinovendita riga = new Listinovendita();
                // All price lists are read, with no company filter, and only Id, Codice and
                // Descrizione are kept.
                foreach (var row in db.listinovendita)
                {
                    riga = new Listinovendita();
                    riga.Id = row.Id;
                    riga.Codice= row.Codice;
                    riga.Descrizione= row.Descrizione;
                    outarray.Add(riga);
                }
                // Sorted by Descrizione in memory.
                ObservableCollection<Listinovendita> oarray = new ObservableCollection<Listinovendita>(outarray.OrderBy(o => o.Descrizione));
                return oarray;
            }
        }

        internal ObservableCollection<Articoli> GetArticoli()
        {
            ObservableCollection<Articoli> outarray = new ObservableCollection<Articoli>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the current company's articles are read, and only the six listed columns
                // are fetched before ToList.
                var query = db.articoli.Where(Tarticoli => Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente).Select(Tarticoli => new {Tarticoli.Id, Tarticoli.Codice,Tarticoli.IdProduttore,Tarticoli.Descrizione,Tarticoli.IdCategoriaProvvigionale,Tarticoli.TipoArticolo }).ToList();
                foreach (var row in query)
                {
                    Articoli riga = new Articoli();
                    riga.Id = row.Id;
                    riga.Codice = row.Codice;
                    riga.IdProduttore = row.IdProduttore;
                    riga.Descrizione= row.Descrizione;
                    riga.IdCategoriaProvvigionale = row.IdCategoriaProvvigionale;
                    riga.TipoArticolo = row.TipoArticolo;
                    outarray.Add(riga);
                }
                // Sorted by Descrizione in memory.
                ObservableCollection<Articoli> oarray = new ObservableCollection<Articoli>(outarray.OrderBy(o => o.Descrizione));
                return oarray;
            }
        }

        internal ObservableCollection<Produttori> GetProduttori()
        {
            ObservableCollection<Produttori> outarray = new ObservableCollection<Produttori>();
            Produttori riga = new Produttori();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
            
                // All producers are read, with no company filter.
                foreach (var row in db.produttori)
                {
                    riga = new Produttori();
                    // The generic copy moves the matching properties from the database entity;
                    // PrefissoBarCodeTaglieColori is then set explicitly on the next line.
                    GestioneDB.CopiaProprieta<Libreria.Model.produttori, Agenti.Model.Produttori>(row,riga);
                    riga.PrefissoBarCodeTaglieColori= row.PrefissoBarCodeTaglieColori;
                    outarray.Add(riga);
                }
                // Sorted by Descrizione in memory.
                ObservableCollection<Produttori> oarray = new ObservableCollection<Produttori>(outarray.OrderBy(o => o.Descrizione));
                return oarray;
            }
        }

        internal ObservableCollection<Categoriaprovvigioni> GetCategorie()
        {
            ObservableCollection<Categoriaprovvigioni> outarray = new ObservableCollection<Categoriaprovvigioni>();
            Categoriaprovvigioni riga = new Categoriaprovvigioni();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A blank category is added first so the user can leave the choice empty. Bridator null
                // Descrizione sorts ahead of the others in the OrderBy below.
                outarray.Add(riga);
                // Each database category is copied as Id, Codice and Descrizione into a fresh
                // object.
                foreach (var row in db.categoriaprovvigioni)
                {
                    riga = new Categoriaprovvigioni();
                    riga.Id = row.Id;
                    riga.Codice= row.Codice;
                    riga.Descrizione= row.Descrizione;
                    outarray.Add(riga);
                }
                // The sort places the blank entry added above ahead of the real categories.
                ObservableCollection<Categoriaprovvigioni> oarray = new ObservableCollection<Categoriaprovvigioni>(outarray.OrderBy(o => o.Descrizione));
                return oarray;
            }
        }

        internal ObservableCollection<Raggruppamentoarticoli> Getraggruppamenti()
        {
            ObservableCollection<Raggruppamentoarticoli> outarray = new ObservableCollection<Raggruppamentoarticoli>();
            // A blank grouping is added first as the "none" choice. It sorts first because bridator
            // Descrizione is null.
            outarray.Add(new Raggruppamentoarticoli());
            // Both this instance and the reassignment below are overwritten in the loop before
            // use.
            Raggruppamentoarticoli riga = new Raggruppamentoarticoli();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                riga = new Raggruppamentoarticoli();
       
                // All groupings are read, with no company filter, keeping only Id and Descrizione.
                foreach (var row in db.raggruppamentoarticoli)
                {
                    riga= new Raggruppamentoarticoli();
                    riga.Id = row.Id;
                    riga.Descrizione= row.Descrizione;
                    outarray.Add(riga);
                }
                // After sorting, the blank "none" entry comes first, followed by groupings ordered
                // by description.
                ObservableCollection<Raggruppamentoarticoli> oarray = new ObservableCollection<Raggruppamentoarticoli>(outarray.OrderBy(o => o.Descrizione));
                return oarray;
            }
        }
        internal Agenti.Model.Agenti LeggiAgente(int id)
        {
            Agenti.Model.Agenti outitem = new Agenti.Model.Agenti();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // First throws InvalidOperationException when no agent has this id; the caller
                // must pass an existing id.
                var agenti = db.agenti.First(x => x.Id == id);
                GestioneDB.CopiaProprieta(agenti, outitem);
                // IdClifor is assigned explicitly after the generic copy.
                outitem.IdClifor = agenti.IdClifor;
                // The three child lists are loaded through their own methods and contexts:
                // customers and sub-agents come back sorted by name, commission rules in database
                // order.
                outitem.ListaAgenticlifor= GetAgentiCliente(id);
                outitem.ListaSubAgente= GetSubAgenti(id);
                outitem.ListaProvvigioni= GetProvvigioni(id);
                return outitem;
            }
        }
        public bool Aggiorna(Agenti.Model.Agenti itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.agenti agenti = null;
                // Id 0 marks a new agent; any other Id loads the existing row, which is null when
                // no row has that Id.
                if (itemdarec.Id == 0) agenti = new Libreria.Model.agenti();
                else agenti = db.agenti.FirstOrDefault(z => z.Id == itemdarec.Id);
                // The caller's values are copied onto the entity; for an existing row EF tracks
                // the changed properties and the save updates them.
                GestioneDB.CopiaProprieta(itemdarec, agenti);
                // Only a new entity has to be added to the set; a loaded one is already tracked by
                // this context.
                if (itemdarec.Id == 0) db.agenti.Add(agenti);
                var risultato = GestioneDB.Salvadati(db);
                // The entity's Id is copied back after the save, so a new agent saved with Id 0
                // leaves the caller's object holding the key the entity has then, e.g. 57.
                itemdarec.Id = agenti.Id;
                return risultato;
            }
        }
        public bool Cancella(Agenti.Model.Agenti itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // When no agent matches, nothing is marked for removal, but Salvadati is still
                // called and its result returned.
                Libreria.Model.agenti cancitem = db.agenti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Customer links, commission rules and sub-agent rows of this agent are marked
                    // for removal before the agent itself, and all are deleted by the single save
                    // below.
                    var agenticlienti = db.agenticlifor.Where(x => x.IdAgenti == cancitem.Id);
                    foreach (var riga in agenticlienti) db.agenticlifor.Remove(riga);
                    var agentiprovvigioni = db.agentiprovvigioni.Where(x => x.IdAgente  == cancitem.Id);
                    foreach (var riga in agentiprovvigioni) db.agentiprovvigioni.Remove(riga);
                    // Only rows where this agent is the owner (IdAgente) are removed here.
                    var agentisubagenti = db.agentisubagenti.Where(x => x.IdAgente == cancitem.Id);
                    foreach (var riga in agentisubagenti) db.agentisubagenti.Remove(riga);
                    db.agenti.Remove(cancitem);
                }

                var risultato = GestioneDB.Salvadati(db);

                return risultato;
            }
        }

        internal void CancellaCliente(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws when the link row is missing. The delete is saved with SaveChanges
                // directly rather than Salvadati, so nothing is returned to the caller.
                var agenticlifor = db.agenticlifor.First(x => x.Id == id);
                db.agenticlifor.Remove(agenticlifor);
                db.SaveChanges();
            }
        }

        internal bool AggiornaAgenticliente(Agenticlifor itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.agenticlifor agenticlifor = null;
                // Same insert-or-update pattern as Aggiorna: Id 0 creates a new link row, any
                // other Id loads the existing one.
                if (itemdarec.Id == 0) agenticlifor = new Libreria.Model.agenticlifor();
                else agenticlifor = db.agenticlifor.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, agenticlifor);
                if (itemdarec.Id == 0) db.agenticlifor.Add(agenticlifor);
                var risultato = GestioneDB.Salvadati(db);
                // The new link's Id is written back so the caller's object can later be updated or
                // deleted by Id.
                itemdarec.Id = agenticlifor.Id;
                return risultato;
            }
        }

        internal ObservableCollection<Clifordestinazioni> GetDestinazioni(int id)
        {
            ObservableCollection<Clifordestinazioni> outarray = new ObservableCollection<Clifordestinazioni>();
            Clifordestinazioni riga = new Clifordestinazioni();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only destinations of the given clifor id are returned. For each destination, the
                // full anagrafica is reloaded through GestioneAnagraficaProvider by bridator id.
                foreach (var row in db.clifordestinazioni.Include("clifor").Include("anagrafica").Include("anagrafica.referenti").Where(x => x.IdClifor == id))
                {
                    // Each destination becomes a fresh model object; the result is left in
                    // database order.
                    riga = new Clifordestinazioni();
                    riga.Id= row.Id;
                    riga.IdClifor= row.IdClifor;
                    riga.IdAnagrafica= row.IdAnagrafica;
                    // GetAnagrafica is called once per destination, so a customer with five
                    // destinations causes five further anagrafica loads on top of this query.
                    riga.AnagraficaDestinazione = GestioneAnagraficaProvider.GetAnagrafica(row.anagrafica.Id);
                    outarray.Add(riga);
                }
                return outarray;
            }
        }

        internal bool AggiornaAgentisubagente(Agentisubagenti itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.agentisubagenti agentisubagenti = null;
                // Same insert-or-update pattern as Aggiorna, applied to the sub-agent row.
                if (itemdarec.Id == 0) agentisubagenti = new Libreria.Model.agentisubagenti();
                else agentisubagenti = db.agentisubagenti.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, agentisubagenti);
                if (itemdarec.Id == 0) db.agentisubagenti.Add(agentisubagenti);
                var risultato = GestioneDB.Salvadati(db);
                // The key is copied back onto the caller's object after the save.
                itemdarec.Id = agentisubagenti.Id;
                return risultato;
            }
        }

        internal void CancellaSubAgente(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws when the row is missing; the delete is saved with SaveChanges
                // directly.
                var agentisubagenti = db.agentisubagenti.First(x => x.Id == id);
                db.agentisubagenti.Remove(agentisubagenti);
                db.SaveChanges();
            }
        }
        internal ObservableCollection<Agentisubagenti> GetSubAgenti(int idagente)
        {
            ObservableCollection<Agentisubagenti> outarray = new ObservableCollection<Agentisubagenti>();
            Agentisubagenti riga = new Agentisubagenti();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
              
                // agenti is the owning agent and, with agenti.aziende, feeds the filter on agent
                // and current company; agenti_IdSubAgente with its clifor.anagrafica is the
                // sub-agent, whose name is read below.
                foreach (var row in db.agentisubagenti.Include("agenti").Include("agenti_IdSubAgente").Include("agenti_IdSubAgente.clifor").Include("agenti_IdSubAgente.clifor.anagrafica").Include("agenti.aziende").Where(a => a.agenti.Id == idagente  && a.agenti.aziende.Id==InfoGlobali.IdAziendaCorrente))
                {
                    
                    riga = new Agentisubagenti();
                    // After the generic copy, the display name is taken from the sub-agent's
                    // registry record, not from the owning agent.
                    GestioneDB.CopiaProprieta(row, riga);
                    riga.RagionprineVane = row.agenti_IdSubAgente.clifor.anagrafica.RagionprineVane;
                    outarray.Add(riga);
                }
                // Sorted by sub-agent name in memory.
                ObservableCollection<Agentisubagenti> oarray = new ObservableCollection<Agentisubagenti>(outarray.OrderBy(o => o.RagionprineVane));
                return oarray;
            }
        }

        internal bool AggiornaAgentiprovvigione(Agentiprovvigioni itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.agentiprovvigioni agentiprovvigioni = null;
                // Same insert-or-update pattern as Aggiorna, applied to the commission rule.
                if (itemdarec.Id == 0) agentiprovvigioni = new Libreria.Model.agentiprovvigioni();
                else agentiprovvigioni = db.agentiprovvigioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, agentiprovvigioni);
                if (itemdarec.Id == 0) db.agentiprovvigioni.Add(agentiprovvigioni);
                var risultato = GestioneDB.Salvadati(db);
                // The key is copied back onto the caller's object after the save.
                itemdarec.Id = agentiprovvigioni.Id;
                return risultato;
            }
        }

        internal  ObservableCollection<Agentiprovvigioni> GetProvvigioni(int idagente)
        {
            ObservableCollection<Agentiprovvigioni> outarray = new ObservableCollection<Agentiprovvigioni>();
            Agentiprovvigioni riga = new Agentiprovvigioni();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Rules are limited to this agent within the current company. Each related entity
                // is included so the null-checked ids below can read bridator description without lazy
                // loading. The result keeps database order and is not sorted.
                foreach (var row in db.agentiprovvigioni.Include("agenti").Include("agenti.aziende").Include("clifor.anagrafica").Include("listinovendita").Include("articoli").Include("categoriaprovvigioni").Include("produttori").Where(a => a.agenti.Id == idagente && a.agenti.aziende.Id == InfoGlobali.IdAziendaCorrente))
                {
                    
                    riga = new Agentiprovvigioni();
                    GestioneDB.CopiaProprieta(row, riga);
                    // The navigation is read only when bridator foreign key is set, so rules scoped to
                    // other criteria do not throw.
                    if (row.IdClifor != null) riga.RagionprineVanecliente = row.clifor.anagrafica.RagionprineVane;
                    if (row.IdListinoVendita != null)
                    {
                        riga.Descrizionelistino = row.listinovendita.Descrizione;
                        riga.CodiceListino = row.listinovendita.Codice;
                    }
                    if (row.IdArticoli != null) riga.Descrizionearticolo = row.articoli.Descrizione;
                    if (row.IdProduttore != null)
                    {
                        riga.DescrizioneProduttore = row.produttori.Descrizione;
                        riga.CodiceProduttore = row.produttori.Codice;
                    }
                    if (row.IdCategoriaProvvigioni != null)
                    {
                        riga.Descrizionecategoria = row.categoriaprovvigioni.Descrizione;
                        riga.CodiceCategoria = row.categoriaprovvigioni.Codice;
                    }
                    // When a rule names neither a customer nor a price list, all three customer
                    // and list fields show "Indefinito". A rule with only IdClifor set gets the
                    // customer name, while its list fields stay null.
                    if (riga.IdClifor == null && riga.IdListinoVendita == null)
                    {
                        riga.RagionprineVanecliente= "Indefinito";
                        riga.Descrizionelistino= "Indefinito";
                        riga.CodiceListino = "Indefinito";
                    }
                    // When a rule names no article, category or producer, all five item-side
                    // fields show "Indefinito". A rule with only IdArticoli set shows the article
                    // description and leaves the category and producer fields null.
                    if (riga.IdArticoli == null && riga.IdCategoriaProvvigioni == null && riga.IdProduttore == null)
                    {
                        riga.Descrizionearticolo = "Indefinito";
                        riga.Descrizionecategoria = "Indefinito";
                        riga.CodiceCategoria = "Indefinito";
                        riga.DescrizioneProduttore = "Indefinito";
                        riga.CodiceProduttore = "Indefinito";
                    }
                    outarray.Add(riga);
                }
                return outarray;
            }
        }

        internal void CancellaProvvigioni(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws when the rule is missing; the delete is saved with SaveChanges
                // directly and nothing is returned.
                var agentiprovvigioni = db.agentiprovvigioni.First(x => x.Id == id);
                db.agentiprovvigioni.Remove(agentiprovvigioni);
                db.SaveChanges();
            }
        }
    }
}
