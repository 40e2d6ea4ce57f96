using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenspadipendentiretribuzione
    /// </summary>
    public class uniemenspadipendentiretribuzione
    {
        public int Id { get; set; }
        public int IdUniemenspadipendenti { get; set; }
        public byte ZonaTariffaria { get; set; }
        public string CodiceContratto { get; set; }
        public bool? DichDeMinimis { get; set; }
        public bool? DichMobilita { get; set; }
        public string CodiceRetribuzione { get; set; }
        public byte? NumeroGiornate { get; set; }
        public string CodiceIstatFondo { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataCessazione { get; set; }
        public string CodicePartTimeGOR { get; set; }
        public short? OrePartTimeGOR { get; set; }
        public bool? DichGOR { get; set; }
        public decimal? ImportoAgevolazione { get; set; }
        public int? RetribTeoricaGiorn { get; set; }
        public int? Retribuzione { get; set; }
        public int? PercRetribTFRPrevCompl { get; set; }
        public string AgevolazioneCodice { get; set; }
        public bool? AgevolazioneDich { get; set; }
        public byte CategoriaContrattuale { get; set; }
        public byte Area { get; set; }
        public string Livello { get; set; }
        public bool FlagRiallineamento { get; set; }
        public bool FlagEmersioneLav { get; set; }
        public bool FlagDimissioni { get; set; }
        public bool DichiaraAnticipazioni { get; set; }
        public int? RetribTeoricaMens { get; set; }
        public int? NumMensContr { get; set; }
        public int? RetribPersaMese { get; set; }
        public int? RetribuzioniSubLex166 { get; set; }
        public virtual uniemenspadipendenti uniemenspadipendenti { get; set; }
        public virtual List<uniemenspadipendentiretribuzioneeventi>? uniemenspadipendentiretribuzioneeventi { get; set; }

        public uniemenspadipendentiretribuzione()
        {
            this.uniemenspadipendentiretribuzioneeventi = new List<uniemenspadipendentiretribuzioneeventi>();
        }
    }
}
