/*
 * Reads data for a document-printing module from LibreriaDBContext. It loads a company's sales
 * logo, the agents with their commissions and sub-agents, a single destination or carrier, and
 * lookup lists of job orders, sites, cost centres and accounts. It also builds a filtered, sorted
 * list of warehouse movements. Several queries filter on InfoGlobali.IdAziendaCorrente, and
 * AccountIniziale also reads InfoGlobali.TecnicoUtente. AccountIniziale takes a list like the one
 * GetaAccount returns and picks the account id to preselect.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Stampadocumenti.DataAccess
{
    /// <summary>
    /// Each method opens and disposes bridator own LibreriaDBContext and copies entities into the
    /// module's own model types. Callers never get tracked entities.
    /// </summary>
    public class StampadocumentiProvider
    {
        public StampadocumentiProvider() { }
        /// <summary>
        /// Returns LogoVendite of the company with this id. First throws InvalidOperationException
        /// when no row matches, so the empty starting value is never what gets returned.
        /// </summary>
        internal string GetLogoAzienda(int id)
        {
            string logo = string.Empty;
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                logo = dbsoftcol.aziende.Where(x => x.Id == id).First().LogoVendite;
            }

            return logo;
        }

        /// <summary>
        /// Lists only the agents of the current company. In the same query, each agent's projection
        /// brings the Codice of its clifor, the RagionprineVane of that clifor's anagrafica, and
        /// its commission and sub-agent rows. ToList runs the query while the context is still
        /// open, before the loop builds the model objects.
        /// </summary>
        internal ObservableCollection<Agenti> GetAgenti()
        {
            ObservableCollection<Agenti> result = new ObservableCollection<Agenti>();

            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {

                var agenti = dbsoftcol.agenti.Where(Tagenti => Tagenti.IdAziende == InfoGlobali.IdAziendaCorrente).Select(Tagenti => new
                {
                    Tagenti,
                    Tagenti.clifor.Codice,
                    Tagenti.clifor.anagrafica.RagionprineVane,
                    Tagenti.swSenzaAccise,
                    provvigioni = Tagenti.agentiprovvigioni.Select(Tprovv=>Tprovv),
                    sub = Tagenti.agentisubagenti.Select(Tsub => Tsub)
                }).ToList();

                foreach (var ag in agenti)
                {
                    Agenti agente = new Agenti();
                    // After CopiaProprieta, Codice, RagionprineVane and swSenzaAccise are set from
                    // the projection, so they come from the linked clifor and anagrafica rather
                    // than from the copy.
                    GestioneDB.CopiaProprieta(ag.Tagenti, agente);
                    agente.Codice = ag.Codice;
                    agente.RagionprineVane = ag.RagionprineVane;
                    agente.swSenzaAccise = ag.swSenzaAccise;

                    // Each agent gets a new Provvigioni collection and a new SubAgenti collection.
                    // When the agent has no such rows these stay empty rather than null.
                    agente.Provvigioni = new ObservableCollection<Agentiprovvigioni>();

                    foreach (Libreria.Model.agentiprovvigioni pr in ag.provvigioni)
                    {
                        Agentiprovvigioni ap = new Agentiprovvigioni();
                        GestioneDB.CopiaProprieta(pr, ap);
                        agente.Provvigioni.Add(ap);
                    }

                    agente.SubAgenti = new ObservableCollection<Agentisubagenti>();

                    foreach (Libreria.Model.agentisubagenti sub in ag.sub)
                    {
                        Agentisubagenti aps = new Agentisubagenti();
                        GestioneDB.CopiaProprieta(sub, aps);
                        agente.SubAgenti.Add(aps);
                    }

                    result.Add(agente);
                }

            }

            return result;
        }

        /// <summary>
        /// Looks up one destination by primary key. When no row has that id, the loop never runs
        /// and a default Clifordestinazioni is returned instead of null, with Id 0 and
        /// AnagraficaDestinazione not set.
        /// </summary>
        internal Model.Clifordestinazioni GetDestinazione(int id)
        {
            Model.Clifordestinazioni result = new Model.Clifordestinazioni();
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                var destinazioni = dbsoftcol.clifordestinazioni.Where(Tdestinazioni => Tdestinazioni.Id == id).Select(Tdestinazioni => new
                {
                    Tdestinazioni.Id,
                    Tdestinazioni.IdClifor,
                    Tdestinazioni.anagrafica,
                    Descrizione = Tdestinazioni.anagrafica.RagionprineVane
                }).ToList();

                foreach (var dest in destinazioni)
                {
                    result.Id = dest.Id;
                    result.IdClifor = dest.IdClifor;
                    result.IdAnagrafica = dest.anagrafica.Id;

                    result.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
                    // The destination's full anagrafica is copied into a new GestioneAnagrafica
                    // model, so the caller gets address data with no tie to the context.
                    GestioneDB.CopiaProprieta(dest.anagrafica, result.AnagraficaDestinazione);
                    // Id is the key, so at most one row can match. The break only stops after the
                    // first element.
                    break;
                }
            }

            return result;
        }

        /// <summary>
        /// Works like GetDestinazione. An unknown id yields an empty Vettori rather than null.
        /// </summary>
        public Model.Vettori GetVettore(int id)
        {
            Stampadocumenti.Model.Vettori result = new Model.Vettori();
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                var vettori = dbsoftcol.vettori.Where(Tvettori => Tvettori.Id == id).Select(Tvettori => new
                {
                    Tvettori.Id,
                    Tvettori.anagrafica,
                    Descrizione = Tvettori.anagrafica.RagionprineVane
                }).ToList();

                foreach (var v in vettori)
                {
                    result.Id = v.Id;
                    // Only Id and RagionprineVane are copied into the new Anagrafica, so its other
                    // address fields keep their defaults. Descrizione repeats the name.
                    result.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    result.Anagrafica.Id = v.anagrafica.Id;
                    result.Anagrafica.RagionprineVane = v.anagrafica.RagionprineVane;
                    result.Descrizione = result.Anagrafica.RagionprineVane;
                    break;
                }
            }

            return result;
        }

        /// <summary>
        /// A blank job order goes first in the list. The rest are job orders whose parent
        /// aziendeappalto has IdAzienda equal to the current company; the filter goes through that
        /// navigation property, not a field of the job order itself.
        /// </summary>
        public ObservableCollection<Model.Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Model.Aziendeappaltocommessa>  result = new ObservableCollection<Model.Aziendeappaltocommessa> ();
            Model.Aziendeappaltocommessa  ws = new Model.Aziendeappaltocommessa();
            result.Add(ws);
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendeappaltocommessa sc in dbsoftcol.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    ws = new Model.Aziendeappaltocommessa();
                    GestioneDB.CopiaProprieta(sc, ws);
                    result.Add(ws);
                }
            }

            return result;
        }

        /// <summary>
        /// Same pattern as CaricaCommesse: a blank site first, then the sites of the current
        /// company.
        /// </summary>
        public ObservableCollection<Model.Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Model.Aziendecantieri> result = new ObservableCollection<Model.Aziendecantieri>();
            Model.Aziendecantieri ws = new Model.Aziendecantieri();
            result.Add(ws);
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendecantieri sc in dbsoftcol.aziendecantieri.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    ws = new Model.Aziendecantieri();
                    GestioneDB.CopiaProprieta(sc, ws);
                    result.Add(ws);
                }
            }

            return result;
        }

        public ObservableCollection<Model.Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Model.Centricosto> result = new ObservableCollection<Model.Centricosto>();
            Model.Centricosto ws = new Model.Centricosto();
            result.Add(ws);
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                // Unlike the other lookups, cost centres are not filtered by company, so every row
                // in centricosto is listed after the blank entry.
                foreach (Libreria.Model.centricosto sc in dbsoftcol.centricosto)
                {
                    ws = new Model.Centricosto();
                    GestioneDB.CopiaProprieta(sc, ws);
                    result.Add(ws);
                }
            }

            return result;
        }

        internal ObservableCollection<Model.Account> GetaAccount()
        {
            ObservableCollection<Model.Account> result = new ObservableCollection<Model.Account>();
            // A blank account heads the list. Bridator IndirizzoEmail is the default value, which the
            // technician match below can compare against.
            Model.Account ws = new Model.Account();
            result.Add(ws);
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                foreach (Libreria.Model.account sc in dbsoftcol.account)
                {
                    ws = new Model.Account();
                    GestioneDB.CopiaProprieta(sc, ws);
                    result.Add(ws);
                }
                // For each technician, the anagrafica is loaded through
                // GestioneAnagraficaProvider. IdTecnico is then set on the first account, in list
                // order, whose IndirizzoEmail equals that anagrafica's email. If two technicians
                // share an email, the one processed later overwrites IdTecnico on the same
                // account.
                foreach (Libreria.Model.tecnici sc in dbsoftcol.tecnici)
                {
                    GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(sc.IdAnagrafica);
                    Model.Account acc = result.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                    if (acc != null)
                        acc.IdTecnico = sc.Id;
                }
            }

            return result;
        }

        /// <summary>
        /// Picks the account to preselect. It starts from the first account marked Predefinito, if
        /// any. A matching email of the current user's technician then overrides that choice.
        /// Example: default account 3, and the technician's email matches account 7, so the result
        /// is 7. With no match it stays 3, and with neither it is null.
        /// </summary>
        internal int? AccountIniziale(ObservableCollection<Model.Account> listaaccount)
        {
            int? result = null;
            if (listaaccount.FirstOrDefault(x => x.Predefinito == true) != null)
                result = listaaccount.FirstOrDefault(x => x.Predefinito == true).Id;

            // IsNullOrZero skips the database lookup when no technician is tied to the user, so
            // the Predefinito choice stands.
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.TecnicoUtente))
            {
                using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
                {
                    Libreria.Model.tecnici tecnico = dbsoftcol.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tecnico != null)
                    {
                        // First throws if the technician's IdAnagrafica has no anagrafica row.
                        Libreria.Model.anagrafica anagrafica = dbsoftcol.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        // An empty email is skipped so it cannot match an account whose
                        // IndirizzoEmail is also empty.
                        if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
                        {
                            Model.Account account = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                            if (account != null)
                                result = account.Id;
                        }
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Returns full movements of the current company within the inclusive date range
        /// [dalladata, alladata] and the given sezionale. A null idclifor means any client. Rows
        /// with IdDocumentiMagazzino of 0 are excluded.
        /// </summary>
        public ObservableCollection<Movimentimagazzino> GetDocumenti(Model.ObservableDocmagiList listadocmag, DateTime dalladata, DateTime alladata, int? idclifor, short sezionale, string tipoevasionefiltro)
        {
            // tipidoc maps a document's TipoDocumento code to its Sottotipo, which decides below
            // whether the evasion filter applies.
            var tipidoc = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(74, Libreria.GestioneTabelle.ValoreNullo.Nessuno);
            ObservableCollection<Movimentimagazzino> result = new ObservableCollection<Movimentimagazzino>();
            using (LibreriaDBContext dbsoftcol = new LibreriaDBContext())
            {
                // Only Id and document type are projected here. Each kept movement is loaded in
                // full afterwards, one id at a time, through GetMovimentoMagazzino.
                var listadocumenti = dbsoftcol.movimentimagazzino.Where(Tmovmag => Tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente
                                                                                                                && Tmovmag.IdDocumentiMagazzino != 0
                                                                                                                && Tmovmag.DataDocumento >= dalladata
                                                                                                                && Tmovmag.DataDocumento <= alladata
                                                                                                                && (idclifor == null || Tmovmag.IdClifor == idclifor)
                                                                                                                && Tmovmag.Sezionale == sezionale).Select(Tmovmag => new
                                                                                                                {
                                                                                                                    Tmovmag.Id,
                                                                                                                    Tmovmag.IdDocumentiMagazzino
                                                                                                                }).ToList();
                Movimentimagazzino movimagazzino = new Movimentimagazzino();
                foreach (var item in listadocumenti)
                {
                    // A movement is kept only when bridator document type is in listadocmag and marked
                    // IsSelected. Types missing from the list are skipped, not treated as
                    // selected.
                    if (listadocmag.FirstOrDefault(x => x.Id == item.IdDocumentiMagazzino) != null && listadocmag.First(x => x.Id == item.IdDocumentiMagazzino).IsSelected)
                    {
                        bool daaggiungere = true;
                        Documentimagazzino docmov = listadocmag.FirstOrDefault(x => x.Id == item.IdDocumentiMagazzino);
                        // First throws if the document's TipoDocumento has no entry in tipidoc.
                        string tipoint = tipidoc.First(x => x.Codice == docmov.TipoDocumento).Sottotipo;
                        // Only documents with Sottotipo "S" are checked against
                        // tipoevasionefiltro. Every other subtype is added whenever its type is
                        // selected.
                        if (tipoint == "S")
                        {
                            string statodoc = PreventiviOrdini.CalcoloStato(item.Id);

                            // "T" keeps all. "P" keeps only documents whose computed state is "P".
                            // "N" keeps only documents with a null state. Any other filter value
                            // matches no case, so the document is kept.
                            switch (tipoevasionefiltro)
                            {
                                case "T":
                                    break;
                                case "P":
                                    if (statodoc != tipoevasionefiltro)
                                        daaggiungere = false;
                                    break;
                                case "N":
                                    if (statodoc != null)
                                        daaggiungere = false;
                                    break;
                            }
                        }
                        if (daaggiungere)
                        {
                            movimagazzino = MovimentiMagazzino.GetMovimentoMagazzino(item.Id);
                            result.Add(movimagazzino);
                        }
                    }
                }
            }
            // The query has no ordering, so the final list is sorted by DataDocumento and then by
            // NumeroDocumento. Documents with the same date thus appear in number order.
            ObservableCollection<Movimentimagazzino> listafinale = new ObservableCollection<Movimentimagazzino>(result.OrderBy(o => o.DataDocumento).ThenBy(o => o.NumeroDocumento));
            return listafinale;
        }
    }
}
