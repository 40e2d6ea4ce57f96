/*
 * Holds one row linking IdStampante, which with Id is the only non-nullable member, to optional
 * criteria such as IdRisorsa, IdGruppoMerceologico, IdArticolo, TipoDocumentoMagazzino and the
 * DaPuntoAddebito/APuntoAddebito pair, plus the RT-prefixed device settings. All members are plain
 * auto-properties, with no change notification and no validation.
 */
using System;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class Stampantiruoli
    {
        public int Id { get; set; }
        public string? Tipo { get; set; }
        public string? Descrizione { get; set; }
        public int IdStampante { get; set; }
        public int? IdRisorsa { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        public int? IdArticolo { get; set; }
        public string? IdAccessi { get; set; }
        public string? TipoDocumentoMagazzino { get; set; }
        public int? DaPuntoAddebito { get; set; }
        public int? APuntoAddebito { get; set; }
        public bool? swPiattoFreddo { get; set; }
        public int? IdStrutturaRicettiva { get; set; }
        public int? Sezionale { get; set; }
        public string? RTTipo { get; set; }
        public string? RTModello { get; set; }
        public string? RTIndirizzoIP { get; set; }
        public string? RTPorta { get; set; }
        public int? RTNumeroCopie { get; set; }
        public bool? RTStampaQuantita { get; set; }
        public bool? RTXml70 { get; set; }
        public bool? RTArrotondamento { get; set; }
        public string? RTMatricola { get; set; }
        public bool? RTswRidotto { get; set; }
        public bool? RTswPausaCopiaInterna { get; set; }
    }
}
