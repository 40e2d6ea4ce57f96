/*
 * A plain data record of auto-properties; unset strings read as null and NumeroPosti may be null.
 */
namespace AcquisizioneFrontOffice.Model
{
    public class Puntiaddebito
    {
        public int Id { get; set; }

        public int IdRisorse { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        public int? NumeroPosti { get; set; }

        public string PercorsoIcona { get; set; }

    }
}
