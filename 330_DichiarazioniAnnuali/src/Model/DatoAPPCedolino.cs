/*
 * Plain data carrier with no change notification: fifteen auto-properties holding user, company
 * and consultant ids, names and email addresses, a month number, a type id with its description,
 * the Cedolino string, Tipo and LicenzaUso.
 */
using Libreria;
using System.ComponentModel.DataAnnotations.Schema;


namespace DichiarazioniAnnuali.Model
{
    public class DatoAPPCedolino
    {
        public string IdUtente { get; set; }
        public string IdAzienda { get; set; }
        /// <summary>
        /// MeseCompetenza is a plain int, so an unset month reads 0, not null.
        /// </summary>
        public int MeseCompetenza { get; set; }
        public string RagSocialeAzienda { get; set; }
        public int IdCedoliniTipi { get; set; }
        public string Descrizione { get; set; }
        public string Cedolino { get; set; }
        public string Email { get; set; }
        public string IdConsulente { get; set; }
        public string RagionprineVaneConsulente { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string Tipo { get; set; }
        public string LicenzaUso { get; set; }
        public string EmailAzienda { get; set; }
        public string EmailConsulente { get; set; }
    }
}
