/*
 * Holds one cedolinidmag row: a non-nullable IdCedolini, an optional IdAziendeEntiReferenteUnico,
 * nullable decimal day, hour and Retribuzione figures, and a Comune string. The two references
 * stay null until EF loads them or code sets them.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinidmag
    /// </summary>
    public class cedolinidmag
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public int? IdAziendeEntiReferenteUnico { get; set; }
        public decimal? GiorniLavorati { get; set; }
        public decimal? OreLavorate { get; set; }
        public decimal? Retribuzione { get; set; }
        public string Comune { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual aziendeentireferenteunico aziendeentireferenteunico { get; set; }
    }
}
