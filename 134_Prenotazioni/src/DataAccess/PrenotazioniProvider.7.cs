/*
 * Data access for bookings in which every method opens its own LibreriaDBContext inside a using
 * block, works on the entity tables and disposes the context before returning. Rows move between
 * Libreria.Model entities and Prenotazioni.Model objects through GestioneDB.CopiaProprieta, and
 * writes are committed with GestioneDB.Salvadati. Reads copy or project rows into new lists or
 * collections, so callers never hold tracked entities. The methods cover accommodation facilities
 * with their company and activity codes, booking history, duplicate-booking checks, charge lookups
 * and online payments. AggiornaAddebitoEsterno deletes a component's unpaid charges, updates the
 * external charge and then hands off to AggiornaAddebitiOspite.
 */
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace Prenotazioni.DataAccess
{

    public partial class PrenotazioniProvider
    {
        //Tabella Strutture ricettive
        internal ObservableCollection<Strutturericettive> GetStruttureRicettive()
        {
            ObservableCollection<Strutturericettive> strutturericettive = new ObservableCollection<Strutturericettive>();
            using (var DNROC = new LibreriaDBContext())
            {
                // The inner join keeps only facilities whose IdAzienda matches a row in aziende.
                // CodiceAttivita comes from a per-row lookup in aziendeattivita by IdAttivita.
                var tstrutturericettive = (from TSR in DNROC.strutturericettive
                                           join TAzienda in DNROC.aziende on TSR.IdAzienda equals TAzienda.Id
                                           select new Strutturericettive
                                           {
                                               Id = TSR.Id,
                                               Descrizione = TSR.Descrizione,
                                               CodiceAzienda = TAzienda.Codice,
                                               CodiceAttivita = DNROC.aziendeattivita.FirstOrDefault(z => z.Id == TSR.IdAttivita).Codice,
                                               IdAzienda = TSR.IdAzienda,
                                               IdAttivita = TSR.IdAttivita,
                                               CodiceIvaTassaSoggiorno  = TSR.CodiceIvaTassaSoggiorno,
                                               TipoStampaCorrispettivi= TSR.TipoStampaCorrispettivi
                                               
                                           }).ToList();


                // ToList has already run the query, so the collection is filled before the context
                // is disposed. The empty collection created at the start is replaced here.
                strutturericettive = new ObservableCollection<Strutturericettive>(tstrutturericettive);
            }
            return strutturericettive;
        }

        // Storico prenotazione
        internal int AggiornaStorico(Prenotazioni.Model.Storicoprenotazioni storico)
        {
            // With a using declaration the context is disposed at the end of the method, after the
            // new Id has been read.
            using var DNROC = new LibreriaDBContext();
            var nuovostorico = new Libreria.Model.storicoprenotazioni();
            // Copies the caller's model values onto a fresh entity, so the caller's object is
            // never attached to the context.
            GestioneDB.CopiaProprieta(storico, nuovostorico);
            DNROC.storicoprenotazioni.Add(nuovostorico);
            GestioneDB.Salvadati(DNROC);
            // The Id is read only after Salvadati, so any key the save assigns to the new row is
            // what gets returned.
            return nuovostorico.Id;
        }
        internal ObservableCollection<Storicoprenotazioni> GetStoricoInterventi(int idprenotazione)
        {
            ObservableCollection<Storicoprenotazioni> storico = new ObservableCollection<Storicoprenotazioni>();
            using (var DNROC = new LibreriaDBContext())
            {
               
                // Filters on IdPrentotazione, spelled as the entity property. Each row is then
                // copied into a new model object.
                var tstorico = (from tipps in DNROC.storicoprenotazioni
                                where tipps.IdPrentotazione == idprenotazione
                                select tipps).ToList();
                foreach (var st in tstorico)
                {
                    var nuovostorico = new Storicoprenotazioni();
                    GestioneDB.CopiaProprieta(st, nuovostorico);
                    storico.Add(nuovostorico);
                }
                return storico;
            }
        }

        public Prenotazioni.Model.Prenotazioni GetPrenotazioneById(int idprenotazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Finds the booking by Id and reloads it through GetPrenotazione using its
                // Progressivo. For example, Id 15 with Progressivo 1203 calls
                // GetPrenotazione(1203), while Progressivo 0 returns null.
                int idsup = DNROC.prenotazioni.FirstOrDefault(x=>x.Id==idprenotazione).Progressivo;
                if (idsup != 0) return GetPrenotazione(idsup);
                else return null;
            }
        }
        internal int GetProgressivoPrenotazione(int idprenotazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Returns the Progressivo of the booking with the given Id, the same key
                // GetPrenotazioneById passes to GetPrenotazione.
                return DNROC.prenotazioni.FirstOrDefault(x => x.Id == idprenotazione).Progressivo;
            }
        }

        internal bool CtrDuplicatoPrenotazione(Prenotazioni.Model.Prenotazioni TPrenotazione, out int progressivo)
        {
            bool trovato = false;
            progressivo = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                // An exact duplicate is a booking in state "CO" with the same start and end dates
                // and the same description, compared case-insensitively through ToLower on both
                // sides. Only the first match's Progressivo is returned, and progressivo stays 0
                // when nothing matches.
                var tpren = DNROC.prenotazioni.FirstOrDefault(z => z.Stato == "CO" && z.DataInizio == TPrenotazione.DataInizio && z.DataFine == TPrenotazione.DataFine && z.Descrizione.ToLower()==TPrenotazione.Descrizione.ToLower());
                if (tpren != null)
                {
                    progressivo = tpren.Progressivo;
                    trovato = true;
                }
            }
            return trovato;
        }
        internal bool CtrDuplicatiPrenotazione(Prenotazioni.Model.Prenotazioni TPrenotazione, out int conta)
        {
            bool trovato = false;
            conta = 0;
            // The window spans seven days on each side of the start date, with both ends
            // inclusive. A start on day 10 therefore matches bookings starting on days 3 through
            // 17.
            DateTime datini = TPrenotazione.DataInizio.AddDays(-7);
            DateTime datfin = TPrenotazione.DataInizio.AddDays(7);
            using (var DNROC = new LibreriaDBContext())
            {
                // Unlike CtrDuplicatoPrenotazione, this check ignores the end date and excludes
                // the booking itself by Id. It counts every match rather than stopping at the
                // first.
                var tpren = DNROC.prenotazioni.Where(z => z.Stato == "CO" && z.DataInizio>= datini && z.DataInizio<=datfin && z.Descrizione.ToLower() == TPrenotazione.Descrizione.ToLower() && z.Id != TPrenotazione.Id);
              
                conta = tpren.Count();
                if (conta != 0) trovato = true;
            }
            return trovato;
        }
        //ATTENZIONE mi restituisce DOCUMENTO
        internal bool LeggiAddebiti(int idprenotazioniaddebiti, bool swpagati, out string documento)
        {
            bool trovato = false;
            documento = string.Empty;
            using (var DNROC = new LibreriaDBContext())
            {
                if (swpagati)
                {
                    // With swpagati set, only a charge already linked to a cash record (IdCassa
                    // not null) counts as found.
                    var addebito = DNROC.addebiti.FirstOrDefault(x => x.IdPrenotazioniAddebiti == idprenotazioniaddebiti && x.IdCassa!=null);

                    if (addebito != null)
                    {
                        var Addetti = DNROC.cassa.FirstOrDefault(x => x.Id == addebito.IdCassa);
                        // Builds the document reference from the cash row. TipoDocumento "F",
                        // NumeroDocumento 42 and Sezionale 1 give "F00042/1" followed by the short
                        // date, which is formatted in the current culture.
                        documento = Addetti.TipoDocumento + Addetti.NumeroDocumento.ToString("00000") + "/" + Addetti.Sezionale.ToString("0") + " " + Addetti.DataDocumento.ToShortDateString();
                        trovato = true;
                    }
                    
                }
                else
                {
                    // Without swpagati, any charge for this id counts, whether paid or not, and
                    // documento stays empty.
                    if (DNROC.addebiti.FirstOrDefault(x => x.IdPrenotazioniAddebiti == idprenotazioniaddebiti) != null) trovato = true;
                }
            }
            return trovato;
        }

        internal void SalvaPagamentoOnline(Prenotazionipagamentionline transazione)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                // Copies the transaction onto a new entity and saves it; no generated Id is passed
                // back to the caller.
                var addpol = new Libreria.Model.prenotazionipagamentionline();
                GestioneDB.CopiaProprieta(transazione, addpol);

                DNROC.prenotazionipagamentionline.Add(addpol);
                GestioneDB.Salvadati(DNROC);
            }
        }
        public List<Prenotazionipagamentionline> GetPagamentiOnline(int idprenotazione)
        {
            List<Prenotazionipagamentionline> pagamenti = new List<Prenotazionipagamentionline>();
            using (var DNROC = new LibreriaDBContext())
            {

                // Same copy-out pattern as GetStoricoInterventi, but the result is a plain List.
                var tpagamenti = (from tipps in DNROC.prenotazionipagamentionline
                              where tipps.IdPrenotazione == idprenotazione
                              select tipps).ToList();
                foreach(var pagamento in tpagamenti)
                {
                    var nuovopagamento = new Prenotazionipagamentionline();
                    GestioneDB.CopiaProprieta(pagamento, nuovopagamento);
                    pagamenti.Add(nuovopagamento);
                }
            }
            return pagamenti;

        }

        internal bool LeggiAddebitiDettaglio(int idprenotazionidettaglio)
        {
            bool trovato = false;
            using (var DNROC = new LibreriaDBContext())
            {
                // True when the booking detail still has charges not settled by a receipt, found
                // through bridator components.
                var addebiti = (from Tadd in DNROC.addebiti join Tprencomp in DNROC.prenotazionicomponenti on Tadd.IdPrenotazioniComponenti equals Tprencomp.Id select new { Tadd, Tprencomp }).Where(h => h.Tprencomp.IdPrenotazioniDettaglio == idprenotazionidettaglio && h.Tadd.IdCassa == null).Select(h => h.Tadd).ToList();
           
                // Any charge for the detail whose component is still unlinked to the cash register
                // makes the result true.
                if (addebiti.Count() > 0) trovato = true;
            }
            return trovato;
        }

        internal void AggiornaAddebitoEsterno(int idcomponente, Prenotazioniaddebiti AddebitoCorrente)
        {
            using (var DNROC = new LibreriaDBContext())
            {

                // Selects only unpaid charges (IdCassa null) of this one component that belong to
                // the given external charge. Paid charges are left in place.
                var addebiti = (from Tadd in DNROC.addebiti join Tprencomp in DNROC.prenotazionicomponenti on Tadd.IdPrenotazioniComponenti equals Tprencomp.Id select new { Tadd, Tprencomp }).Where(h => h.Tadd.IdPrenotazioniAddebiti == AddebitoCorrente.Id && h.Tadd.IdCassa == null && h.Tprencomp.Id==idcomponente).Select(h => h.Tadd).ToList();
                foreach (var addebito in addebiti) DNROC.addebiti.Remove(addebito);
                // The deletions are committed before the component and the external charge are
                // read back.
                GestioneDB.Salvadati(DNROC);

                //RIcalcolo comunque l'addebito
                var componente = DNROC.prenotazionicomponenti.FirstOrDefault(x => x.Id == idcomponente);
                // Reloads the tracked external-charge row, so the copy below updates that row
                // rather than inserting a new one.
                var addebitoesterno = DNROC.prenotazioniaddebiti.FirstOrDefault(x => x.Id==AddebitoCorrente.Id);
                // If the external charge no longer exists, the method stops here, keeping the
                // deletions and skipping the recalculation.
                if (addebitoesterno == null) return;
                GestioneDB.CopiaProprieta(AddebitoCorrente, addebitoesterno);
                GestioneDB.Salvadati(DNROC);
                // Writes the stored Id back onto the caller's object.
                AddebitoCorrente.Id = addebitoesterno.Id;
                // Passes the component's booking detail, the component Id, 1 and the external
                // charge Id to AggiornaAddebitiOspite. The final Salvadati then commits whatever
                // this context tracks afterwards.
                AggiornaAddebitiOspite(componente.IdPrenotazioniDettaglio, componente.Id,1, addebitoesterno.Id);
                GestioneDB.Salvadati(DNROC);

            }
        }
    }
}
