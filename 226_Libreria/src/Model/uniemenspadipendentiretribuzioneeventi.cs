using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenspadipendentiretribuzioneeventi
    /// </summary>
    public class uniemenspadipendentiretribuzioneeventi
    {
        public int Id { get; set; }
        public int IdUniemenspadipendentiretribuzione { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public short Giorni { get; set; }
        public int Importo { get; set; }
        public short? NumeroOre { get; set; }
        public int? RetribuzionePersa { get; set; }
        public int? IdCedolinieventi { get; set; }
        public virtual uniemenspadipendentiretribuzione uniemenspadipendentiretribuzione { get; set; }
    }
}
