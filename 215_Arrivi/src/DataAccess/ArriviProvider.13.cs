/*
 * Answers whether a booked resource has a debit card for a given arrival date, and stores a new
 * active card built from a request; each method opens and disposes its own LibreriaDBContext, so
 * they share no state and can be called in any order.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows;
using Libreria;
using System.Net.Http;
using System.Net.Http.Headers;
using Arrivi.WsModel.JWT;
using System.Security.Policy;
using System.Security.Cryptography.X509Certificates;
using Newtonsoft.Json;
using Arrivi.Utilities;
using Libreria.Prenotazioni;
using Libreria.UtilityGenerale;
using Microsoft.EntityFrameworkCore;
using System.Linq.Expressions;
using Libreria.DataContext;
using Arrivi.Model.Requests;
using Arrivi.Model.Responses;
using Arrivi.Panels;
using Arrivi.Windows;
using Expressions = System.Linq.Expressions;
using LibreriaWS;
using iText.Layout.Element;
using LibreriaWS.Models;
using LibreriaStampe;
using iText.Layout.Borders;
using LibreriaModelStampe.ModelAgenzia;
using Prenotazioni.Model;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {

        internal bool CercaCartaCamera(int idprenotazione, int idrisorsa, DateTime dataarrivo)
        {
            bool result = false;
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Pairs each component-resource row with its booked resource so that both the
                // resource dates and the component's cards are reachable.
                var result3 = from Tpcr in dbcontext.prenotazionicomponentirisorse
                              join Tpr in dbcontext.prenotazionirisorse on Tpcr.IdPrenotazioniRisorse equals Tpr.Id
                              select new { Tpcr, Tpr };

                // Keeps rows for this resource and booking whose component has at least one card.
                var result4 = result3.Where(x => x.Tpr.IdRisorsa == idrisorsa && x.Tpr.prenotazionidettaglio.IdPrenotazione == idprenotazione
                 && (x.Tpcr.prenotazionicomponenti.carteaddebito.FirstOrDefault() != null));

                // Unset resource dates fall back to the booking detail, with the end set to the
                // last night: arrival 10th and departure 13th give 10th to 12th, so 13th is not
                // covered.
                var result5 = result4.Select(x => new { datainizio = (x.Tpr.DataInizio != default ? x.Tpr.DataInizio : x.Tpr.prenotazionidettaglio.DataArrivo)
                , datafine = (x.Tpr.DataFine != default ? x.Tpr.DataFine: x.Tpr.prenotazionidettaglio.DataPartenza.AddDays(-1))
                , Codice = x.Tpcr.prenotazionicomponenti.carteaddebito.FirstOrDefault().Codice
                }).ToList();

                // Date matching runs in memory after ToList, with both bounds inclusive; the card
                // code is read but only the presence of a match sets the result.
                var item = result5.FirstOrDefault(x => x.datainizio <= dataarrivo && x.datafine >= dataarrivo);
                if (item != null)
                    result = true;
            }
            return result;
        }

        internal void CreaCarta(AirventRequest ar)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // The card takes its code, component and stay dates directly from the request.
                Libreria.Model.carteaddebito carta = new Libreria.Model.carteaddebito();
                carta.Codice = ar.IdCarta;
                carta.Tipo = "A";
                carta.Stato = "A";                              //attiva
                carta.IdComponente = ar.IdComponente;
                carta.DataInizio = ar.DataArrivo;
                carta.DataFine = ar.DataPartenza;
                // Activation uses local time and the current global user code.
                carta.DataOraAttivazione = DateTime.Now;
                carta.UtenteAttivazione = InfoGlobali.CodiceUtente;
                carta.TipoUtilizzatore = "A";
                dbcontext.Add(carta);
                // Saves immediately in bridator own context; a duplicate or invalid card makes
                // SaveChanges throw and nothing is stored.
                dbcontext.SaveChanges();
            }
        }
    }

}
