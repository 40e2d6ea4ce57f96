using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenssindacati
    /// </summary>
    public class uniemenssindacati
    {
        public int Id { get; set; }
        public int IdUniemensAzienda { get; set; }
        public string AnnoMese { get; set; }
        public string CodiceContratto { get; set; }
        public string CodiceFederazione { get; set; }
        public short NumeroIscritti { get; set; }
        public short? NumeroIscrittiRSA { get; set; }
        public virtual uniemensazienda uniemensazienda { get; set; }
    }
}
