using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dbase
    /// </summary>
    public class dbase
    {
        public int Id { get; set; }
        public string NomeDbase { get; set; }
    }
}
