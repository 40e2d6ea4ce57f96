/*
 * Plain data holder keyed by Id and IdAnagrafica, with an optional IdClifor link. Every other
 * value is nullable, so unset fields read as null.
 */
using System;

namespace Primanota.Model
{
    public class Clientiinterno
    {
        public Int32 Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int? IdClifor { get; set; }
        public bool? ContrattoBloccato { get; set; }
        public DateTime? DataScadenzaContratto { get; set; }
        public Int16? DistanzaKm { get; set; }
        public Byte? NumeroPostazioni { get; set; }
        public Int16? LicenzaUso { get; set; }
        public Int16? NumeroContratto { get; set; }
        public string CondizionePagamento { get; set; }
        public bool? RientroDocumentazione { get; set; }
        public Int16? AnnoVariazioneIstat { get; set; }
        public string TipoFatturazione { get; set; }
        /// <summary>
        /// Three separate nullable Byte slots numbered 01 to 03 stand in place of a collection, so
        /// a fourth value would need a new property.
        /// </summary>
        public Byte? MeseFatturazione01 { get; set; }
        public Byte? MeseFatturazione02 { get; set; }
        public Byte? MeseFatturazione03 { get; set; }
        public string LoginSito { get; set; }
        public string PasswordSito { get; set; }
        public Byte? NumeroAttivazioni { get; set; }
    }
}
