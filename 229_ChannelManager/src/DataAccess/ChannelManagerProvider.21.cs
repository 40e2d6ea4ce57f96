/*
 * Saving a VerticalBooking reservation for a structure is forwarded to a fuller overload, with
 * null as its extra argument.
 */
using LibreriaWS;

namespace ChannelManager.DataAccess {
    public partial class ChannelManagerProvider {


        #region Metodi VerticalBooking        
        #region Prenotazioni 
        /* Salva una prenotazione VBooking */
        public string SalvaPrenotazioneVerticalBooking(welbeza.HotelReservationType reservation, int idstruttura, out int? idpms, ref bool swnuoveoperazioni) {

            // The overload must assign idpms, since it is an out parameter, and it may change
            // swnuoveoperazioni, which the caller sees after the call.
            return SalvaPrenotazioneVerticalBooking(reservation, idstruttura, out idpms, null, ref swnuoveoperazioni);
        }

        #endregion
        #endregion
    }
}
