/*
 * Links a company to a studio and, optionally, to one studioprofessionisti entry, with Utilizzo as
 * free text.
 */
namespace Libreria.Model
{
    using System;

    public class aziendestudio
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public string Utilizzo { get; set; }
        /// <summary>
        /// IdProfessionista is nullable, so a link may name no professional, while IdStudio is a
        /// plain int that reads 0 when unset.
        /// </summary>
        public Nullable<int> IdProfessionista { get; set; }
        public int IdStudio { get; set; }
    
        public virtual aziende aziende { get; set; }
        public virtual studioprofessionisti studioprofessionisti { get; set; }
        public virtual studio studio { get; set; }
    }
}
