/*
 * A plain activity record. IdAziende is a short and Codice is a byte, so the code is limited to
 * 0–255.
 */
namespace SituazioneScadenzeLottiMatricole.Model
{
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public short IdAziende { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }

        #region Constructors

        public Aziendeattivita()
        {
        }

        #endregion
    }

}
