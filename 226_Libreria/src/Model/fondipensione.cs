/*
 * Entity with a description, optional codes and a flag, and a collection of fondipensioneprofili
 * that the constructor creates empty. fondipensioneprofili points back here through its
 * fondipensione navigation.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella fondipensione
    /// </summary>
    public class fondipensione
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// CodiceCovip is an int?, while CodiceFiscale is a string.
        /// </summary>
        public int? CodiceCovip { get; set; }
        public bool? swEscludiStampaCumulativa { get; set; }
        public string TipoVersamento { get; set; }
        public string CodiceFiscale { get; set; }
        public virtual List<fondipensioneprofili>? fondipensioneprofili { get; set; }

        public fondipensione()
        {
            this.fondipensioneprofili = new List<fondipensioneprofili>();
        }
    }
}
