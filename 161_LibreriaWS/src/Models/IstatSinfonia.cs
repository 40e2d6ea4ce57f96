using System.Collections.Generic;

namespace LibreriaWS.Models.IstatSinfonia
{
    /// <summary>The days sent to (or read back from) the regional ISTAT portal.</summary>
    public class MovimentazioneRequest
    {
        public List<Giornate> giornate { get; set; }
    }

    /// <summary>One day (dataRilevazione ddMMyyyy): rooms taken, closed or not, the movements of each origin.</summary>
    public class Giornate
    {
        public string dataRilevazione { get; set; }
        public bool strutturaChiusa { get; set; }
        public int camereOccupate { get; set; }
        public List<Movimentazioni> movimentazioni { get; set; }
    }

    /// <summary>Guests of one origin: an Italian province (codiceProvincia) or a nation (codiceNazione), ISTAT codes.</summary>
    public class Movimentazioni
    {
        public string codiceNazione { get; set; }
        public string codiceProvincia { get; set; }
        public int presentiNottePrecedente { get; set; }
        public int arrivi { get; set; }
        public int partenze { get; set; }
    }

    /// <summary>The last day the portal holds, ddMMyyyy; empty when none.</summary>
    public class UltimaMovimentazioneResponse
    {
        public string dataUltimaRilevazione { get; set; }
    }

    /// <summary>Outcome of a sending or a deletion.</summary>
    public class EsitoResponse
    {
        public bool esito { get; set; }
        public string errore { get; set; }
    }
}
