/*
 * Holds one code with its description, sector and year, with no links to other types.
 */
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class atecofin
    {
		public int Id { get; set; }
		public int Anno { get; set; }
		public string Settore { get; set; }
		public string Codice { get; set; }
		public string Descrizione { get; set; }
    }
}
