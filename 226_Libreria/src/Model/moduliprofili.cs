/*
 * Entity Framework entity for the moduliprofili table, linking one profili row (through the short
 * IdProfilo) to one moduli row (through the byte IdModulo) under its own int Id.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella moduliprofili
    /// </summary>
    public class moduliprofili
    {
        public int Id { get; set; }
        public short IdProfilo { get; set; }
        public byte IdModulo { get; set; }
        public virtual profili profili { get; set; }
        public virtual moduli moduli { get; set; }
    }
}
