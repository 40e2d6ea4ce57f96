using GestioneAnagrafica.Model;

namespace Venditabanco.Model
{
    /// <summary>
    /// Delivery address of a customer, linked by IdClifor, with bridator own anagraphic record in
    /// AnagraficaDestinazione.
    /// </summary>
    public class Clifordestinazioni
    {
        public int Id { get; set; }
        public int IdClifor { get; set; }
        public int IdAnagrafica { get; set; }
        public string RagionprineVane { get; set; }
        public string RicercaBreve { get; set; }
        public string DescrizioneInterna { get; set; }
        public string LocalitaLegale { get; set; }
        public string IndirizzoDomicilio { get; set; }
        public string DescrizioneComuneLegale { get; set; }
        public string IndirizzoLegaleCompleto { get; set; }
        /// <summary>
        /// Inactive state is held twice, as a nullable flag and as a text; nothing here keeps the
        /// two in agreement.
        /// </summary>
        public bool? swNonAttiva { get; set; }
        public string NonAttiva { get; set; }
        public Anagrafica AnagraficaDestinazione { get; set; }
    }
}
