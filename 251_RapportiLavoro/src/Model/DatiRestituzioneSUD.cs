/*
 * Plain data row joining a company and an employment record with a hire date, an optional end
 * date, decimal month totals and a value. It has no base class, so changes raise no notifications.
 */
using System;

namespace RapportiLavoro.Model
{
    public class DatiRestituzioneSUD
    {
        public int IdAzienda { get; set; }

        public short CodiceAzienda { get; set; }

        public string RagionprineVane { get; set; }

        public int IdRapporto { get; set; }

        public int Matricola { get; set; }

        public string Dipendente { get; set; }

        public DateTime DataAssunzione { get; set; }

        public DateTime? DataLicenziamento { get; set; }

        public decimal MesiTotali { get; set; }

        public decimal MesiAnte10 { get; set; }

        public decimal Valore { get; set; }
    }
}
