/*
 * Loads accounting activities, bank accounts, customers and suppliers, and bill batches from
 * LibreriaDBContext into ObservableCollection models, and ControllEffetti realigns customers
 * between entries, due dates and bills. The class has no fields, so its methods share no instance
 * state: each opens its own context and disposes it before returning. The parameterless
 * LeggiDistinte builds the full batch tree, with amounts summed from due dates. The filtered
 * LeggiDistinte and UtilizzoCastelletto both start from that tree and narrow it in memory.
 * ControllEffetti writes to the database; the other methods only read it.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneEffetti.Model;
using ClientiFornitori = GestioneEffetti.Model.ClientiFornitori;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;

namespace GestioneEffetti.DataAccess
{
    /// <summary>
    /// Stateless provider, so any instance can serve any number of calls.
    /// </summary>
    public class GestioneEffettiProvider
    {
        public GestioneEffettiProvider()
        {
        }

        /// <summary>
        /// Returns the activities of the company in InfoGlobali.IdAziendaCorrente, leaving out
        /// those flagged as non-accounting; a null flag counts as accounting, so such rows are
        /// kept.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> ListaAttivita = new ObservableCollection<Model.Aziendeattivita>();
            var item = new Aziendeattivita();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var lista = from x in db.aziendeattivita
                            where x.IdAziende == InfoGlobali.IdAziendaCorrente
                                   && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)
                            select x;
                foreach (var itemdb in lista)
                {
                    // A fresh model per row is required, otherwise every list entry would be the
                    // same object holding the last row's values.
                    item = new Aziendeattivita();
                    item.Id = itemdb.Id;
                    item.Codice = itemdb.Codice;
                    item.Descrizione = itemdb.Descrizione;
                    item.DataInizioAttivita = itemdb.DataInizioAttivita;
                    item.DataFineAttivita = itemdb.DataFineAttivita;
                    ListaAttivita.Add(item);
                }
            }

            return ListaAttivita;

        }

        /// <summary>
        /// Lists the bank accounts of one registry entry and adds the bank name, found from each
        /// account's IBAN through RicercaBancheProvider.GetFiliale. One lookup runs per account.
        /// </summary>
        internal ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
        {
            ObservableCollection<Conticorrenti> Lista = new ObservableCollection<Conticorrenti>();
            var item = new Conticorrenti();
            Filiali filiale;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var elenco = from x in db.conticorrenti
                             where x.IdAnagrafica == idanagrafica
                             select x;

                foreach (var itemdb in elenco)
                {
                    item = new Conticorrenti();
                    itemdb.CopiaProprieta(item);
                    filiale = RicercaBancheProvider.GetFiliale(item.Iban);
                    // The bank name stays unset when no branch matches the IBAN or the branch has
                    // no bank.
                    if (filiale != null && filiale.Banca != null)
                        item.Banca = filiale.Banca.Descrizione;
                    Lista.Add(item);
                }
            }

            return Lista;

        }
        /// <summary>
        /// Builds the list from every row of clifor, with no company filter, joining each row's
        /// registry data.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<ClientiFornitori> Lista = new ObservableCollection<Model.ClientiFornitori>();
            Lista.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The projection reads only the columns used below, and both municipality fields
                // are kept for the location logic further down.
                var lista = from Tclifor in db.clifor
                            select new
                            {
                                Tclifor.Id,
                                Tclifor.IdAnagrafica,
                                Tclifor.anagrafica.RagionprineVane,
                                Tclifor.Codice,
                                Tclifor.anagrafica.CodiceFiscale,
                                Tclifor.anagrafica.PartitaIva,
                                Tclifor.anagrafica.DescrizioneInterna,
                                Tclifor.anagrafica.RicercaBreve,
                                Tclifor.anagrafica.ComuneLegale,
                                Tclifor.anagrafica.LocalitaLegale,
                                Telefono = Tclifor.anagrafica.NumeroTelefono1,
                                Tclifor.Iban,
                                Tclifor.swRaggruppamentoEffetti,
                                Tclifor.Zona,
                                Tclifor.IdSettoreAttivita
                            };
                foreach (var item in lista)
                {
                    var itemCliente = new ClientiFornitori();
                    itemCliente.Id = item.Id;
                    itemCliente.IdAnagrafica = item.IdAnagrafica;
                    itemCliente.Codice = item.Codice;
                    itemCliente.RagionprineVane = item.RagionprineVane;
                    itemCliente.CodiceFiscale = item.CodiceFiscale;
                    itemCliente.PartitaIva = item.PartitaIva;
                    // An empty or null internal description falls back to the company name, so the
                    // field always has text when a name exists.
                    if (string.IsNullOrEmpty(item.DescrizioneInterna))
                        itemCliente.DescrizioneInterna = item.RagionprineVane;
                    else
                        itemCliente.DescrizioneInterna = item.DescrizioneInterna;
                    itemCliente.RicercaBreve = item.RicercaBreve;
                    itemCliente.Telefono = item.Telefono;
                    itemCliente.Iban = item.Iban;
                    itemCliente.swRaggruppamentoEffetti = item.swRaggruppamentoEffetti;
                    itemCliente.Zona = item.Zona;
                    itemCliente.IdSettoreAttivita = item.IdSettoreAttivita;
                    var comune = new Comuni();
                    // With no municipality code, a placeholder Comuni carries only the locality
                    // text. Bridator region and province are never read from the catalogue, so they
                    // stay at their defaults.
                    if (item.ComuneLegale is null)
                        comune.Descrizione = item.LocalitaLegale;
                    else
                        comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
                    // A legal-municipality code starting with "Z" is stored as the nation, since
                    // cadastral codes for foreign countries begin with Z; region and province are
                    // then left unset. For any other code, region and province come from the
                    // catalogue entry, and stay unset when none matches.
                    if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                        itemCliente.Nazione = item.ComuneLegale;
                    else
                    {
                        if (comune != null)
                        {
                            itemCliente.IdRegione = comune.IdRegione;
                            itemCliente.IdProvincia = comune.IdProvincia;
                        }
                    }
                    Lista.Add(itemCliente);
                }
            }
            return Lista;
        }
        /// <summary>
        /// Returns every batch in the database, each with its bills and their due dates, and
        /// computes the batch and bill amounts from those due dates.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti> LeggiDistinte()
        {
            ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti> Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>();
            var item = new LibreriaMagazzino.Model.Distintaeffetti();
            // The returned list begins with a blank batch, placed ahead of the loaded ones.
            Lista.Add(item);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                
                // ToList brings each batch, its IBAN, its bills with holder names, and their due
                // dates with parent entries into memory before the loop.
                var lista = (from Tde in db.distintaeffetti
                            select new
                            {
                                Tde.Id,
                                Tde.IdAziendeAttivita,
                                Tde.NumeroDistinta,
                                Tde.BancaPresentazione,
                                Tde.TipoPresentazione,
                                Tde.IdPrimaNotaPresentazione,
                                Tde.IdPrimaNotaIncasso,
                                Tde.IdPrimaNotaAccredito,
                                Tde.DataStampa,
                                Tde.conticorrenti.Iban,
                                effetti = (from Tef in Tde.effetti
                                           select new { effetto = Tef, Tef.clifor.anagrafica.RagionprineVane, scadenze = (from Tsca in Tef.partitescadenze select new { scadenza = Tsca, partita = Tsca.partite }).ToList() }).ToList()
                            }).ToList();
                // Example: a batch with bill A holding due dates of 100 and 50 and bill B holding
                // one of 30 ends with ImportoDistinta 180, while the two bills get 150 and 30.
                foreach (var itemdb in lista)
                {
                    item = new LibreriaMagazzino.Model.Distintaeffetti();
                    itemdb.CopiaProprieta(item);
                    item.ListaEffetti = new ObservableCollection<LibreriaMagazzino.Model.Effetti>();
                    // The batch's TipoEffetto is overwritten once per bill, so it ends as the type
                    // of the last bill read, and stays at its default when the batch has no bills.
                    foreach (var itemdbeffetto in itemdb.effetti.Select(x => x.effetto))
                    {
                        item.TipoEffetto = itemdbeffetto.TipoEffetto;
                    }
                    foreach (var itemeffetto in itemdb.effetti)
                    {
                        var itemVMeffetto = new LibreriaMagazzino.Model.Effetti();
                        // CopiaProprieta fills the bill model from the entity; the due-date list
                        // and holder name are then set by hand because they come from the
                        // projection.
                        itemeffetto.effetto.CopiaProprieta(itemVMeffetto);
                        itemVMeffetto.ListaScadenze = new ObservableCollection<Scadenze>();
                        itemVMeffetto.RagionprineVane = itemeffetto.RagionprineVane;
                        
                        foreach (var itemscadenza in itemeffetto.scadenze)
                        {
                            // The batch amount is the sum of every due amount across all bridator
                            // bills. Each bill's amount is the sum of bridator own due amounts only.
                            item.ImportoDistinta = FunzioniNumeriche.AggiungiValore(item.ImportoDistinta, itemscadenza.scadenza.Importo);
                            itemVMeffetto.ImportoEffetto = FunzioniNumeriche.AggiungiValore(itemVMeffetto.ImportoEffetto, itemscadenza.scadenza.Importo).Value;
                            var itemscadenzaVM = new Scadenze();
                            // Each due-date model mixes fields from the due date itself (id, date,
                            // description, amount, bill) with fields from its parent entry
                            // (customer, type, journal entry, document date and number).
                            itemscadenzaVM.IdScadenza = itemscadenza.scadenza.Id;
                            itemscadenzaVM.IdClifor = itemscadenza.partita.IdClifor;
                            itemscadenzaVM.IdPriman = itemscadenza.partita.IdPrimaNota;
                            itemscadenzaVM.IdEffetto=itemscadenza.scadenza.IdEffetto;
                            itemscadenzaVM.TipoClifor = itemscadenza.partita.Tipo;
                            itemscadenzaVM.DataScadenza = itemscadenza.scadenza.Data;
                            itemscadenzaVM.DataDocumento = itemscadenza.partita.DataDocumento;
                            itemscadenzaVM.NumeroDocumento = itemscadenza.partita.NumeroDocumento;
                            itemscadenzaVM.Descrizione = itemscadenza.scadenza.Descrizione;
                            itemscadenzaVM.ImportoScadenza = itemscadenza.scadenza.Importo;
                            itemVMeffetto.ListaScadenze.Add(itemscadenzaVM);
                        }
                        item.ListaEffetti.Add(itemVMeffetto);
                    }
                    Lista.Add(item);
                }

            }
            return Lista;
        }
        /// <summary>
        /// Loads all batches through LeggiDistinte() and filters them in memory; activity and
        /// presentation bank must match exactly, while each date bound is applied only when given.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti> LeggiDistinte(int idattivita,
            int bancapresentazione,
            DateTime? dalladata,
            DateTime? alladata)
        {
            ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti> Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>();

            Lista = LeggiDistinte();
            // Each step wraps the filtered sequence in a new ObservableCollection, so the caller
            // gets a list detached from the one LeggiDistinte built.
            Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(x => x.IdAziendeAttivita == idattivita));
            Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(x => x.BancaPresentazione == bancapresentazione));
            // Both date bounds are inclusive and compare full DateTime values against DataStampa,
            // so any time of day counts.
            if (!dalladata.IsNullOrZero())
                Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(i => i.DataStampa >= dalladata));
            if (!alladata.IsNullOrZero())
                Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(i => i.DataStampa <= alladata));
            return Lista;
        }
        /// <summary>
        /// Credit line in use for one activity and presentation bank is the total of bridator batches
        /// minus those already credited. For example, batches of 1000, 500 and 500 with the last
        /// one credited give 1000.
        /// </summary>
        public decimal? UtilizzoCastelletto(int idattivita, int bancapresentazione)
        {
            // Uses the same in-memory filtering as the dated LeggiDistinte, but without date
            // bounds.
            ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti> Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>();

            Lista = LeggiDistinte();
            Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(x => x.IdAziendeAttivita == idattivita));
            Lista = new ObservableCollection<LibreriaMagazzino.Model.Distintaeffetti>(Lista.Where(x => x.BancaPresentazione == bancapresentazione));
            // The total is the sum of ImportoDistinta over the batches of this activity and bank.
            decimal? totale = Lista.Sum(x => x.ImportoDistinta);
            if (LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().IdCausalePresentazioneDistinta.IsNullOrZero())
                totale = 0;
            // With no credit posting reason configured, the result is zero; otherwise the amounts
            // of batches that have a credit journal entry are subtracted from the running total.
            if (LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().IdCausaleAccreditoDistinta.IsNullOrZero())
                totale = 0;
            else
                totale = totale.SottraiValore(Lista.Where(i => !(i.IdPrimaNotaAccredito.IsNullOrZero())).Sum(x => x.ImportoDistinta));

            return totale;

        }

        /// <summary>
        /// Realigns data in two passes. First, each entry gets the customer of bridator warehouse
        /// movement. Then each due date whose entry customer differs from bridator bill's customer is
        /// moved or fixed.
        /// </summary>
        public void ControllEffetti()
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only entries whose customer differs from their movement's customer are selected.
                // Each one is saved on bridator own, so a failure leaves the earlier rows already
                // changed.
                var lista = (from Tpartite in db.partite
                             where (Tpartite.IdClifor != Tpartite.movimentimagazzino.IdClifor)
                             select new { Tpartite.Id, idcliforpartita = Tpartite.IdClifor, idcliformovmag = (int?)Tpartite.movimentimagazzino.IdClifor }).ToList();
                // Each entry is loaded again by Id and takes its movement's customer, and each
                // change is saved before the next one.
                foreach (var item1 in lista)
                {
                    db.partite.Where(x => x.Id == item1.Id).First().IdClifor = item1.idcliformovmag.Value;
                    db.SaveChanges();
                }
                // This pass must follow the first, because it compares due dates against entry
                // customers that the first pass may have just changed.
                var lista3 = (from Tscadenze in db.partitescadenze
                              where (Tscadenze.partite.IdClifor != Tscadenze.effetti.IdCliente )
                              select new
                              {
                                  Tscadenze.Id,
                                  Tscadenze.Data,
                                  ideffetto = Tscadenze.IdEffetto,
                                  idcliforpartita = Tscadenze.partite.IdClifor,
                                  idcliforeffetto = Tscadenze.effetti.IdCliente,
                                  Tscadenze.partite.IdAziendaAttivita,
                                  Tscadenze.partite.movimentimagazzino.clifor.swRaggruppamentoEffetti,
                                  Tscadenze.partite.movimentimagazzino.Iban
                              }).ToList();
                // Collects the old bills whose due dates went to a newly created bill, so they can
                // be checked for emptiness later; bills whose due dates moved to an existing bill
                // are not collected.
                var listirainoltratiante = new ObservableCollection<int>();
                foreach (var item in lista3)
                {
                    var itemscadenza = db.partitescadenze.First(x => x.Id == item.Id);
                    var itemeffettoold = db.effetti.First(x => x.Id == item.ideffetto);
                    // For customers who group bills, the due date moves to a bill sharing bridator
                    // activity, customer, due date and type. A matching bill is reused if one
                    // exists, otherwise a new one is created.
                    if (item.swRaggruppamentoEffetti == true)
                    {
                        // The search cannot return the old bill, because that bill's customer
                        // differs from the entry's customer by the selection above.
                        var itemeffetto = db.effetti.Where(x => x.IdAziendeAttivita == item.IdAziendaAttivita &&
                                       x.IdCliente == item.idcliforpartita &&
                                       x.DataScadenza == item.Data &&        
                                       x.TipoEffetto==itemeffettoold.TipoEffetto
                                       ).FirstOrDefault();
                        // When no matching bill exists, the old one is recorded before the
                        // replacement is built.
                        if (itemeffetto == null)
                        {
                            listirainoltratiante.Add(itemeffettoold.Id);
                            itemeffetto = new Libreria.Model.effetti();
                            itemeffetto.IdAziendeAttivita = item.IdAziendaAttivita;
                            itemeffetto.IdCliente = item.idcliforpartita;
                            itemeffetto.DataScadenza = item.Data;
                            itemeffetto.TipoEffetto = itemeffettoold.TipoEffetto;
                            itemeffetto.BancaAppoggio = item.Iban;
                            // A new bill copies the movement's IBAN as bridator support bank and gets
                            // balance type "S".
                            itemeffetto.TipoSaldo = "S";
                            db.effetti.Add(itemeffetto);
                            // The new bill is stored before its Id is read, so the due date is
                            // pointed at a real key.
                            GestioneDB.Salvadati(db);

                        }
                        itemscadenza.IdEffetto = itemeffetto.Id;
                    }
                    else
                    {
                        // Without grouping, the bill itself takes the entry's customer, so every
                        // other due date on that bill follows it too.
                        itemeffettoold.IdCliente = item.idcliforpartita;
                    }
                    // Each due date's change is saved before the next one is processed, so later
                    // searches can find bills created for earlier due dates.
                    GestioneDB.Salvadati(db);
                }
                // A recorded bill can appear more than once when several of its due dates each led
                // to a new bill; the query filters on one Id, so each pass sees at most that one
                // bill.
                foreach (var item in listirainoltratiante)
                {
                    var logscadenze = (from Teffetto in db.effetti
                                       where Teffetto.Id == item
                                       select new { id = Teffetto.Id, scadenze = from Tsca in Teffetto.partitescadenze select new { scadenza = Tsca } }).ToList();
                    foreach (var iteme in logscadenze)
                    {
                        // Only bills left with no due dates are removed; a recorded bill that
                        // still holds some is kept.
                        if (iteme.scadenze == null || iteme.scadenze.Count() == 0)
                        {
                            var itemeffetto = db.effetti.First(x => x.Id == iteme.id);
                            db.effetti.Remove(itemeffetto);
                        }
                    }
                }
                // Removals are only marked inside the loop, and this final save commits them
                // together.
                GestioneDB.Salvadati(db);

            }
        }
    }
}
