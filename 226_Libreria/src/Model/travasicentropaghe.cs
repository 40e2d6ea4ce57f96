/*
 * Records one transfer per licence, database name, company code, month and year. DataOraTravaso is
 * required, while the update time and update user can be null.
 */
using System;

namespace Libreria.Model
{
    public class travasicentropaghe
    {
        public int Id { get; set; }
        public int LicenzaUso { get; set; }
        public string NomeDatabase { get; set; }
        public int CodiceAzienda { get; set; }
        /// <summary>
        /// Mese and Anno are plain ints with no range check, so for example a month of 13 is not
        /// rejected here.
        /// </summary>
        public int Mese { get; set; }
        public int Anno { get; set; }
        public System.DateTime DataOraTravaso { get; set; }
        public Nullable<System.DateTime> DataOraAggiornamento { get; set; }
        public string UtenteAggiornamento { get; set; }
        public string RagionprineVane { get; set; }
    }
}
