/*
 * Checks a receipt record before it goes to a cash register; the returned RispostaRT carries the
 * first problem found, and one left as constructed means every check passed.
 */
using Libreria;
using LibreriaHotel;
using LibreriaModelStampe.Model;
using Microsoft.EntityFrameworkCore;
using System.Net.Sockets;
using System.IO.Ports;
using static System.Net.Mime.MediaTypeNames;
using Libreria.Model;
using System.Runtime.CompilerServices;

namespace LibreriaStampe.Hotel.ContoHotel {
    public static partial class Metodi {

        static RispostaRT ControlloScontrino(dynamic record, stampantiruoli registratore) {

            RispostaRT risposta = new RispostaRT();

            if (registratore == null) {
                risposta.Risposta = "Manca definizione reg.cassa";
                return risposta;
            }

            foreach (dynamic rigoIva in record.ListaIva) {

                // A zero department lookup for this VAT code, structure and register serial means
                // the register has no matching department.
                if ((int)(VarieHotel.GetRepartoIva(rigoIva.CodiceIva, record.IdStrutturaRicettiva, registratore.RTMatricola))==0) {
                    risposta.Risposta = "Manca reparto reg.cassa: " + rigoIva.CodiceIva;
                    return risposta;
                }
            }


            foreach (dynamic RigoDettaglio in record.ListaDettaglio) {


                // Fails only with a price, zero quantity and null IdServizi: value 10, quantity 0
                // fails; value 0 passes.
                if (FunzioniNumeriche.ToDecimal(RigoDettaglio.ValoreUnitario) != 0 && RigoDettaglio.Quantita == 0 && RigoDettaglio.IdServizi == null) {
                    risposta.Risposta = "Errore - Servizio con quantità a zero "+RigoDettaglio.Descrizione;
                    return risposta;
                }
            }

            return risposta;
        }

    }
}
