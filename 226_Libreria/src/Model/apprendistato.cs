/*
 * Plain data holder with a description and a required IdContratto, plus lists of
 * rapportilavorovarianti and apprendistatodecorrenze rows.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Apprenticeship scheme tied to one contract; bridator rules vary over time through
    /// apprendistatodecorrenze.
    /// </summary>
    public class apprendistato
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int IdContratto { get; set; }
        public virtual contratti contratti { get; set; }
        public virtual List<rapportilavorovarianti> rapportilavorovarianti { get; set; }
        public virtual List<apprendistatodecorrenze> apprendistatodecorrenze { get; set; }

        /// <summary>
        /// Creates both lists empty. The contratti reference is not set here and stays null until
        /// assigned, even though IdContratto is a non-null int that defaults to 0.
        /// </summary>
        public apprendistato()
        {
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.apprendistatodecorrenze = new List<apprendistatodecorrenze>();
        }
    }
}
