/*
 * Plain destination row tied to a Clifor by IdClifor and to an Anagrafica by IdAnagrafica. It
 * holds name and address text directly and also carries the full AnagraficaDestinazione object.
 */
using GestioneAnagrafica.Model;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace MovimentiMagazzino.Model
{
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
        /// swNonAttiva is a nullable flag and NonAttiva is a separate string. Nothing in this class
        /// keeps the two consistent.
        /// </summary>
        public bool? swNonAttiva { get; set; }
        public string NonAttiva { get; set; }

        /// <summary>
        /// The object is assigned independently of IdAnagrafica, so matching the two is up to the
        /// caller.
        /// </summary>
        public Anagrafica AnagraficaDestinazione { get; set; }
    }
}
