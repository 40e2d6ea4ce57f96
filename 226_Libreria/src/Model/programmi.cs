/*
 * Entity Framework row for a programmi record with a short key and alias, assembly name, folder,
 * icon and tooltip text, plus logaccessi and tabmenu lists that the constructor starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella programmi
    /// </summary>
    public class programmi
    {
        public short Id { get; set; }
        public string Alias { get; set; }
        /// <summary>
        /// Kept as plain strings; nothing in this class checks that the assembly or folder exists.
        /// </summary>
        public string NomeAssembly { get; set; }
        public string Cartella { get; set; }
        public string Icona { get; set; }
        public string Tooltip { get; set; }
        public virtual List<logaccessi>? logaccessi { get; set; }
        public virtual List<tabmenu>? tabmenu { get; set; }

        public programmi()
        {
            this.logaccessi = new List<logaccessi>();
            this.tabmenu = new List<tabmenu>();
        }
    }
}
