/*
 * Plain data row for a customer or supplier: id, linked anagrafica id, integer code, short search
 * text, fiscal codes and internal description, with no logic of its own.
 */
namespace SituazioneVuoti.Model
{
    public class ClientiFornitori
    {

        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string RagionprineVane { get; set; }
        public int Codice { get; set; }
        public string RicercaBreve { get; set; }
        public string CodiceFiscale { get; set; }
        public string PartitaIva { get; set; }
        public string DescrizioneInterna { get; set; }

    }
}
