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
        public virtual uniemenspadipendentiretribuzione uniemenspadipendentiretribuzione { get; set; }
    }
}
