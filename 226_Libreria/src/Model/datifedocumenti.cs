/*
 * Groups datiferighimovimenti lines under one datife row. IdDatiFE is non-nullable, so every
 * document needs a parent, and the constructor starts the line list empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datifedocumenti
    /// </summary>
    public class datifedocumenti
    {
        public int Id { get; set; }
        public int IdDatiFE { get; set; }
        public virtual datife datife { get; set; }
        public virtual List<datiferighimovimenti>? datiferighimovimenti { get; set; }

        public datifedocumenti()
        {
            this.datiferighimovimenti = new List<datiferighimovimenti>();
        }
    }
}
