/*
 * A single resource linked by object to its StrutturaRicettiva and Tipologierisorse, both null
 * until assigned, and Raggruppamento is optional.
 */
namespace Disponibilita.Model
{
    public class Risorsa
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public StrutturaRicettiva StrutturaRicettiva { get; set; }
        public int Ordine { get; set; }
        public string Descrizione { get; set; }
        public Tipologierisorse Tipologia { get; set; }
        public int? Raggruppamento { get; set; }
    }
}
