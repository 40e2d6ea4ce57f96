/*
 * EF entity for table aziendeentireferenteunico that holds a CodiceFiscale and a required int Cida
 * for one aziendeenti row.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeentireferenteunico
    /// </summary>
    public class aziendeentireferenteunico
    {
        public int Id { get; set; }
        public int IdAziendeEnti { get; set; }
        public string CodiceFiscale { get; set; }
        public int Cida { get; set; }
        public virtual List<cedolinidmag>? cedolinidmag { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }

        /// <summary>
        /// Starts cedolinidmag empty so that cedolinidmag rows can be added before the entity is
        /// saved.
        /// </summary>
        public aziendeentireferenteunico()
        {
            this.cedolinidmag = new List<cedolinidmag>();
        }
    }
}
