/*
 * Professional of a firm, linking studio and anagrafica through required keys. It carries codes
 * and a folder and password for filings, and it owns aziendestudio and studioedilizia lists that
 * the constructor creates empty.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class studioprofessionisti
    {
        public int Id { get; set; }
        public int IdStudio { get; set; }
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// TipoProfessionista is a nullable byte, so values run from 0 to 255 when set.
        /// </summary>
        public byte? TipoProfessionista { get; set; }
        public string CodiceCassaEdile { get; set; }
        public string CartellaEntratel { get; set; }
        public string PasswordEntratel { get; set; }
        public string CodiceFondoEst { get; set; }

        public virtual studio studio { get; set; }
        public virtual anagrafica anagrafica { get; set; }

        public virtual List<aziendestudio> aziendestudio { get; set; }
        public virtual List<studioedilizia> studioedilizia { get; set; }

        public studioprofessionisti()
        {
            aziendestudio = new List<aziendestudio>();
            studioedilizia = new List<studioedilizia>();
        }
    }
}
