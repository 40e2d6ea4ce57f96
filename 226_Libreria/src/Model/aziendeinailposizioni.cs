/*
 * Holds one row of the aziendeinailposizioni table as a plain Entity Framework entity. Scalar
 * properties carry column values, the single aziende reference points to one related row, and six
 * collections list rows of other tables. No method reads or checks data. The constructor only
 * starts every collection empty, so a new instance can take related rows at once.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeinailposizioni
    /// </summary>
    public class aziendeinailposizioni
    {
        public int Id { get; set; }
        /// <summary>
        /// A short, so its range is -32768 to 32767. Unlike the nullable fields below, it can never
        /// be null, and it starts at 0 on a new instance.
        /// </summary>
        public short IdAzienda { get; set; }
        public short? VoceTariffa { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataChiusura { get; set; }
        public short? VoceTariffa2000 { get; set; }
        public int? Numero { get; set; }
        public byte? ControCodice { get; set; }
        public byte? Tipo { get; set; }
        public int? InailSede { get; set; }
        public int? CodiceTravaso { get; set; }
        public virtual List<inail10sm>? inail10sm { get; set; }
        public virtual List<cedolini>? cedolini { get; set; }
        public virtual List<aziendeinailcontributi>? aziendeinailcontributi { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual List<rapportilavorovarianti>? rapportilavorovarianti { get; set; }
        public virtual List<aziendeinailposizionianno>? aziendeinailposizionianno { get; set; }
        public virtual List<aziendeinailartigiani>? aziendeinailartigiani { get; set; }

        public aziendeinailposizioni()
        {
            this.inail10sm = new List<inail10sm>();
            this.cedolini = new List<cedolini>();
            this.aziendeinailcontributi = new List<aziendeinailcontributi>();
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.aziendeinailposizionianno = new List<aziendeinailposizionianno>();
            this.aziendeinailartigiani = new List<aziendeinailartigiani>();
        }
    }
}
