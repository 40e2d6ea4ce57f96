using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensenpals
    /// </summary>
    public class uniemensenpals
    {
        public int Id { get; set; }
        public int? IdAziendaEnti { get; set; }
        public short IdAzienda { get; set; }
        public string CodiceFiscale { get; set; }
        public short Anno { get; set; }
        public byte Mese { get; set; }
        public string ProvinciaLuogoLavoro { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual List<uniemensenpalsdettaglio>? uniemensenpalsdettaglio { get; set; }
        public virtual aziende aziende { get; set; }

        public uniemensenpals()
        {
            this.uniemensenpalsdettaglio = new List<uniemensenpalsdettaglio>();
        }
    }
}
