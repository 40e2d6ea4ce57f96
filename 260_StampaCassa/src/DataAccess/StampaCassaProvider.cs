/*
 * Loads data for a cash-register report from the database contexts. Lookup methods return
 * structures, payment types, users, document causals, account holders and receipt printers, either
 * copied into model objects or projected into Tabelle rows. GetRiportiCassa totals payments per
 * payment type before a date. GetDatiCorrispettivi builds daily totals per sezionale and VAT code
 * for one month. Both use the causali table loaded when the instance is built and apply the same
 * base filter: structure 0 means every structure, documents must not be deferred,
 * CorrispettivoNonPagato must be null and there must be no autofattura code. Sezionale 9 is hidden
 * unless LivelloVisibilita is 9.
 */
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using StampaCassa.Model;
using GestioneAnagrafica.DataAccess;
using System.Collections.Generic;

namespace StampaCassa.DataAccess
{
    public class StampaCassaProvider
    {
        /// <summary>
        /// Filled by the constructor with the CodiceCatastale of every nation whose swBlackList
        /// flag is set.
        /// </summary>
        private List<string> nazioniBlackList;
        /// <summary>
        /// Read once when the instance is built; GetUtenti returns only users whose LicenzaUso
        /// equals this value.
        /// </summary>
        private int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);
        
        /// <summary>
        /// Table 95 is loaded once per instance. GetCasuali hands out this same collection, and
        /// GetRiportiCassa reads each entry's Sottotipo from it to decide whether an amount is
        /// added or subtracted.
        /// </summary>
        private ObservableCollection<Tabelle> causali = GestoreTabelle.GetTabelle(95);
        
        public StampaCassaProvider()
        {
            nazioniBlackList = new List<string>(RicercaComuneProvider.GetNazioni().Where(x => x.swBlackList).Select(x => x.CodiceCatastale));
        }
        
        /// <summary>
        /// Copies every strutturericettive row into a new model object through
        /// GestioneDB.CopiaProprieta, so the result no longer depends on the context that is
        /// disposed when the method returns.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            var result = new ObservableCollection<Strutturericettive>();

            using (var dc = new LibreriaDBContext())
            {
                foreach (var strutturericettivee in dc.strutturericettive)
                {
                    var strutturericettive = new Strutturericettive();
                    
                    GestioneDB.CopiaProprieta(strutturericettivee, strutturericettive);

                    result.Add(strutturericettive);
                }
                return result;
            }
        }
        
        internal ObservableCollection<Tabelle> GetTipiIncassi()
        {
            using (var dc = new LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the query while the context is
                // still open; returning the bare IQueryable would fail once the using block
                // disposes the context.
                return new ObservableCollection<Tabelle>(dc.tipiincassi.Select(incassi =>
                    new Tabelle {Id = incassi.Id, Descrizione = incassi.Descrizione}));
            }
        }
        
        internal ObservableCollection<Tabelle> GetUtenti()
        {
            using (var dc = new LibreriaSystemContext())
            {
                // Reads from the system context rather than the main one and keeps only users of
                // the current licence, projecting Codice and Descrizione.
                return new ObservableCollection<Tabelle>(dc.utenti.Where(users => users.LicenzaUso == LicenzaUso).Select(users =>
                    new Tabelle {Codice = users.Codice, Descrizione = users.Descrizione}));
            }
        }
        
        internal ObservableCollection<Tabelle> GetCasuali()
        {
            // Returns the shared field itself, not a copy, so changes a caller makes are also seen
            // by GetRiportiCassa.
            return causali;
        }
        
        internal ObservableCollection<Anagrafica> GetIntestatari()
        {
            // Passes false to GetAnagrafiche and sorts the rows by RagionprineVane.
            return new ObservableCollection<Anagrafica>(GestioneAnagraficaProvider.GetAnagrafiche(false).OrderBy(x=> x.RagionprineVane));
        }
        
        /// <summary>
        /// Returns one Incasso per IdTipoIncasso holding the signed sum of payments on documents
        /// dated strictly before dalladata. Null cassafiltro, sezionalefiltro or tipoincasso and an
        /// empty siglautente each mean no filter on that field.
        /// </summary>
        public ObservableCollection<Incasso> GetRiportiCassa(int idstruttura, DateTime dalladata, int? cassafiltro, int? sezionalefiltro, Tabelle tipoincasso, string siglautente, ObservableCollection<Causali> causalifiltro)
        {
            var result = new ObservableCollection<Incasso>();

            
            using (var dc = new LibreriaDBContext())
            {
                // Each row pairs one payment line with fields of its parent cassa document, so a
                // document paid in two ways yields two rows.
                var query = from cassaincassi in dc.cassaincassi
                        where (cassaincassi.cassa.IdStrutturaRicettiva == idstruttura || idstruttura == 0) 
                              && cassaincassi.cassa.DataDocumento < dalladata
                              && (cassaincassi.cassa.swDifferito == null || cassaincassi.cassa.swDifferito == false)
                              && cassaincassi.cassa.CorrispettivoNonPagato == null
                              && (cassaincassi.cassa.IdDatiFe == null ||
                                  cassaincassi.cassa.datife.CodiceAutoFattura == null ||
                                  cassaincassi.cassa.datife.CodiceAutoFattura == "")
                        select new {
                            cassaincassi.IdTipoIncasso,
                            cassaincassi.cassa.TipoDocumento,
                            cassaincassi.cassa.NumeroCassa,
                            cassaincassi.cassa.Utente,
                            cassaincassi.cassa.Sezionale,
                            cassaincassi.Valore
                        };

                // The optional filters are added to the projected query before enumeration, so the
                // database applies them.
                if (sezionalefiltro != null)
                    query = query.Where(x => x.Sezionale == sezionalefiltro);
                if (Libreria.InfoGlobali.LivelloVisibilita != 9)
                    query = query.Where(x => x.Sezionale != 9);
                if (cassafiltro != null)
                    query = query.Where(x => x.NumeroCassa == cassafiltro);
                if (tipoincasso != null)
                    query = query.Where(x => x.IdTipoIncasso == tipoincasso.Id);
                // Both sides are trimmed so codes stored with padding still match the user code.
                if (!string.IsNullOrEmpty(siglautente))
                    query = query.Where(x => x.Utente.Trim() == siglautente.Trim());
                
                foreach (var item in query)
                {
                    // When no causal is selected, every document type counts; otherwise only
                    // documents whose TipoDocumento matches a selected causal count. With only FT
                    // selected, for example, NC payments are skipped.
                    if (causalifiltro.Count(x => x.Selezionata) == 0 ||
                        causalifiltro.FirstOrDefault(x => x.Codice == item.TipoDocumento && x.Selezionata) != null)
                    {
                        // Works as a group-by on IdTipoIncasso: the first payment of a type
                        // creates its entry and later ones add to it.
                        var riporto = result.FirstOrDefault(x => x.IdTipoIncasso == item.IdTipoIncasso);
                        if (riporto == null)
                        {
                            riporto = new Incasso();
                            riporto.IdTipoIncasso = item.IdTipoIncasso;
                            result.Add(riporto);
                        }

                        var causale = causali.FirstOrDefault(c => c.Codice == item.TipoDocumento);

                        // Sottotipo E adds the amount and U subtracts it. Payments of 100 under an
                        // E causal and 30 under a U causal give 70. Any other Sottotipo leaves the
                        // total unchanged, but the entry has already been created.
                        if (causale.Sottotipo == "E")
                            riporto.Valore += Convert.ToDecimal(item.Valore);

                        if (causale.Sottotipo == "U")
                            riporto.Valore -= Convert.ToDecimal(item.Valore);
                    }
                }
            }
            return result;
        }
        
        /// <summary>
        /// Returns the RigoCorrispettivo for sezionale i, adding a new one to the collection when
        /// none exists.
        /// </summary>
        private RigoCorrispettivo GetCorrispettivo(ObservableCollection<RigoCorrispettivo> corrispettivi, int i)
        {
            if (corrispettivi == null)
                corrispettivi = new ObservableCollection<RigoCorrispettivo>();
            
            var sezionale = corrispettivi.FirstOrDefault(x => x.Sezionale == i);
            if (sezionale == null)
            {
                sezionale= new RigoCorrispettivo{Sezionale = i};
                corrispettivi.Add(sezionale);
            }
            return sezionale;
        }
        
        /// <summary>
        /// Returns one DatiCorrispettivi per day and sezionale, with each VAT code's total stored
        /// in the ImportoCorrispettivoNN property chosen by that code's Id. VAT codes not yet in
        /// codiciiva are appended to the caller's list.
        /// </summary>
        internal ObservableCollection<DatiCorrispettivi> GetDatiCorrispettivi(DateTime DallaDataFiltro, DateTime AllaDataFiltro, int? cassafiltro, int? sezionalefiltro, ObservableCollection<Causali> causalifiltro, int idstruttura, ref ObservableCollection<Tabelle> codiciiva)
        {
            // Only the month of DallaDataFiltro sets the range: 17 March gives 1 March through 31
            // March, and AddMonths(1).AddDays(-1) also handles 28, 29 and 30-day months.
            var dalladata = new DateTime(DallaDataFiltro.Year, DallaDataFiltro.Month, 1);
            var alladata = dalladata.AddMonths(1).AddDays(-1);
            
            var result = new ObservableCollection<DatiCorrispettivi>();
            // Ids for VAT codes added during this call are numbered from 1 upward by this counter.
            var i = 0;
            
            using (var dc = new LibreriaDBContext())
            {
                var riportocassa = dc.cassa;

                var query = from cassa in riportocassa
                            where (cassa.IdStrutturaRicettiva == idstruttura || idstruttura == 0)
                                  && cassa.DataDocumento >= dalladata && cassa.DataDocumento <= alladata
                                  && (cassa.swDifferito == null || cassa.swDifferito == false)
                                  && cassa.CorrispettivoNonPagato == null
                                  && (cassa.IdDatiFe == null || cassa.datife.CodiceAutoFattura == null ||
                                      cassa.datife.CodiceAutoFattura == "")
                            orderby cassa.DataDocumento, cassa.TipoDocumento, cassa.Sezionale, cassa.NumeroDocumento,
                                cassa.NumeroCassa
                            select new
                            {
                                // Each document is fetched together with its VAT lines and each
                                // line's codiciiva row, which supplies ArticoloEsenzione for newly
                                // met codes.
                                cassa,
                                cassaiva = from iva in cassa.cassaiva
                                    select new {movimento = iva, codiciiva = iva.codiciiva}
                            };
                if (sezionalefiltro != null)
                    query = query.Where(x => x.cassa.Sezionale == sezionalefiltro);
                if (Libreria.InfoGlobali.LivelloVisibilita != 9)
                    query = query.Where(x => x.cassa.Sezionale != 9);

                if (cassafiltro != null)
                    query = query.Where(x => x.cassa.NumeroCassa == cassafiltro);

                // ToList runs the query once before the loop; sorting by date, type and number
                // makes invoice and credit-note ranges follow document order.
                foreach (var item in query.OrderBy(x => x.cassa.DataDocumento).ThenBy(x => x.cassa.TipoDocumento).ThenBy(x => x.cassa.NumeroDocumento).ToList())
                {
                    // Unlike GetRiportiCassa, a document here counts only when bridator type is in
                    // causalifiltro, whether or not it is selected. An empty causalifiltro yields
                    // no amounts.
                    if (causalifiltro.FirstOrDefault(x => x.Codice == item.cassa.TipoDocumento) != null)
                    {
                        foreach (var itemiva in item.cassaiva)
                        {
                            var movimentoiva = itemiva.movimento;

                            var codiva = itemiva.movimento.CodiceIva;


                            // Gift lines are kept in their own column: code A1 on a gift line
                            // becomes A1-Omaggio, separate from ordinary A1 sales.
                            if (movimentoiva.swOmaggio == true)
                                codiva += "-Omaggio";

                            var codiceiva = codiciiva.FirstOrDefault(x => x.Codice == codiva);
                            if (codiceiva == null)
                            {
                                i++;
                                codiceiva = new Tabelle {Id = i, Codice = codiva, Descrizione = itemiva.codiciiva.ArticoloEsenzione};

                                codiciiva.Add(codiceiva);
                            }

                            // Rows are matched on the exact DataDocumento value and the sezionale,
                            // giving one row per document date and sezionale.
                            var datovendite = result.FirstOrDefault(dati =>
                                dati.DataCorrispettivi == item.cassa.DataDocumento &&
                                dati.Sezionale == item.cassa.Sezionale);

                            if (datovendite == null)
                            {
                                datovendite = new DatiCorrispettivi();
                                datovendite.DataCorrispettivi = item.cassa.DataDocumento;
                                datovendite.Sezionale = item.cassa.Sezionale;
                                result.Add(datovendite);
                            }

                            // Each VAT column maps to a property named by bridator two-digit Id, so Id
                            // 3 reads ImportoCorrispettivo03. GetProperty returns null for an Id
                            // with no matching property, and the chained GetValue then throws.
                            var importo = datovendite.GetType()
                                .GetProperty("ImportoCorrispettivo" + codiceiva.Id.ToString("00"))
                                .GetValue(datovendite, null) as decimal?;

                            // Credit notes reduce the column and every other type increases it.
                            // Imponibile 100 with imposta 22 adds 122 on an FT and subtracts 122
                            // on an NC.
                            if (item.cassa.TipoDocumento != "NC")
                            {
                                importo = importo.AggiungiValore(itemiva.movimento.Imponibile);
                                importo = importo.AggiungiValore(itemiva.movimento.Imposta);
                            }
                            else
                            {
                                importo = importo.SottraiValore(itemiva.movimento.Imponibile);
                                importo = importo.SottraiValore(itemiva.movimento.Imposta);
                            }

                            datovendite.GetType().GetProperty("ImportoCorrispettivo" + codiceiva.Id.ToString("00")).SetValue(datovendite, importo, null);

                            if (item.cassa.TipoDocumento == "FT")
                            {
                                // Zero marks an unset bound. FT numbers 5 and then 3 leave
                                // PrimaFattura at 3 and UltimaFattura at 5, shown as "3 - 5".
                                if (item.cassa.NumeroDocumento < datovendite.PrimaFattura || datovendite.PrimaFattura == 0) datovendite.PrimaFattura = item.cassa.NumeroDocumento;
                                if (item.cassa.NumeroDocumento > datovendite.UltimaFattura) datovendite.UltimaFattura = item.cassa.NumeroDocumento;
                                datovendite.FattureEmesse = datovendite.PrimaFattura.ToString() + " - " + datovendite.UltimaFattura.ToString();
                            }

                            if (item.cassa.TipoDocumento == "NC")
                            {
                                // Tracks the lowest and highest credit-note numbers of the row in
                                // the same way, with zero meaning no credit note seen yet.
                                if (item.cassa.NumeroDocumento < datovendite.PrimaNotaCredito || datovendite.PrimaNotaCredito == 0) datovendite.PrimaNotaCredito = item.cassa.NumeroDocumento;
                                if (item.cassa.NumeroDocumento > datovendite.UltimaNotaCredito) datovendite.UltimaNotaCredito = item.cassa.NumeroDocumento;
                                datovendite.NoteCreditoEmesse = datovendite.PrimaNotaCredito.ToString() + " - " + datovendite.UltimaNotaCredito.ToString();
                            }
                        }
                    }
                }

                // Only sezionali that produced at least one amount get filler rows, so an empty
                // result stays empty.
                var sezionali = new List<int>(result.Select(dati => dati.Sezionale).Distinct());

                // Adds an empty row for each day of the month that has no data for a sezionale, so
                // the report lists every day.
                for (var data = dalladata; data <= alladata; data = data.AddDays(1))
                {
                    // The counter i is reused here as a loop index; the VAT code Ids it produced
                    // have already been assigned.
                    for (i = 0; i < sezionali.Count; i++)
                    {
                        var dato = result.FirstOrDefault(x =>
                            x.Sezionale == sezionali[i] && x.DataCorrispettivi == data);

                        if (dato == null)
                        {
                            result.Add(new DatiCorrispettivi {Sezionale = sezionali[i], DataCorrispettivi = data});
                        }
                    }
                }

                // Sorts by date only; OrderBy is stable, so rows of different sezionali on the
                // same day keep their insertion order.
                return new ObservableCollection<DatiCorrispettivi>(result.OrderBy(x => x.DataCorrispettivi));

            }
        }
        
        /// <summary>
        /// Returns printers with role SCONTRINO, one per RTIndirizzoIP. A row with an empty address
        /// is always added; for a non-empty address only the first row read is kept.
        /// </summary>
        internal ObservableCollection<Stampantiruoli> LeggiRegistratoreCassa()
        {
            ObservableCollection<Stampantiruoli> stampantiRuoli = new ObservableCollection<Stampantiruoli>();

            using (var dc = new LibreriaDBContext())
            {
                foreach (var ruolo in dc.stampantiruoli.Where(x=> x.Tipo == "SCONTRINO"))
                {
                    var item = new Stampantiruoli();
                    
                    if (String.IsNullOrEmpty(ruolo.RTIndirizzoIP) || 
                        (!String.IsNullOrEmpty(ruolo.RTIndirizzoIP)
                         && stampantiRuoli.FirstOrDefault(x=> x.RTIndirizzoIP == ruolo.RTIndirizzoIP) == null))
                    {
                        GestioneDB.CopiaProprieta(ruolo,item);
                        stampantiRuoli.Add(item);
                    }
                    
                }
            }

            return stampantiRuoli;
        }
        
    }
}
