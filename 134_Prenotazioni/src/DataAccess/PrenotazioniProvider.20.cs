/*
 * Lists the till documents linked to one booking for display. Charges of the booking's detail rows
 * that sit on a document are loaded and summed per document. Tourist-tax lines of the booking's
 * components then add any document not yet listed. Both queries share one context, and the result
 * is sorted by document date.
 */
#nullable disable
using System.Collections.ObjectModel;
using System.ComponentModel.Design;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using Prenotazioni.Model;
using LibreriaWS.WSAttivazioni;
using System.IO.Packaging;
using Model2 = Prenotazioni.Model;
using Libreria2 = Libreria.Model;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Builds one row per till document of the booking, from bridator charges and then bridator
        /// tourist-tax lines, sorted by date.
        /// </summary>
        internal ObservableCollection<Model.Cassa> VisualizzazioneConti(int idprenotazione) 
        {
            ObservableCollection<Cassa> oc = new ObservableCollection<Cassa>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Only charges already posted to a document (IdCassa set) are read, and each is
                // projected with its document so the grouping below needs no further query.
                var query = from Tadd in dbContext.addebiti
                            where Tadd.prenotazioniaddebiti.prenotazionidettaglio.IdPrenotazione == idprenotazione && Tadd.IdCassa != null
                            select new
                            {
                                Tadd.cassa,
                                Tadd
                            };
                // ToList runs the query, so grouping and summing happen in memory. The tracking
                // context returns one instance per document, so grouping by it gathers all of that
                // document's charges.
                var res1 = query.ToList();
                // Per document, the booking's share is the sum of (Valore - Sconto) * Quantita.
                // For example, Valore 50, Sconto 5 and Quantita 2 give 90.
                var query1 = res1
                .GroupBy(x => x.cassa)
                .Select(g => new
                {
                    Cassa = g.Key,
                    Somma = g.Sum(c => (c.Tadd.Valore - c.Tadd.Sconto) * c.Tadd.Quantita)
                });

                foreach (var item in query1)
                {
                    Cassa cs = new Cassa();
                    cs.Id = item.Cassa.Id;
                    cs.DataDocumento = item.Cassa.DataDocumento;
                    cs.TipoDocumento = item.Cassa.TipoDocumento;
                    cs.NumeroDocumento = item.Cassa.NumeroDocumento;
                    // The fiscal number is kept only for documents of type RF; any other type
                    // shows an empty string.
                    cs.NumeroFiscale = item.Cassa.TipoDocumento == "RF" ? item.Cassa.NumeroFiscale : string.Empty;
                    cs.TotaleDocumento = item.Cassa.TotaleDocumento;
                    // Only this booking's charges are summed here, so this value can differ from
                    // TotaleDocumento.
                    cs.TotaleDaPrenotazione = item.Somma;
                    cs.TassaSoggiorno = item.Cassa.TassaSoggiorno;
                    oc.Add(cs);
                }

                // Tourist-tax lines are reached through the booking's components rather than
                // through charges, so a document holding only tax still appears.
                var query2 = from Tcts in dbContext.cassatassasoggiorno
                            where Tcts.prenotazionicomponenti.prenotazionidettaglio.IdPrenotazione == idprenotazione
                            select new
                            {
                                Tcts.cassa,
                                tassa = Tcts
                            };
                var res2 = query2.ToList();
                var query3 = res2
                .GroupBy(x => x.cassa)
                .Select(g => new
                {
                    Cassa = g.Key,
                    Somma = g.Sum(c => (c.tassa.Valore))
                });
                foreach (var item in query3)
                {
                    // A document already listed from bridator charges is not added again, so each
                    // document appears once.
                    Model.Cassa oca = oc.FirstOrDefault(o => o.Id == item.Cassa.Id);
                    if (oca == null)
                    {
                        Cassa cs = new Cassa();
                        cs.Id = item.Cassa.Id;
                        cs.DataDocumento = item.Cassa.DataDocumento;
                        cs.TipoDocumento = item.Cassa.TipoDocumento;
                        cs.NumeroDocumento = item.Cassa.NumeroDocumento;
                        cs.NumeroFiscale = item.Cassa.TipoDocumento == "RF" ? item.Cassa.NumeroFiscale : string.Empty;
                        cs.TotaleDocumento = item.Cassa.TotaleDocumento;
                        cs.TassaSoggiorno = item.Cassa.TotaleDocumento;
                        oc.Add(cs);
                    }
                }
            }
            // OrderBy is stable, so documents with the same date keep their insertion order,
            // charge-derived ones first. A booking with no documents returns an empty collection.
            oc = new ObservableCollection<Model.Cassa>(oc.OrderBy(o => o.DataDocumento));
            return oc;
        }
    }
}
