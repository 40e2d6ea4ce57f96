/*
 * Fills a request object for a booked resource with a name, arrival and departure dates and a
 * component id. It reads these through a booking component linked to the resource. When the join
 * finds no linked component, it creates one under the resource's booking detail, links it to the
 * resource, and then fills the request. The database context is opened and disposed within the
 * single call.
 */
using Arrivi.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS.Models;
using Microsoft.EntityFrameworkCore;
using System.Linq;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Writes only into airventRequest and may insert or update rows. The method returns
        /// nothing.
        /// </summary>
        internal void RecuperaDatiRO(AirventRequest airventRequest, Arrivi.Model.Prenotazionirisorse item)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                // Inner join through the link table. A link row whose component row does not exist
                // yields no result here, so the method takes the creation path below. No ordering
                // is given, so when several links exist, the row picked is not fixed.
                var result = (from Tpcr in context.prenotazionicomponentirisorse
                              join Tpc in context.prenotazionicomponenti on Tpcr.IdPrenotazioniComponenti equals Tpc.Id

                              where Tpcr.IdPrenotazioniRisorse == item.Id


                              select new
                              {
                                  componente = Tpc,
                                  dettaglio = Tpc.prenotazionidettaglio,
                                  descrizioneprenotazione = Tpc.prenotazionidettaglio.prenotazioni.Descrizione,
                                  anagrafica = Tpc.anagrafica
                              }).FirstOrDefault();


                // These values are set before branching, so both paths send them.
                airventRequest.Tipo = "KR";
                airventRequest.Camera = item.CodiceRisorsa;
                airventRequest.ProgressivoCartaCamera = 1;
                if (result != null)
                {
                    // The name comes from the linked record's field when it is non-empty.
                    // Otherwise the booking description is used.
                    if (result.anagrafica != null && !string.IsNullOrEmpty(result.anagrafica.RagionprineVane)) airventRequest.Nome = result.anagrafica.RagionprineVane;
                    else airventRequest.Nome = result.descrizioneprenotazione;
                    // The resource's own dates take precedence. For example, a null DataInizio
                    // makes the arrival date fall back to the detail's DataArrivo.
                    if (item.DataInizio.HasValue) airventRequest.DataArrivo = item.DataInizio.Value; else airventRequest.DataArrivo = result.dettaglio.DataArrivo;
                    if (item.DataFine.HasValue) airventRequest.DataPartenza = item.DataFine.Value; else airventRequest.DataPartenza = result.dettaglio.DataPartenza;

                    airventRequest.IdComponente = result.componente.Id;

                }
                else
                {
                    // Fallback path: loads the resource's booking detail and its booking directly.
                    var result1 = (from Tpd in context.prenotazionidettaglio
                                   join Tp in context.prenotazioni on Tpd.IdPrenotazione equals Tp.Id

                                   where Tpd.Id == item.IdPrenotazioniDettaglio


                                   select new
                                   {
                                       dettaglio = Tpd,
                                       prenotazione = Tp
                                   }).FirstOrDefault();
                    prenotazionicomponenti r = new prenotazionicomponenti();
                    r.IdPrenotazioniDettaglio = result1.dettaglio.Id;
                    context.Add(r);
                    // Saving here, before r.Id is read for the link row and the request, gives
                    // r.Id its stored value.
                    context.SaveChanges();


                    // An existing link row for this resource is repointed to the new component
                    // rather than duplicated.
                    var prenotazionicomponentirisorse = context.prenotazionicomponentirisorse.FirstOrDefault(x => x.IdPrenotazioniRisorse == item.Id);
                    if (prenotazionicomponentirisorse != null)
                    {
                        prenotazionicomponentirisorse.IdPrenotazioniComponenti = r.Id;
                    }
                    else
                    {
                        prenotazionicomponentirisorse = new Libreria.Model.prenotazionicomponentirisorse();
                        prenotazionicomponentirisorse.IdPrenotazioniRisorse = item.Id;
                        prenotazionicomponentirisorse.IdPrenotazioniComponenti = r.Id;
                        context.Add(prenotazionicomponentirisorse);
                    }
                    // Second save persists the new or updated link row.
                    context.SaveChanges();



                    airventRequest.Nome = result1.prenotazione.Descrizione;
                    if (item.DataInizio.HasValue) airventRequest.DataArrivo = item.DataInizio.Value; else airventRequest.DataArrivo = result1.dettaglio.DataArrivo;
                    if (item.DataFine.HasValue) airventRequest.DataPartenza = item.DataFine.Value; else airventRequest.DataPartenza = result1.dettaglio.DataPartenza;
                    // The request carries the id of the component just created.
                    airventRequest.IdComponente = r.Id;


                }
            }
        }
    }
}
