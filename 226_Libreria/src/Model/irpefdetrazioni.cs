using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella irpefdetrazioni
    /// </summary>
    public class irpefdetrazioni
    {
        public int Anno { get; set; }
    }
}
