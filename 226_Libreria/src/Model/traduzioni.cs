/*
 * Stores a translated description and additional description per language and country code.
 * IdArticoli and IdVoce are nullable, so a row need not belong to an article.
 */
using System;

namespace Libreria.Model
{
    public class traduzioni
    {
        public int Id { get; set; }
        public string CodiceNazione { get; set; }
        public Nullable<int> IdArticoli { get; set; }
        public string Descrizione { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public string Tipo { get; set; }
        public string CodiceLingua { get; set; }
        public Nullable<int> IdVoce { get; set; }
    
        public virtual articoli articoli { get; set; }
    }
}
