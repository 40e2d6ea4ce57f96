/*
 * Reads and writes an event's advances and till documents, opening a new LibreriaDBContext for
 * each call. GetConti builds one list from two sources: first the advance rows joined to their
 * till document, then the till documents linked directly to the event. In both passes, a document
 * whose fiscal number is cancelled by another cassa row is left out. AggiornaAcconto works the
 * other way, creating or updating a till document and then its detail, payment, VAT and advance
 * rows, and it saves after each step so the new document's Id exists before the child rows use it.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System;
using Libreria.DataContext;
using Libreria.Model;
using MatrimoniEventi.Model;
using Libreria;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {
        #region Conti e acconti

        /// <summary>
        /// Returns an empty string when no event has this id or when the event lacks a user code or
        /// creation date; otherwise it returns a note built from DataCreazione.ToString(), so the
        /// date format follows the current culture.
        /// </summary>
        internal string GetDescrizioneUtente(int id)
        {
            using(LibreriaDBContext db=new LibreriaDBContext())
            {
                string res = string.Empty;
                var item = db.matrimonieventi.FirstOrDefault(x => x.Id == id);
                if (item != null)
                {
                    if (!string.IsNullOrEmpty(item.CodiceUtente) && item.DataCreazione != null)
                        res = "Evento creato il " + item.DataCreazione.ToString() + " dall'utente " + item.CodiceUtente;
                }
                return res;
            }
        }

        /// <summary>
        /// Advance entries come first with swAcconto true, followed by the event's own documents
        /// with swAcconto false. The cancellation checks run one database query per row.
        /// </summary>
        internal ObservableCollection<MatrimoniAcconti> GetConti(int id)
        {

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var elenco = new ObservableCollection<MatrimoniAcconti>();
                // The inner join pairs each advance of the event with its till document, so an
                // advance whose IdCassa matches no cassa row does not appear.
                var elencoAcconti = (from cassacconti in db.cassaacconti
                    join cassa in db.cassa on cassacconti.IdCassa equals cassa.Id
                    where cassacconti.IdEvento == id
                                     
                    select new { acconto = cassacconti, cassa, incassi = cassa.cassaincassi, dettagli = cassa.cassadettaglio.Select(dett => dett) }).ToList();
                
                foreach (var item in elencoAcconti)
                {
                    // A receipt counts as cancelled when some other cassa row names bridator fiscal
                    // number in NumeroFiscaleAnnullato; such advances are left out of the list
                    // entirely.
                    if (item.cassa.NumeroFiscale != null && db.cassa.FirstOrDefault(x => x.NumeroFiscaleAnnullato == item.cassa.NumeroFiscale) != null)
                        continue;

                    MatrimoniAcconti acconto = new MatrimoniAcconti();

                    acconto.Id = item.acconto.Id;
                    acconto.IdCassa = item.acconto.IdCassa;
                    acconto.TipoDocumento = item.cassa.TipoDocumento;
                    acconto.DataDocumento = item.cassa.DataDocumento;
                    acconto.NumeroDocumento = item.cassa.NumeroDocumento;
                    acconto.Importo = item.acconto.Importo;
                    acconto.IdEvento = item.acconto.IdEvento;
                    acconto.NumeroScontrino = item.cassa.NumeroFiscale;
                    // Only the first payment row sets the payment type; any further payments on
                    // the same document are not reflected.
                    if (item.incassi != null  && item.incassi.Count()!=0)
                        acconto.IdTipoIncasso = item.incassi.First().IdTipoIncasso; 
                    // Descriptions are joined in Id order, one per line: details "Acconto" then
                    // "sala" give "Acconto", a newline, "sala". No newline is added while the text
                    // so far is still empty, so leading empty descriptions leave no blank lines.
                    if (item.dettagli.Count() != 0)
                    {
                        acconto.TestoDocumento = string.Empty;
                        foreach (var dett in item.dettagli.OrderBy(x=>x.Id))
                        {
                            if (!string.IsNullOrEmpty(acconto.TestoDocumento))
                                acconto.TestoDocumento += Environment.NewLine;
                            acconto.TestoDocumento += dett.Descrizione;
                        }
                    }
                    acconto.swAcconto = true;
                    elenco.Add(acconto);
                }

                // Second pass: documents whose own IdEvento is the event, whether or not an
                // advance row points at them.
                var conti = db.cassa.Where(cassa => cassa.IdEvento == id).ToList();
                foreach (var item in conti)
                {
                    if (item.NumeroFiscale != null && db.cassa.FirstOrDefault(x => x.NumeroFiscaleAnnullato == item.NumeroFiscale) != null)
                        continue;


                    // A document is skipped when any entry already collected has the same Id. For
                    // advance entries that Id is the advance row's own Id, not the document's.
                    if (elenco.FirstOrDefault(conto => conto.Id == item.Id) != null) continue;
                    MatrimoniAcconti conto = new MatrimoniAcconti();

                    conto.Id = item.Id;
                    // For a direct document, Id and IdCassa both hold the cassa Id.
                    conto.IdCassa = item.Id;
                    conto.TipoDocumento = item.TipoDocumento;
                    conto.DataDocumento = item.DataDocumento;
                    conto.NumeroDocumento = item.NumeroDocumento;
                    conto.NumeroScontrino = item.NumeroFiscale;
                    // A missing total counts as 0 before any reversal is added.
                    conto.Importo =item.TotaleDocumento==null ? 0 : item.TotaleDocumento.Value;
                    // A till document whose receipt has a reversal shows bridator total combined with
                    // the reversing document's total through AggiungiValore, rather than being
                    // skipped like cancelled advances above.
                    if(item.NumeroFiscale!=null)
                        conto.Importo = FunzioniNumeriche.AggiungiValore(conto.Importo, getImportoStornato(item.NumeroFiscale)).Value;
                    conto.IdEvento = item.IdEvento;
                    conto.swAcconto = false;
                    elenco.Add(conto);

                }
                return elenco;
            }
        }

        /// <summary>
        /// Returns the total of the first document that reverses the given fiscal number, or null
        /// when none does. Uses bridator own context, so each call opens a separate connection.
        /// </summary>
        private decimal? getImportoStornato(string numeroFiscale)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                cassa c = db.cassa.FirstOrDefault(x => x.NumeroFiscaleAnnullato == numeroFiscale);
                return c != null ? c.TotaleDocumento : null;
            }
        }

        /// <summary>
        /// Quantity on detail rows is fixed at numpax = 1. When intestatario is null, the event's
        /// first committente becomes the holder. On return, acconto.Id holds the till document's
        /// Id.
        /// </summary>
        public void AggiornaAcconto(MatrimoniAcconti acconto, MatrimoniEventi.Model.MatrimoniEventi eventoCorrente, Libreria.GestioneTabelle.Tabelle intestatario)
        {
            int numpax = 1;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // When IdCassa matches no row a new till document is created, and TipoCalcolo,
                // user, registration time, structure, total and Sezionale are set only then; an
                // existing document keeps bridator original total.
                cassa cassa = db.cassa.FirstOrDefault(x => x.Id == acconto.IdCassa);
                if(cassa==null)
                {
                    cassa = new cassa();
                    // These defaults are written only for a new document, so editing an existing
                    // advance never changes its TipoCalcolo, Sezionale or registration user and
                    // time.
                    cassa.TipoCalcolo = "A";
                    cassa.Utente = InfoGlobali.CodiceUtente;
                    cassa.DataRegistrazione = System.DateTime.Now;
                    cassa.IdStrutturaRicettiva = eventoCorrente.IdStruttura;
                    cassa.TotaleDocumento = acconto.Importo;
                    cassa.Sezionale = 1;
                    db.cassa.Add(cassa);
                }
                #region "Dati Intestatario"
                    if (intestatario == null)
                        cassa.IdAnagraficaIntestatario = eventoCorrente.IdCommittente1;
                    else
                        cassa.IdAnagraficaIntestatario = intestatario.Id;
                
                #endregion
                cassa.DataDocumento = acconto.DataDocumento;
                cassa.TipoDocumento = acconto.TipoDocumento;
                cassa.NumeroDocumento = acconto.NumeroDocumento;
                // Every save forces till number 1, including on existing documents.
                cassa.NumeroCassa = 1;

                // Saving here gives a new cassa bridator generated Id, which the detail, payment, VAT
                // and advance rows below all need as IdCassa.
                Libreria.GestioneDB.Salvadati(db);

                cassadettaglio dett;
                // Texts over 60 characters are split into parts. Amount, unit value, quantity and
                // VAT code are written only while handling the first part, and every part's
                // description is trimmed of leading whitespace.
                if (acconto.TestoDocumento.Length>60)
                {
                    // partitesto is a shared field: it is emptied here, and the loop reads
                    // whatever it holds after TroncaTesto returns.
                    partitesto = new List<string>();
                    TroncaTesto(acconto.TestoDocumento);
                    foreach (var vv in partitesto)
                    {
                        dett = db.cassadettaglio.FirstOrDefault(x => x.IdCassa == cassa.Id);
                        if (dett == null)
                        {
                            dett = new cassadettaglio();
                            dett.IdCassa = cassa.Id;
                            db.Add(dett);
                        }
                        if(vv == partitesto.First())
                        {
                            dett.Valore = acconto.Importo;
                            dett.ValoreUnitario = acconto.Importo;
                            dett.Quantita = numpax;
                            dett.CodiceIva = obvitix.CodiceIvaServiziAlberghieri;
                        }
                        dett.Descrizione = vv.TrimStart();
                        
                    }
                }
                else
                {
                    // A short text fits one detail row carrying the whole amount.
                    dett = db.cassadettaglio.FirstOrDefault(x => x.IdCassa == cassa.Id);
                    if (dett == null)
                    {
                        dett = new cassadettaglio();
                        dett.IdCassa = cassa.Id;
                        db.Add(dett);
                    }
                    dett.Valore = acconto.Importo;
                    dett.ValoreUnitario = acconto.Importo;
                    dett.Quantita = numpax;
                    dett.Descrizione = acconto.TestoDocumento;
                    dett.CodiceIva = obvitix.CodiceIvaServiziAlberghieri;
                }


                // The detail rows are saved before the payment row is looked up, keeping each
                // child table's changes in a separate save.
                Libreria.GestioneDB.Salvadati(db);

                // One payment row per document: the existing one is reused and bridator type and value
                // replaced.
                cassaincassi incasso = db.cassaincassi.FirstOrDefault(x => x.IdCassa == cassa.Id);
                if (incasso == null)
                {
                    incasso = new cassaincassi();
                    incasso.IdCassa = cassa.Id;
                    db.cassaincassi.Add(incasso);
                }
                incasso.IdTipoIncasso = acconto.IdTipoIncasso;
                incasso.Valore = acconto.Importo;

                Libreria.GestioneDB.Salvadati(db);

                // The document has a single VAT row, reused if present. All of its values are
                // recomputed from the advance amount on every save.
                cassaiva iva = db.cassaiva.FirstOrDefault(x => x.IdCassa == cassa.Id);
                if (iva == null)
                {
                    iva = new cassaiva();
                    iva.IdCassa = cassa.Id;
                    db.cassaiva.Add(iva);
                }

                iva.CodiceIva = obvitix.CodiceIvaServiziAlberghieri;
                // Imponibile ends up as the amount minus the computed tax. For example, an amount
                // of 110 with a tax of 10 gives Imponibile 100.
                iva.Imposta = Libreria.Varie.CalcoloImposta(acconto.Importo, obvitix.CodiceIvaServiziAlberghieri, true);
                iva.Imponibile = acconto.Importo;
                iva.Imponibile = FunzioniNumeriche.SottraiValore(iva.Imponibile, iva.Imposta).Value;

                Libreria.GestioneDB.Salvadati(db);  
                // The advance is looked up by acconto.Id. Only a new row gets IdCassa, so an
                // existing advance keeps its original document link.
                cassaacconti item = db.cassaacconti.FirstOrDefault(x=>x.Id==acconto.Id);   
                if(item==null)
                {
                    item = new cassaacconti();
                    db.cassaacconti.Add(item);
                    item.IdCassa = cassa.Id;
                }

                 item.IdEvento = acconto.IdEvento;
                 item.Importo =acconto.Importo;
                
                 // Any link to a booking detail is cleared on each save.
                 item.IdPrenotazioneDettaglio = null;
                
                 Libreria.GestioneDB.Salvadati(db);


                acconto.Id = cassa.Id;

            }

        }

        /// <summary>
        /// Returns true only when no event of the given structure has exactly this DataEvento. The
        /// comparison is on the whole value, so a different time of day on the same date counts as
        /// free.
        /// </summary>
        internal bool Rinviabile(DateTime? datarinvio , int idStruttura)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var item = db.matrimonieventi.FirstOrDefault(x => x.DataEvento == datarinvio && x.IdStruttura == idStruttura);

                return item == null;
            }
        }

        #endregion
    }
}
