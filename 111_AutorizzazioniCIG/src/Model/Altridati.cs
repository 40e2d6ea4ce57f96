/*
 * Holds further data on one employment relationship: its ids, insurance qualification, hire date
 * and optional dismissal date, account, hourly and monthly pay, and allowance amount. The
 * constructor creates a DatiRapporto, so Rapporto is not null on a new object.
 */
using System;
using Libreria;
using Libreria.GestioneTabelle;

namespace AutorizzazioniCIG.Model
{
    public class Altridati : ZENRELORModel
    {
        public int IdRapportoLavoro { get; set; }
        public int IdRapportoLavoroVarianti { get; set; }
        public string QualificaAssicurativa { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        public string ContoCorrente { get; set; }
        public decimal? RetribuzioneOraria { get; set; }
        public decimal? RetribuzioneMensile { get; set; }
        public decimal? ImportoAnf { get; set; }

        public DatiRapporto Rapporto { get; set; }
        public Altridati()
        {
            Rapporto = new DatiRapporto();
        }
    }
}
