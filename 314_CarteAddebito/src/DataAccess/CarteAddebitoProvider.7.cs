/*
 * Looks up charge cards, a structure's interface settings and a booking component's room data,
 * each method opening and disposing its own LibreriaDBContext so no state is shared between calls.
 * Entity rows are mapped to model objects with GestioneDB.CopiaProprieta. RecuperaDatiRO fills a
 * caller-supplied AirventRequest in place, and LeggiCameraCambio resolves which room a component
 * holds on a given working date.
 */
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using CarteAddebito.Model;
using LibreriaWS.Models;
using System.Data;

namespace CarteAddebito.DataAccess
{
    public partial class CarteAddebitoProvider
    {
        #region Private methods

        /// <summary>
        /// Builds a new Cassa model by copying the matching properties from the cassa entity.
        /// </summary>
        private Cassa PrendiCassa(Libreria.Model.cassa itemcassa)
        {
            Cassa itemcassanew = new Cassa();
            GestioneDB.CopiaProprieta(itemcassa, itemcassanew);

            return itemcassanew;
        }

        #endregion
        #region Internal methods
        /// <summary>
        /// Returns true when at least one charge card for the component has Stato "A", otherwise
        /// false.
        /// </summary>
        internal bool CercaCartaCamera(int? idComponente)
        {
            bool res = false;

            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                var itemRO = DB.carteaddebito.Where(x => x.IdComponente == idComponente && x.Stato == "A").FirstOrDefault();

                if (itemRO != null)
                    res = true;

            }

            return res;
        }
        /// <summary>
        /// Returns null when no interface row matches both the structure id and the type; when
        /// several match, only the first is copied.
        /// </summary>
        internal Model.StrutturericettiveInterfacciamenti GetInterfacciamento(int id, string tipo)
        {
            Model.StrutturericettiveInterfacciamenti item = null;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.strutturericettiveinterfacciamenti itemS = DNROC.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == id && strutturericettiveinterfacciamenti.Tipo == tipo).FirstOrDefault();

                if (itemS != null)
                {
                    item = new Model.StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(itemS, item);
                }
            }

            return item;
        }

        internal void RecuperaDatiRO(AirventRequest airventRequest, int idcomponente, int? idcamera)
        {

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Expects a row for this component and room, because the fields of item are read
                // below without a null check.
                var item = (from Tpcr in DNROC.prenotazionicomponentirisorse
                           join Tpc in DNROC.prenotazionicomponenti on Tpcr.IdPrenotazioniComponenti equals Tpc.Id
                           where Tpcr.IdPrenotazioniComponenti == idcomponente && Tpcr.prenotazionirisorse.IdRisorsa == idcamera                           
                           select new { componente = Tpc, dettaglio = Tpc.prenotazionidettaglio, descrizioneprenotazione = Tpc.prenotazionidettaglio.prenotazioni.Descrizione, anagrafica = Tpc.anagrafica, DataInizio = Tpcr.prenotazionirisorse.DataInizio, DataFine = Tpcr.prenotazionirisorse.DataFine,}).FirstOrDefault();


                // The request type and card progressive are fixed values, not read from the
                // booking.
                airventRequest.Tipo = "KR";
                airventRequest.ProgressivoCartaCamera = 1;           
                
                // The registry name is used only when it is non-empty; otherwise the booking
                // description is used.
                if (item.anagrafica != null && !string.IsNullOrEmpty(item.anagrafica.RagionprineVane))
                    airventRequest.Nome = item.anagrafica.RagionprineVane;
                else
                    airventRequest.Nome = item.descrizioneprenotazione;

                // Dates set on the room resource take precedence over the booking detail's arrival
                // and departure.
                if (item.DataInizio != null)
                    airventRequest.DataArrivo = item.DataInizio.Value;
                else
                    airventRequest.DataArrivo = item.dettaglio.DataArrivo;

                if (item.DataFine != null)
                    airventRequest.DataPartenza = item.DataFine.Value;
                else
                    airventRequest.DataPartenza = item.dettaglio.DataPartenza;

                airventRequest.IdComponente = item.componente.Id;
            }
        }

        internal string LeggiCameraCambio(int? idcomponente, DateTime dataLavoro)
        {
            string item = null;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // When a resource has no end date, its range ends the day before the detail's
                // departure, so for a departure on the 10th the range ends on the 9th.
                var itemP = DNROC.prenotazionicomponentirisorse.Where(x => x.IdPrenotazioniComponenti == idcomponente).Select(tpcr => new { datainizio = tpcr.prenotazionirisorse.DataInizio != null ? tpcr.prenotazionirisorse.DataInizio : tpcr.prenotazionirisorse.prenotazionidettaglio.DataArrivo, datafine = tpcr.prenotazionirisorse.DataFine != null ? tpcr.prenotazionirisorse.DataFine : tpcr.prenotazionirisorse.prenotazionidettaglio.DataPartenza.AddDays(-1), camera = tpcr.prenotazionirisorse.risorse.Codice, idcamera = tpcr.prenotazionirisorse.IdRisorsa }).ToList();
               
                // Both bounds are inclusive, and the first matching room wins; item stays null
                // when no range contains dataLavoro.
                var itemCC = itemP.FirstOrDefault(x => x.datainizio <= dataLavoro && x.datafine >= dataLavoro);

                if (itemCC != null)
                    item = itemCC.camera;
            }

            return item;
        }
        #endregion

    }
}
