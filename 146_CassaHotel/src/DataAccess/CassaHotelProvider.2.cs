/*
 * Loads the cash documents of one accommodation facility for one exact document date, picks a
 * display heading for each, and returns them sorted. One no-tracking query projects each cassa row
 * with the first match of its related rows: registry names, detail, advance, payment, card code
 * and booking progressive. The loop copies those values into Cassa models and resolves
 * Intestazione through a chain of fallbacks. Some fallbacks run further queries on the same
 * context, so the context must stay open for the whole loop. The models are then reordered by
 * type, section, number and register number.
 */
using CassaHotel;
using CassaHotel.Model;
using Controlli;
using Libreria;
using Libreria.DataContext;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// DataDocumento is compared by equality, so the time part of data must match the stored
        /// value exactly; tipoincassocontanti may be null, and then no document is flagged as cash.
        /// </summary>
        internal ObservableCollection<Cassa> CaricaCassa(int idstruttura, DateTime data, Tipiincassi tipoincassocontanti)
        {
            // Collects the models in query order; they are copied into a sorted collection before
            // returning.
            ObservableCollection<Cassa> ld = new ObservableCollection<Cassa>();
            // The context covers the loop as well as the main query, because detail-linked
            // advances and articles are looked up per row inside it.
            using (LibreriaDBContext ctd = new LibreriaDBContext())
            {
                // Each related lookup takes only the first match and gives no ordering, so for a
                // document with several detail, advance or payment rows only one of each is seen,
                // chosen by database order.
                var items = (from Tcassa in ctd.cassa
                             where
                            (Tcassa.IdStrutturaRicettiva == idstruttura && Tcassa.DataDocumento == data)
                             select new
                             {
                                 // The whole cassa entity is carried along so the loop can read
                                 // its fields directly.
                                 cassa = Tcassa,
                                 anagraficaintestatarioRagionprineVane = (Tcassa.IdAnagraficaIntestatario == null) ? null : ctd.anagrafica.FirstOrDefault(s => s.Id == Tcassa.IdAnagraficaIntestatario).RagionprineVane,
                                 anagraficacliforRagionprineVane = (Tcassa.IdCliente == null) ? null : (from Tclifor in ctd.clifor
                                                                                                       join Tanag in ctd.anagrafica on Tclifor.IdAnagrafica equals Tanag.Id
                                                                                                       where Tclifor.Id == Tcassa.IdCliente
                                                                                                       select Tanag.RagionprineVane).FirstOrDefault(),
                                 cassadettaglio = ctd.cassadettaglio.FirstOrDefault(z => z.IdCassa == Tcassa.Id),
                                 cassaacconti = (from Tcassaacconti in ctd.cassaacconti
                                                 where Tcassaacconti.IdCassa == Tcassa.Id
                                                 select new
                                                 {
                                                     cassaaccontiIdPrenotazioniComponenti = Tcassaacconti.IdPrenotazioniComponenti,
                                                     ragionprinevanecomp = (Tcassaacconti.IdPrenotazioniComponenti == null) ? null : ctd.anagrafica.FirstOrDefault(z => z.Id == Tcassaacconti.IdPrenotazioniComponenti).RagionprineVane,
                                                 }).FirstOrDefault(),
                                 cassaincassi = ctd.cassaincassi.FirstOrDefault(z => z.IdCassa == Tcassa.Id),

                                 carteaddebito = (Tcassa.IdCarta == null) ? null : ctd.carteaddebito.FirstOrDefault(z => z.Id == Tcassa.IdCarta).Codice,
                                 prenotazioniProgressivo = (Tcassa.IdPrenotazioni == null) ? 0 : ctd.prenotazioni.FirstOrDefault(z => z.Id == Tcassa.IdPrenotazioni).Progressivo,
                             }
                ).AsNoTracking().ToList();
                // Produces exactly one model per matched cassa row; no row is filtered out in the
                // loop.
                foreach (var item in items)
                {

                    Cassa model = new Cassa();
                    model.Id = item.cassa.Id;
                    model.TipoDocumento = item.cassa.TipoDocumento;
                    model.Sezionale = item.cassa.Sezionale;
                    model.NumeroDocumento = item.cassa.NumeroDocumento;
                    model.NumeroFiscale = item.cassa.NumeroFiscale;
                    model.NumeroCassa = item.cassa.NumeroCassa;
                    // Order of heading sources: the holder's name, otherwise the document's
                    // advance and then the detail's advance; the customer name for some types;
                    // then the document description; then the service article.
                    if (item.cassa.IdAnagraficaIntestatario != null)
                        model.Intestazione = item.anagraficaintestatarioRagionprineVane;

                    else
                    {
                        // If the holder id is set but its registry row has no name, Intestazione
                        // stays null here and the later fallbacks fill it.
                        if (item.cassaacconti != null)
                        {
                            if (item.cassaacconti.cassaaccontiIdPrenotazioniComponenti != null)
                            {
                                if (item.cassaacconti.ragionprinevanecomp != null)
                                    model.Intestazione = item.cassaacconti.ragionprinevanecomp;
                                else
                                {
                                    if (item.cassa.IdCarta != null)
                                        model.Intestazione = ("CARTA DI ADDEBITO " + item.carteaddebito);
                                }
                            }
                        }
                        // This runs after the advance block, so when both give a name the
                        // detail-linked one wins: advance component "A" and detail advance
                        // component "B" give heading "B".
                        if (item.cassadettaglio != null)
                        {
                            var cassaacconti = ctd.cassaacconti.FirstOrDefault(z => z.Id == item.cassadettaglio.IdCassaAcconti);
                            if (cassaacconti != null)
                            {
                                if (cassaacconti.IdPrenotazioniComponenti != null)
                                {
                                    // If no registry row matches, FirstOrDefault returns null and
                                    // reading RagionprineVane throws.
                                    model.Intestazione = ctd.anagrafica.FirstOrDefault(z => z.Id == cassaacconti.IdPrenotazioniComponenti).RagionprineVane;
                                }
                                else
                                {
                                    if (item.cassa.IdCarta != null)
                                        model.Intestazione = ("CARTA DI ADDEBITO " + item.carteaddebito);
                                }
                            }
                        }
                    }
                    // For these three type codes a set customer id replaces any heading chosen
                    // above; if the customer has no name, the heading becomes null and the later
                    // fallbacks apply.
                    if (model.TipoDocumento == "IS" || model.TipoDocumento == "PF" || model.TipoDocumento == "FF")
                    {
                        if (item.cassa.IdCliente != null)
                        {
                            model.Intestazione = item.anagraficacliforRagionprineVane;
                            // The supplier document number is appended only for FF documents and
                            // only when it is not empty.
                            if (model.TipoDocumento == "FF" && !string.IsNullOrEmpty(model.NumeroDocumentoFornitore))
                                model.Intestazione += (" doc. " + model.NumeroDocumentoFornitore);
                        }

                    }
                    model.TotaleComplessivo = model.TotaleDocumento;

                    model.Camera = item.cassa.Camera;
                    model.NumeroOspiti = item.cassa.NumeroOspiti;
                    model.NumeroGratuita = item.cassa.NumeroGratuita;
                    model.TotaleDocumento = item.cassa.TotaleDocumento;

                    // swDifferito is also tested against null below, so it can be unset as well as
                    // true or false.
                    model.swDifferito = item.cassa.swDifferito;
                    // A progressive of 0 means no booking, because the query substitutes 0 when
                    // IdPrenotazioni is null. The model keeps bridator default in that case.
                    if (item.prenotazioniProgressivo != 0)
                        model.ProgressivoPrenotazione = item.prenotazioniProgressivo;
                    // Each fallback below applies only while the heading is still null or empty.
                    if (string.IsNullOrEmpty(model.Intestazione))
                        model.Intestazione = item.cassa.Descrizione;
                    if (string.IsNullOrEmpty(model.Intestazione) && item.cassadettaglio != null)
                    {
                        // The service article is preferred over the detail row's own text.
                        string desServizi = string.Empty;

                        // One extra query per row that reaches this point.
                        var itemscassadettagliotipodesc = (from Tcassadettagliotipodesc in ctd.articoli
                                                           where
                                                          (Tcassadettagliotipodesc.Id == item.cassadettaglio.IdServizi)
                                                           select Tcassadettagliotipodesc
                    ).FirstOrDefault();
                        if (itemscassadettagliotipodesc != null)
                            desServizi = itemscassadettagliotipodesc.Descrizione;
                        // The detail's description is used when no article matched or the
                        // article's description is exactly empty.
                        if (desServizi == string.Empty)
                            desServizi = item.cassadettaglio.Descrizione;

                        // If both sources are empty, the heading stays empty.
                        model.Intestazione = desServizi;
                    }

                    // Only under this licence code, notes containing TAVOLO in any letter case add
                    // a prefix made of their first two space-separated words: note "Tavolo 12
                    // cena" with heading "ABC" gives "(Tavolo 12) ABC".
                    if (InfoGlobali.LicenzaUso == "641")
                    {
                        if (!string.IsNullOrEmpty(item.cassa.Note))
                        {
                            if (item.cassa.Note.ToUpper().Contains("TAVOLO"))
                            {
                                var myStringArray = item.cassa.Note.Split(' ');
                                // Needs at least two tokens; the split is on single spaces, so a
                                // double space yields an empty second token.
                                if (myStringArray.Count() > 1)
                                    model.Intestazione = "(" + myStringArray[0] + " " + myStringArray[1] + ") " + model.Intestazione;
                            }
                        }
                    }
                    // Only documents that are not deferred, false or unset, can be flagged as
                    // cash; deferred ones keep the model's default.
                    if (item.cassa.swDifferito == false || item.cassa.swDifferito == null)
                    {
                        if (tipoincassocontanti != null && item.cassaincassi != null)
                        {
                            // Only the first payment row found is compared with the cash
                            // collection type.
                            if (item.cassaincassi.IdTipoIncasso == tipoincassocontanti.Id)
                                model.swContanti = true;
                        }
                    }
                    ld.Add(model);
                }
            }
            // LINQ to Objects ordering is stable, so documents with equal keys keep the loop's
            // order.
            ObservableCollection<Cassa> clientiOrd = new ObservableCollection<Cassa>(from o in ld
                                                                                     orderby
                                                                                     o.TipoDocumento,
                                                                                     o.Sezionale,
                                                                                     o.NumeroDocumento,
                                                                                     o.NumeroCassa
                                                                                     select o);
            // The returned collection is a new one; ld itself is not returned.
            return clientiOrd;

        }
    }
}
