/*
 * Row of the raccordocp table that pairs a cod2011 string with a cod2021 string under an Id key.
 * It has no navigations and no constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccordocp
    /// </summary>
    public class raccordocp
    {
        public int Id { get; set; }
        public string cod2011 { get; set; }
        public string cod2021 { get; set; }
    }
}
