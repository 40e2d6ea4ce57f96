/*
 * Plain property bag that ties an IdStampante to optional nullable ids and a punto addebito range,
 * a struttura and a sezionale, plus RT connection fields and a selection flag.
 */
using System;

namespace StampaCassa.Model
{
    public class Stampantiruoli
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
        public int IdStampante { get; set; }
        public Nullable<int> IdRisorsa { get; set; }
        public Nullable<int> IdGruppoMerceologico { get; set; }
        public Nullable<int> IdArticolo { get; set; }
        public string IdAccessi { get; set; }
        public string TipoDocumentoMagazzino { get; set; }
        public Nullable<int> DaPuntoAddebito { get; set; }
        public Nullable<int> APuntoAddebito { get; set; }

        public Nullable<bool> swPiattoFreddo { get; set; }

        public Nullable<int> IdStrutturaRicettiva { get; set; }

        public Nullable<int> Sezionale { get; set; }

        public string RTTipo { get; set; }
        public string RTModello { get; set; }
        public string RTIndirizzoIP { get; set; }
        /// <summary>
        /// Kept as a string, like RTIndirizzoIP, not as a number.
        /// </summary>
        public string RTPorta { get; set; }

        public string RTMatricola { get; set; }

        /// <summary>
        /// Unlike Causali.Selezionata, setting this flag raises no change notification.
        /// </summary>
        public bool swSelezione { get; set; }
    }
}
