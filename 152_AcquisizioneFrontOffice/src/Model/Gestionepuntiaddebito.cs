/*
 * A plain data record with auto-properties only. ScontoPercentuale is a nullable decimal with no
 * range check, so null, negative or over-100 values are all accepted as stored.
 */
using System;

namespace AcquisizioneFrontOffice.Model
{
    public class Gestionepuntiaddebito
    {
        public int Id { get; set; }

        public int IdPuntiAddebito { get; set; }

        public DateTime DataRegistrazione { get; set; }

        public string Stato { get; set; }

        public decimal? ScontoPercentuale { get; set; }

        public string Utente { get; set; }

        public string Pasto { get; set; }

        public int? Coperti { get; set; }

        public int? IdPrenotazioniComponenti { get; set; }

        public int? IdCameriere { get; set; }

        public int? IdCassa { get; set; }

        public int? IdCanali { get; set; }

    }
}
