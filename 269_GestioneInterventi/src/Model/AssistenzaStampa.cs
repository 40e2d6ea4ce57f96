/*
 * Flat row without change notification that combines a request's fields (licence, id, business
 * name, date, contact, description) with one intervention's id, date, text and operator code.
 */
using System;

namespace GestioneInterventi.Model
{
    public class AssistenzaStampa
    {
        public int LicenzaUso { get; set; }
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public DateTime DataRichiesta { get; set; }
        public string NomeContatto { get; set; }
        public string Descrizione { get; set; }
        public int IdIntervento { get; set; }
        public DateTime? DataIntervento { get; set; }
        public string DescrizioneIntervento { get; set; }
        public string SiglaOperatore { get; set; }
    }
}
