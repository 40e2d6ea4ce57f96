/*
 * Result record with two lowercase string auto-properties, esito and errori.
 */
using System.ComponentModel.DataAnnotations.Schema;

namespace DichiarazioniAnnuali.Model
{
    public class RispostaApp
    {
        public string esito { get; set; }
        public string errori { get; set; }
    }
}
