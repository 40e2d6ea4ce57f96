/*
 * Heads a price list for an azienda and an optional fornitore, with a swPrezziIvati flag. It holds
 * a periods list and two separate listinovendita collections, and the constructor creates all
 * three empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prezzinetti
    /// </summary>
    public class prezzinetti
    {
        public int Id { get; set; }
        public int? IdFornitore { get; set; }
        /// <summary>
        /// IdAzienda is a non-nullable short, so it is limited to -32768 to 32767.
        /// </summary>
        public short IdAzienda { get; set; }
        public string CodiceListino { get; set; }
        public bool swPrezziIvati { get; set; }
        public string Descrizione { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<prezzinettiperiodi>? prezzinettiperiodi { get; set; }
        public virtual List<listinovendita>? listinovendita { get; set; }
        /// <summary>
        /// This is a second collection of type listinovendita, kept apart from listinovendita. Its
        /// suffix marks the rows that reference this list through IdListinoAlternativo.
        /// </summary>
        public virtual List<listinovendita>? listinovendita_IdListinoAlternativo { get; set; }

        public prezzinetti()
        {
            this.prezzinettiperiodi = new List<prezzinettiperiodi>();
            this.listinovendita = new List<listinovendita>();
            this.listinovendita_IdListinoAlternativo = new List<listinovendita>();
        }
    }
}
