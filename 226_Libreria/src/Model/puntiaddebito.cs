/*
 * Entity Framework row for a puntiaddebito record, optionally typed by tipipuntiaddebito and tied
 * to risorse. It holds horizontal and vertical positions, Orientamento, NumeroPosti and an icon
 * path, plus prenotazionirisorse, gestionepuntiaddebito and puntiaddebitopresenze lists that the
 * constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella puntiaddebito
    /// </summary>
    public class puntiaddebito
    {
        public int Id { get; set; }
        public int? IdTipiPuntiAddebito { get; set; }
        public int? IdRisorse { get; set; }
        public string Codice { get; set; }
        /// <summary>
        /// RiferimentoPrezzo and both positions are short?, so each is null or within -32768 to
        /// 32767.
        /// </summary>
        public short? RiferimentoPrezzo { get; set; }
        public short? PosizioneOrizzontale { get; set; }
        public short? PosizioneVerticale { get; set; }
        public string Orientamento { get; set; }
        public int? NumeroPosti { get; set; }
        /// <summary>
        /// Only a path string is stored; nothing in this class loads or checks the file.
        /// </summary>
        public string PercorsoIcona { get; set; }
        public string Tipo { get; set; }
        public virtual tipipuntiaddebito tipipuntiaddebito { get; set; }
        public virtual List<prenotazionirisorse>? prenotazionirisorse { get; set; }
        public virtual risorse risorse { get; set; }
        public virtual List<gestionepuntiaddebito>? gestionepuntiaddebito { get; set; }
        public virtual List<puntiaddebitopresenze>? puntiaddebitopresenze { get; set; }

        public puntiaddebito()
        {
            this.prenotazionirisorse = new List<prenotazionirisorse>();
            this.gestionepuntiaddebito = new List<gestionepuntiaddebito>();
            this.puntiaddebitopresenze = new List<puntiaddebitopresenze>();
        }
    }
}
