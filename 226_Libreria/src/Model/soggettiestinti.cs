/*
 * Records a CodiceFiscale under one company, keyed by the short IdAzienda, and owns seven child
 * lists: ldtestata770, ladettaglio770 and five quadro lists. The constructor sets all seven to
 * empty lists, so a new instance can take rows at once; nothing here checks that CodiceFiscale is
 * unique within a company.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class soggettiestinti
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string CodiceFiscale { get; set; }

        public virtual aziende aziende { get; set; }
        public virtual List<ldtestata770> ldtestata770 { get; set; }
        public virtual List<ladettaglio770> ladettaglio770 { get; set; }
        public virtual List<quadross> quadross { get; set; }
        public virtual List<quadrost> quadrost { get; set; }
        public virtual List<quadrosv> quadrosv { get; set; }
        public virtual List<quadrosy> quadrosy { get; set; }
        public virtual List<quadrost2> quadrost2 { get; set; }

        public soggettiestinti()
        {
            this.ldtestata770 = new List<ldtestata770>();
            this.ladettaglio770 = new List<ladettaglio770>();
            this.quadross = new List<quadross>();
            this.quadrost = new List<quadrost>();
            this.quadrosv = new List<quadrosv>();
            this.quadrosy = new List<quadrosy>();
            this.quadrost2 = new List<quadrost2>();
        }
    }
}
