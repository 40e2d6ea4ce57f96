/*
 * Holds one customer record: identifiers, licence fields, internet credentials, a serial and the
 * customer's Moduli list. DataAttivazione fills in a default date the first time it is read while
 * unset.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace Profili.Model
{
    public class Cliente
    {
        public byte IdCliente { get; set; }
        public string RagionprineVane { get; set; }
        public int LicenzaUso { get; set; }
        public byte NrPostazioni { get; set; }

        private DateTime dataattivazione;


        public string Attivazione { get; set; }

        public string CodiceInternet { get; set; }

        public string PasswordInternet { get; set; }

        public string Seriale { get; set; }

        public List<Moduli> ListaModuli { get; set; }

        public DateTime DataAttivazione
        {
            get
            {
                // An unset backing field equals DateTime.MinValue, so the first read stores 28
                // February of the next year (a read in year N gives 28 February of N+1), and later
                // reads return that stored value.
                if (dataattivazione == DateTime.MinValue)
                {
                    dataattivazione = new DateTime(DateTime.Now.Year + 1, 2, 28);
                }
                return dataattivazione;
            }
            set { dataattivazione = value; }
        }

    }
}
