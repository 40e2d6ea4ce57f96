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
        public virtual uniemenspadipendenti uniemenspadipendenti { get; set; }
        public virtual List<uniemenspadipendentiretribuzioneeventi>? uniemenspadipendentiretribuzioneeventi { get; set; }

        public uniemenspadipendentiretribuzione()
        {
            this.uniemenspadipendentiretribuzioneeventi = new List<uniemenspadipendentiretribuzioneeventi>();
        }
    }
}
