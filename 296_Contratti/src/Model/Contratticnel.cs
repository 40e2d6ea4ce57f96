/*
 * Plain data holder of string fields and two nullable month numbers; its auto-properties raise no
 * change notification, so bound views do not see later assignments.
 */
using Libreria;

namespace Contratti.Model
{
    public class Contratticnel
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Area { get; set; }
        public string Contraenti { get; set; }
        public int? MeseIniziale { get; set; }
        public int? MeseFinale { get; set; }
        public string UltimaVersione { get; set; }
        public string Note { get; set; }
        public string DescrizioneArea { get; set; }
        public string Contrattoccnl { get; set; }







    }

}
