/*
 * Holds one company's identifiers, short code, name and tax numbers. These are plain
 * auto-properties, so changing them raises no change notification.
 */
namespace Formulario.Model
{
    public class Aziende : Libreria.ZENRELORModel
    {

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public short Codice { get; set; }

        public string RagionprineVane { get; set; }

        public string CodiceFiscale { get; set; }

        public string PartitaIva { get; set; }

        public string DescrizioneInterna { get; set; }
    }
}
