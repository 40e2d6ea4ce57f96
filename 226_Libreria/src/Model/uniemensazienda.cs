/*
 * Holds one monthly declaration header for a company-agency pair, with headcounts, flags and
 * whole-number totals. It starts its tag, CIG and union lists empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class uniemensazienda
    {
        public uniemensazienda()
        {
            this.uniemenstag = new List<uniemenstag>();
            this.uniemenscigazienda = new List<uniemenscigazienda>();
            this.uniemenssindacati = new List<uniemenssindacati>();
        }

        public int Id { get; set; }
        public int IdAziendeEnti { get; set; }
        public short Anno { get; set; }
        /// <summary>
        /// Anno is a short and Mese is a byte, and neither has a range check.
        /// </summary>
        public byte Mese { get; set; }
        public Nullable<System.DateTime> DataEsecutivita { get; set; }
        public bool swTrattQuotaLav { get; set; }
        public short NumeroLavoratori { get; set; }
        public short ForzaAziendale { get; set; }
        public string FondoInterprofRevoca { get; set; }
        public short NumeroDenuncieIndividuali { get; set; }
        /// <summary>
        /// The totals are ints, not decimals. The class does not derive Saldo from them: setting a
        /// debit of 500 and a credit of 200 leaves Saldo at whatever was assigned, not 300.
        /// </summary>
        public int TotaleADebito { get; set; }
        public int TotaleACredito { get; set; }
        public int Saldo { get; set; }
    
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual List<uniemenstag> uniemenstag { get; set; }
        public virtual List<uniemenscigazienda> uniemenscigazienda { get; set; }
        public virtual List<uniemenssindacati> uniemenssindacati { get; set; }
    }
}
