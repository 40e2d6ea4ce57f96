using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensmeseprec
    /// </summary>
    public class uniemensmeseprec
    {
        public int Id { get; set; }
        public int IdUniemensdipendenti { get; set; }
        public decimal? BonusImporto { get; set; }
        public decimal? PreavvisoImponibile { get; set; }
        public decimal? OreLavorabili { get; set; }
        public string TipoLavoratore { get; set; }
        public byte? GiorniRetribuiti { get; set; }
        public short? SettimaneUtili { get; set; }
        public DateTime? BonusDecorrenza { get; set; }
        public DateTime? PreavvisoDataDal { get; set; }
        public DateTime? PreavvisoDataAl { get; set; }
        public byte? PreavvisoNumeroSettimane { get; set; }
        public byte? Settimana1 { get; set; }
        public string TipoCopertura1 { get; set; }
        public byte? Settimana2 { get; set; }
        public string TipoCopertura2 { get; set; }
        public byte? Settimana3 { get; set; }
        public string TipoCopertura3 { get; set; }
        public byte? Settimana4 { get; set; }
        public string TipoCopertura4 { get; set; }
        public byte? Settimana5 { get; set; }
        public string TipoCopertura5 { get; set; }
        public byte? Settimana6 { get; set; }
        public string TipoCopertura6 { get; set; }
        public string AnnoMese { get; set; }
        public int? RetribuzioneTeorica { get; set; }
        public virtual List<uniemensgiorno>? uniemensgiorno { get; set; }
        public virtual uniemensdipendenti uniemensdipendenti { get; set; }
        public virtual List<uniemenssettimane>? uniemenssettimane { get; set; }

        public uniemensmeseprec()
        {
            this.uniemensgiorno = new List<uniemensgiorno>();
            this.uniemenssettimane = new List<uniemenssettimane>();
        }
    }
}
