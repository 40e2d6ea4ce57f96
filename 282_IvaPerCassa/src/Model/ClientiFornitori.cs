using System.Reflection.Metadata.Ecma335;

namespace IvaPerCassa.Model
{
    /// <summary>
    /// A customer or supplier record. LeggiPartite reads only Id and RagionprineVane.
    /// </summary>
    public class ClientiFornitori
    {

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public string RagionprineVane { get; set; }

        public int Codice { get; set; }

        public string RicercaBreve { get; set; }

        public string CodiceFiscale { get; set; }

        public string PartitaIva { get; set; }

        public string? DescrizioneInterna { get; set; }

    }
}
