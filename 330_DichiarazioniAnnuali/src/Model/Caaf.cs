/*
 * Plain record with an int Id, a fiscal code, a RagionprineVane text and an optional number.
 */
using System.ComponentModel.DataAnnotations.Schema;

namespace DichiarazioniAnnuali.Model
{
    public class Caaf
    {
        public int Id { get; set; }        
        public string CodiceFiscale { get; set; }
        public string RagionprineVane { get; set; }
        public int? Numero { get; set; }
    }
}
