/*
 * EF entity for table aziendecarichprinevani that links a required aziende row (short IdAziende)
 * to a required anagrafica row. It holds a byte Carica from 0 to 255 and three optional dates, and
 * DataNomina is not checked against DataFineNomina.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendecarichprinevani
    /// </summary>
    public class aziendecarichprinevani
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public int IdAnagrafica { get; set; }
        public byte Carica { get; set; }
        public DateTime? DataAperturaFallimento { get; set; }
        public DateTime? DataNomina { get; set; }
        public DateTime? DataFineNomina { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
