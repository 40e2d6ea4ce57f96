/*
 * Stores one payment delegation for a company period: Mese, Anno and Numero identify it, and
 * amounts, dates, flags, committente data, IBAN and office codes describe it. It is the parent of
 * the tributiutilizzo rows belonging to it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella deleghe
    /// </summary>
    public class deleghe
    {
        public int Id { get; set; }
        /// <summary>
        /// short keeps company ids within 32767 and goes with the aziende navigation below.
        /// </summary>
        public short IdAzienda { get; set; }
        public decimal? Saldo { get; set; }
        public decimal? DetrazioneIci { get; set; }
        public int Mese { get; set; }
        public int Anno { get; set; }
        public string TipoVersamento { get; set; }
        public DateTime? DataVersamento { get; set; }
        public bool? swNoAnnoSolare { get; set; }
        public string IdentificativoCommittente { get; set; }
        public bool? swBlocco { get; set; }
        public int Numero { get; set; }
        public bool? swStampa { get; set; }
        public string CodiceFiscaleCommittente { get; set; }
        public string Iban { get; set; }
        public string CodiceUfficio { get; set; }
        public string CodiceAtto { get; set; }
        public virtual List<tributiutilizzo>? tributiutilizzo { get; set; }
        public virtual aziende aziende { get; set; }

        public deleghe()
        {
            // Starts the tributiutilizzo list empty, so a new delegation can take rows directly.
            this.tributiutilizzo = new List<tributiutilizzo>();
        }
    }
}
