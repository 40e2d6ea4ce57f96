using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella esenzionitassasoggiornocodici
    /// </summary>
    public class esenzionitassasoggiornocodici
    {
        public int Codice { get; set; }
        public int CodiceComune { get; set; }
        public int CodiceRiduzione { get; set; }
    }
}
