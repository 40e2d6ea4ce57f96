/*
 * Entity Framework entity whose scalar fields are mostly strings and three-state flags, and which
 * owns five navigation collections, one of them the ritenutecontributi rows that point back
 * through their ritenuteenti reference. The constructor starts each collection as an empty list,
 * so a new instance can take children before it is saved.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ritenuteenti
    /// </summary>
    public class ritenuteenti
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string TipoRitenuta { get; set; }
        public string TipoMinimale { get; set; }
        public string TipoMassimale { get; set; }
        /// <summary>
        /// The bool? sw fields hold null, false or true; code must test them as
        /// swSoggettaSolidarieta == true, since a bool? cannot stand alone in an if.
        /// </summary>
        public bool? swSoggettaSolidarieta { get; set; }
        public string CodiceDma { get; set; }
        /// <summary>
        /// Required byte, 0 to 255 and 0 when unset, while NumeroImponibile2 below is optional and
        /// stays null unless set.
        /// </summary>
        public byte NumeroImponibile1 { get; set; }
        public byte? NumeroImponibile2 { get; set; }
        public string CodiceF24 { get; set; }
        public bool? swEnteAssistenziale { get; set; }
        public bool? swEsclusioneMensilitaAggiuntive { get; set; }
        public bool? swArrotondamento { get; set; }
        public bool? swEsclusioneImponibileFiscale { get; set; }
        public string CodiceFiscale { get; set; }
        public int? CodiceTabellaL { get; set; }
        public int? MesiAnzianitaTempiDeterminati { get; set; }
        public int? MeseEffettuazione { get; set; }
        public virtual List<cedolinienti>? cedolinienti { get; set; }
        public virtual List<qualificheenti>? qualificheenti { get; set; }
        public virtual List<rapportipelrelixnti>? rapportipelrelixnti { get; set; }
        public virtual List<aziendeattivita>? aziendeattivita { get; set; }
        public virtual List<ritenutecontributi>? ritenutecontributi { get; set; }

        /// <summary>
        /// Lists are created here rather than left null; Entity Framework adds loaded rows to them,
        /// and callers may still assign null because the properties are declared nullable.
        /// </summary>
        public ritenuteenti()
        {
            this.cedolinienti = new List<cedolinienti>();
            this.qualificheenti = new List<qualificheenti>();
            this.rapportipelrelixnti = new List<rapportipelrelixnti>();
            this.aziendeattivita = new List<aziendeattivita>();
            this.ritenutecontributi = new List<ritenutecontributi>();
        }
    }
}
