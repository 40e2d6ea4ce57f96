/*
 * Holds one causalitrasporto row: a Descrizione with a nullable swDefault flag, plus
 * movimentimagazzino and documentimagazzino collections that the constructor starts empty. The
 * class does not limit how many rows may have swDefault set.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella causalitrasporto
    /// </summary>
    public class causalitrasporto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public bool? swDefault { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<documentimagazzino>? documentimagazzino { get; set; }

        public causalitrasporto()
        {
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.documentimagazzino = new List<documentimagazzino>();
        }
    }
}
