/*
 * Builds the list of receipts, invoices and credit notes offered for reprint, read from the cassa
 * table for one property within a date range. A single query pulls each document together with the
 * names and codes it may need. It takes only the first matching detail, deposit and payment row
 * for each document. The loop then picks a heading for each document through a chain of fallbacks
 * and copies the other fields. The database context lives only for this call and is still queried
 * inside the loop, so every read must happen before the finally block disposes it.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;

namespace CassaHotel.DataAccess
{
  public partial class CassaHotelProvider
  {
    /// <summary>
    /// Any nullable filter left null is ignored. The dates are compared as calendar days only, so
    /// both end days are included in full. Only types RF, FT and NC with Sezionale below 9 are
    /// returned, and when nothing matches the result is an empty collection.
    /// </summary>
    internal ObservableCollection<Model.Cassa> CaricaCassaRistampa(int idstruttura,DateTime datainiziofiltro, DateTime datafinefiltro, Tabelle tipodocumentofiltro, Int16? sezionalefiltro, Int16? cassafiltro)
    {
      ObservableCollection<Model.Cassa> result = new ObservableCollection<Model.Cassa>();
      Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext();

      try
      {
        // Related values come from correlated subqueries. Those for the detail, deposit and
        // payment rows take only the first matching row, so a document with several such rows is
        // judged on one of them.
        var ZENRELORItem = (from result0 in DNROC.cassa
                      where result0.IdStrutturaRicettiva == idstruttura && result0.DataDocumento.Date>=datainiziofiltro.Date && result0.DataDocumento.Date <= datafinefiltro.Date && (result0.TipoDocumento == "RF" || result0.TipoDocumento == "FT" || result0.TipoDocumento == "NC") && result0.Sezionale < 9 && (tipodocumentofiltro == null || result0.TipoDocumento == tipodocumentofiltro.Codice) && (sezionalefiltro == null || sezionalefiltro == (Int16?)result0.Sezionale) && (cassafiltro == null || cassafiltro == (Int16?)(result0.NumeroCassa))
                      select new
                      {
                        cassa = result0,
                        anagraficaintestatarioRagionprineVane = ((result0.IdAnagraficaIntestatario == null) ? (string)null : DNROC.anagrafica.Where(x => (int?)x.Id == result0.IdAnagraficaIntestatario).FirstOrDefault().RagionprineVane),
                        anagraficacliforRagionprineVane = ((result0.IdCliente == null) ? (string)null : (from Tclifor in DNROC.clifor
                                                                                                          join Tanag in DNROC.anagrafica on Tclifor.IdAnagrafica equals Tanag.Id
                                                                                                          where (int?)Tclifor.Id == result0.IdCliente
                                                                                                          select Tanag.RagionprineVane).FirstOrDefault()),
                        cassadettaglio = DNROC.cassadettaglio.Where(z => z.IdCassa == result0.Id).FirstOrDefault(),
                        cassaacconti = DNROC.cassaacconti.Where(Tcassaacconti => Tcassaacconti.IdCassa == result0.Id).Select(Tcassaacconti => new
                        {
                          cassaaccontiIdPrenotazioniComponenti = Tcassaacconti.IdPrenotazioniComponenti,
                          ragionprinevanecomp = ((Tcassaacconti.IdPrenotazioniComponenti == null) ? (string)null : DNROC.anagrafica.Where(z => (int?)z.Id == Tcassaacconti.IdPrenotazioniComponenti).FirstOrDefault().RagionprineVane)
                        }).FirstOrDefault(),
                        cassaincassi=DNROC.cassaincassi.Where(z=>z.IdCassa==result0.Id).FirstOrDefault(),
                        carteaddebito = ((result0.IdCarta == null) ? (string)null : DNROC.carteaddebito.Where(z => (int?)z.Id == result0.IdCarta).FirstOrDefault().Codice),
                        prenotazioniProgressivo = ((result0.IdPrenotazioni == null) ? 0 : DNROC.prenotazioni.Where(z => (int?)z.Id == result0.IdPrenotazioni).FirstOrDefault().Progressivo)
                      }).AsNoTracking().ToList();

        foreach (var item in ZENRELORItem)
        {

          Model.Cassa newItem = new Model.Cassa();
          // Only these fields are copied straight from the cassa row; the heading in Intestazione
          // is worked out below.
          newItem.Id = item.cassa.Id;
          newItem.TipoDocumento = item.cassa.TipoDocumento;
          newItem.Sezionale = item.cassa.Sezionale;
          newItem.NumeroDocumento = item.cassa.NumeroDocumento;
          newItem.NumeroFiscale = item.cassa.NumeroFiscale;
          newItem.NumeroCassa = item.cassa.NumeroCassa;
          //logica prendere ragione sociale x stampa.
          if (item.cassa.IdAnagraficaIntestatario != null)
            newItem.Intestazione = item.anagraficaintestatarioRagionprineVane;
          else
          {
            // Without a holder, the heading is the deposit component's name. When the component id
            // is set but no name is found, the card label is used instead. A deposit with no
            // component id sets nothing at this step.
            if (item.cassaacconti != null)
            {

              if(item.cassaacconti.cassaaccontiIdPrenotazioniComponenti != null)
              {
                if (item.cassaacconti.ragionprinevanecomp != null)
                  newItem.Intestazione = item.cassaacconti.ragionprinevanecomp;
                else
                {
                  if (item.cassa.IdCarta != null)
                    newItem.Intestazione = "CARTA DI ADDEBITO " + item.carteaddebito;
                }
              }
            }


            // When a detail row links to a deposit, this runs after the deposit block above, so
            // bridator name or card label replaces the one set there.
            if (item.cassadettaglio != null)
            {
              // This lookup runs once per document while the context is still open. It follows the
              // deposit named by the detail row, which may not be the same as the first deposit
              // picked up by the query.
              var c= DNROC.cassaacconti.Where(z => z.Id == item.cassadettaglio.IdCassaAcconti).FirstOrDefault();
              if (c != null)
              {
                if (c.IdPrenotazioniComponenti != null)
                  newItem.Intestazione = DNROC.anagrafica.Where(z => z.Id == c.IdPrenotazioniComponenti).FirstOrDefault().RagionprineVane;
              
              else
              {
                if (item.cassa.IdCarta != null)
                  newItem.Intestazione = "CARTA DI ADDEBITO " + item.carteaddebito;
              }
              }
            }

                              

          }

          if((newItem.TipoDocumento=="IS" || newItem.TipoDocumento=="PF" || newItem.TipoDocumento=="FF") && item.cassa.IdCliente != null)
          {
            newItem.Intestazione = item.anagraficacliforRagionprineVane;
            if(newItem.TipoDocumento=="FF" && !string.IsNullOrEmpty(newItem.NumeroDocumentoFornitore)) newItem.Intestazione=newItem.Intestazione+" doc. "+ newItem.NumeroDocumentoFornitore;
          }
          
          newItem.TotaleComplessivo = newItem.TotaleDocumento;

          newItem.Camera = item.cassa.Camera;
          newItem.NumeroOspiti = item.cassa.NumeroOspiti;
          newItem.NumeroGratuita= item.cassa.NumeroGratuita;
          newItem.TotaleDocumento = item.cassa.TotaleDocumento;
          newItem.swDifferito = item.cassa.swDifferito;
          // A document without a booking comes back with 0 here, so ProgressivoPrenotazione keeps
          // its default value instead of being set to 0.
          if(item.prenotazioniProgressivo != 0)
          newItem.ProgressivoPrenotazione= item.prenotazioniProgressivo;
          // If the heading is still empty, the document's own Descrizione is tried first. After
          // that comes the description of the linked service article, then the description on the
          // detail row itself. These later lookups also query the open context.
          if (string.IsNullOrEmpty(newItem.Intestazione)) newItem.Intestazione = item.cassa.Descrizione;
          if (string.IsNullOrEmpty(newItem.Intestazione) && item.cassadettaglio != null)
          {
            string nomesrv = string.Empty;
            var servizio = DNROC.articoli.Where(z => z.Id == item.cassadettaglio.IdServizi).FirstOrDefault();
            if (servizio != null) nomesrv = servizio.Descrizione;
            if (nomesrv == string.Empty) nomesrv = item.cassadettaglio.Descrizione;
            newItem.Intestazione = nomesrv;
            
          }
          // Only with this licence code, a note that mentions "TAVOLO" puts bridator first two words in
          // front of the name. For example, the note "Tavolo 12 sera" gives "(Tavolo 12) "
          // followed by the name. The note must have at least two words.
          if (Libreria.InfoGlobali.LicenzaUso == "641")
          {
            if (!string.IsNullOrEmpty(item.cassa.Note))
            {
              if (item.cassa.Note.ToUpper().Contains("TAVOLO"))
              {                
                // Splitting on a single space keeps empty entries. A double space after the first
                // word therefore leaves s[1] empty, and the prefix becomes "(Tavolo ) ".
                string[] s = item.cassa.Note.Split(' ');
                if(s.Count()>1)
                  newItem.Intestazione =  $"({s[0]} {s[1]}) {newItem.Intestazione}";
              }
            }
          }
          result.Add(newItem);
        }

      }
      finally
      {
        // The context is disposed even when the query or a lookup throws, and the exception still
        // reaches the caller.
        if (DNROC != null)
          DNROC.Dispose();
      }
      // The sort runs on type, then Sezionale, then document number, then cash register. With the
      // default string order, FT documents come before NC and NC before RF. Within one type and
      // Sezionale, documents are ordered by number.
      return new ObservableCollection<Model.Cassa>(result.OrderBy(o => o.TipoDocumento).ThenBy(o => o.Sezionale).ThenBy(o => o.NumeroDocumento).ThenBy(o => o.NumeroCassa));
    }
  }

  


}
