/*
 * Reads bookings and guest record cards from the LibreriaDBContext to build the departure list and
 * the arrival record for each guest component. CaricaPartenzeBasilicata turns departures in a date
 * range into PartenzeBasilicata items, and GetMovimentoArrivo fills an arrivoBean for one
 * component. Both methods pick a type code the same way: they find the cards that share a
 * structure, date and Progressivo, check whether there is only one, which component comes first,
 * and whether the booking's swGruppoEffettivo flag is set. Each method opens and disposes its own
 * context, so no state is shared between calls.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using IstatHotel.MCT.it.gov.mct.ws;
using IstatHotel.Model;
using IstatHotel.Properties;
using Istat.HttpComunication;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.Class;
using LibreriaHotel.DataAccess;
using LibreriaHotel.LibObj;
using LibreriaHotel.Provider;
using LibreriaHotel.RichiestiteProvider;
using LibreriaHotel.WS;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Security.Policy;

namespace IstatHotel.DataAccess
{
    public partial class IstatHotelProvider
    {
        #region Partenze Basilicata
        /// <summary>
        /// Both ends of the date range are inclusive. Components with no cards are left out, and
        /// the structure is taken from the component's first card.
        /// </summary>
        internal ObservableCollection<PartenzeBasilicata> CaricaPartenzeBasilicata(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<PartenzeBasilicata> listaItems = new ObservableCollection<PartenzeBasilicata>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var listaispettivi = from Tosp in db.prenotazionicomponenti
                                     where Tosp.prenotazionidettaglio.DataPartenza >= datainizio && Tosp.prenotazionidettaglio.DataPartenza <= datafine
                                      && Tosp.schedeps.Count != 0 && Tosp.schedeps.FirstOrDefault().IdStrutturaRicettiva == idstruttura
                                     select new { data = Tosp.prenotazionidettaglio.DataPartenza, id = Tosp.Id, dataarrivo = Tosp.prenotazionidettaglio.DataArrivo, grouped = Tosp.prenotazionidettaglio.prenotazioni.swGruppoEffettivo, Scheda = Tosp.schedeps.FirstOrDefault() };
                // ToList reads all outer rows before the loop runs a query for each item, so the
                // connection is not still reading when the inner query is sent.
                foreach (var item in listaispettivi.ToList())
                {
                    PartenzeBasilicata newItem = new PartenzeBasilicata();
                    newItem.IdComponente = item.id;
                    newItem.Data = item.data;
                    newItem.DataArrivo = item.dataarrivo;
                    // individuazione tipo
                    var cosi = (from tsch in db.schedeps
                               where tsch.IdStrutturaRicettiva == idstruttura && tsch.Data == item.dataarrivo
                               && tsch.Progressivo == item.Scheda.Progressivo
                               select tsch).ToList();
                    // The type comes from the cards in the same structure that share this card's
                    // Progressivo and the arrival date. One card gives "16". If there are more,
                    // the group flag chooses between "18"/"20" and "17"/"19", and the lower code
                    // goes to the component whose card comes first in the list.
                    if (cosi.Count() == 1)
                        newItem.Tipo = "16";
                    else
                    {
                        // Any value other than true takes the non-group branch.
                        if (item.grouped == true)
                        {
                            if (cosi.First().IdPrenotazioniComponenti == item.id)
                                newItem.Tipo = "18";
                            else
                                newItem.Tipo = "20";
                        }
                        else
                        {
                            if (cosi.First().IdPrenotazioniComponenti == item.id)
                                newItem.Tipo = "17";
                            else
                                newItem.Tipo = "19";
                        }
                    }
                    // The card id comes from the same first card that was used to filter on
                    // structure.
                    newItem.IdSchedina = item.Scheda.Id;
                    listaItems.Add(newItem);
                }

            }

            return listaItems;
        }
        #endregion

        #region Usato per Inserimento
        /// <summary>
        /// idswh must hold an integer component id. Convert.ToInt32 throws on text that is not
        /// numeric and returns 0 for null.
        /// </summary>
        internal arrivoBean GetMovimentoArrivo(string idswh)
        {


            int idospite = Convert.ToInt32(idswh);
            string ItaliaStato = "100000100";
            // cerco schedina

            arrivoBean arrivobean = new arrivoBean();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // This card's structure, Data and Progressivo identify the group of cards queried
                // below.
                schedeps schedaps = db.schedeps.FirstOrDefault(x => x.IdPrenotazioniComponenti == idospite);
                var dati = db.prenotazionicomponenti.Where(Tosp => Tosp.Id == idospite).Select(Tosp => new
                {
                    prenotazione = Tosp.prenotazionidettaglio.prenotazioni,
                    anagrafica = Tosp.anagrafica,
                    dettaglio = Tosp.prenotazionidettaglio
                }).ToList();

                var dati2 = dati.FirstOrDefault();
                // Sorting by Id makes the card with the lowest Id come first, and that card's
                // component counts as the head of the group.
                var listaossp = (from Tsch in db.schedeps
                                 where Tsch.IdStrutturaRicettiva == schedaps.IdStrutturaRicettiva
                                 && Tsch.Data == schedaps.Data
                                 && Tsch.Progressivo == schedaps.Progressivo
                                 orderby Tsch.Id
                                 select Tsch).ToList();
                arrivobean.idswh = idswh;
                string tipo = string.Empty;

                schedeps ospite = listaossp.FirstOrDefault();
                // Example: three cards with the group flag set give "18" for the head component
                // and "20" for the others. A lone card gives "16" whatever the flag is.
                if (idospite == ospite.IdPrenotazioniComponenti)
                {
                    if (dati2.prenotazione.swGruppoEffettivo == true)
                    {
                        if (listaossp.Count == 1)
                            tipo = "16";
                        else
                            tipo = "18";
                    }
                    else
                    {
                        if (listaossp.Count == 1)
                            tipo = "16";
                        else
                            tipo = "17";
                    }
                }
                else
                {
                    if (dati2.prenotazione.swGruppoEffettivo == true)
                        tipo = "20";
                    else
                        tipo = "19";
                }
                arrivobean.tipoalloggiato = tipo;
                // Only the non-head codes "19" and "20" carry the head component's id.
                if (tipo == "19" || tipo == "20")
                    arrivobean.idcapo = ospite.IdPrenotazioniComponenti.ToString(); // in arrivo lo invio
                else
                    arrivobean.idcapo = string.Empty;
                // The surname and first name are always sent empty.
                arrivobean.cognome = string.Empty;
                arrivobean.nome = string.Empty;
                // "F" maps to "2". Any other value, null included, maps to "1".
                arrivobean.sesso = dati2.anagrafica.Sesso == "F" ? "2" : "1";
                arrivobean.datanascita = dati2.anagrafica.DataNascita.Value.ToString("dd/MM/yyyy"); ;
                // A place code starting with "Z" is treated as foreign: the comune field gets a
                // fixed placeholder and the state comes from FormaCodiceStato. Any other code goes
                // through FormaCodiceComune and is paired with ItaliaStato.
                if (!dati2.anagrafica.LuogoNascita.StartsWith("Z"))
                {
                    arrivobean.comunenascita = RicercaComuneProvider.FormaCodiceComune(dati2.anagrafica.LuogoNascita, true);
                    arrivobean.statonascita = ItaliaStato;
                }
                else
                {
                    arrivobean.comunenascita = "000000000  ";
                    arrivobean.statonascita = RicercaComuneProvider.FormaCodiceStato(dati2.anagrafica.LuogoNascita);
                }
                // A missing citizenship falls back to ItaliaStato.
                if (string.IsNullOrEmpty(dati2.anagrafica.Cittadinanza))
                    arrivobean.cittadinanza = ItaliaStato;
                else
                    arrivobean.cittadinanza = RicercaComuneProvider.FormaCodiceStato(dati2.anagrafica.Cittadinanza);
                // The residence uses the same "Z" rule. The foreign branch sets only
                // statoresidenza.
                if (!dati2.anagrafica.ComuneLegale.StartsWith("Z"))
                {
                    arrivobean.luogoresidenza = RicercaComuneProvider.FormaCodiceComune(dati2.anagrafica.ComuneLegale, true);
                    arrivobean.statoresidenza = ItaliaStato;
                }
                else
                {

                    arrivobean.statoresidenza = RicercaComuneProvider.FormaCodiceStato(dati2.anagrafica.ComuneLegale);

                }
                // These fields are always sent with the fixed text "Non specificato".
                arrivobean.tipoturismo = "Non specificato";
                arrivobean.mezzotrasporto = "Non specificato";
                arrivobean.canaleprenotazione = "Non specificato";
                arrivobean.titolostudio = "Non specificato";
                arrivobean.professione = "Non specificato";

            }
            return arrivobean;

        }
    }
    #endregion
}
