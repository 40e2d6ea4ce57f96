/*
 * Entity that six collection navigations hang from: dgpaghe, elementicalcolo, vocipaga,
 * apprendistatovalori, valoripaga and livellielementi. It also holds its own codes and flags, and
 * the constructor creates each list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella elementiretributivi
    /// </summary>
    public class elementiretributivi
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string TipoCalcolo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// The first three sw flags are plain bool and default to false. The last three are bool?
        /// and may also be null.
        /// </summary>
        public bool swEsclusioneRiprPT { get; set; }
        public bool swProvinciale { get; set; }
        public bool swEsclusioneRetribuzione { get; set; }
        /// <summary>
        /// IndiceCalcolo is short?, so it holds a value from -32768 to 32767, or null.
        /// </summary>
        public short? IndiceCalcolo { get; set; }
        public bool? swAssorbibile { get; set; }
        public bool? swAssoggettamentoSindacato { get; set; }
        public bool? swAziendale { get; set; }
        public virtual List<dgpaghe>? dgpaghe { get; set; }
        /// <summary>
        /// elementicalcolo declares an elementiretributivi navigation that points back to this
        /// type.
        /// </summary>
        public virtual List<elementicalcolo>? elementicalcolo { get; set; }
        public virtual List<vocipaga>? vocipaga { get; set; }
        public virtual List<apprendistatovalori>? apprendistatovalori { get; set; }
        public virtual List<valoripaga>? valoripaga { get; set; }
        public virtual List<livellielementi>? livellielementi { get; set; }

        public elementiretributivi()
        {
            // Because all six lists are created here, callers can add children to a new instance
            // without null checks.
            this.dgpaghe = new List<dgpaghe>();
            this.elementicalcolo = new List<elementicalcolo>();
            this.vocipaga = new List<vocipaga>();
            this.apprendistatovalori = new List<apprendistatovalori>();
            this.valoripaga = new List<valoripaga>();
            this.livellielementi = new List<livellielementi>();
        }
    }
}
