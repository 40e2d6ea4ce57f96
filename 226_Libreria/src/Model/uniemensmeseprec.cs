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
